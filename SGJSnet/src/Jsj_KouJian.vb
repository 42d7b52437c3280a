' Builds the calculation report for a single- or double-row fastener steel-tube scaffold, and a
' separate expert-advice page. Both read values in order from CAL_XXXX.DAT in the work folder and
' write headings and text into the rich-text control on frmTestMyControl. WriteJiSuanShu first
' calls JSS_Title, which sets m_SingleOrDouble, and then Write_Jing_Book, which walks the file
' section by section. Write_Auto_Check instead reads an order flag followed by eleven pass/fail
' codes. Failed checks such as those in WriteBetaTest clear the shared gblnOpt, and that flag
' decides whether WriteJiSuanShu ends with a pass sentence.
Imports VB = Microsoft.VisualBasic
Partial Public Class Jsj_KouJian
    Inherits ClsBK

    Dim NGk As Double
    Dim NQk As Double
    Dim PowerBmp As New InsertBmp  '计算简图的类

    Dim AppSlab As AppSlabJH
    Dim IndexLian As Integer   '脚手架跨数
    Dim NumBigPole As Integer  '大横杆数

    Dim ff_Xiehe As Single     '斜撑受力
    Dim ffW_Xiehe As Single    '斜撑风压
    Dim nMark_Xiehe As Integer '斜撑位置

    Dim m_fStre_Des As Single  '强度计算式
    Dim m_Type As Integer      '灾害工况的基本荷载组合值 =1 承载能力  =2 正常使用
    Dim m_dynamicLoad As Single   '动荷载
    Dim m_dynamicCoeff As Single  '动荷载系数
    ''' <summary>
    ''' Set by JSS_Title from the layout setting: 0 selects single-row wording, and any other value
    ''' selects double-row wording, both in the title and in the closing pass sentence.
    ''' </summary>
    Dim m_SingleOrDouble As Integer

    ''' <summary>
    ''' JSS_Title must run before the closing check because it is the only place m_SingleOrDouble
    ''' gets its value.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        '输出扣件用量
        If Getdata(FindValue("扣件式是否计算用量", "")) = 1 Then
            WriteCalcuLiang(1, app.path)
        End If
        '如果审核  输出满足要求
        If gblnOpt = True Then
            ' 0 means a single-row scaffold; every other value is reported as double-row.
            If m_SingleOrDouble = 0 Then
                WriteW("单排扣件脚手架计算满足要求！", True, True, True)
            Else
                WriteW("双排扣件脚手架计算满足要求！", True, True, True)
            End If
        End If
        PowerBmp = Nothing

    End Sub
    Public Sub WriteCheckAuto(ByVal strPath As String, ByVal strWork As String)
        '自动判断错误并输出
        Write_Auto_Check(strPath, strWork)
        PowerBmp = Nothing
    End Sub

    Private Sub JSS_Title()
        ' The value is read from the stored settings each time a report is written, so a changed
        ' layout setting takes effect on the next report.
        m_SingleOrDouble = Getdata(FindValue("扣件式脚手架布置", ""))
        If m_SingleOrDouble = 0 Then
            WriteT1("单排扣件钢管脚手架计算书")
        Else
            WriteT1("双排扣件钢管脚手架计算书")
        End If
        SetGreen_Color()
        ' The title text is written in green, and SetDefault then restores normal formatting for
        ' everything that follows.
        WriteS_U_D(strTestVersionBookTitle)
        SetDefault()
    End Sub
    Public Sub Write_Auto_Check(ByVal strPath As String, ByVal strWork As String)
        '自动判断错误并输出
        Dim NumLine As Integer
        Dim I As Integer
        Dim FileNum As Integer
        Dim InNum As Integer
        Dim Index As Integer
        Dim StrFileName As String = strWork & "CAL_XXXX.DAT"


        FileNum = FreeFile()
        FileOpen(FileNum, StrFileName, OpenMode.Input)

        With frmTestMyControl.MyRechTxt1

            WriteT1("扣件钢管脚手架设计专家建议")
            SetDefault()

            ' The first value decides which member pair codes 0 to 3 describe. With 1, codes 0 and
            ' 1 are the big horizontal bar and codes 2 and 3 the small one. With 2 the roles are
            ' swapped. Any other value yields no messages for those four codes.
            Input(FileNum, InNum)
            '根据是单排还是双排脚手架
            NumLine = 1
            I = 0
            ' Exactly eleven codes are read (I = 0 to 10), so the file must hold at least twelve
            ' integers. Codes 7 and 8 are read to keep the position aligned, but no branch handles
            ' them. A code of 0 means that check failed.
            Do While I <= 10
                Input(FileNum, Index)
                ' Example: with InNum = 2 and Index = 0 here, the small-bar strength message is
                ' written as item NumLine and NumLine advances by one.
                If I = 0 Then
                    If InNum = 1 And Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".大横杆强度计算不满足要求,建议减小排距或增加大横杆数量!")
                        NumLine = NumLine + 1
                    ElseIf InNum = 2 And Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".小横杆强度计算不满足要求,建议减小排距或增加小横杆数量!")
                        NumLine = NumLine + 1
                    End If

                ElseIf I = 1 Then
                    If InNum = 1 And Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".大横杆挠度计算不满足要求,建议减小排距或增加大横杆数量!")
                        NumLine = NumLine + 1
                    ElseIf InNum = 2 And Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".小横杆挠度计算不满足要求,建议减小排距或增加小横杆数量!")
                        NumLine = NumLine + 1
                    End If

                ElseIf I = 2 Then
                    If InNum = 1 And Index = 0 Then
                        '小横杆
                        SetHead_2()
                        .InsertLineString(NumLine & ".小横杆强度计算不满足要求,建议减小排距或增加大横杆数量!")
                        NumLine = NumLine + 1
                    ElseIf InNum = 2 And Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".大横杆强度计算不满足要求,建议减小排距或增加小横杆数量!")
                        NumLine = NumLine + 1
                    End If

                ElseIf I = 3 Then
                    If InNum = 1 And Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".小横杆挠度计算不满足要求,建议减小排距或增加大横杆数量!")
                        NumLine = NumLine + 1
                    ElseIf InNum = 2 And Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".大横杆挠度计算不满足要求,建议减小排距或增加小横杆数量!")
                        NumLine = NumLine + 1
                    End If

                ElseIf I = 4 Then
                    If Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".扣件抗滑力计算不满足要求,建议减小立杆纵向间距!")
                        NumLine = NumLine + 1
                    End If

                ElseIf I = 5 Then
                    If Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".不考虑风荷载时立杆稳定性计算不满足要求,建议减小脚手架步距!")
                        NumLine = NumLine + 1
                    End If

                ElseIf I = 6 Then
                    If Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".考虑风荷载时立杆稳定性计算不满足要求,建议减小脚手架步距!")
                        NumLine = NumLine + 1
                    End If

                ElseIf I = 9 Then
                    If Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".连墙件计算不满足要求,建议减小连墙件跨数或采用其他连墙件方式!")
                        NumLine = NumLine + 1
                    End If

                ElseIf I = 10 Then
                    If Index = 0 Then
                        SetHead_2()
                        .InsertLineString(NumLine & ".地基承载力计算不满足要求,建议增加脚手架下面基础受力面积!")
                        NumLine = NumLine + 1
                    End If

                End If

                I = I + 1

            Loop

            If NumLine = 1 Then
                SetHead_2()
                .InsertLineString("设计参数满足要求,可以直接出计算书!")
            End If
            SetDefault()

        End With

        ' FileClose takes an array of file numbers, so a one-element array closes only this file.
        Dim arrTemp() As Integer
        ReDim arrTemp(0)
        arrTemp(0) = FileNum
        FileClose(arrTemp)
    End Sub
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim StrFileName As String
        Dim FileNum As Integer
        Dim InNum As Integer

        ' Each section routine below reads its own values from the same open file in turn. The
        ' call order must therefore match the order the values were stored in, or later sections
        ' read the wrong numbers.
        StrFileName = strWork & "CAL_XXXX.DAT"
        FileNum = FreeFile()
        FileOpen(FileNum, StrFileName, OpenMode.Input)

        With frmTestMyControl.MyRechTxt1

            ' Base values come first in the file, so this call must precede reading the
            ' member-order flag.
            WriteBasicValue(FileNum, strPath)
            Input(FileNum, InNum)

            If InNum = 1 Then
                '1:表示用设计软件计算时，先计算大横杆，用大横杆的荷载来计算小横杆
                SetHead_2()
                .InsertLineString("一、大横杆的计算:")
                SetDefault()
                CalBigPole1(FileNum, strPath)

                SetHead_2()
                .InsertLineString("二、小横杆的计算:")
                SetDefault()
                CalSmallPole1(FileNum, strPath)

            Else
                ' Any flag other than 1 takes this order: the small bar is calculated first, using
                ' the 2-suffixed routines.
                SetHead_2()
                .InsertLineString("一、小横杆的计算:")
                SetDefault()
                CalSmallPole2(FileNum, strPath)

                SetHead_2()
                .InsertLineString("二、大横杆的计算:")
                SetDefault()
                CalBigPole2(FileNum, strPath)


            End If

            SetHead_2()
            .InsertLineString("三、扣件抗滑力的计算:")
            SetDefault()
            WriteKouJian_FF(FileNum, strPath)

            SetHead_2()
            .InsertLineString("四、脚手架荷载标准值:")
            SetDefault()
            WriteLoad(FileNum, strPath)

            SetHead_2()
            .InsertLineString("五、立杆的稳定性计算:")
            SetDefault()
            ' For test or cloud-test accounts the report stops after the section five heading, and
            ' sections five to nine are not written.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
            Else
                If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then WritePoleStability(FileNum, strPath)

                SetHead_2()
                .InsertLineString("六、最大搭设高度的计算:")
                SetDefault()
                If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then WriteMaxHigh(FileNum, strPath)

                SetHead_2()
                .InsertLineString("七、连墙件的计算:")
                SetDefault()
                If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then WriteLianWall_tmp(FileNum, strPath)

                ' The detailed wall-tie results come from a separate object that receives only
                ' strPath, not the open file, so it does not move this file's read position.
                Dim clsJsj_LianQ_JSS As New Jsj_LianQ_JSS()
                If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then clsJsj_LianQ_JSS.LqjWriteBookFunction(strPath)
                clsJsj_LianQ_JSS = Nothing

                SetHead_2()
                .InsertLineString("八、立杆的地基承载力计算:")
                SetDefault()
                If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then WriteBaseForce(FileNum, strPath)

                SetHead_2()
                .InsertLineString("九、综合安全系数指标验算:")
                SetDefault()
                '综合安全系数指标
                If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then WriteBetaTest(FileNum, strPath, gfImp_XiShu, 0)
                .InsertLineString("")
            End If
        End With

        ' The file is closed only after every section has read its part.
        Dim arrTemp() As Integer
        ReDim arrTemp(0)
        arrTemp(0) = FileNum
        FileClose(arrTemp)

    End Sub
    ''' <summary>
    ''' Computes β = γ0·γu·γm·γ'm twice, once with the strength factor and once with the stability
    ''' factor, and compares each against its threshold. The strength threshold is 1.5 for both
    ''' types. The stability threshold is 2 for type 0 and 2.2 for any other type.
    ''' </summary>
    Private Sub WriteBetaTest(ByVal nFileNum As Integer, ByVal strPath As String, ByVal fR0 As Single, Optional ByVal [Type] As Integer = 0)
        '功能 :输出综合安全系数指标验算过程
        '参数说明：fR0-结构重要系数
        '         Type-0表示为作业脚手架 1为其他脚手架
        Dim fR As Single        '结构重要性系数
        Dim gamalW As Single    '永久荷载和可变荷载分项系数加权平均值
        Dim fYaoW As Single     '架体、构配件安全系数
        Dim fY_S As Single      '强度验算附加系数
        Dim fY_D As Single      '稳定性验算附加系数
        Dim fBeta_Qiang As Single   '综合安全系数指标验算强度
        Dim fBeta_Wen As Single     '综合安全系数指标验算稳度
        Dim fBeta_Biao As Single    '综合安全系数指标标准值

        ' Only 0 selects the working-scaffold constants; every other value uses the second set (γu
        ' 1.363, stability factor 1.5, threshold 2.2).
        If [Type] = 0 Then
            fR = fR0
            gamalW = 1.254
            fYaoW = 1.165
            fY_S = 1.05
            fY_D = 1.4
            ' Example with fR0 = 1: strength 1.254×1.165×1.05 ≈ 1.534, which passes 1.5; stability
            ' 1.254×1.165×1.4 ≈ 2.045, which passes 2.0.
            fBeta_Qiang = fR * gamalW * fYaoW * fY_S
            fBeta_Wen = fR * gamalW * fYaoW * fY_D
            fBeta_Biao = 2 '用于验算立杆的稳定性
        Else
            fR = fR0
            gamalW = 1.363
            fYaoW = 1.165
            fY_S = 1.05
            fY_D = 1.5
            ' Example with fR0 = 1: strength 1.363×1.165×1.05 ≈ 1.667; stability 1.363×1.165×1.5 ≈
            ' 2.382, which passes 2.2.
            fBeta_Qiang = fR * gamalW * fYaoW * fY_S
            fBeta_Wen = fR * gamalW * fYaoW * fY_D
            fBeta_Biao = 2.2 '用于验算立杆的稳定性
        End If

        With frmTestMyControl.MyRechTxt1

            WriteZWL("依据规范GB51210，综合安全系数应满足下列要求：")

            WriteZWL_U_D("          β=γ&0&·γ&u&·γ&m&·γ'&m&")
            WriteZWL_U_D("验算强度：     β≥1.5")
            WriteZWL_U_D("验算稳定：     β≥2.0(作业脚手架)；β≥2.2(支撑脚手架或新研制脚手架)")

            WriteZWL_U_D("其中：β——脚手架结构、构配件综合安全系数")
            WriteZWL_U_D("      γ&0&——结构重要性系数，取值 " & Format(fR, "###0.000") & "，")
            WriteZWL_U_D("      γ&u&——永久荷载和可变荷载分项系数加权平均值，取值 " & Format(gamalW, "###0.000") & "，")
            WriteZWL_U_D("      γ&m&——脚手架结构、构配件综合安全系数，取值 " & Format(fYaoW, "###0.000") & "，")
            WriteZWL_U_D("      γ'&m&——材料强度附加系数，验算强度时取值 " & Format(fY_S, "###0.000") & "，验算稳定时取值，取值 " & Format(fY_D, "###0.000") & ".")

            WriteZWL("验算强度时:")
            WriteZWL_U_D("      β=" & Format(fR, "###0.000") & "×" & Format(gamalW, "###0.000") & "×" & Format(fYaoW, "###0.000") & "×" & Format(fY_S, "###0.000") & "＝" & Format(fBeta_Qiang, "###0.000"))
            ' The strength check compares against the fixed 1.5, not fBeta_Biao, which applies
            ' only to stability.
            If fBeta_Qiang >= 1.5 Then
                WriteW("架体验算强度时，综合安全系数指标满足GB51210规范要求!", True, True)
            Else
                WriteW("架体验算强度时，综合安全系数指标不满足GB51210规范要求!！", False, True, True)
                ' Clearing gblnOpt stops WriteJiSuanShu from appending the overall pass sentence.
                ' The flag is only ever cleared here, never set.
                gblnOpt = False
            End If
            WriteZWL("验算稳定性时:")
            WriteZWL_U_D("      β=" & Format(fR, "###0.000") & "×" & Format(gamalW, "###0.000") & "×" & Format(fYaoW, "###0.000") & "×" & Format(fY_D, "###0.000") & "＝" & Format(fBeta_Wen, "###0.000"))
            ' Because both β values scale linearly with fR, a smaller importance coefficient can
            ' fail these checks even when the other factors are unchanged.
            If fBeta_Wen >= fBeta_Biao Then
                WriteW("架体验算稳定性时，综合安全系数指标满足GB51210规范要求!", True, True)
            Else
                WriteW("架体验算稳定性时，综合安全系数指标不满足GB51210规范要求!！", False, True, True)
                gblnOpt = False
            End If
        End With

    End Sub

End Class
