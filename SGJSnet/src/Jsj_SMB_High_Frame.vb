' Writes the anti-overturning check of a support frame into the rich text control
' `frmTestMyControl.MyRechTxt1`, using values already worked out and stored in an open sequential
' file. Each method reads that file strictly in order with `Input`, one record after another, and
' only formats the numbers into report lines; nothing is recalculated here. The shared flag
' `nMark_wind` picks one of two branches. Both branches must read the same number of values in the
' same order, so the file position is right for whatever reads it next. A failed check clears the
' shared `gblnOpt` flag.
Imports GarlaVik
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Web.Script.Serialization
Partial Public Class Jsj_SMB_High : Inherits ClsBK
#Region "支架稳定性验算"
    ''' <summary>
    ''' Reports the check in two cases, before pouring and during pouring. It reads records in this
    ''' order: self-weight of the frame, formwork, reinforced concrete, wind, extra horizontal load,
    ''' then the two cases.
    ''' </summary>
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strLine As String = ""
        Dim fGk_bd As Single, fGk_hn As Single, fGk_mb As Single, fLb As Single, fHs As Single, fWHs As Single, fWk As Single, fHeigh As Single, fMx As Single, nTmp As Integer
        Dim nWind As Integer
        ' Uses up the leading text line of this section so that the numeric reads below start on
        ' the first record.
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            ' When this flag is 1, the full check is printed. Any other value only skips the same
            ' data.
            If nMark_wind = 1 Then
                .InsertLineString("依据《混凝土结构工程施工规范》GB 50666-2011：架体应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                WriteS_U_D("        γ&0&M&0&<M&r&", True, False)
                WriteS_U_D("式中： M&0&－支架的倾覆力矩设计值；", True, False)
                WriteS_U_D("　　　 M&r&－支架的抗倾覆力矩设计值。", True, False)
                .InsertLineString("", False)

                Input(nFileNum, nWind)
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)

                .InsertLineString("支架自重产生抗倾覆力矩：", False)
                ' The value after "=" is the stored result `fGk_mb`, not the product shown. For
                ' example, with `nWind` = 3 the text reads "×3(3+1)/2", because the "###0" format
                ' prints whole numbers with no decimals.
                WriteS_U_D("     M&G1& = 0.9×" + Format(fGk_bd, "###0.000") + "×" +
                           Format(fGk_hn, "###0.000") + "×" + Format(nWind, "###0") + "(" + Format(nWind, "###0") + "+1)/2 = " + Format(fGk_mb, "###0.000") + "kN.m", True, False)

                ' The same variables are used again for each record, so each record's values hold
                ' only until the next run of `Input`.
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)

                .InsertLineString("模板自重产生抗倾覆力矩：", False)
                WriteS_U_D("     M&G2& = 0.9×" + Format(fGk_bd, "###0.000") + "×" + Format(fGk_hn, "###0.000") + "×" + Format(fGk_mb, "###0.000") + "×" + Format(fLb, "###0.000") + "/2 = " + Format(fHs, "###0.000") + "kN.m", True, False)

                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)
                Input(nFileNum, fWHs)

                '钢筋混凝土自重标志
                Dim Tmp_bd As Single = fGk_bd, Tmp_hn As Single = fGk_hn, Tmp_mb As Single = fGk_mb

                .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
                WriteS_U_D("     M&G3& = 0.9×" + Format(fGk_bd, "###0.000") + "×" + Format(fGk_hn, "###0.000") + "×" + Format(fGk_mb, "###0.000") + "×" + Format(fLb, "###0.000") + "×" + Format(fHs, "###0.000") + "/2 = " + Format(fWHs, "###0.000") + "kN.m", True, False)

                ' The next reads overwrite `fGk_bd`, `fGk_hn` and `fGk_mb`. That is why the three
                ' reinforced-concrete values were first copied into `Tmp_bd`, `Tmp_hn` and
                ' `Tmp_mb`: the extra horizontal load line below still needs them.
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)
                Input(nFileNum, fWHs)
                Input(nFileNum, fWk)

                .InsertLineString("风荷载产生的倾覆力矩：", False)
                ' In this record the first value read, `fGk_bd`, is the result `w_k`, and it is
                ' printed after the "=". The moment line then uses it again as a factor, together
                ' with the field `fLiveL_XiShu`.
                WriteS_U_D("     w&k& = " + Format(fGk_hn, "###0.000") + "×" + Format(fGk_mb, "###0.000") + "×" + Format(fLb, "###0.000") + " = " + Format(fGk_bd, "###0.000") + "kN/m2", True, False)
                WriteS_U_D("     M&w& = " + Format(fLiveL_XiShu, "###0.00") + "×" + Format(fGk_bd, "###0.000") + "×" + Format(fHs, "###0.000") + "×" + Format(fWHs, "###0.000") + "#2# / 2  = " + Format(fWk, "###0.000") + "kN.m", True, False)

                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)

                .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取钢筋混凝土重量的2%)：", False)
                ' The 2% load is printed from the saved concrete values. Its result comes from the
                ' new record's `fGk_bd`, which the next line uses again as F_s.
                WriteS_U_D("     F&s& = " + Format(fLiveL_XiShu, "###0.00") + "×" + Format(Tmp_bd, "###0.000") + "×" + Format(Tmp_hn, "###0.000") + "×" + Format(Tmp_mb, "###0.000") + "×2% = " + Format(fGk_bd, "###0.000") + "kN/m", True, False)

                WriteS_U_D("     M&sp& = F&s&L&a&H = " + Format(fGk_bd, "###0.000") + "×" + Format(fGk_hn, "###0.000") + "×" + Format(fLb, "###0.000") + " = " + Format(fHs, "###0.000") + "kN.m", True, False)

                ' A single factor is read here and printed as the first factor of the overturning
                ' moment in both cases below.
                Input(nFileNum, fMx)

                .InsertLineString("工况一：混凝土浇筑前", False)
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)
                ' The last value of each case record is a pass flag set when the data was
                ' produced; 1 means the check passed.
                Input(nFileNum, nTmp)

                WriteS_U_D("　　　　倾覆力矩 γ&0&M&0&=" + Format(fMx, "###0.000") + "×" +
                           Format(fGk_bd, "###0.000") + "=" + Format(fGk_hn, "###0.000") + "kN.m", True, False)
                WriteS_U_D("　　　　抗倾覆力矩   M&r&=" + Format(fGk_mb, "###0.000") + "+" + Format(fLb, "###0.000") + "=" + Format(fHs, "###0.000") + "kN.m", True, False)

                ' Pass and fail are decided only by the stored flag, not by comparing the printed
                ' moments here.
                If nTmp = 1 Then
                    SetRed_Color(False)
                    WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&0& < M&r&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    WriteS_U_D(" 浇筑前抗倾覆验算 γ&0&M&0& > M&r&，不满足整体稳定性要求！建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    ' A failure in either case sets the shared `gblnOpt` to False, and nothing in
                    ' these methods sets it back to True.
                    gblnOpt = False
                End If
                SetDefault(False)
                ' The during-pouring case has three resisting parts, so its record holds one more
                ' value than the before-pouring case.
                .InsertLineString("工况二：混凝土浇筑时", False)
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)
                Input(nFileNum, fWHs)
                Input(nFileNum, nTmp)
                WriteS_U_D("　　　　倾覆力矩 γ&0&M&0&=" + Format(fMx, "###0.000") + "×" + Format(fGk_bd, "###0.000") + "=" +
                           Format(fGk_hn, "###0.000") + "kN.m", True, False)
                WriteS_U_D("　　　　抗倾覆力矩   M&r&=" + Format(fGk_mb, "###0.000") + "+" + Format(fLb, "###0.000") + "+" +
                           Format(fHs, "###0.000") + "=" + Format(fWHs, "###0.000") + "kN.m", True, False)
                If nTmp = 1 Then
                    SetRed_Color(False)
                    WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&0& < M&r&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    WriteS_U_D(" 浇筑时抗倾覆验算 γ&0&M&0& > M&r&，不满足整体稳定性要求！建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
            Else '不考虑风荷载
                ' Reads the same sequence as the wind branch, 4, 5, 6, 7, 6, 6 and 7 values, so
                ' that the file ends at the same position. The values are thrown away.
                Input(nFileNum, nWind)
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)

                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)

                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)
                Input(nFileNum, fWHs)

                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)
                Input(nFileNum, fWHs)
                Input(nFileNum, fWk)

                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)
                Input(nFileNum, fMx)
                '混凝土浇筑前
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)
                Input(nFileNum, nTmp)
                '混凝土浇筑时
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)
                Input(nFileNum, fWHs)
                Input(nFileNum, nTmp)
                ' Only this note is printed. `gblnOpt` is not changed, because there is no pass
                ' flag to act on.
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
                SetDefault(False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reports the whole-frame check in one case, followed by a picture. It reads a 7-value
    ''' resisting record, a 2-value overturning record and a pass flag.
    ''' </summary>
    Public Sub WriteFrameStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strLine As String = ""
        Dim fGk_bd As Single, fGk_hn As Single, fGk_mb As Single, fLb As Single, fHs As Single, fWHs As Single, fWk As Single, nTmp As Integer
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            If nMark_wind = 1 Then
                .InsertLineString("依据规范GB51210-2016,架体应进行整体抗倾覆验算。", False)
                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                WriteS_U_D("        M&T&<M&R&", True, False)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
                WriteSpace(16, False)
                ' The picture path is built by plain string joining, so `strPath` must already end
                ' with a path separator.
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-Stability.bmp", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("", False)
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)
                Input(nFileNum, fWk)
                Input(nFileNum, fWHs)
                WriteZWL_U_D("抗倾覆力矩:", True, False)
                ' The middle term is divided while the line is printed. For example, `fGk_mb` =
                ' 12, `fGk_hn` = 2 and `fLb` = 3 print "2.000". `fGk_hn` and `fLb` must not be
                ' zero for a finite number to be shown. The result after "=" is the stored `fWHs`.
                WriteZWL_U_D("M&R&=" + Format(fGk_bd, "###0.000") + "#2#×" + Format(fGk_hn, "###0.000") + "×(" + Format(fGk_mb / fGk_hn / fLb, "###0.000") + "+" + Format(fHs, "###0.000") + ")+2×(" + Format(fWk, "###0.000") + "×" + Format(fGk_bd, "###0.000") + "×" + Format(fGk_hn, "###0.000") + ")×" + Format(fGk_bd, "###0.000") + "/2=" + Format(fWHs, "###0.000") + "kN.m", True, False)
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                WriteZWL_U_D("倾覆力矩:", True, False)
                ' The "3×" and the field `gfImp_XiShu` are fixed text in the report. The result
                ' shown is the stored `fGk_hn`, not a product worked out here.
                WriteZWL_U_D("M&T&=3×" + Format(gfImp_XiShu, "###0.000") + "×" + Format(fGk_bd, "###0.000") + " = " + Format(fGk_hn, "###0.000") + "kN.m", True, False)
                Input(nFileNum, nTmp)
                ' As in the first method, the stored flag alone decides pass or fail, and a
                ' failure clears `gblnOpt`.
                If nTmp = 1 Then
                    SetRed_Color(False)
                    WriteS_U_D(" 架体整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    WriteS_U_D(" 架体整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议增加架体宽度或采取其他措施增加抗倾覆力！", True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
            Else '不考虑风荷载
                '抗倾覆力矩
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, fGk_mb)
                Input(nFileNum, fLb)
                Input(nFileNum, fHs)
                Input(nFileNum, fWk)
                Input(nFileNum, fWHs)
                '倾覆力矩
                Input(nFileNum, fGk_bd)
                Input(nFileNum, fGk_hn)
                Input(nFileNum, nTmp)
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
                SetDefault(False)
            End If
        End With
    End Sub
#End Region
End Class
