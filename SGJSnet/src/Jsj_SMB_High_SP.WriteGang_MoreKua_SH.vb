' Builds parts of a formwork-support calculation report. Each method reads precomputed numbers
' from an already open file, in sequence, using VB Input, and inserts formatted formula lines into
' frmTestMyControl.MyRechTxt1. Apart from dividing section dimensions by 10 in WritePlateSect,
' nothing is calculated here; every printed result is a value read from the file. Each method's
' Input calls must therefore match the order and count of values in the file exactly, or every
' later value lands in the wrong place. Every failed check clears the shared flag gblnOpt, and
' WriteWood_SanKua_SH calls WritePlateSect partway through, so both read from the same stream.
Option Strict Off
Option Explicit On

Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

    ''' <summary>
    ''' Writes the timber-joist section: loads, bending, shear, support force and deflection. The
    ''' first value read, nKuaUp, sets the beam model for every formula. With 1 it uses three-span
    ''' coefficients (0.1, 0.6, 1.1, 0.677), with 2 it uses simply supported ones (0.125, 0.5, 1.0,
    ''' 5/384), and any other value uses two-span ones (0.125, 0.625, 1.25, 0.521). Only the printed
    ''' coefficients change with nKuaUp; the number of values read does not.
    ''' </summary>
    Private Sub WriteWood_SanKua_SH(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim temp1 As Single, temp2 As Single, temp3 As Single, temp4 As Single, temp5 As Single
        Dim ss As Integer, nKuaUp As Integer
        With frmTestMyControl.MyRechTxt1
            ' nKuaUp must be the first value in this section's data, because all three later
            ' Select Case blocks depend on it.
            Input(nFileNum, nKuaUp)
            .InsertLineString("")
            Select Case nKuaUp
                Case 1
                    .InsertString("应按照三跨连续梁计算。")
                Case 2
                    .InsertString("应按照简支梁计算。")
                Case Else
                    .InsertString("应按照两跨连续梁计算。")
            End Select
            .InsertLineString("")
            WriteT2("4.1 荷载计算")
            ' Reads the support point load, the span La and the resulting line load, in that
            ' order. The third value is printed as the quotient and is not recomputed.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            WriteZWL_U_D("木方的荷载应为面板最大支座点荷载转化为沿木方长度方向的单位长度线荷载, 则")
            WriteZWL_U_D("均布荷载 q&m& = N&m&/L&a& = " & Format(temp1, "###0.000") & "/" & Format(temp2, "###0.000") _
            & "=" & Format(temp3, "###0.000") & "kN/m")
            WriteT2("4.2 强度验算")
            WriteT3("4.2.1 强度计算")
            ' Here the first value read is the span La and the second is the line load qm. The
            ' moment line prints qm first, then La twice to show the square, then the result read
            ' from the file.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            ' Cases 2 and Else print the same 0.125 coefficient, because a simple span and a
            ' two-span continuous beam share the same maximum moment.
            Select Case nKuaUp
                Case 1
                    WriteZW_U_D("最大弯矩 M = 0.1q&m&L&a&#2# = 0.1×" & Format(temp2, "###0.00"))
                Case 2
                    WriteZW_U_D("最大弯矩 M = 0.125q&m&L&a&#2# = 0.125×" & Format(temp2, "###0.00"))
                Case Else
                    WriteZW_U_D("最大弯矩 M = 0.125q&m&L&a&#2# = 0.125×" & Format(temp2, "###0.00"))
            End Select
            WriteZWL_U_D("×" & Format(temp1, "###0.00") & "×" & Format(temp1, "###0.00") & _
            "=" & Format(temp3, "###0.000") & "kN.m")
            ' Reads three values for shear: the line load, the span and the shear result, in that
            ' order.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            Select Case nKuaUp
                Case 1
                    WriteZW_U_D("最大剪力 Q=0.6q&m&L&a& = 0.6×")
                Case 2
                    WriteZW_U_D("最大剪力 Q=0.5q&m&L&a& = 0.5×")
                Case Else
                    WriteZW_U_D("最大剪力 Q=0.625q&m&L&a& = 0.625×")
            End Select
            .InsertString(Format(temp1, "###0.000") & "×")
            .InsertString(Format(temp2, "###0.000") & "=")
            .InsertString(Format(temp3, "###0.000") & "kN")
            .InsertLineString("")
            ' Reads the three support-force values in the same load, span, result order as the
            ' shear values.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            Select Case nKuaUp
                Case 1
                    WriteZW_U_D("最大支座力 N=1.1q&m&L&a& = 1.1×")
                Case 2
                    WriteZW_U_D("最大支座力 N=1.0q&m&L&a& = 1.0×")
                Case Else
                    WriteZW_U_D("最大支座力 N=1.25q&m&L&a& = 1.25×")
            End Select
            .InsertString(Format(temp1, "###0.000") & "×")
            .InsertString(Format(temp2, "###0.000") & "=")
            .InsertString(Format(temp3, "###0.000") & "kN")
            .InsertLineString("")
            .InsertString("木方的截面力学参数为")
            .InsertLineString("")
            ' WritePlateSect consumes its own section-property values from this file at this
            ' point, so the file must hold them between the support-force data and the
            ' bending-check data.
            WritePlateSect(nFileNum)
            WriteT3("4.2.2 验算结论")
            WriteT3("4.2.2.1 抗弯强度")
            ' Reads in the order moment, section modulus W, computed stress, allowable stress.
            ' temp4 is read before temp3 so that temp3 can hold the allowable value for the
            ' message.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp4)
            Input(nFileNum, temp3)
            WriteZWL_U_D("抗弯计算强度 f = M/W =" & Format(temp1, "###0.000") & "×10#6#/" & _
            Format(temp2, "###0.0") & "=" & Format(temp4, "###0.00") & "N/mm#2#")
            ' A flag of 1 means the check passed. Any other value prints the failure text and
            ' clears gblnOpt. That flag stays False for the rest of the run, so one failed check
            ' marks the whole report.
            Input(nFileNum, ss)
            If ss = 1 Then
                WriteW("木方的抗弯计算强度小于" & Format(temp3, "###0.0") & "N/mm#2#,满足要求!", _
                True, True, False)
            Else
                WriteW("木方的抗弯计算强度大于" & Format(temp3, "###0.0") & "N/mm#2#,不满足要求!建议增加木方根数或减小立杆纵距！", _
                False, True, True)
                gblnOpt = False
            End If

            WriteT3("4.2.2.2 抗剪强度")
            ' Reads shear force, width b, height h and the resulting shear stress. These are
            ' followed by the allowable stress and the pass flag.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            Input(nFileNum, temp4)
            WriteZWL_U_D("抗剪计算强度 T = 3Q/2bh =" & "3×" & Format(temp1, "###0") & "/(2×" & Format(temp2, "###0") & "×" & Format(temp3, "###0") & ")=" & Format(temp4, "###0.000") & "N/mm#2#")
            Input(nFileNum, temp1)
            Input(nFileNum, ss)
            If ss = 1 Then
                WriteW("木方的抗剪强度 T < [T]=" & Format(temp1, "###0.0") & "N/mm#2#,满足要求!", _
                True, True, False)
            Else
                WriteW("木方的抗剪强度 T > [T]=" & Format(temp1, "###0.0") & "N/mm#2#,不满足要求!", _
                False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
            SetDefault()

            WriteT2("4.3 刚度验算")
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            Input(nFileNum, temp4)
            Input(nFileNum, temp5)
            .InsertString("挠度计算按照规范要求采用静荷载标准值，参照强度计算过程，可得，")
            .InsertLineString("")
            WriteT3("4.3.1 荷载")
            WriteZWL_U_D("　q&n&=" & Format(temp1, "###0.000") & "kN/m")

            WriteT3("4.3.2 验算结论")
            Select Case nKuaUp
                Case 1
                    WriteZW_U_D("最大变形v=0.677q&n&L&a&#4#/100EI=0.677×")
                Case 2
                    WriteZW_U_D("最大变形v=5q&n&L&a&#4#/384EI=5/3.84×")
                Case Else
                    WriteZW_U_D("最大变形v=0.521q&n&L&a&#4#/100EI=0.521×")
            End Select
            .InsertString(Format(temp1, "###0.000") & "×")
            ' temp2 is the span La, and WriteUpNote("4") after it shows the span raised to the
            ' fourth power.
            .InsertString(Format(temp2, "###0.0"))
            WriteUpNote("4")
            .InsertString("/(100×" & Format(temp3, "###0.00"))
            .InsertString("×" & Format(temp4, "###0.0") & ")")
            .InsertString("=" & Format(temp5, "###0.000") & "mm")
            .InsertLineString("")
            ' The value read here is the span again. The message prints it over 250 as the
            ' deflection limit.
            Input(nFileNum, temp1)
            Input(nFileNum, ss)
            If ss = 1 Then
                WriteW("木方的最大挠度小于" & Format(temp1, "###0.0") & "/250,满足要求!", _
                True, True, False)
            Else
                WriteW("木方的最大挠度大于" & Format(temp1, "###0.0") & "/250,不满足要求!建议增加木方根数或减小立杆纵距！", _
                     False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
            SetDefault()
        End With
    End Sub

    ''' <summary>
    ''' Writes the steel-tube continuous-beam section: intro text, three load and result diagrams,
    ''' the bending check and the deflection check. nKK chooses both the intro wording and which
    ''' diagram set is inserted. Reading order is: one intro value, max moment, max deflection, max
    ''' support force, moment, W, stress, pass flag, deflection limit, pass flag.
    ''' </summary>
    Private Sub WriteGang_MoreKua_SH(ByVal nKK As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim temp1 As Single, temp2 As Single, temp3 As Single, temp4 As Single
        Dim ss As Integer
        With frmTestMyControl.MyRechTxt1
            WriteT2("1 计算简图和受力图")

            ' Each branch for nKK from 0 to 7 reads exactly one value into temp1, so later reads
            ' stay aligned whatever the wording. The value is printed only for nKK 0 and 1; for 6
            ' and 7 it chooses between the uniform-load and point-load text.
            If nKK = 0 Then
                .InsertString("横向支撑钢管按照集中荷载作用下的连续梁计算")
                .InsertLineString("")
                Input(nFileNum, temp1)
                .InsertString("集中荷载P取纵向板底支撑传递力，P=" & Format(temp1, "###0.00") & "kN")
                .InsertLineString("")
            ElseIf nKK = 1 Then
                .InsertString("横向支撑钢管按照均匀荷载作用下的连续梁计算")
                .InsertLineString("")
                Input(nFileNum, temp1)
                .InsertString("均匀荷载Q取木方底支撑传递力，Q=" & Format(temp1, "###0.00") & "kN/m")
                .InsertLineString("")
            ElseIf nKK = 2 Then
                .InsertString("横向支撑钢管按照集中荷载作用下的连续梁计算。")
                .InsertLineString("")
                Input(nFileNum, temp1)
                .InsertString("集中荷载P取木方支撑传递力。")
                .InsertLineString("")
            ElseIf nKK = 3 Then
                .InsertString("纵向支撑钢管按照集中荷载作用下的连续梁计算。")
                .InsertLineString("")
                Input(nFileNum, temp1)
                .InsertString("集中荷载P取横向支撑钢管传递力。")
                .InsertLineString("")
            ElseIf nKK = 4 Or nKK = 5 Then
                .InsertString("外龙骨按照集中荷载作用下的连续梁计算。")
                .InsertLineString("")
                Input(nFileNum, temp1)
                .InsertString("集中荷载P取横向支撑钢管传递力。")
                .InsertLineString("")
            ElseIf nKK = 6 Or nKK = 7 Then
                Input(nFileNum, temp1)
                ' For the column-hoop cases, a value above 1 selects the uniform-load description;
                ' 1 or less selects the point-load one.
                If temp1 > 1 Then
                    .InsertString("柱箍按照均布荷载作用下的连续梁计算。")
                    .InsertLineString("")
                    .InsertString("均布荷载小钢模面板传递力。")
                    .InsertLineString("")
                Else
                    .InsertString("柱箍按照集中荷载作用下的连续梁计算。")
                    .InsertLineString("")
                    .InsertString("集中荷载P取木方传递力。")
                    .InsertLineString("")
                End If
            End If

            WriteSpace(16)
            ' nKK 0, 1, 3, 4 and 7 use the *_LBEAM.WMF files. Every other value, including 2, 5
            ' and 6, uses *_GBEAM.WMF. The same test is repeated before each of the five pictures,
            ' so both sets must hold all five files.
            If nKK = 0 Or nKK = 1 Or nKK = 3 Or nKK = 4 Or nKK = 7 Then
                ' strWork is joined straight onto the file name, so it must already end with a
                ' path separator.
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100, True)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_GBEAM.WMF", 100, 100, True)
            End If
            SetDefault()
            WriteSpace(28)
            .InsertString("支撑钢管计算简图")
            .InsertLineString("")
            WriteSpace(16)
            If nKK = 0 Or nKK = 1 Or nKK = 3 Or nKK = 4 Or nKK = 7 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100, True)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_GBEAM.WMF", 100, 100, True)
            End If
            SetDefault()
            WriteSpace(28)
            .InsertString("支撑钢管弯矩图(kN.m)")
            .InsertLineString("")
            WriteSpace(16)
            If nKK = 0 Or nKK = 1 Or nKK = 3 Or nKK = 4 Or nKK = 7 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100, True)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_GBEAM.WMF", 100, 100, True)
            End If
            SetDefault()
            WriteSpace(28)
            .InsertString("支撑钢管剪力图(kN)")
            .InsertLineString("")

            WriteT2("2 强度验算")
            .InsertString("经过连续梁的计算得到")
            .InsertLineString("")
            Input(nFileNum, temp4)
            .InsertString("最大弯矩 Mz = M")
            WriteDownNote("max")
            .InsertString("=" & Format(temp4, "###0.000") & "kN.m")
            .InsertLineString("")
            ' The second value is the maximum deflection. It is kept in temp3 and printed only in
            ' the stiffness conclusion near the end, so temp3 must not be reused before then.
            Input(nFileNum, temp4)
            temp3 = temp4
            Input(nFileNum, temp4)
            .InsertString("最大支座力 Fz = Q")
            WriteDownNote("max")
            .InsertString("=" & Format(temp4, "###0.000") & "kN")
            .InsertLineString("")

            ' Reads moment, section modulus W and the resulting bending stress. The stress line
            ' prints moment×10⁶/W.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp4)
            .InsertString("抗弯计算强度 fz = Mz/W ")
            .InsertString("=" & Format(temp1, "###0.000") & "×10")
            WriteUpNote("6")
            .InsertString("/" & Format(temp2, "###0.0"))
            .InsertString("=" & Format(temp4, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertLineString("")
            ' A flag of 1 passes. Any other value prints the failure text and clears gblnOpt.
            Input(nFileNum, ss)
            If ss = 1 Then
                WriteW("支撑钢管的抗弯计算强度小于设计强度,满足要求!", _
                True, True, False)
            Else
                WriteW("支撑钢管的抗弯计算强度大于设计强度,不满足要求!建议增加支撑钢管根数！", _
                False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
            SetDefault()

            WriteT2("3 刚度验算")
            WriteT3("3.1 刚度验算受力图")
            .InsertString("变形的计算按照规范要求采用静荷载标准值，受力图与计算结果如下：")
            .InsertLineString("")
            WriteSpace(16)
            If nKK = 0 Or nKK = 1 Or nKK = 3 Or nKK = 4 Or nKK = 7 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100, 100, True)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork & "CV_GBEAM.WMF", 100, 100, True)
            End If
            SetDefault()
            WriteSpace(28)
            .InsertString("支撑钢管变形计算受力图")
            .InsertLineString("")
            WriteSpace(16)
            If nKK = 0 Or nKK = 1 Or nKK = 3 Or nKK = 4 Or nKK = 7 Then
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100, True)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100, 100, True)
            End If
            SetDefault()
            WriteSpace(28)
            .InsertString("支撑钢管变形图(mm)")
            .InsertLineString("")

            WriteT3("3.2 刚度验算结论")
            WriteZWL_U_D("最大变形 v&max& = " & Format(temp3, "###0.000") & "mm")
            ' This value is the span used as the limit numerator. The printed limit is that value
            ' over 150, together with 10 mm.
            Input(nFileNum, temp1)
            Input(nFileNum, ss)
            If ss = 1 Then
                WriteW("支撑钢管的最大挠度小于" & Format(temp1, "###0.0") & "/150与10mm,满足要求!", _
                True, True, False)
            Else
                WriteW("支撑钢管的最大挠度大于" & Format(temp1, "###0.0") & "/150与10mm,不满足要求!建议增加支撑钢管根数！", _
                False, True, True)
                gblnOpt = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the load-calculation part for the formwork: concrete and rebar line load, formwork
    ''' self-weight, variable load, then the factored line load and point load. The heading number
    ''' comes from strNo. The load factors are printed from fDeadL_XiShu and fLiveL_XiShu, not read
    ''' from the file. The file supplies 19 values in all.
    ''' </summary>
    Private Sub Write_MB_ProduceA_SH(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim temp1 As Single, temp2 As Single, temp3 As Single, temp4 As Single, temp5 As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。")
            .InsertLineString("")
            WriteT2(strNo & ".1 荷载的计算")
            .InsertLineString("")

            ' Reads the load term, depth D, span La and result q1. temp4 is left unused here.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            Input(nFileNum, temp5)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            WriteZWL_U_D("q&1& = (G&2k&+G&3k&)×D× L&a&= " & Format(temp1, "###0.000") & "×" & Format(temp2, "###0.000") _
            & "×" & Format(temp3, "###0.000") & "=" & Format(temp5, "###0.000") & "kN/m")
            .InsertLineString("")
            ' Reads G1k, La, D, B and q2. B is printed twice, once inside the bracket and once as
            ' the divisor.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            Input(nFileNum, temp4)
            Input(nFileNum, temp5)
            .InsertString("(2)模板的自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            WriteZWL_U_D("q&2& = G&1k&×L&a&×(2D+B)/B= " & Format(temp1, "###0.000") & "×" & _
            Format(temp2, "###0.000") & "×(2×" & Format(temp3, "###0.000") & "+" & Format(temp4, "###0.000") & ")/" _
            & Format(temp4, "###0.000") & "=" & Format(temp5, "###0.000") & "kN/m")
            .InsertLineString("")
            .InsertString("(3)可变荷载(kN)：")
            .InsertLineString("")
            ' Reads the five variable-load values. The first two are printed as the bracketed sum,
            ' followed by B, La and the result P1.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            Input(nFileNum, temp4)
            Input(nFileNum, temp5)
            WriteZW_U_D("P&1&=(Q&1k&+Q&3k1&+Q&4k&)×B×L&a&")
            WriteZWL_U_D(" = (" & Format(temp1, "###0.000") & "+" & Format(temp2, "###0.000") & ")×" _
            & Format(temp3, "###0.000") & "×" & Format(temp4, "###0.000") & "=" & Format(temp5, "###0.000") & "kN")

            ' Reads q1, q2 and the factored qm. The same dead-load factor field is printed in
            ' front of both q1 and q2.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            WriteZW_U_D("q&m& = γ&G&q&1&+γ&G&q&2& = ")
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
            .InsertString(Format(temp1, "###0.000") & "+")
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
            .InsertString(Format(temp2, "###0.000") & "=")
            .InsertString(Format(temp3, "###0.000") & "kN/m")
            .InsertLineString("")
            ' Reads P1 and the factored Pm, and prints them with the live-load factor field.
            Input(nFileNum, temp1)
            Input(nFileNum, temp2)
            WriteZW_U_D("P&m& = γ&Q&P&1& = ")
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
            .InsertString(Format(temp1, "###0.000") & "=")
            .InsertString(Format(temp2, "###0.000") & "kN")
            .InsertLineString("")
        End With
    End Sub

    Public Sub WritePlateSect(ByVal nFileNum As Integer)
        Dim temp1 As Single, temp2 As Single, temp3 As Single, ss As Long
        With frmTestMyControl.MyRechTxt1
            ' ss decides how many values follow, so the file producer must write a flag that
            ' matches the data after it.
            Input(nFileNum, ss)
            If ss = 0 Then
                Input(nFileNum, temp3)
                WriteZW_U_D("截面抵抗矩 W = " & Format(temp3, "###0.00") & "cm")
                WriteUpNote("3")
                .InsertString("；")
                .InsertLineString("")
                Input(nFileNum, temp3)
                WriteZW_U_D("截面惯性矩 I = " & Format(temp3, "###0.00") & "cm")
                WriteUpNote("4")
                .InsertString("；")
                .InsertLineString("")
            Else
                .InsertString("本算例中，截面惯性矩I和截面抵抗矩W分别为:")
                .InsertLineString("")
                Input(nFileNum, temp1)
                Input(nFileNum, temp2)
                Input(nFileNum, temp3)
                WriteSpace(12)
                WriteZW_U_D("截面抵抗矩 W = b&m&h&m&#2#/6 = " & Format(temp1 / 10, "###0.00") & "×")
                .InsertString(Format(temp2 / 10, "###0.00") & "×")
                .InsertString(Format(temp2 / 10, "###0.00"))
                .InsertString("/6 = " & Format(temp3, "###0.00") & "cm")
                WriteUpNote("3")
                .InsertString("；")
                .InsertLineString("")
                Input(nFileNum, temp3)
                WriteSpace(12)
                WriteZW_U_D("截面惯性矩 I = b&m&h&m&#3#/12 = " & Format(temp1 / 10, "###0.00") & "×")
                .InsertString(Format(temp2 / 10, "###0.00") & "×")
                .InsertString(Format(temp2 / 10, "###0.00") & "×")
                .InsertString(Format(temp2 / 10, "###0.00"))
                .InsertString("/12 = " & Format(temp3, "###0.00") & "cm")
                WriteUpNote("4")
                .InsertString("；")
                .InsertLineString("")
                .InsertLineString("式中：b&m&为木方截面宽度，h&m&为木方截面高度。")
            End If
        End With
    End Sub

End Class
