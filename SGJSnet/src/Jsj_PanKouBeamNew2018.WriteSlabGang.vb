' Builds parts of a formwork calculation report. It reads numbers in sequence from an already open
' file and inserts Chinese text, figures and formula lines into the rich-text control on
' frmTestMyControl. Each routine interleaves Input calls with text insertion, so the number, type
' and order of its reads must match how the file was written. One missing or extra read shifts
' every later value, including those read by later routines that share the file number. Nothing is
' computed here: operands and results are printed as read. A failed check clears the shared flag
' gblnOpt, and no code here sets it back to True.
Imports System.Math
Imports TX.Words
Imports VB = Microsoft.VisualBasic

Imports GarlaVik
Imports System.Web.Script.Serialization
Imports System.Web.Extensions
Imports System.Windows.Forms
Partial Public Class Jsj_PanKouBeamNew2018
    Inherits ClsBK

    '4.木模板_板_纵向钢管
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        ' These Single locals are reusable slots: each section overwrites them with its own
        ' records, so fMemberB holds a width in one line, a factored load in another and a stress
        ' divisor in a third.
        Dim fMemberB As Single
        Dim fMemberH As Single
        Dim fGangGunInterval_L As Single
        Dim fMemberSpan As Single
        Dim fq3 As Single
        Dim fq32 As Single
        Dim fq As Single
        Dim fE As Single

        Dim nOK As Integer
        Dim strValue As String = ""

        ' The first record goes into strValue and is never printed; it is still consumed so that
        ' the numeric reads below start at the right position.
        Call Input(nFileNum, strValue)
        ' All output goes to this one control in call order, so the order of the Insert and Write
        ' calls is the order of the report.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            '写入截面特性
            Call ComMB_Fun.WritePlateSect(nFileNum)
            Call WriteSpace(16, False)
            ' The figure path is built by plain concatenation, so strPath must end with a
            ' separator; with strPath "Calc\" the file used is "Calc\BMP\CAL_1_4.BMP".
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100.0#, 100, True, False)
            Call SetDefault(False)
            Call WriteSpace(28, False)
            .InsertString("纵向钢管计算简图", False)
            .InsertLineString("", False)
            Call WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            ' Four records in this order: a first addend, two factors, and the total; the line
            ' displays a + b × c = q, but q is the file's value and is not evaluated here, e.g.
            ' 0.35 prints as 0.350 under "###0.000".
            Call Input(nFileNum, fq3)
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, fGangGunInterval_L)
            Call Input(nFileNum, fq)
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("1", False)
            .InsertString(" =" & Format(fq3, "###0.000") & "+", False)
            .InsertString(Format(fMemberB, "###0.000") & "×", False)
            .InsertString(Format(fGangGunInterval_L, "###0.000") & "", False)
            .InsertString("=" & Format(fq, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' Three records for the stacked-material line: two factors and their product;
            ' fGangGunInterval_L is not reread and is not printed on this line.
            Call Input(nFileNum, fq3)
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, fq)
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("21", False)
            .InsertString(" = " & Format(fq3, "###0.000") & "×", False)
            .InsertString(Format(fMemberB, "###0.000"), False)
            .InsertString("=" & Format(fq, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)施工荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The heading for item (3) is already written before its records are read; this is
            ' harmless because Input only moves the file position.
            Call Input(nFileNum, fq3)
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, fq)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("22", False)
            .InsertString(" = " & Format(fq3, "###0.000") & "×", False)
            .InsertString(Format(fMemberB, "###0.000"), False)
            .InsertString("=" & Format(fq, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The combined live-load line reuses the same three slots as two addends and their
            ' total.
            Call Input(nFileNum, fq3)
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, fq)
            .InsertString("经计算得到，活荷载标准值 q", False)
            Call WriteDownNote("2", False)
            .InsertString(" = " & Format(fq3, "###0.000") & "+", False)
            .InsertString(Format(fMemberB, "###0.000"), False)
            .InsertString("=" & Format(fq, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Call WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            ' Section 2 begins: the figures inserted next show the formulas, while every number
            ' after them comes from the file.
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩计算公式如下:", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100.0#, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("", False)
            .InsertString("最大支座力计算公式如下:", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100.0#, 100, True, False)
            Call SetDefault(False)

            ' Only the factor fDeadL_XiShu comes from a field; the two records are the unfactored
            ' dead load and the factored value printed after "=", so fMemberB holds a product
            ' here, not a width.
            Call Input(nFileNum, fq3)
            Call Input(nFileNum, fMemberB)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fq3, "###0.000") & "=", False)
            .InsertString(Format(fMemberB, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' fLiveL_XiShu is printed once for each of the two live components, and fq receives
            ' the combined design value that ends the line.
            Call Input(nFileNum, fq3)
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, fq)

            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fq3, "###0.000") & "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fMemberB, "###0.000") & "=", False)
            .InsertString(Format(fq, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Four records: q1, q2, span and moment. The line shows (0.10×q1+0.117×q2)×span with
            ' "2" written by WriteUpNote after the span. With q1 = 1.2, q2 = 2.0 and span 1.0 that
            ' expression gives 0.12 + 0.234 = 0.354 kN.m, but the number printed is the file's
            ' fMemberSpan.
            Call Input(nFileNum, fq3)
            Call Input(nFileNum, fq)
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, fMemberSpan)
            .InsertString("最大弯矩 M", False)
            Call WriteDownNote("max", False)
            .InsertString("=(0.10×" & Format(fq3, "###0.000") & "+", False)
            .InsertString("0.117×" & Format(fq, "###0.000") & ")×", False)
            .InsertString(Format(fMemberB, "###0.000"), False)
            Call WriteUpNote("2", False)
            .InsertString("=" & Format(fMemberSpan, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            ' Only the support force is read; q1, q2 and span are reused from the moment records,
            ' and q2 and the span are shown with two decimals instead of three.
            Call Input(nFileNum, fMemberSpan)
            .InsertString("最大支座力 N = (1.1×" & Format(fq3, "###0.000"), False)
            .InsertString("+1.2×" & Format(fq, "###0.00"), False)
            .InsertString(")×" & Format(fMemberB, "###0.00"), False)
            .InsertString("=" & Format(fMemberSpan, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' Three records: moment, divisor and stress; the displayed "×10" with note "6" is the
            ' kN.m to N.mm factor of 10^6.
            Call Input(nFileNum, fq3)
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, fMemberSpan)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(fq3, "###0.000") & "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" & Format(fMemberB, "###0.0"), False)
            .InsertString("=" & Format(fMemberSpan, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)
            ' Only nOK = 1 counts as passing; 0 or any other number prints the failure text and
            ' clears gblnOpt. The limit shown is the field fSteelT_Strength, not a file value.
            Call Input(nFileNum, nOK)
            If nOK = 1 Then
                Call WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            .InsertLineString("", False)
            Call SetBlackBold(False)
            Call WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            ' Section 3 is written with the same pattern: a figure for the formula, then the loads
            ' and the result taken from the file.
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100.0#, 100, True, False)
            Call SetDefault(False)

            ' One dead-load record, printed without a factor, followed by three live-load records:
            ' two addends and their total in fMemberH.
            Call Input(nFileNum, fq3)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(fq3, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Call Input(nFileNum, fq3)
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, fMemberH)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(fq3, "###0.000") & "+", False)
            .InsertString(Format(fMemberB, "###0.000") & "=", False)
            .InsertString(Format(fMemberH, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            ' Six records in order: q1, q2, span, the value shown inside 100×…×10^5, fE and the
            ' deflection; the denominator text therefore reads 100×fMemberH×10^5×fE.
            Call Input(nFileNum, fq3)
            Call Input(nFileNum, fq32)
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, fMemberH)
            Call Input(nFileNum, fE)
            Call Input(nFileNum, fMemberSpan)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(fq3, "###0.000") & "+0.990×", False)
            .InsertString(Format(fq32, "###0.000") & ")×", False)
            .InsertString(Format(fMemberB, "###0.0"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fMemberH, "###0.00") & "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" & Format(fE, "###0.0") & ")", False)
            .InsertString("=" & Format(fMemberSpan, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' This record is only used in the message text, as value/150 together with 10 mm; the
            ' pass/fail decision is the nOK flag read after it, not a comparison made here.
            Call Input(nFileNum, fq3)
            Call Input(nFileNum, nOK)
            If nOK = 1 Then
                Call WriteW("纵向钢管的最大挠度小于" & Format(fq3, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的最大挠度大于" & Format(fq3, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                ' Clearing gblnOpt is the only effect of a failed check besides the message; later
                ' sections still run.
                gblnOpt = False
            End If
            .InsertLineString("", False)
        End With
    End Sub
    '4.木模板_板_纵向钢管
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim fMemberB As Single
        Dim fMemberH As Single
        Dim fMember_L As Single
        Dim fMemberSpan As Single
        Dim fq As Single
        Dim fE As Single

        Dim nOK As Integer
        Dim strValue As String = ""

        ' The same leading record is discarded as in WriteSlabGang1. Then WritePlateSect and
        ' WriteLianLoad consume the section and load records, so nothing is read locally before
        ' section 2.
        Call Input(nFileNum, strValue)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            '写入截面特性
            Call ComMB_Fun.WritePlateSect(nFileNum)
            Call WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            '写入连梁荷载输入部分
            Call WriteLianLoad(nFileNum, strPath)
        End With

        ' WriteLianMQ reads the moment records from the same file, so the stress records below
        ' start right after whatever it consumed.
        With frmTestMyControl.MyRechTxt1
            Call WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            Call WriteLianMQ(nFileNum, strPath)

            ' Three records: moment, divisor and stress; fMemberB and fE hold those values here.
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, fE)
            Call Input(nFileNum, fMemberSpan)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(fMemberB, "###0.000") & "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" & Format(fE, "###0.0"), False)
            .InsertString("=" & Format(fMemberSpan, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)
            Call Input(nFileNum, nOK)
            If nOK = 1 Then
                Call WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertLineString("", False)
            Call WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            '写入连梁挠度部分
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, fMemberH)
            '挠度
            Call Input(nFileNum, fq)
            Call Input(nFileNum, fMember_L)
            Call Input(nFileNum, fE)
            Call Input(nFileNum, fMemberSpan)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(fMemberB, "###0.000") & "+0.990×", False)
            .InsertString(Format(fMemberH, "###0.000") & ")×", False)
            .InsertString(Format(fq, "###0.0"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fMember_L, "###0.00") & "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" & Format(fE, "###0.0") & ")", False)
            .InsertString("=" & Format(fMemberSpan, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' fMemberB is reused for the span shown before "/150" in the message.
            Call Input(nFileNum, fMemberB)
            Call Input(nFileNum, nOK)
            If nOK = 1 Then
                Call WriteW("纵向钢管的最大挠度小于" & Format(fMemberB, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的最大挠度大于" & Format(fMemberB, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub

        '板的模板面板，按三跨连续梁或简支梁计算
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fMemberB As Single
        Dim fMemberL As Single
        Dim fMember_L2 As Single
        Dim fq2 As Single
        Dim fq3 As Single
        Dim fq21 As Single
        Dim fq31 As Single
        Dim fq3_ As Single
        Dim fq As Single

        Dim lMark_GuiFan As Long
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            ' lMark_GuiFan is read from the file and picks the beam model for both the opening
            ' sentence and the later WriteBookFunction call. 0 means three-span continuous and any
            ' other value means simply supported. It is separate from the field nMark_GuiFan,
            ' which controls the 0.9 factor.
            Call Input(nFileNum, lMark_GuiFan)
            If lMark_GuiFan = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If
            .InsertLineString("", False)
            ' nMark_nTypeYG is a field, so this branch depends on state set elsewhere. Value 2
            ' reads nine records; any other value reads five and then four. The file must have
            ' been written along the same branch.
            If nMark_nTypeYG = 2 Then
                '合并梁的情况
                Call Input(nFileNum, fMemberB)
                Call Input(nFileNum, fMemberL)
                Call Input(nFileNum, fMember_L2)
                Call Input(nFileNum, fq2)
                Call Input(nFileNum, fq3)
                Call Input(nFileNum, fq3_)
                Call Input(nFileNum, fq21)
                Call Input(nFileNum, fq31)
                Call Input(nFileNum, fq)

                ' Display only: q1 = fq2×fMemberB = fq3 and q2 = (fMemberL+fq21+fq31)×fq3_ = fq,
                ' with fq3 and fq taken from the file.
                .InsertString("静荷载标准值 q1 = " & Format(fq2, "###0.000"), False)
                .InsertString("×" & Format(fMemberB, "###0.000"), False)
                .InsertString("=" & Format(fq3, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                .InsertString("活荷载标准值 q2 = (" & Format(fMemberL, "###0.000") & "+" & Format(fq21, "###0.000"), False)
                .InsertString("+" & Format(fq31, "###0.000"), False)
                .InsertString(")×" & Format(fq3_, "###0.000"), False)
                .InsertString("=" & Format(fq, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            Else
                Call Input(nFileNum, fMemberB)
                Call Input(nFileNum, fMemberL)
                Call Input(nFileNum, fMember_L2)
                Call Input(nFileNum, fq2)
                Call Input(nFileNum, fq)
                ' When nMark_GuiFan is 3 the line opens "0.9×(" here, and the matching ")" is
                ' added only by the second If. Both tests must use the same condition to keep the
                ' brackets balanced, giving 0.9×(a×b×w+c×w)=q.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(fMemberL, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(fMemberL, "###0.000"), False)
                End If
                .InsertString("×" & Format(fMember_L2, "###0.000"), False)
                .InsertString("×" & Format(fMemberB, "###0.000"), False)
                .InsertString("+" & Format(fq2, "###0.000"), False)
                .InsertString("×" & Format(fMemberB, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")" & "=" & Format(fq, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & Format(fq, "###0.000") & "kN/m", False)
                End If
                .InsertLineString("", False)

                ' Live-load records: width, two addends and total. Both forms open one "(" before
                ' the first addend and close it before "×width", so no separate closing step is
                ' needed.
                Call Input(nFileNum, fMemberB)
                Call Input(nFileNum, fMemberL)
                Call Input(nFileNum, fMember_L2)
                Call Input(nFileNum, fq)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(fMemberL, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(fMemberL, "###0.000"), False)
                End If
                .InsertString("+" & Format(fMember_L2, "###0.000"), False)
                .InsertString(")×" & Format(fMemberB, "###0.000"), False)
                .InsertString("=" & Format(fq, "###0.000") & "kN/m", False)

                .InsertLineString("", False)
            End If
            ' Code 7 matches the three-span sentence and code 18 the simply supported one printed
            ' at the top; both get the same file number, paths and 1.0F.
            If lMark_GuiFan = 0 Then
                '3跨连续梁
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1.0F, False)
            Else '简支梁
                Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1.0F, False)
            End If

            ' Only when nMark_GuiFan is 3 is a further block written: 24 for three-span and 25 for
            ' simply supported. Because it also receives nFileNum, any records it reads come after
            ' those above.
            If nMark_GuiFan = 3 Then
                If lMark_GuiFan = 0 Then
                    Call ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1.0F, False)
                Else
                    Call ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1.0F, False)
                End If
            End If
        End With
    End Sub

        '次梁底部木模板及夹木的计算(连续梁荷载)
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fMemberB As Single
        Dim fMemberL As Single
        Dim fMember_L2 As Single
        Dim fq2 As Single
        Dim fq As Single
        Dim sMark_GuiFan As Long

        Dim strValue As String = ""

        ' sMark_GuiFan is read before anything is written and chooses the path. Values up to 3, or
        ' 6 or 8, give the multi-span path; 5 gives simply supported; any other value, such as 4
        ' or 7, gives three-span.
        Call Input(nFileNum, sMark_GuiFan)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            If sMark_GuiFan <= 3 Or sMark_GuiFan = 6 Or sMark_GuiFan = 8 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
                .InsertLineString("", False)

                ' On the multi-span path, Write_MB_ProduceA writes the load part and code 5 the
                ' calculation, so this branch makes no local Input calls.
                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, 1.0F, False)
            Else
                If sMark_GuiFan = 5 Then
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
                End If
                .InsertLineString("", False)

                Call Input(nFileNum, fMemberB)
                Call Input(nFileNum, fMemberL)
                Call Input(nFileNum, fMember_L2)
                Call Input(nFileNum, fq2)
                Call Input(nFileNum, fq)
                ' The 0.9 factor depends on the field nMark_GuiFan, not on sMark_GuiFan read
                ' above, and the brackets pair the same way as in WriteSlabPlate.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(fMemberL, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(fMemberL, "###0.000"), False)
                End If
                .InsertString("×" & Format(fMember_L2, "###0.000"), False)
                .InsertString("×" & Format(fMemberB, "###0.000"), False)
                .InsertString("+" & Format(fq2, "###0.000"), False)
                .InsertString("×" & Format(fMemberB, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(fq, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & Format(fq, "###0.000") & "kN/m", False)
                End If
                .InsertLineString("", False)

                Call Input(nFileNum, fMemberB)
                Call Input(nFileNum, fMemberL)
                Call Input(nFileNum, fMember_L2)
                Call Input(nFileNum, fq)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(fMemberL, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(fMemberL, "###0.000"), False)
                End If
                .InsertString("+" & Format(fMember_L2, "###0.000"), False)
                .InsertString(")×" & Format(fMemberB, "###0.000"), False)
                .InsertString("=" & Format(fq, "###0.000") & "kN/m", False)
                .InsertLineString("", False)

                ' Code 18 is chosen only for sMark_GuiFan = 5, matching the simply supported
                ' sentence; otherwise code 7 is used, and unlike WriteSlabPlate no extra block
                ' follows for nMark_GuiFan = 3.
                If sMark_GuiFan = 5 Then
                    Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1.0F, False)
                Else
                    Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1.0F, False)
                End If
            End If
        End With
    End Sub
End Class
