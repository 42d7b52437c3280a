' Writes the overturning checks of a formwork support frame into the shared rich-text report. Each
' value is already computed and is read in strict sequence from an open file handle with Input.
' Both methods first consume a leading text record, then read groups of numbers that are only
' formatted into formula lines. A status integer read from the file chooses the pass or fail
' wording, and a failure clears the shared flag mdlPublic.gblnOpt. The Input calls must follow the
' exact order the file was written in, or every later value shifts.
Imports System.Data.SQLite
Imports SGJSnet.mdlPublic
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports ZalvaNo

Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK

#Region "最大立杆支架稳定性验算"
    ''' <summary>
    ''' 模板支架的整体抗倾覆验算
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' These few Single variables are reused for every formula group, so each group's reads
        ' overwrite the previous group's values.
        Dim fL As Single
        Dim fb As Single
        Dim fG2 As Single
        Dim fA1 As Single
        Dim fB1 As Single
        Dim fC1 As Single
        Dim fA2 As Single
        Dim fB2 As Single
        Dim fC2 As Single
        Dim fB3 As Single

        Dim fM As Single
        Dim nPeopWeight_mode As Integer
        Dim nPd As Integer
        Dim strTemp As String

        '依据GB50009-2012第8.2.2条，得简易计算公式：
        '计算模型及简化公式见《建筑施工脚手架安全技术统一标准 GB51210-2016》（以下简称脚手架规）第4.4.7条
        'γ0M0≤Mr
        'M0——架体倾覆力矩设计计算值；
        'Mr——架体抗倾覆力矩设计值；
        strTemp = ""

        ' Consumes the leading text record so that the numeric reads start at the right position;
        ' its content is not used.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("依据《混凝土结构工程施工规范》GB 50666-2011：架体应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
            .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            WriteS_U_D("        γ&0&M&0&<M&r&")
            WriteS_U_D("式中： M&0&－支架的倾覆力矩设计值；")
            WriteS_U_D("　　　 M&r&－支架的抗倾覆力矩设计值。")
            .InsertLineString("", False)

            ' nPd is printed twice as an integer, giving the n(n+1)/2 factor of the frame
            ' self-weight moment, e.g. 5 prints as 5(5+1)/2.
            Input(nFileNum, nPd)

            Input(nFileNum, fL)
            Input(nFileNum, fb)
            Input(nFileNum, fG2)
            .InsertLineString("支架自重产生抗倾覆力矩：", False)
            ' The value after "=" is fG2 as read from the file, not a product computed here, so
            ' the printed inputs and result agree only if the writer computed them consistently.
            WriteS_U_D("     M&G1& = 0.9×" & Format(fL, "###0.000") & "×" & Format(fb, "###0.000") & "×" & Format(nPd, "###0") & "(" & Format(nPd, "###0") & "+1)/2 = " & Format(fG2, "###0.000") & "kN.m")

            Input(nFileNum, fL)
            Input(nFileNum, fb)
            Input(nFileNum, fG2)              '模板自重标准值（kN/m2）
            Input(nFileNum, fA1)
            Input(nFileNum, fB1)
            .InsertLineString("模板自重产生抗倾覆力矩：", False)
            WriteS_U_D("     M&G2& = 0.9×" & Format(fL, "###0.000") & "×" & Format(fb, "###0.000") & "×" & Format(fG2, "###0.000") & "×" & Format(fA1, "###0.000") & "/2 = " & Format(fB1, "###0.000") & "kN.m")

            Input(nFileNum, fL)
            Input(nFileNum, fb)
            Input(nFileNum, fG2)
            Input(nFileNum, fA1)
            Input(nFileNum, fB1)
            Input(nFileNum, fC1)

            ' Keeps the concrete-weight inputs before the wind group overwrites fL, fb and fG2,
            ' because the additional horizontal load formula below reprints them.
            fA2 = fL
            fB2 = fb
            fC2 = fG2
            .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)

            WriteS_U_D("     M&G3& = 0.9×" & Format(fL, "###0.000") & "×" & Format(fb, "###0.000") & "×" & Format(fG2, "###0.000") & "×" & Format(fA1, "###0.000") & "×" & Format(fB1, "###0.000") & "/2 = " & Format(fC1, "###0.000") & "kN.m")

            Input(nFileNum, fL)
            Input(nFileNum, fb)
            Input(nFileNum, fG2)
            Input(nFileNum, fA1)
            Input(nFileNum, fB1)
            Input(nFileNum, fC1)
            Input(nFileNum, fB3)
            .InsertLineString("风荷载产生的倾覆力矩：", False)

            ' In this group fL is read first but printed as the result of wk, and the same fL then
            ' heads the Mw line.
            WriteS_U_D("     w&k& = " & Format(fb, "###0.000") & "×" & Format(fG2, "###0.000") & "×" & Format(fA1, "###0.000") & " = " & Format(fL, "###0.000") & "kN/m2")
            WriteS_U_D("     M&w& = " & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fL, "###0.000") & "×" & Format(fB1, "###0.000") & "×" & Format(fC1, "###0.000") & "#2# / 2  = " & Format(fB3, "###0.000") & "kN.m")

            Input(nFileNum, fL)
            Input(nFileNum, fb)
            Input(nFileNum, fG2)
            Input(nFileNum, fA1)
            Input(nFileNum, fB1)

            .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取钢筋混凝土重量的2%)：", False)

            ' Uses the copies saved earlier, while fL now holds this group's Fs result, which is
            ' also the first factor of Msp on the next line.
            WriteS_U_D("     F&s& = " & Format(fLiveL_XiShu, "###0.00") & "×" & Format(fA2, "###0.000") & "×" & Format(fB2, "###0.000") & "×" & Format(fC2, "###0.000") & "×2% = " & Format(fL, "###0.000") & "kN/m")
            WriteS_U_D("     M&sp& = F&s&L&a&H = " & Format(fL, "###0.000") & "×" & Format(fb, "###0.000") & "×" & Format(fA1, "###0.000") & " = " & Format(fB1, "###0.000") & "kN.m")

            ' fM is read once and printed as the factor γ0 in both working cases below.
            Input(nFileNum, fM)
            .InsertLineString("工况一：混凝土浇筑前", False)     '去掉凝土的重量

            Input(nFileNum, fL)
            Input(nFileNum, fb)
            Input(nFileNum, fG2)
            Input(nFileNum, fA1)
            Input(nFileNum, fB1)
            ' The status for the before-pouring case follows its five moment values; 1 selects the
            ' pass wording and any other value selects the fail wording.
            Input(nFileNum, nPeopWeight_mode)
            WriteS_U_D("　　　　倾覆力矩 γ&0&M&0&=" & Format(fM, "###0.000") & "×" & Format(fL, "###0.000") & "=" & Format(fb, "###0.000") & "kN.m")
            WriteS_U_D("　　　　抗倾覆力矩   M&r&=" & Format(fG2, "###0.000") & "+" & Format(fA1, "###0.000") & "=" & Format(fB1, "###0.000") & "kN.m")

            ' Pass text is written after SetRed_Color and fail text after SetGreen_Color, and
            ' SetDefault afterwards restores the normal style for the next lines.
            If nPeopWeight_mode = 1 Then
                SetRed_Color()
                WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&0& < M&r&，满足整体稳定性要求！")
            Else
                SetGreen_Color()
                WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&0& > M&r&，不满足整体稳定性要求！建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                ' The shared flag is only ever cleared here, never set back to True, so one
                ' failing case keeps it False for the rest of the run.
                mdlPublic.gblnOpt = False
            End If
            SetDefault()

            .InsertLineString("工况二：混凝土浇筑时", False)
            ' The during-pouring group reads one more value than the before-pouring group because
            ' its resisting moment has three terms summed into fC1.
            Input(nFileNum, fL)
            Input(nFileNum, fb)
            Input(nFileNum, fG2)
            Input(nFileNum, fA1)
            Input(nFileNum, fB1)
            Input(nFileNum, fC1)
            Input(nFileNum, nPeopWeight_mode)
            WriteS_U_D("　　　　倾覆力矩 γ&0&M&0&=" & Format(fM, "###0.000") & "×" & Format(fL, "###0.000") & "=" & Format(fb, "###0.000") & "kN.m")
            WriteS_U_D("　　　　抗倾覆力矩   M&r&=" & Format(fG2, "###0.000") & "+" & Format(fA1, "###0.000") & "+" & Format(fB1, "###0.000") & "=" & Format(fC1, "###0.000") & "kN.m")
            If nPeopWeight_mode = 1 Then
                SetRed_Color()
                WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&0& < M&r&，满足整体稳定性要求！")
            Else
                SetGreen_Color()
                WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&0& > M&r&，不满足整体稳定性要求！建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                mdlPublic.gblnOpt = False
            End If
            SetDefault()

        End With

    End Sub

    ''' <summary>
    ''' Same read-then-print pattern as the method above for the single whole-frame overturning
    ''' check, with a diagram inserted after the inequality.
    ''' </summary>
    Public Sub WriteFrameStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim fL As Single
        Dim fB As Single
        Dim fq1 As Single
        Dim fc As Single
        Dim fB0 As Single
        Dim fN As Single
        Dim fh As Single
        Dim nZWStatus As Integer
        Dim strTemp As String
        strTemp = ""
        ' Consumes the leading text record, mirroring the first method, before any numbers are
        ' read.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("依据规范GB51210-2016,架体应进行整体抗倾覆验算。", False)
            .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            WriteS_U_D("        M&T&<M&R&")
            WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；")
            WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。")
            WriteSpace(16)
            ' strPath is joined directly to "BMP", so it must already end with a path separator
            ' for the image file to be found.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP" & "\WK-Stability.bmp", 100, 100)
            SetDefault()
            .InsertLineString("", False)

            ''计算模型及简化公式见《建筑施工脚手架安全技术统一标准 GB51210-2016》（以下简称脚手架规）第4.2.3-1条
            Input(nFileNum, fL)
            ' These seven reads are, in order, the factors and the final MR value of one formula
            ' line.
            Input(nFileNum, fB)
            Input(nFileNum, fq1)
            Input(nFileNum, fc)
            Input(nFileNum, fB0)
            Input(nFileNum, fN)
            Input(nFileNum, fh)

            WriteZWL_U_D("抗倾覆力矩:", True)
            ' The only arithmetic here is fq1 / fB / fc, e.g. 6 / 2 / 1.5 prints as 2.000. If fB
            ' or fc is zero, Single division gives infinity or NaN rather than an error, and that
            ' is what gets formatted.
            WriteZWL_U_D("M&R&=" & Format(fL, "###0.000") & "#2#×" & Format(fB, "###0.000") & "×(" & Format(fq1 / fB / fc, "###0.000") & "+" & Format(fB0, "###0.000") & ")+2×(" & Format(fN, "###0.000") & "×" & Format(fL, "###0.000") & "×" & Format(fB, "###0.000") & ")×" & Format(fL, "###0.000") & "/2=" & Format(fh, "###0.000") & "kN.m", True)

            ' fL and fB are reread as the MT factor and MT result, with gfImp_XiShu printed
            ' between the constant 3 and fL.
            Input(nFileNum, fL)
            Input(nFileNum, fB)

            WriteZWL_U_D("倾覆力矩:", True)
            WriteZWL_U_D("M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(fL, "###0.000") & " = " & Format(fB, "###0.000") & "kN.m", True)

            Input(nFileNum, nZWStatus)
            ' A status of 1 means the check passed; any other value prints the two fail lines and
            ' clears mdlPublic.gblnOpt.
            If nZWStatus = 1 Then
                SetRed_Color()
                WriteS_U_D(" 架体整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！")
            Else
                SetGreen_Color()
                WriteS_U_D(" 架体整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议增加架体宽度或采取其他措施增加抗倾覆力！", True, True)
                mdlPublic.gblnOpt = False
            End If
            SetDefault()
        End With
    End Sub

#End Region


End Class
