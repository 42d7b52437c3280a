' Renders the load, internal-force and overturning-check sections of a formwork calculation report
' as Chinese text in frmTestMyControl.MyRechTxt1. The values come one by one from an already open
' file, by file number, through Input. Apart from one quotient in the stability check, no routine
' computes what it prints: operands and results appear exactly as stored. So the file must hold
' the values in the same order and types as the Input calls consume them. The load routines and
' WriteLianMQ only append text, while WriteFrameStability_National also inserts a picture,
' switches text colour for its verdict and can clear the shared gblnOpt flag.
Imports System.Math
Imports Xceed.Words.NET
Imports Xceed.Document.NET

Imports SGJSnet.mdlPublic
Imports SGJSnet.mdlSubFun
Imports SGJSnet.mdlSameFun2

Imports DevExpress.Utils.Frames

Partial Public Class Jsj_PanKou_High2021
    Inherits ClsBK

    '-----------荷载
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        ' The same few Single locals are reused for different quantities in each block. Each block
        ' reads all its values before printing, and a value's meaning is fixed only by its
        ' position in the file.
        Dim temp1 As Single, temp2 As Single
        Dim q1 As Single, q2 As Single
        Dim P1 As Single

        With frmTestMyControl.MyRechTxt1

            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)
            Call WriteT3("1.荷载的计算：", False)

            .InsertLineString("", False)
            ' Four values: the three operands shown before the equals sign, then the stored
            ' result. Format "###0.000" always shows three decimals and at least one integer
            ' digit, so 0.5 prints as 0.500 and 12.3456 as 12.346.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, q1)
            Input(nFileNum, q2)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(temp1, "###0.000") & "×", False)
            .InsertString(Format(temp2, "###0.000") & "×", False)
            .InsertString(Format(q1, "###0.000"), False)

            .InsertString("=" & Format(q2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            .InsertLineString("", False)

            ' Five values for the formwork self-weight line, printed as temp1×temp2×(2×q1+P1)/P1 =
            ' q2. P1 appears twice in the text but is read from the file only once.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, q1)
            Input(nFileNum, P1)
            Input(nFileNum, q2)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format(temp1, "###0.000") & "×" & Format(temp2, "###0.000") & "×(2×", False)
            .InsertString(Format(q1, "###0.000") & "+" & Format(P1, "###0.000") & ")/" & Format(P1, "###0.000"), False)
            .InsertString("=" & Format(q2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' Live load is printed as (temp1+temp2)×q1×P1 = q2 in kN, not kN/m like the two lines
            ' above.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, q1)
            Input(nFileNum, P1)
            Input(nFileNum, q2)
            .InsertString("经计算得到，活荷载标准值 P", False)
            WriteDownNote("1", False)
            .InsertString(" = (" & Format(temp1, "###0.000") & "+", False)
            .InsertString(Format(temp2, "###0.000") & ")×" & Format(q1, "###0.000") & "×" & Format(P1, "###0.000"), False)

            .InsertString("=" & Format(q2, "###0.000") & "kN", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            ' Three values for the design line load: two standard loads and the combined result.
            ' The leading factor depends on mdlPublic.nMark_GuiFan: 3 prints a fixed 0.9, 5 prints
            ' n_fXishu with two decimals, and any other value prints no factor.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, q1)
            If mdlPublic.nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
            ElseIf mdlPublic.nMark_GuiFan = 5 Then
                .InsertString("考虑结构重要系数，均布荷载 q =" & Format(n_fXishu, "###0.00") & "×(", False)
            Else
                .InsertString("均布荷载 q = ", False)
            End If
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(temp1, "###0.000") & "+" & Format(fDeadL_XiShu, "###0.00") & "×", False)
            ' Must stay in step with the branch above: only cases 3 and 5 opened a parenthesis, so
            ' only they close it before the equals sign.
            If mdlPublic.nMark_GuiFan = 3 Or mdlPublic.nMark_GuiFan = 5 Then
                .InsertString(Format(temp2, "###0.000") & ")=", False)
            Else
                .InsertString(Format(temp2, "###0.000") & "=", False)
            End If
            .InsertString(Format(q1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' Two values for the concentrated load, using the same nMark_GuiFan cases but no
            ' parentheses. Example: fLiveL_XiShu 1.4 and a stored 2.5 print 1.40×2.500=, followed
            ' by whatever result the file holds.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            If mdlPublic.nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
            ElseIf mdlPublic.nMark_GuiFan = 5 Then
                .InsertString("考虑结构重要系数，集中荷载 P =" & Format(n_fXishu, "###0.00") & "×", False)
            Else
                .InsertString("集中荷载 P = ", False)
            End If
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(temp1, "###0.000") & "=", False)
            .InsertString(Format(temp2, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Slab load section following the same pattern as Write_MB_ProduceA, but with no nMark_GuiFan
    ''' branching. Its factors come from mdlPublic.gfDeadL_XiShu and gfLiveL_XiShu rather than
    ''' fDeadL_XiShu and fLiveL_XiShu. It reads 4, 3, 4, 3 and 2 values in that order, 16 in all.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim q2 As Single
        Dim q3 As Single
        Dim temp As Single, temp1 As Single, temp2 As Single
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, temp)
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, q2)
            .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("11", False)
            .InsertString(" = " & Format(temp, "###0.000") & "×", False)
            .InsertString(Format(temp1, "###0.000") & "×", False)
            .InsertString(Format(temp2, "###0.000"), False)
            .InsertString("=" & Format(q2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            .InsertLineString("", False)

            Input(nFileNum, temp)
            Input(nFileNum, temp1)
            Input(nFileNum, q2)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("12", False)
            .InsertString(" = " & Format(temp, "###0.000") & "×", False)
            .InsertString(Format(temp1, "###0.000"), False)
            .InsertString("=" & Format(q2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            .InsertLineString("", False)
            Input(nFileNum, temp)
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, q3)
            .InsertString("经计算得到，活荷载标准值 q", False)
            Call WriteDownNote("2", False)
            .InsertString(" = (" & Format(temp, "###0.000") & "+", False)
            .InsertString(Format(temp1, "###0.000") & ")×" & Format(temp2, "###0.000"), False)

            .InsertString("=" & Format(q3, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            ' The factor is printed once per term: temp and temp1 are the two standard loads and
            ' temp2 is the stored total.
            Input(nFileNum, temp)
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(mdlPublic.gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(temp, "###0.000") & "+", False)
            .InsertString(Format(mdlPublic.gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(temp1, "###0.000") & "=", False)
            .InsertString(Format(temp2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)


            Input(nFileNum, temp)
            Input(nFileNum, temp1)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(mdlPublic.gfLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(temp, "###0.000") & "=", False)
            .InsertString(Format(temp1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Prints maximum moment, shear and support force, each from three values. For the moment the
    ''' span is read first and the line load second, and the span is printed twice to spell out l².
    ''' For example, l 1.20 and q 10.00 give 0.1×10.00×1.20×1.20, followed by the stored result.
    ''' Spans and loads here show two decimals, not three.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim temp1 As Single, temp2 As Single
        Dim temp3 As Single
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)

            .InsertString("最大弯矩 M = 0.1ql", False)
            WriteUpNote("2", False)
            .InsertString("=0.1×" & Format(temp2, "###0.00"), False)
            .InsertString("×" & Format(temp1, "###0.00"), False)
            .InsertString("×" & Format(temp1, "###0.00"), False)
            .InsertString("=" & Format(temp3, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            ' Shear and support force print fixed coefficients, 0.6 and 1.1, ahead of two stored
            ' operands and the stored result.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            .InsertString("最大剪力 Q=0.6×", False)
            .InsertString(Format(temp1, "###0.000") & "×", False)
            .InsertString(Format(temp2, "###0.000") & "=", False)
            .InsertString(Format(temp3, "###0.000") & "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            .InsertString("最大支座力 N=1.1×", False)
            .InsertString(Format(temp1, "###0.000") & "×", False)
            .InsertString(Format(temp2, "###0.000") & "=", False)
            .InsertString(Format(temp3, "###0.000") & "kN", False)
            .InsertLineString("", False)


        End With

    End Sub
    ''' <summary>
    ''' Overturning check. It reads one string, then seven values for the resisting moment, two for
    ''' the overturning moment, and finally an integer verdict flag.
    ''' </summary>
    Public Sub WriteFrameStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim temp As Single, temp1 As Single, temp2 As Single
        Dim temp3 As Single, temp4 As Single, temp5 As Single, temp6 As Single
        Dim nFlag As Integer
        Dim str1 As String
        str1 = ""
        ' This string is read only to advance the file past that record and is never printed.
        ' Removing the read would shift every later value.
        Input(nFileNum, str1)
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("依据规范GB51210,盘扣式模板支架应进行整体抗倾覆验算。", False)
            Call .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            Call WriteS_U_D("        M&T&<M&R&", True, False)
            Call WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
            Call WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
            WriteSpace(16, False)
            ' The picture path is strPath concatenated directly with BMP\WK-Stability.bmp, so
            ' strPath must already end in a path separator.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("", False)

            Input(nFileNum, temp)
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            Input(nFileNum, temp4)
            Input(nFileNum, temp5)
            Input(nFileNum, temp6)
            Call WriteS_U_D("抗倾覆力矩：", True, False)
            ' The middle operand is derived here as temp2/temp1/temp3 rather than read. Because
            ' this is Single arithmetic, a zero temp1 or temp3 yields an infinite or NaN value
            ' instead of raising an exception. The printed result, temp6, is stored and not
            ' recomputed from these operands.
            Call WriteS_U_D("M&R&=" & Format(temp, "###0.000") & "#2#×" & Format(temp1, "###0.000") _
           & "×(" & Format(temp2 / temp1 / temp3, "###0.000") & "+" & Format(temp4, "###0.000") & ")+2×(" _
           & Format(temp5, "###0.000") & "×" & Format(temp, "###0.000") & "×" & Format(temp1, "###0.000") & ")×" & Format(temp, "###0.000") _
           & "/2=" & Format(temp6, "###0.000") & "kN.m", True, False)
            Input(nFileNum, temp)
            Input(nFileNum, temp1)
            Call WriteS_U_D("倾覆力矩：", True, False)
            ' The overturning moment line prints a fixed 3 times gfImp_XiShu times temp, with
            ' temp1 as the stored result.
            Call WriteS_U_D("M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(temp, "###0.000") & " = " & Format(temp1, "###0.000") & "kN.m", True, False)

            ' Only a flag of exactly 1 counts as passing. Any other value prints the failing text
            ' plus a suggestion to widen the support or take other measures to increase resistance
            ' to overturning.
            Input(nFileNum, nFlag)
            If nFlag = 1 Then
                Call SetRed_Color(False)
                Call WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                Call SetGreen_Color(False)
                Call WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                Call WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)

                ' gblnOpt is only cleared here; nothing in this file sets it back to True.
                gblnOpt = False
            End If
            Call SetDefault(False)


        End With
    End Sub
End Class
