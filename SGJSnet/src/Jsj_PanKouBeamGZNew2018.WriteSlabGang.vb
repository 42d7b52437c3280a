' Renders the formwork report sections for longitudinal steel pipes and for slab and beam face
' plates into the rich-text control frmTestMyControl.MyRechTxt1. Each section turns numbers
' computed elsewhere into printed formulas. Every value is pulled in sequence with Input from the
' open file nFileNum, so each method must consume exactly the fields, in the order, that the
' producer wrote; one read too many or too few shifts every later value. Results and pass/fail
' flags are printed as read, never recalculated. A failed check prints a warning and clears the
' shared gblnOpt flag.
Imports CNPKPMClass
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports System.Math
Partial Public Class Jsj_PanKouBeamGZNew2018 : Inherits ClsBK
    '写模板面板计算

    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the longitudinal pipe check (loads, bending strength, deflection) with every
        ' formula spelled out inline, inserting sketches from strPath & "BMP\". The Single locals
        ' are scratch slots reused for different quantities from block to block, so what one holds
        ' depends only on its read position, not its name.
        Dim dMd As Single, dMu As Single, Hgj As Single, Jgj As Single, t As Single, Agj As Single, q1 As Single, q2 As Single, q0 As Single, qj As Single, q22 As Single
        Dim nMd As Integer
        Dim strWork As String, strT As String
        strWork = ""
        ' The first field is read into strWork and never used, but it must still be consumed so
        ' the numeric reads that follow line up.
        Input(nFileNum, strWork)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
            .InsertLineString("")
            ' WritePlateSect reads its own section-property fields from the same file, so it has
            ' to run here, after the leading string and before the load values.
            ComMB_Fun.WritePlateSect(nFileNum)
            ' The image path is built by plain concatenation, so strPath must already end with a
            ' separator.
            Call WriteSpace(16) : PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100)
            Call SetDefault()
            Call WriteSpace(28) : .InsertString("纵向钢管计算简图")
            .InsertLineString("")
            Call WriteT3("1.荷载的计算：")
            .InsertLineString("")
            Call SetDefault()
            '静荷载标准值 q1 = 0.900+0.500×0.300 =1.050 kN/m
            Input(nFileNum, q1) : Input(nFileNum, qj) : Input(nFileNum, q0) : Input(nFileNum, q22)
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：") : .InsertLineString("")
            Call WriteSpace(12) : .InsertString("q") : WriteDownNote("1") : .InsertString(" =" & Format(q1, "###0.000") & "+")
            .InsertString(Format(qj, "###0.000") & "×") : .InsertString(Format(q0, "###0.000") & "") : .InsertString("=" & Format(q22, "###0.000") & "kN/m")
            .InsertLineString("") : .InsertLineString("")
            '堆放材料的自重线荷载 q2 : q2 = 5.00×0.60 = 3.00 kN/m
            Input(nFileNum, q1) : Input(nFileNum, q2) : Input(nFileNum, qj)
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：") : .InsertLineString("")
            Call WriteSpace(12) : .InsertString("q") : WriteDownNote("21") : .InsertString(" = " & Format(q1, "###0.000") & "×")
            .InsertString(Format(q2, "###0.000")) : .InsertString("=" & Format(qj, "###0.000") & "kN/m")
            .InsertLineString("") : .InsertLineString("")
            '施工荷载标准值 q3 : q3 = 2.10×0.60 = 1.26 kN/m
            .InsertString("(3)施工荷载标准值(kN/m)：") : .InsertLineString("") : .InsertLineString("")
            ' These reads come after the heading text, unlike the neighbouring blocks; only the
            ' read order matters, not where the text is written.
            Input(nFileNum, q1) : Input(nFileNum, q2) : Input(nFileNum, qj)
            Call WriteSpace(12) : .InsertString("q") : WriteDownNote("22") : .InsertString(" = " & Format(q1, "###0.000") & "×")
            .InsertString(Format(q2, "###0.000")) : .InsertString("=" & Format(qj, "###0.000") & "kN/m")
            .InsertLineString("") : .InsertLineString("")
            'q = q2 + q3 = 3.000+1.260 = 4.260 kN/m
            Input(nFileNum, q1) : Input(nFileNum, q2) : Input(nFileNum, qj)
            .InsertString("经计算得到，活荷载标准值 q") : WriteDownNote("2") : .InsertString(" = " & Format(q1, "###0.000") & "+")
            .InsertString(Format(q2, "###0.000")) : .InsertString("=" & Format(qj, "###0.000") & "kN/m")
            .InsertLineString("")

            Call WriteT3("2.抗弯强度计算")
            .InsertLineString("")
            Call SetDefault()
            '最大弯矩按三跨连续梁均布荷载作用下的最大弯矩计算。
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。") : .InsertLineString("")
            '梁产品计算公式
            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:") : .InsertLineString("")
            .InsertLineString("") : .InsertString("最大弯矩计算公式如下:")
            .InsertLineString("") : Call WriteSpace(16) : PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100)
            Call SetDefault()
            .InsertLineString("") : .InsertString("最大支座力计算公式如下:")
            .InsertLineString("") : Call WriteSpace(16) : PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100)
            Call SetDefault()

            ' The dead-load factor comes from the member fDeadL_XiShu, not the file, and is
            ' printed with two decimals. For example, a factor of 1.2 with q1 = 1.050 prints
            ' "1.20×1.050=" followed by the stored result.
            Input(nFileNum, q1) : Input(nFileNum, qj) : .InsertString("静荷载 q1 = ")
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
            .InsertString(Format(q1, "###0.000") & "=") : .InsertString(Format(qj, "###0.000") & "kN/m")
            .InsertLineString("")

            ' The same member fLiveL_XiShu multiplies both live-load terms; the file supplies the
            ' two terms and their result.
            Input(nFileNum, q1) : Input(nFileNum, qj) : Input(nFileNum, q0)
            .InsertString("活荷载 q2 = ") : .InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
            .InsertString(Format(q1, "###0.000") & "+") : .InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
            .InsertString(Format(qj, "###0.000") & "=") : .InsertString(Format(q0, "###0.000") & "kN/m")
            .InsertLineString("") : .InsertLineString("")
            ' These four reads also feed the support-force line: q1 and q0 keep the dead and live
            ' loads and qj keeps the span. Example: q1 = 1.260, q0 = 5.964 and qj = 1.000 give
            ' (0.10×1.260+0.117×5.964)×1.000² = 0.824. Only q22 is taken from the file, though.
            Input(nFileNum, q1) : Input(nFileNum, q0) : Input(nFileNum, qj) : Input(nFileNum, q22)
            .InsertString("最大弯矩 M") : WriteDownNote("max") : .InsertString("=(0.10×" & Format(q1, "###0.000") & "+")
            .InsertString("0.117×" & Format(q0, "###0.000") & ")×")
            .InsertString(Format(qj, "###0.000")) : WriteUpNote("2") : .InsertString("=" & Format(q22, "###0.000") & "kN.m")
            .InsertLineString("")

            ' Only the support force is read here. Its operands reuse q1, q0 and qj from the
            ' moment block, so adding a read between the two blocks would change this formula. q0
            ' and qj are printed with two decimals here, not three.
            Input(nFileNum, q22)
            .InsertString("最大支座力 N = (1.1×" & Format(q1, "###0.000"))
            .InsertString("+1.2×" & Format(q0, "###0.00"))
            .InsertString(")×" & Format(qj, "###0.00")) : .InsertString("=" & Format(q22, "###0.000") & "kN")
            .InsertLineString("")

            Input(nFileNum, q1) : Input(nFileNum, qj) : Input(nFileNum, q22)
            ' Three values: the moment in kN·m, the divisor and the stress. The printed ×10^6
            ' turns kN·m into N·mm. Example: 0.824×10^6/5080.0 = 162.20 N/mm².
            .InsertString("抗弯计算强度 f") : .InsertString("=" & Format(q1, "###0.000") & "×10") : WriteUpNote("6")
            .InsertString("/" & Format(qj, "###0.0")) : .InsertString("=" & Format(q22, "###0.00") & "N/mm")
            WriteUpNote("2") : .InsertLineString("")

            ' nMd is a flag from the file. A value of 1 prints the pass message; any other value
            ' prints the failure message and clears gblnOpt. fSteelT_Strength is only printed
            ' here, not compared.
            Input(nFileNum, nMd)
            If nMd = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault() : .InsertLineString("")
            Call SetBlackBold()
            Call WriteT3("3.挠度计算")
            .InsertLineString("")
            Call SetDefault()
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度") : .InsertLineString("") : .InsertLineString("")
            .InsertString("计算公式如下:")
            .InsertLineString("") : Call WriteSpace(16) : PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_2.BMP", 100, 100)
            Call SetDefault()

            ' The deflection block reads its loads afresh rather than reusing the bending-block
            ' values, so the file must repeat them.
            Input(nFileNum, q1) : .InsertString("静荷载 q1 = ") : .InsertString(Format(q1, "###0.000") & "kN/m") : .InsertLineString("")
            Input(nFileNum, q1) : Input(nFileNum, qj) : Input(nFileNum, q0)
            .InsertString("活荷载 q2 = ") : .InsertString(Format(q1, "###0.000") & "+")
            .InsertString(Format(qj, "###0.000") & "=") : .InsertString(Format(q0, "###0.000") & "kN/m") : .InsertLineString("")

            ' Six values: the dead load, the live load, the span (raised to the fourth power), the
            ' two denominator factors and the result.
            Input(nFileNum, q1) : Input(nFileNum, q2) : Input(nFileNum, qj) : Input(nFileNum, q0) : Input(nFileNum, Agj) : Input(nFileNum, q22)
            .InsertLineString("") : .InsertString("三跨连续梁均布荷载作用下的最大挠度") : .InsertLineString("")
            .InsertString("V=(0.677×")
            .InsertString(Format(q1, "###0.000") & "+0.990×") : .InsertString(Format(q2, "###0.000") & ")×")
            .InsertString(Format(qj, "###0.0")) : WriteUpNote("4")
            .InsertString("/(100×" & Format(q0, "###0.00") & "×10") : WriteUpNote("5")
            .InsertString("×" & Format(Agj, "###0.0") & ")") : .InsertString("=" & Format(q22, "###0.000") & "mm")

            .InsertLineString("")

            ' qj is reused for the value printed before "/150" in the verdict. The following flag
            ' chooses the message in the same way as the bending check.
            Input(nFileNum, qj)
            Input(nFileNum, nMd) : If nMd = 1 Then
                WriteW("纵向钢管的最大挠度小于" + Format(qj, "###0.0") & "/150与10mm,满足要求!", True, True)
            Else
                WriteW("纵向钢管的最大挠度大于" + Format(qj, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
        End With
    End Sub
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Produces the same pipe report as WriteSlabGang1, but hands the load block to
        ' WriteLianLoad and the moment and support-force block to WriteLianMQ. Both helpers are
        ' given the same file, so the strength reads after them assume the helpers left it
        ' positioned at the moment, divisor and stress fields.
        Dim dMd As Single, dMu As Single, Hgj As Single, Jgj As Single, t As Single, Agj As Single, q1 As Single, q2 As Single, q0 As Single, qj As Single, q22 As Single
        Dim nMd As Integer
        Dim strWork As String, strT As String
        strWork = ""
        ' The leading string is read and discarded, exactly as in WriteSlabGang1.
        Input(nFileNum, strWork)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
            .InsertLineString("")
            ComMB_Fun.WritePlateSect(nFileNum)
            Call WriteT3("1.荷载的计算")
            .InsertLineString("") : Call SetDefault()
            WriteLianLoad(nFileNum, strPath)
        End With
        With frmTestMyControl.MyRechTxt1
            Call WriteT3("2.抗弯强度计算")
            .InsertLineString("") : Call SetDefault()
            WriteLianMQ(nFileNum, strPath)
            ' dMd, dMu and q22 hold the moment, the divisor and the stress, printed as in the
            ' inline version.
            Input(nFileNum, dMd) : Input(nFileNum, dMu) : Input(nFileNum, q22)
            .InsertString("抗弯计算强度 f") : .InsertString("=" & Format(dMd, "###0.000") & "×10") : WriteUpNote("6")
            .InsertString("/" & Format(dMu, "###0.0")) : .InsertString("=" & Format(q22, "###0.00") & "N/mm")
            WriteUpNote("2") : .InsertLineString("")

            Input(nFileNum, nMd)
            If nMd = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("") : Call SetDefault() : .InsertLineString("")

            Call WriteT3("3.挠度计算") : .InsertLineString("")
            Call SetDefault()
            ' dMd, qj, Hgj, Jgj and t are reused as the dead load, live load, span and the two
            ' denominator factors of the deflection formula; their names carry no meaning here.
            Input(nFileNum, dMd) : Input(nFileNum, qj) : Input(nFileNum, Hgj) : Input(nFileNum, Jgj) : Input(nFileNum, t) : Input(nFileNum, q22)
            .InsertLineString("") : .InsertString("三跨连续梁均布荷载作用下的最大挠度") : .InsertLineString("")
            .InsertString("V=(0.677×")
            .InsertString(Format(dMd, "###0.000") & "+0.990×") : .InsertString(Format(qj, "###0.000") & ")×")
            .InsertString(Format(Hgj, "###0.0")) : WriteUpNote("4")
            .InsertString("/(100×" & Format(Jgj, "###0.00") & "×10") : WriteUpNote("5")
            .InsertString("×" & Format(t, "###0.0") & ")")
            .InsertString("=" & Format(q22, "###0.000") & "mm")

            .InsertLineString("")

            ' dMd is reused once more, now for the value printed before "/150".
            Input(nFileNum, dMd)
            Input(nFileNum, nMd) : If nMd = 1 Then
                WriteW("纵向钢管的最大挠度小于" + Format(dMd, "###0.0") & "/150与10mm,满足要求!", True, True)
            Else
                WriteW("纵向钢管的最大挠度大于" + Format(dMd, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault() : .InsertLineString("")
        End With
    End Sub
    ''' <summary>
    ''' Writes the slab face-plate check. It reads the support-model flag, prints the two loads,
    ''' then calls ComMB_Fun.WriteBookFunction, whose first argument selects the formula set;
    ''' strWork and strPath are passed through unchanged.
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim nType As Long
        Dim dLive As Single, dDead As Single, dS As Single, qjg As Single, qsx As Single, dlive1 As Single, QJ1 As Single, Q21 As Single, Q22 As Single, Q2 As Single, Q11 As Single, Q12 As Single, Q1 As Single
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            ' nType 0 selects the three-span wording and formula set 7; any other value selects
            ' simply-supported wording and set 18.
            Input(nFileNum, nType)
            If nType = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
            End If
            .InsertLineString("")

            ' When nMark_nTypeYG = 2, nine values are read and the 0.9 factor is never shown.
            ' Otherwise five values are read for the dead load and four for the live load, and
            ' nMark_GuiFan = 3 wraps both in "0.9×(...)".
            If nMark_nTypeYG = 2 Then
                'q1 = 25.500×0.300×1.200 = 9.180 kN/m  1.抗裂及抗冲切
                'q2 = (0.500+2.000+1.000)×1.200 = 4.200 kN/m
                Input(nFileNum, dLive) : Input(nFileNum, dDead) : Input(nFileNum, QJ1) : Input(nFileNum, Q11) : Input(nFileNum, Q1)
                Input(nFileNum, Q12) : Input(nFileNum, Q21) : Input(nFileNum, Q22) : Input(nFileNum, Q2)
                ' The print order differs from the read order: Q11, QJ1 and dLive are printed even
                ' though dLive was read first.
                .InsertString("静荷载标准值 q1 = " & Format(Q11, "###0.000")) : .InsertString("×" & Format(QJ1, "###0.000")) : .InsertString("×" & Format(dLive, "###0.000"))
                .InsertString("=" & Format(Q1, "###0.000") & "kN/m") : .InsertLineString("")
                .InsertString("活荷载标准值 q2 = (" & Format(dDead, "###0.000") & "+" & Format(Q21, "###0.000"))
                .InsertString("+" & Format(Q22, "###0.000")) : .InsertString(")×" & Format(Q12, "###0.000"))
                .InsertString("=" & Format(Q2, "###0.000") & "kN/m") : .InsertLineString("")
            Else
                'q1 = 25.500×0.300 = 7.650 kN/m 1. 抗裂及抗冲切
                'q2 = (0.500+2.000+1.000)×0.300 = 3.150 kN/m
                Input(nFileNum, dDead) : Input(nFileNum, Q11) : Input(nFileNum, QJ1) : Input(nFileNum, Q22) : Input(nFileNum, Q1)
                ' The opening "0.9×(" here and the closing ")" below are gated by the same
                ' nMark_GuiFan = 3 test, so the two tests must change together to keep the
                ' parentheses balanced.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(Q11, "###0.000"))
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(Q11, "###0.000"))
                End If
                .InsertString("×" & Format(QJ1, "###0.000")) : .InsertString("×" & Format(dDead, "###0.000"))
                ' dDead multiplies both terms. Example with the 0.9 factor:
                ' 0.9×(25.500×0.120×1.000+0.500×1.000) = 0.9×3.560 = 3.204 kN/m.
                .InsertString("+" & Format(Q22, "###0.000")) : .InsertString("×" & Format(dDead, "###0.000"))
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(Q1, "###0.000") & "kN/m")
                Else
                    .InsertString("=" & Format(Q1, "###0.000") & "kN/m")
                End If
                .InsertLineString("")
                'q2 = (0.500+2.000)×0.300 = 0.750 kN/m
                Input(nFileNum, dDead) : Input(nFileNum, Q11) : Input(nFileNum, QJ1) : Input(nFileNum, Q2)
                ' Both branches open a bracket, and it is always closed by the ")×" line below.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(Q11, "###0.000"))
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(Q11, "###0.000"))
                End If
                .InsertString("+" & Format(QJ1, "###0.000"))
                .InsertString(")×" & Format(dDead, "###0.000")) : .InsertString("=" & Format(Q2, "###0.000") & "kN/m")
                .InsertLineString("")
            End If

            ' The formula set follows the same nType choice that picked the wording above.
            If nType = 0 Then
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1.0F, False)
            Else
                Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1.0F, False)
            End If
            ' When nMark_GuiFan = 3, set 24 or 25 is written as well. It receives the same file,
            ' so any fields it reads must come after those of set 7 or 18.
            If nMark_GuiFan = 3 Then
                If nType = 0 Then
                    Call ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1.0F, False)
                Else
                    Call ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1.0F, False)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes the beam face-plate check. The model flag is read before anything is printed and
    ''' chooses both the wording and which reader consumes the rest of the section.
    ''' </summary>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim nType As Long
        Dim dLive As Single, dDead As Single, dS As Single, qjg As Single, qsx As Single, dlive1 As Single, QJ1 As Single, Q21 As Single, Q22 As Single, Q2 As Single, Q11 As Single, Q12 As Single, Q1 As Single
        Dim strT As String
        strT = ""
        Input(nFileNum, nType)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            ' Types up to 3, as well as 6 and 8, take the multi-span path: Write_MB_ProduceA and
            ' formula set 5 handle the loads and formulas, so no load values are read here. Type 5
            ' gives simply-supported wording with set 18; 4, 7 and anything above 8 give
            ' three-span wording with set 7.
            If nType <= 3 Or nType = 6 Or nType = 8 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。") : .InsertLineString("")
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, 1.0F, False)
            Else
                If nType = 5 Then
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
                End If
                .InsertLineString("")
                'q1 = 25.500×0.300×1.200 = 9.180 kN/m  1.抗裂及抗冲切
                'q2 = (0.500+2.000+1.000)×1.200 = 4.200 kN/m
                Input(nFileNum, dLive) : Input(nFileNum, Q11) : Input(nFileNum, dDead) : Input(nFileNum, Q21) : Input(nFileNum, Q1)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(Q11, "###0.000"))
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(Q11, "###0.000"))
                End If
                .InsertString("×" & Format(dDead, "###0.000")) : .InsertString("×" & Format(dLive, "###0.000"))
                .InsertString("+" & Format(Q21, "###0.000")) : .InsertString("×" & Format(dLive, "###0.000"))
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(Q1, "###0.000") & "kN/m")
                Else
                    .InsertString("=" & Format(Q1, "###0.000") & "kN/m")
                End If
                .InsertLineString("")
                'q2 = (0.500+2.000)×1.000 = 2.500 kN/m
                Input(nFileNum, dLive) : Input(nFileNum, Q11) : Input(nFileNum, dDead) : Input(nFileNum, Q2)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(Q11, "###0.000"))
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(Q11, "###0.000"))
                End If
                .InsertString("+" & Format(dDead, "###0.000")) : .InsertString(")×" & Format(dLive, "###0.000"))
                .InsertString("=" & Format(Q2, "###0.000") & "kN/m") : .InsertLineString("")
                ' Unlike WriteSlabPlate, this method writes no extra formula set when nMark_GuiFan
                ' = 3.
                If nType = 5 Then
                    Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1.0F, False)
                Else
                    Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1.0F, False)
                End If
            End If
        End With
    End Sub

End Class
