' Renders the calculation-book sections for the longitudinal steel tubes and for the slab and
' beam-bottom form panels into the rich-text control frmTestMyControl.MyRechTxt1. Each method
' reads precomputed loads, section values, results and pass flags with Input from an already open
' sequential file (nFileNum). The reads must follow the exact order in which the values were
' written, and the values are printed inside formula text without being recomputed. When a
' strength or deflection flag fails, the shared gblnOpt is cleared, and no code here sets it back
' to True. Panel and multi-span sections pass control to ComMB_Fun routines that keep reading the
' same file, so the order of calls fixes which values each section receives.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class Jsj_PanKouBeamGZNew2021
Inherits ClsBK
    '--------钢管横向间距2.4m-------
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Prints the longitudinal tube check for the 2.4 m transverse spacing as one fixed
        ' sequence: load build-up, then bending and support force, then deflection. Every number
        ' shown comes from the file in order, so adding, removing or reordering a single Input
        ' shifts every later value into the wrong place in the report.
        Dim strLin As String
        Dim fA As Single
        Dim fGK1 As Single
        Dim fL As Single
        Dim fE As Single
        Dim fI As Single
        Dim fM As Single
        Dim nExceed As Integer
        strLin = ""
        ' Consumes the leading field so that the following reads stay aligned with the file; its
        ' text is not printed.
        Input(nFileNum, strLin)
        With frmTestMyControl.MyRechTxt1
            '-----------------------------------------
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            ' Runs before any load value is read here, because it consumes the section-property
            ' records that come first in the file.
            ComMB_Fun.WritePlateSect(nFileNum)
            '--------显示 2.6.9计算简图----------
            WriteSpace(16, False)
            ' The diagram path is strPath joined directly to a relative BMP folder, so strPath
            ' must already end with a path separator.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            '--------------------------------------
            WriteSpace(28, False)
            .InsertString("纵向钢管计算简图", False)
            .InsertLineString("", False)
            WriteT3("1.荷载的计算：", False) '4.3.3
            .InsertLineString("", False)
            SetDefault(False)
            ' Self-weight line q1 = fGK1 + fL × fE = fM. For example, 0.038, 0.350 and 1.200 print
            ' as "0.038+0.350×1.200=0.458kN/m", but only if the file holds 0.458 as the result,
            ' since nothing is checked.
            Input(nFileNum, fGK1)
            Input(nFileNum, fL)
            Input(nFileNum, fE)
            Input(nFileNum, fM)
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" =" & VB.Format(fGK1, "###0.000") & "+", False)
            .InsertString(VB.Format(fL, "###0.000") & "×", False)
            .InsertString(VB.Format(fE, "###0.000") & "", False)
            .InsertString("=" & VB.Format(fM, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            '------------------------
            Input(nFileNum, fGK1)
            Input(nFileNum, fL)
            Input(nFileNum, fM)
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            ' The subscripts 21 and 22 label the two live-load parts that are summed later under
            ' q2.
            WriteDownNote("21", False)
            .InsertString(" = " & VB.Format(fGK1, "###0.000") & "×", False)
            .InsertString(VB.Format(fL, "###0.000"), False)
            .InsertString("=" & VB.Format(fM, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            '------------------------
            .InsertString("(3)施工荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            '------------------------
            Input(nFileNum, fGK1)
            Input(nFileNum, fL)
            Input(nFileNum, fM)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("22", False)
            .InsertString(" = " & VB.Format(fGK1, "###0.000") & "×", False)
            .InsertString(VB.Format(fL, "###0.000"), False)
            .InsertString("=" & VB.Format(fM, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' Live-load total: material part plus construction part, with both parts and the sum
            ' taken from the file.
            Input(nFileNum, fGK1)
            Input(nFileNum, fL)
            Input(nFileNum, fM)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & VB.Format(fGK1, "###0.000") & "+", False)
            .InsertString(VB.Format(fL, "###0.000"), False)
            .InsertString("=" & VB.Format(fM, "###0.000") & "kN/m", False)
            '-------------------------------------------------------
            .InsertLineString("", False)
            '-------------------------------------------------------
            WriteT3("2.抗弯强度计算", False) '4.3.3
            .InsertLineString("", False)
            '-------------------------------------------------------
            SetDefault(False)
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            '-------------------------------------------------------
            .InsertString("最大支座力计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_5.BMP", 100, 100, True, False) '最大支座力N=1.1q1×l+1.2q2×l
            SetDefault(False)
            ' The load factors fDeadL_XiShu and fLiveL_XiShu come from class fields, not from the
            ' file. Only the base loads and the factored results are read here.
            Input(nFileNum, fGK1)
            Input(nFileNum, fL)
            '-------------------------------------------------------
            .InsertString("静荷载 q1 = ", False)
            .InsertString(VB.Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(VB.Format(fGK1, "###0.000") & "=", False)
            .InsertString(VB.Format(fL, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, fGK1)
            Input(nFileNum, fL)
            Input(nFileNum, fA)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(VB.Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(VB.Format(fGK1, "###0.000") & "+", False)
            ' The same live factor is printed in front of both live-load parts.
            .InsertString(VB.Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(VB.Format(fL, "###0.000") & "=", False)
            .InsertString(VB.Format(fA, "###0.000") & "kN/m", False)
            '-------------------------------------------------------
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' Reads the factored q1, the factored q2, the span and the moment. Example:
            ' (0.10×1.000 + 0.117×2.000) × 1.200² = 0.334 × 1.44 = 0.481 kN.m, and the printed
            ' result is whatever fM the file holds.
            Input(nFileNum, fGK1)
            Input(nFileNum, fA)
            Input(nFileNum, fL)
            Input(nFileNum, fM)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False)
            .InsertString("=(0.10×" & VB.Format(fGK1, "###0.000") & "+", False)
            .InsertString("0.117×" & VB.Format(fA, "###0.000") & ")×", False)
            .InsertString(VB.Format(fL, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" & VB.Format(fM, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            ' fGK1, fA and fL still hold q1, q2 and the span from the moment line, so only the
            ' support force is read. Here q2 and the span are printed with two decimals instead of
            ' three.
            Input(nFileNum, fM)
            .InsertString("最大支座力 N = (1.1×" & VB.Format(fGK1, "###0.000"), False)
            .InsertString("+1.2×" & VB.Format(fA, "###0.00"), False)
            .InsertString(")×" & VB.Format(fL, "###0.00"), False)
            .InsertString("=" & VB.Format(fM, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' Stress f = M × 10⁶ / W: the factor turns kN.m into N.mm, so W is in mm³ for the
            ' N/mm² result. Example: 0.481 × 10⁶ / 5000.0 = 96.20.
            Input(nFileNum, fGK1)
            Input(nFileNum, fL)
            Input(nFileNum, fM)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & VB.Format(fGK1, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & VB.Format(fL, "###0.0"), False)
            .InsertString("=" & VB.Format(fM, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' Only a flag of 1 passes; any other value, 0 included, takes the failure branch. The
            ' limit shown comes from the class field fSteelT_Strength, not from the file.
            Input(nFileNum, nExceed)
            If nExceed = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & VB.Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & VB.Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False '自动优化不通过
            End If
            SetDefault(False)
            '-------------------------------------------------------
            .InsertLineString("", False)
            SetBlackBold(False)
            WriteT3("3.挠度计算", False) '4.3.3
            .InsertLineString("", False)
            '-------------------------------------------------------
            SetDefault(False)
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_2.BMP", 100, 100, True, False)
            SetDefault(False)
            '-------------------------------------------------------
            Input(nFileNum, fGK1)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(VB.Format(fGK1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, fGK1)
            Input(nFileNum, fL)
            Input(nFileNum, fA)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(VB.Format(fGK1, "###0.000") & "+", False)
            .InsertString(VB.Format(fL, "###0.000") & "=", False)
            .InsertString(VB.Format(fA, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' The six reads are q1, q2, span, two stiffness factors and the result. The variable
            ' names do not match these roles, so go by read order. The span is printed with one
            ' decimal and raised to the fourth power through WriteUpNote("4").
            Input(nFileNum, fGK1)
            Input(nFileNum, fI)
            Input(nFileNum, fL)
            Input(nFileNum, fA)
            Input(nFileNum, fE)
            Input(nFileNum, fM)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(VB.Format(fGK1, "###0.000") & "+0.990×", False)
            .InsertString(VB.Format(fI, "###0.000") & ")×", False)
            .InsertString(VB.Format(fL, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & VB.Format(fA, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & VB.Format(fE, "###0.0") & ")", False)
            .InsertString("=" & VB.Format(fM, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' fGK1 now holds the span, printed in the text as span/150 beside the 10 mm limit; the
            ' pass flag follows it.
            Input(nFileNum, fGK1)
            Input(nFileNum, nExceed)
            If nExceed = 1 Then
                WriteW("纵向钢管的最大挠度小于" & VB.Format(fGK1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" & VB.Format(fGK1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False '自动优化不通过
            End If
            .InsertLineString("", False)
        End With
    End Sub
    '--------钢管横向间距小于0.9m--------
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Handles the case where the transverse spacing is below 0.9 m. It hands the load and
        ' moment sections to WriteLianLoad and WriteLianMQ, then prints stress and deflection in
        ' the same value layout as the 2.4 m case, under different variable names.
        Dim strTmp As String
        Dim fA As Single
        Dim fGK1 As Single
        Dim fL As Single
        Dim fI As Single
        Dim fE As Single
        Dim fM As Single
        Dim nExceed As Integer
        strTmp = ""
        ' Consumes the leading field to keep later reads aligned; it is not printed.
        Input(nFileNum, strTmp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteT3("1.荷载的计算", False) '4.3.3
            .InsertLineString("", False)
            SetDefault(False)
            ' Must run before the bending section: it consumes the load records, then WriteLianMQ
            ' consumes the moment records, which leaves the file positioned at the stress values
            ' read below.
            Call WriteLianLoad(nFileNum, strPath)
        End With
        With frmTestMyControl.MyRechTxt1
            WriteT3("2.抗弯强度计算", False) '4.3.3
            .InsertLineString("", False)
            '-------------------------------------------------------
            SetDefault(False)
            Call WriteLianMQ(nFileNum, strPath)
            ' Stress f = fA × 10⁶ / fL, with fA the moment in kN.m and fL the section modulus in
            ' mm³.
            Input(nFileNum, fA)
            Input(nFileNum, fL)
            Input(nFileNum, fM)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & VB.Format(fA, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & VB.Format(fL, "###0.0"), False)
            .InsertString("=" & VB.Format(fM, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nExceed)
            If nExceed = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" & VB.Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" & VB.Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False  '自动优化不通过
            End If
            .InsertLineString("", False)
            '-------------------------------------------------------
            SetDefault(False)
            .InsertLineString("", False)
            '-------------------------------------------------------
            WriteT3("3.挠度计算", False) '4.3.3
            .InsertLineString("", False)
            '-------------------------------------------------------
            SetDefault(False)
            ' Reads q1, q2, span, the two denominator factors and the deflection, in that order,
            ' matching the 2.4 m case.
            Input(nFileNum, fA)
            Input(nFileNum, fI)
            Input(nFileNum, fL)
            Input(nFileNum, fGK1)
            Input(nFileNum, fE)
            Input(nFileNum, fM)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(VB.Format(fA, "###0.000") & "+0.990×", False)
            .InsertString(VB.Format(fI, "###0.000") & ")×", False)
            .InsertString(VB.Format(fL, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & VB.Format(fGK1, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & VB.Format(fE, "###0.0") & ")", False)
            .InsertString("=" & VB.Format(fM, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' fA is reused here for the span printed in the span/150 limit text.
            Input(nFileNum, fA)
            Input(nFileNum, nExceed)
            If nExceed = 1 Then
                WriteW("纵向钢管的最大挠度小于" & VB.Format(fA, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" & VB.Format(fA, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False '自动优化不通过
            End If
            SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub
    '--------------面板计算-----按三跨连续梁计算---------------
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        ' Prints the slab form-panel check. The wording and the follow-on section depend on
        ' lngJiSuanPath, the load lines depend on nMark_nTypeYG, and an extra section depends on
        ' nMark_GuiFan.
        Dim fA As Single
        Dim fK2 As Single
        Dim fk1 As Single
        Dim fH As Single
        Dim fGK2 As Single
        Dim fG As Single
        Dim fGK1 As Single
        Dim fq2 As Single
        Dim fq1 As Single
        Dim lngJiSuanPath As Long '计算方法
        ' Starts at 0 and is then overwritten by the first value of the section.
        lngJiSuanPath = 0
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Input(nFileNum, lngJiSuanPath)
            ' Only 0 prints the three-span wording; any other value prints the simply supported
            ' wording.
            If lngJiSuanPath = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If
            .InsertLineString("", False)
            '-------------------------------------------------------
            If nMark_nTypeYG = 2 Then '输出二板荷载
                Input(nFileNum, fK2)
                Input(nFileNum, fk1)
                Input(nFileNum, fH)
                Input(nFileNum, fGK2) '砼容重
                Input(nFileNum, fGK1) '砼侧压力
                Input(nFileNum, fq1)
                Input(nFileNum, fq2)
                Input(nFileNum, fG)
                Input(nFileNum, fA)
                .InsertString("静荷载标准值 q1 = " & VB.Format(fGK2, "###0.000"), False)
                .InsertString("×" & VB.Format(fK2, "###0.000"), False)
                .InsertString("=" & VB.Format(fGK1, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                .InsertString("活荷载标准值 q2 = (" & VB.Format(fk1, "###0.000") & "+" & VB.Format(fq2, "###0.000"), False)
                .InsertString("+" & VB.Format(fG, "###0.000"), False)
                .InsertString(")×" & VB.Format(fq1, "###0.000"), False)
                .InsertString("=" & VB.Format(fA, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            Else
                ' Dead load q1 = fk1 × fH × fK2 + fG × fK2 = fq1. Example: 24.000 × 0.120 × 1.000
                ' + 0.500 × 1.000 = 3.380 kN/m.
                Input(nFileNum, fK2)
                Input(nFileNum, fk1)
                Input(nFileNum, fH)
                Input(nFileNum, fG)
                Input(nFileNum, fq1)
                ' With nMark_GuiFan = 3 the expression is wrapped as "0.9×(…)". The 0.9 is text
                ' only, and the result is still fq1 as read.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & VB.Format(fk1, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & VB.Format(fk1, "###0.000"), False)
                End If
                .InsertString("×" & VB.Format(fH, "###0.000"), False)
                .InsertString("×" & VB.Format(fK2, "###0.000"), False)
                .InsertString("+" & VB.Format(fG, "###0.000"), False)
                .InsertString("×" & VB.Format(fK2, "###0.000"), False)
                ' Closes the parenthesis opened by the matching test above; both tests must stay
                ' the same or the bracket is left unbalanced.
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & VB.Format(fq1, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & VB.Format(fq1, "###0.000") & "kN/m", False)
                End If
                .InsertLineString("", False)
                ' The live load reuses the same variables from four fresh reads: q2 = (fk1 + fH) ×
                ' fK2 = fq1.
                Input(nFileNum, fK2)
                Input(nFileNum, fk1)
                Input(nFileNum, fH)
                Input(nFileNum, fq1)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & VB.Format(fk1, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & VB.Format(fk1, "###0.000"), False)
                End If
                .InsertString("+" & VB.Format(fH, "###0.000"), False)
                .InsertString(")×" & VB.Format(fK2, "###0.000"), False)
                .InsertString("=" & VB.Format(fq1, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            End If
            ' After the load lines, WriteBookFunction continues with code 7 for the three-span
            ' case or 18 otherwise, reading further values from the same file.
            If lngJiSuanPath = 0 Then   '多跨连续梁
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else    '简支梁，不用考虑梁底荷载，因为梁架空
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
            ' Under nMark_GuiFan = 3 a second section follows, again chosen by the method code, so
            ' the file must hold the records for both calls in this order.
            If nMark_GuiFan = 3 Then  '其他规范
                If lngJiSuanPath = 0 Then   '多跨连续梁
                    ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                Else    '简支梁，不用考虑梁底荷载，因为梁架空
                    ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                End If
            End If
        End With
    End Sub
    '------------梁底板的计算--------------
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Prints the beam-bottom panel check. The first value read, the method code, chooses one
        ' of three layouts.
        Dim strTemp As String
        Dim fK2 As Single
        Dim fk1 As Single
        Dim fH As Single
        Dim fG As Single
        Dim fq1 As Single
        strTemp = ""
        Dim lngJiSuanPath As Long '计算方法
        ' Read before any output, because every following line depends on it.
        Input(nFileNum, lngJiSuanPath)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            ' Codes up to 3 (negatives included), 6 and 8 take the multi-span branch; 5 is simply
            ' supported; 4, 7 and 9 or more print the three-span wording. Example: a code of 7
            ' prints three-span text and then calls section 7.
            If lngJiSuanPath <= 3 Or lngJiSuanPath = 6 Or lngJiSuanPath = 8 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
                .InsertLineString("", False)
                ' In this branch the loads are printed by Write_MB_ProduceA instead of the inline
                ' lines below. It must run before WriteBookFunction(5…) because both read from the
                ' file in turn.
                Write_MB_ProduceA(nFileNum, strWork)   '将面板的荷载计算输出到文件中
                ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                If lngJiSuanPath = 5 Then
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
                End If
                .InsertLineString("", False)
                ' Same five-value dead-load layout as the non-type-2 branch of WriteSlabPlate,
                ' including the 0.9 wrapping under nMark_GuiFan = 3.
                Input(nFileNum, fK2)
                Input(nFileNum, fk1)
                Input(nFileNum, fH)
                Input(nFileNum, fG)
                Input(nFileNum, fq1)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & VB.Format(fk1, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & VB.Format(fk1, "###0.000"), False)
                End If
                .InsertString("×" & VB.Format(fH, "###0.000"), False)
                .InsertString("×" & VB.Format(fK2, "###0.000"), False)
                .InsertString("+" & VB.Format(fG, "###0.000"), False)
                .InsertString("×" & VB.Format(fK2, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & VB.Format(fq1, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & VB.Format(fq1, "###0.000") & "kN/m", False)
                End If
                .InsertLineString("", False)
                ' Four fresh reads overwrite the dead-load values for the live-load line q2 = (fk1
                ' + fH) × fK2.
                Input(nFileNum, fK2)
                Input(nFileNum, fk1)
                Input(nFileNum, fH)
                Input(nFileNum, fq1)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & VB.Format(fk1, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & VB.Format(fk1, "###0.000"), False)
                End If
                .InsertString("+" & VB.Format(fH, "###0.000"), False)
                .InsertString(")×" & VB.Format(fK2, "###0.000"), False)
                .InsertString("=" & VB.Format(fq1, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                '-------------------------------------------------------
                If lngJiSuanPath = 5 Then '简支梁
                    ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                Else
                    ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                End If
            End If
        End With
    End Sub

End Class
