' Writes the panel and support-pipe calculation sections of a report into the rich text control
' frmTestMyControl.MyRechTxt1. Every number comes from the sequential file nFileNum through Input,
' interleaved with fixed Chinese text, formatted values, superscript/subscript helpers and
' inserted diagrams. The file must therefore supply its values in exactly the order these methods
' read them. The shared flag Bln chooses whether strength formulas show the importance coefficient
' with fXisu, and every failed check clears gblnOpt. Scratch variables are reused for unrelated
' values as reading advances, so their names do not describe what they hold.
Option Explicit On

Imports SGJSnet.Application
Imports System.Math
Imports System.Object

Imports VDraw.VDraw5
Imports VDraw.VDraw5.CELL5

Imports System.Data.SqlClient

Partial Public Class AppSlabJH
    Inherits ClsBK

    '*******写入页面面板
    Private Sub WriteMian_JianZhi(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Prints the panel's section properties, then the bending strength check and the
        ' deflection check. Each Input consumes one value in sequence, so adding, removing or
        ' reordering a read shifts every later number in the report.
        Dim W1 As Single, W2 As Single '抗弯计算强度
        Dim StrW1 As Single, StrW2 As Single
        Dim I1 As Single, I2 As Single, I3 As Single
        Dim M1 As Single, M2 As Single, farea As Single
        Dim Q1 As Single, Q2 As Single, q As Single, l As Single
        Dim M As Single, V1 As Single, V2 As Single, B1 As Single, v As Single
        Dim fh As Single
        Dim dblM As Double
        Dim i As Long
        With frmTestMyControl.MyRechTxt1
            ' The first two values are the section modulus W and the moment of inertia I;
            ' WriteUpNote adds the 3 and 4 exponents after "cm".
            Input(nFileNum, StrW1)
            Input(nFileNum, StrW2)

            .InsertString("面板的截面惯性矩I和截面抵抗矩W分别为:", False)
            .InsertLineString("", False)
            .InsertString("W=" & Format(StrW1, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("     I=" & Format(StrW2, "###0.000") & "cm", False)
            WriteUpNote("4", False)
            .InsertString("", False)
            .InsertLineString("", False)

            '两种计算形式的公式不同
            WriteT3("(1)抗弯强度计算", False)
            .InsertLineString("", False)
            ' When Bln is False the plain f = M/W form is printed. When it is True the γ0 form is
            ' printed instead, and the substituted line further down multiplies by fXisu under the
            ' same test, so both places must branch on Bln together.
            If (Bln = False) Then
                .InsertString("             f = M / W < [f]", False)
                .InsertLineString("", False)
                .InsertString("其中 f —— 面板的抗弯强度计算值(N/mm", False)
                WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)
            Else
                ' WriteZW_U_D is used instead of InsertString because the text carries the &0&
                ' index marker after γ.
                WriteZW_U_D("             f = γ&0&M / W < [f]", False, False)
                .InsertLineString("", False)
                .InsertString("其中 f —— 面板的抗弯强度计算值(N/mm", False)
                WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)
                WriteZW_U_D("　　 γ&0& —— 结构重要性系数；", False, False)
                .InsertLineString("", False)
            End If
            .InsertString("　　 M —— 面板的最大弯矩(N.mm)；", False)
            .InsertLineString("", False)
            .InsertString("　　 W —— 面板的净截面抵抗矩；", False)
            .InsertLineString("", False)

            ' Here fh holds the design strength [f]. The same variable is overwritten a few reads
            ' later by the computed moment.
            Input(nFileNum, fh)
            .InsertString("   [f] —— 面板的抗弯强度设计值，取", False)
            .InsertString(Format(fh, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' M1 is the moment coefficient shown in M = M1·ql² and reused in the substituted
            ' expression. Q1 is consumed without being printed, and M2 is held back as the
            ' numerator coefficient of the deflection formula.
            Input(nFileNum, M1)
            Input(nFileNum, Q1)
            Input(nFileNum, M2)

            .InsertString("            M = " & Format(M1, "###0.000") & "ql", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, Q2)
            Input(nFileNum, q)

            .InsertString("其中 q —— 荷载设计值(kN/m)；", False)
            .InsertLineString("", False)

            ' The substituted moment prints as M1×(Q2×StrW1 + q×StrW2)×l×l = fh in kN·m. For
            ' example, M1=0.1, Q2=1.2, StrW1=5, q=1.4, StrW2=2 and l=0.3 give 0.1×(6+2.8)×0.09 =
            ' 0.079.
            Input(nFileNum, StrW1)
            Input(nFileNum, StrW2)
            Input(nFileNum, l)
            Input(nFileNum, fh)

            .InsertString("经计算得到 M = " & Format(M1, "###0.000"), False)
            .InsertString("×(" & Format(Q2, "###0.00"), False)
            .InsertString("×" & Format(StrW1, "###0.000"), False)
            .InsertString("+" & Format(q, "###0.00"), False)
            .InsertString("×" & Format(StrW2, "###0.000"), False)

            .InsertString(")×" & Format(l, "###0.000"), False)
            .InsertString("×" & Format(l, "###0.000"), False)
            .InsertString("=" & Format(fh, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            ' StrW1 now carries M in kN·m, StrW2 carries W, and l receives the stress. The printed
            ' ×1000×1000 turns kN·m into N·mm, e.g. 0.0792×10⁶/24000 = 3.30 N/mm². W is shown
            ' without decimals.
            Input(nFileNum, StrW1)
            Input(nFileNum, StrW2)
            Input(nFileNum, l)
            .InsertString("经计算得到面板", False)
            If (Bln = False) Then
                .InsertString("抗弯计算强度 f = M/W = ", False)
            Else
                WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format(fXisu, "###0.00") & "×", False, False)
            End If
            .InsertString(Format(StrW1, "###0.000") & "×1000×1000/", False)
            .InsertString(Format(StrW2, "###0") & "=", False)
            .InsertString(Format(l, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("", False)
            .InsertLineString("", False)
            ' This is the pass flag from the file. Only 1 takes the passing branch; any other
            ' value, including 0, prints the failure advice and clears gblnOpt.
            Input(nFileNum, i)
            If (i = 1) Then
                WriteW("面板的抗弯强度验算 f < [f],满足要求!", True, True, False)
            Else
                WriteW("面板的抗弯强度验算 f > [f],不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            WriteT3("(2)挠度计算", False)
            .InsertLineString("", False)
            ' M2, read earlier, becomes the coefficient in v = M2·ql⁴/384EI, checked against
            ' l/250.
            .InsertString("             v = " & Format(M2, "###0") & "ql", False)
            WriteUpNote("4", False)
            .InsertString(" / 384EI", False)
            .InsertString(" < [v] = l / 250", False)
            .InsertLineString("", False)
            Input(nFileNum, StrW1)
            Input(nFileNum, StrW2)
            Input(nFileNum, l)
            Input(nFileNum, I1)
            Input(nFileNum, fh)
            .InsertString("面板最大挠度计算值 v = " & Format(M2, "###0"), False)
            .InsertString("×" & Format(StrW1, "###0.000"), False)
            .InsertString("×" & Format(StrW2, "###0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384" & "×" & Format(l, "###0"), False)
            .InsertString("×" & Format(I1, "###0"), False)
            .InsertString(")=" & Format(fh, "###0.000") & "mm", False)
            .InsertLineString("", False)

            ' StrW1 now holds the span quoted in the l/250 wording; for example, 300.0/250
            ' corresponds to an allowance of 1.2 mm.
            Input(nFileNum, StrW1)
            Input(nFileNum, i)
            If (i = 1) Then
                WriteW("面板的最大挠度小于" & Format(StrW1, "###0.0") & "/250,满足要求!", True, True, False)
            Else
                WriteW("面板的最大挠度大于" & Format(StrW1, "###0.0") & "/250,不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

        End With
    End Sub
    ''' <summary>
    ''' Prints check (4), the panel bending under a fixed 2.5 kN concentrated load plus the
    ''' distributed load, using M = 0.25Pl + 0.125ql². It follows the same fixed read order and
    ''' scratch-variable reuse as the panel method, and it has no Bln branch, so the γ0 form never
    ''' appears here.
    ''' </summary>
    Private Sub WriteMian_JZ_JianZhi(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)


        Dim W1 As Single, W2 As Single
        Dim StrW1 As Single, StrW2 As Single
        Dim I1 As Single, I2 As Single, I3 As Single
        Dim M1 As Single, M2 As Single, farea As Single
        Dim Q1 As Single, Q2 As Single, q As Single, l As Single
        Dim M As Single, V1 As Single, V2 As Single, B1 As Single, v As Single
        Dim fh As Single, fbz As Single, fad As Single
        Dim dblM As Double
        Dim i As Long

        With frmTestMyControl.MyRechTxt1
            WriteT3("(4)2.5kN集中荷载作用下抗弯强度计算", False)
            .InsertLineString("", False)
            ' This value is consumed only to keep later reads aligned. i is overwritten by the
            ' pass flag at the end.
            Input(nFileNum, i)
            .InsertString("经过计算得到面板跨中最大弯矩计算公式为 M = ", False)
            .InsertString("0.25Pl+0.125ql", False)
            WriteUpNote("2", False)
            .InsertString("", False)
            .InsertLineString("", False)

            ' The width arrives in metres and ×1000 prints it in mm, e.g. 0.9 becomes 900.000mm.
            Input(nFileNum, StrW1)

            .InsertString("面板的计算宽度为" & Format(StrW1 * 1000, "###0.000") & "mm", False)
            .InsertLineString("", False)
            .InsertString("集中荷载 P = 2.5kN", False)
            .InsertLineString("", False)
            ' The line load prints as q = 0.9×(StrW2×W1×StrW1 + W2×StrW1) = fad kN/m, with StrW1
            ' as the width factor in both terms. For example, 0.9×(1.2×0.5×0.9 + 0.3×0.9) = 0.729.
            Input(nFileNum, StrW1)
            Input(nFileNum, StrW2)
            Input(nFileNum, W1)
            Input(nFileNum, W2)
            Input(nFileNum, fad)
            '线均布载QstandardSlab
            .InsertLineString("考虑0.9的结构重要系数，静荷载标准值:", False)
            .InsertString("q=0.9×(" & Format(StrW2, "###0.000"), False)
            .InsertString("×" & Format(W1, "###0.000"), False)
            .InsertString("×" & Format(StrW1, "###0.000"), False)

            .InsertString("+" & Format(W2, "###0.000"), False)

            .InsertString("×" & Format(StrW1, "###0.000"), False)
            .InsertString(")=" & Format(fad, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' The span also arrives in metres and is printed in mm.
            Input(nFileNum, StrW1)
            .InsertString("面板的计算跨度 l = " & Format(StrW1 * 1000, "###0.000") & "mm", False)
            .InsertLineString("", False)
            '抗弯强度计算结果
            Input(nFileNum, W2)
            Input(nFileNum, W1)
            Input(nFileNum, M1)
            Input(nFileNum, M2)
            Input(nFileNum, StrW1)
            Input(nFileNum, StrW2)
            Input(nFileNum, fad)
            .InsertLineString("经计算得到: ", False)

            .InsertString("M=" & Format(M1, "###0.000"), False)
            .InsertString("×0.9×" & Format(W1, "###0.00") & "×2.5", False)

            .InsertString("×" & Format(StrW2, "###0.000") & "+", False)
            .InsertString(Format(M2, "###0.000"), False)
            .InsertString("×" & Format(W2, "###0.00"), False)
            .InsertString("×" & Format(StrW1, "###0.000"), False)

            .InsertString("×" & Format(StrW2, "###0.000"), False)
            .InsertString("×" & Format(StrW2, "###0.000"), False)
            .InsertString("=" & Format(fad, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            ' This is the same stress step as the panel check: M×10⁶/W, with the result shown from
            ' fbz.
            Input(nFileNum, StrW1)
            Input(nFileNum, StrW2)
            Input(nFileNum, fbz)
            .InsertString("经计算得到面板", False)
            .InsertString("抗弯计算强度 f = M/W = ", False)
            .InsertString(Format(StrW1, "###0.000") & "×1000×1000/", False)
            .InsertString(Format(StrW2, "###0") & "=", False)
            .InsertString(Format(fbz, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("", False)
            .InsertLineString("", False)
            ' A flag of 1 passes; any other value clears gblnOpt.
            Input(nFileNum, i)
            If (i = 1) Then
                WriteW("面板的抗弯强度验算 f < [f],满足要求!", True, True, False)
            Else
                WriteW("面板的抗弯强度验算 f > [f],不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

        End With
    End Sub
    '横向支撑钢管计算
    Private Sub WriteGang_MoreKua(ByVal nKK As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        ' Describes a continuous-beam result for the support member selected by nKK. It then
        ' inserts five diagrams (sketch, moment, shear, deflection load and deflection), each
        ' followed by a caption, and prints the maximum moment, deflection and support force
        ' before the strength and deflection checks.
        Dim Po As Single, l As Single, q As Single
        Dim M As Single, W As Single, Dong As Single
        Dim A1 As Single, A2 As Single, Fa As Single
        Dim Vmax As Single, Vmax_St As Single, i As Integer, v As Single
        Dim fKangjian As Single

        With frmTestMyControl.MyRechTxt1


            ' Every listed nKK branch reads exactly one value before the common part. Any nKK
            ' outside 0–7 prints no intro and reads nothing, so the next read becomes the maximum
            ' moment.
            If (nKK = 0) Then '集中
                .InsertString("横向支撑钢管按照集中荷载作用下的连续梁计算", False)
                .InsertLineString("", False)
                Input(nFileNum, Po)
                .InsertString("集中荷载P取纵向板底支撑传递力，P=" & Format(Po, "###0.00") & "kN", False)
                .InsertLineString("", False)
            ElseIf (nKK = 1) Then '均布
                .InsertString("横向支撑钢管按照均匀荷载作用下的连续梁计算", False)
                .InsertLineString("", False)
                Input(nFileNum, q)
                .InsertString("均匀荷载Q取次龙骨底支撑传递力，Q=" & Format(q, "###0.00") & "kN/m", False)
                .InsertLineString("", False)
            ElseIf (nKK = 2) Then
                .InsertString("横向支撑钢管按照集中荷载作用下的连续梁计算。", False)
                .InsertLineString("", False)
                Input(nFileNum, Po)
                .InsertString("集中荷载P取次龙骨支撑传递力。", False)
                .InsertLineString("", False)
            ElseIf (nKK = 3) Then
                .InsertString("纵向支撑钢管按照集中荷载作用下的连续梁计算。", False)
                .InsertLineString("", False)
                Input(nFileNum, Po)
                .InsertString("集中荷载P取横向支撑钢管传递力。", False)
                .InsertLineString("", False)
            ElseIf (nKK = 4 Or nKK = 5) Then '外龙骨
                .InsertString("外龙骨按照集中荷载作用下的连续梁计算。", False)
                .InsertLineString("", False)
                Input(nFileNum, Po)
                .InsertString("集中荷载P取横向支撑钢管传递力。", False)
                .InsertLineString("", False)
            ElseIf (nKK = 6 Or nKK = 7) Then
                ' For nKK 6 and 7 the value is not printed and only chooses the wording: Po above
                ' 1 gives the uniform-load text (e.g. 2), while 1 or less gives the
                ' concentrated-load text.
                Input(nFileNum, Po)
                If (Po > 1) Then
                    .InsertString("柱箍按照均布荷载作用下的连续梁计算。", False)
                    .InsertLineString("", False)
                    .InsertString("均布荷载小钢模面板传递力。", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("柱箍按照集中荷载作用下的连续梁计算。", False)
                    .InsertLineString("", False)
                    .InsertString("集中荷载P取次龙骨传递力。", False)
                    .InsertLineString("", False)
                End If
            End If
            WriteSpace(16, False)

            ' nKK 0, 1, 3, 4 and 7 use the *_LBEAM.WMF diagrams; every other value, such as 2, 5
            ' or 6, uses *_GBEAM.WMF. The same test is repeated for all five images and must stay
            ' identical in each place. Paths are built by direct concatenation onto strWork, so
            ' strWork has to end with its separator.
            If (nKK = 0 Or nKK = 1 Or nKK = 3 Or nKK = 4 Or nKK = 7) Then

                PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_GBEAM.WMF", 100, 100, True, False)
            End If
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("支撑钢管计算简图", False)
            .InsertLineString("", False)
            '绘制弯矩图
            WriteSpace(16, False)

            If (nKK = 0 Or nKK = 1 Or nKK = 3 Or nKK = 4 Or nKK = 7) Then
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_GBEAM.WMF", 100, 100, True, False)
            End If
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("支撑钢管弯矩图(kN.m)", False)
            .InsertLineString("", False)
            WriteSpace(16, False)

            If (nKK = 0 Or nKK = 1 Or nKK = 3 Or nKK = 4 Or nKK = 7) Then
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_GBEAM.WMF", 100, 100, True, False)
            End If
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("支撑钢管剪力图(kN)", False)
            .InsertLineString("", False)
            .InsertString("变形的计算按照规范要求采用静荷载标准值，受力图与计算结果如下：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)

            If (nKK = 0 Or nKK = 1 Or nKK = 3 Or nKK = 4 Or nKK = 7) Then
                PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork & "CV_GBEAM.WMF", 100, 100, True, False)
            End If
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("支撑钢管变形计算受力图", False)
            .InsertLineString("", False)
            WriteSpace(16, False)

            If (nKK = 0 Or nKK = 1 Or nKK = 3 Or nKK = 4 Or nKK = 7) Then
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100, 100, True, False)
            End If
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("支撑钢管变形图(mm)", False)
            .InsertLineString("", False)


            .InsertString("经过连续梁的计算得到", False)
            .InsertLineString("", False)

            ' M is reused three times: first for the maximum moment, then for the support force,
            ' then for the stress.
            Input(nFileNum, M)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(M, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            Input(nFileNum, v)
            .InsertString("最大变形 v", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(v, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' For column hoops, the maximum support force is also stored in the class fields
            ' m_fJointX (nKK 6) or m_fJointY (nKK 7), so it remains available after this call
            ' returns.
            Input(nFileNum, M)
            If (nKK = 6) Then
                m_fJointX = M
            ElseIf (nKK = 7) Then
                m_fJointY = M
            End If
            .InsertString("最大支座力 Q", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(M, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' A1 holds M in kN·m, A2 holds W, and M receives the stress. The ×10⁶ shown via
            ' WriteUpNote converts kN·m to N·mm, e.g. 0.5×10⁶/4490.0 = 111.36 N/mm².
            Input(nFileNum, A1)
            Input(nFileNum, A2)
            Input(nFileNum, M)


            If (Bln = False) Then
                .InsertString("抗弯计算强度 f = M/W = ", False)
            Else
                WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format(fXisu, "###0.00") & "×", False, False)
            End If
            .InsertString(Format(A1, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(A2, "###0.0"), False)
            .InsertString("=" & Format(M, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, i)
            If (i = 1) Then
                WriteW("支撑钢管的抗弯计算强度小于设计强度,满足要求!", True, True, False)
            Else
                WriteW("支撑钢管的抗弯计算强度大于设计强度,不满足要求!建议增加支撑钢管根数！", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
            ' A1 is the span quoted in the l/150 and 10mm wording; for example, 1200.0/150
            ' corresponds to 8 mm.
            Input(nFileNum, A1)
            Input(nFileNum, i)
            If (i = 1) Then
                WriteW("支撑钢管的最大挠度小于" & Format(A1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("支撑钢管的最大挠度大于" & Format(A1, "###0.0") & "/150与10mm,不满足要求!建议增加支撑钢管根数！", False, True, True)

                gblnOpt = False

            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Prints a three-span continuous-beam check for a steel pipe using the fixed coefficients
    ''' M=0.1ql², Q=0.6ql, N=1.1ql and v=0.677ql⁴/100EI, after inserting the BMP\15.0.1.BMP sketch
    ''' from strPath. Each formula reads its own group of values, so Po and LKua are rewritten by
    ''' every group and mean something different in each.
    ''' </summary>
    Private Sub WriteGang_SanKua(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim Po As Single, l As Single, q As Single, LKua As Single
        Dim Bi As Single, a1 As Single, a2 As Single, Fa As Single, flag As Integer
        Dim M As Single, V As Single, E As Single

        With frmTestMyControl.MyRechTxt1
            WriteSpace(32, False)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\15.0.1.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("按照三跨连续梁计算，计算公式如下:", False)
            .InsertLineString("", False)
            ' The line load is q = Po/LKua, e.g. 3.000/1.500 = 2.000 kN/m.
            Input(nFileNum, Po)
            Input(nFileNum, LKua)
            Input(nFileNum, q)
            .InsertString("均布荷载 q =P/l= ", False)
            .InsertString(Format(Po, "###0.000") & "/", False)
            .InsertString(Format(LKua, "###0.000") & "=", False)
            .InsertString(Format(q, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' This prints as 0.1×LKua×Po×Po, so in this group LKua is the line load and Po is the
            ' span. For example, q=2 and l=1.2 give 0.1×2×1.2×1.2 = 0.288 kN·m.
            Input(nFileNum, Po)
            Input(nFileNum, LKua)
            Input(nFileNum, M)
            .InsertString("最大弯矩 M = 0.1ql", False)
            WriteUpNote("2", False)
            .InsertString("=0.1×" & Format(LKua, "###0.00"), False)
            .InsertString("×" & Format(Po, "###0.00"), False)
            .InsertString("×" & Format(Po, "###0.00"), False)
            .InsertString("=" & Format(M, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            ' Shear prints as 0.6×Po×LKua and the following support force as 1.1×Po×LKua. With 2
            ' and 1.2 these give 1.440 kN and 2.640 kN.
            Input(nFileNum, Po)
            Input(nFileNum, LKua)
            Input(nFileNum, V)
            .InsertString("最大剪力 Q=0.6ql=0.6×", False)
            .InsertString(Format(Po, "###0.000") & "×", False)
            .InsertString(Format(LKua, "###0.000") & "=", False)
            .InsertString(Format(V, "###0.000") & "kN", False)
            .InsertLineString("", False)
            Input(nFileNum, Po)
            Input(nFileNum, LKua)
            Input(nFileNum, V)
            .InsertString("最大支座力 N=1.1ql=1.1×", False)
            .InsertString(Format(Po, "###0.000") & "×", False)
            .InsertString(Format(LKua, "###0.000") & "=", False)
            .InsertString(Format(V, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("(1)钢管抗弯强度计算", False)


            .InsertLineString("", False)
            ' Po holds M in kN·m, LKua holds W, and Fa holds the stress; the printed 10⁶ again
            ' converts kN·m to N·mm.
            Input(nFileNum, Po)
            Input(nFileNum, LKua)
            Input(nFileNum, Fa)
            If (Bln = False) Then
                .InsertString("抗弯计算强度 f = M/W = ", False)
            Else
                WriteZW_U_D("抗弯计算强度 f = γ&0&M/W = " & Format(fXisu, "###0.00") & "×", False, False)
            End If
            .InsertString(Format(Po, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(LKua, "###0.0"), False)
            .InsertString("=" & Format(Fa, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, flag)
            ' A flag of 1 is the only passing value; anything else prints the advice and clears
            ' gblnOpt.
            If (flag = 1) Then
                WriteW("钢管抗弯计算强度小于设计强度,满足要求!", True, True, False)
            Else
                WriteW("钢管抗弯计算强度大于设计强度,不满足要求!建议增加支撑钢管根数！", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("(2)钢管挠度计算", False)


            .InsertLineString("", False)
            ' Po is q, LKua is the span (followed by the superscript 4), E and Bi are the
            ' stiffness terms, and Fa is the deflection in mm. The formula text goes through
            ' WriteZW_U_D because it carries the #4# marker.
            Input(nFileNum, Po)
            Input(nFileNum, LKua)
            Input(nFileNum, E)
            Input(nFileNum, Bi)
            Input(nFileNum, Fa)
            WriteZW_U_D("最大变形 v =0.677ql#4#/100EI = 0.677×", False, False)
            .InsertString(Format(Po, "###0.000") & "×", False)
            .InsertString(Format(LKua, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(E, "###0.00"), False)
            .InsertString("×" & Format(Bi, "###0.0") & ")", False)
            .InsertString("=" & Format(Fa, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' Po now holds the span quoted against l/150 and 10mm, and the flag decides which
            ' verdict is written.
            Input(nFileNum, Po)
            Input(nFileNum, flag)
            If (flag = 1) Then
                WriteW("钢管最大挠度小于" & Format(Po, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("钢管最大挠度大于" & Format(Po, "###0.0") & "/150与10mm,不满足要求!建议增加支撑钢管根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

End Class
