' Reads precomputed results one value at a time from an open file with Input, and writes them into
' the rich text control frmTestMyControl.MyRechTxt1 as a formatted calculation report for a
' cantilevered unloading platform. WriteMainBeam covers the main beam's section, loads, force
' diagrams, bending strength and overall stability. WriteGan22Lian prints the axial forces of the
' horizontal beam, ties and struts, and WriteSengGan hands off to WriteSengLa and WriteGanYa for
' the diagonal members. Every Input call consumes the next value, so the reads here must follow
' the file's write order exactly, including values read only to be skipped. Flags read from the
' file choose the branches, and a failed check sets the shared gblnOpt to False.
Imports System.Math

Partial Public Class Jsj_Cling_YN
    Inherits ClsBK


    '**********************************************************************
    '   输入悬挑卸料平台主梁强度计算书
    '***********************************************************************
    Private Sub WriteMainBeam(ByVal nFileNum As Integer, ByVal strWork As String, _
                         ByVal strPath As String)

        ' The single-letter Single variables and nCol are reused from section to section, so each
        ' one means only what its latest block of reads put into it.
        Dim j As Integer, nCol As Integer
        Dim aa As Single, bb As Single, A As Single, B As Single, C As Single
        Dim D As Single, E As Single, F As Single
        Dim strTemp As String = ""

        ' This first string is overwritten by the next read before it is used, but it must still
        ' be consumed so that later reads stay aligned with the file.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            '主梁选择22H，其截面特性为
            Input(nFileNum, strTemp)
            .InsertString("主梁选择" & strTemp & "，其截面特性为")
            .InsertLineString("")

            ' Four section properties are read in the order they are printed, and each is written
            ' with two decimals. WriteUpNote places the unit exponent as a superscript after the
            ' unit, so the area becomes cm².
            Input(nFileNum, aa)
            Input(nFileNum, bb)
            Input(nFileNum, A)
            Input(nFileNum, B)

            .InsertString("面积A=" & Format(aa, "###0.00") & "cm")
            WriteUpNote("2")

            .InsertString(",惯性矩Ix=" & Format(bb, "###0.00") & "cm")
            WriteUpNote("4")

            .InsertString(",转动惯量Wx=" & Format(A, "###0.00") & "cm")
            WriteUpNote("3")

            .InsertString(",回转半径ix=" & Format(B, "###0.00") & "cm")
            .InsertLineString("")

            ' The three section dimensions reuse aa, bb and A, replacing the properties printed
            ' above, and are shown with one decimal.
            Input(nFileNum, aa)
            Input(nFileNum, bb)
            Input(nFileNum, A)

            '截面尺寸 b=126.0mm,h=220.0mm,t=9.5mm
            .InsertString("截面尺寸 b=" & Format(aa, "###0.0") & "mm")
            .InsertString(",h=" & Format(bb, "###0.0") & "mm")
            .InsertString(",t=" & Format(A, "###0.0") & "mm")
            .InsertLineString("")

            WriteT3("1.荷载计算")
            .InsertLineString("")
            ' aa is the railing self-weight, and it is printed twice: once in the sentence and
            ' once as Q₁ through WriteDownNote.
            Input(nFileNum, aa)
            Input(nFileNum, nCol)
            '(1)栏杆自重标准值：标准值为0.1 kN/m
            .InsertString("(1)栏杆自重标准值：标准值为")
            .InsertString(Format(aa, "###0.00") & "kN/m")
            .InsertLineString("")
            '            Q1 = 0.1 kN/m
            WriteSpace(12)
            .InsertString("Q")
            WriteDownNote("1")
            .InsertString(" = " & Format(aa, "###0.00") & "kN/m")
            .InsertLineString("")

            Input(nFileNum, aa)
            '(2)型钢自重荷载 Q2=0.16kN/m
            .InsertString("(2)型钢自重荷载 Q")
            WriteDownNote("2")
            .InsertString("=" & Format(aa, "###0.00") & "kN/m")
            .InsertLineString("")

            '经计算得到，静荷载计算值:   q = 1.3×(Q1+Q2) = 1.3×(0.10+0.16) = 0.34kN/m
            Input(nFileNum, aa)
            Input(nFileNum, bb)
            Input(nFileNum, F)
            '经计算得到，静荷载计算值:
            .InsertLineString("经计算得到，静荷载计算值:")
            WriteSpace(12)
            .InsertString("q = 1.3×(")
            .InsertString("Q")
            WriteDownNote("1")
            .InsertString("+Q")
            WriteDownNote("2")
            .InsertString(") = 1.3×(" & Format(aa, "###0.00") & "+")
            .InsertString(Format(bb, "###0.00"))
            .InsertString(") = " & Format(F, "###0.00") & "kN/m")
            .InsertLineString("")

            ' Only when this flag is 0 does the method read a load count and per-load records. For
            ' any other value it reads nothing more in this section.
            Input(nFileNum, nCol)
            If nCol = 0 Then
                '经计算得到，各次梁集中荷载取次梁支座力，分别为
                .InsertString("经计算得到，各次梁集中荷载取次梁支座力，分别为")
                .InsertLineString("")

                ' Each load record always holds eight values, even when the optional D and E terms
                ' are not printed. The span B is printed twice, once for the area term and once
                ' for the line-load term.
                Input(nFileNum, nCol)
                For j = 1 To nCol
                    'P1=((1.3×0.30+1.5×0.70)×0.75×0.75/2+1.3×0.18×0.75/2)=0.322kN
                    Input(nFileNum, aa)
                    Input(nFileNum, bb)
                    Input(nFileNum, A)
                    Input(nFileNum, B)
                    Input(nFileNum, C)
                    Input(nFileNum, D)
                    Input(nFileNum, E)
                    Input(nFileNum, F)

                    .InsertString("P")
                    WriteDownNote(Format(j, "#0"))
                    ' The printed formula factors the first value by 1.3 and the second by 1.5,
                    ' then multiplies their sum by A and B/2.
                    .InsertString("=((1.3×" & Format(aa, "###0.00") & "+1.5×")
                    .InsertString(Format(bb, "###0.00") & ")×")
                    .InsertString(Format(A, "###0.00") & "×")
                    .InsertString(Format(B, "###0.00") & "/2+1.3×")
                    .InsertString(Format(C, "###0.00") & "×")
                    .InsertString(Format(B, "###0.00") & "/2)")
                    ' The 0.001 threshold treats tiny values as zero. For example, D = 1.80 and B
                    ' = 1.00 append ×(1+2×1.80/1.00).
                    If (D > 0.001) Then
                        '×(1+2×1.80/1.00)
                        .InsertString("×(1+2×" & Format(D, "###0.00"))
                        .InsertString("/" & Format(B, "###0.00") & ")")
                    End If
                    ' E is shown as +E/2 only when it is above the threshold. The result F that
                    ' follows already includes whichever terms apply.
                    If (E > 0.001) Then
                        '+1.30×2.00/2
                        .InsertString("+" & Format(E, "###0.00") & "/2")
                    End If
                    .InsertString("=" & Format(F, "###0.00") & "kN")
                    .InsertLineString("")
                Next
            End If

            WriteT3("2.内力计算")
            .InsertLineString("")
            .InsertString("卸料平台的主梁按照集中荷载P和均布荷载q作用下的连续梁计算。")
            .InsertLineString("")
            .InsertLineString("")

            ' A flag of 0 adds the standalone-platform diagram before the three diagrams that are
            ' always inserted. The WMF diagrams come from strWork, while the formula bitmaps
            ' further down come from strPath's BMP folder.
            Input(nFileNum, nCol)
            If nCol = 0 Then
                WriteSpace(16)
                ' SetDefault is called after every picture insertion and before the caption text
                ' is written.
                PowerBmp.Pow_InsertBmpFile(strWork & "XT_LBEAM.WMF", 100.0, 100.0)
                SetDefault()
                WriteSpace(28)
                .InsertString("独立式卸料平台示意图")
                .InsertLineString("")
            End If
            .InsertLineString("")

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100.0, 100.0)
            SetDefault()
            WriteSpace(28)
            .InsertString("悬挑卸料平台主梁计算简图")
            .InsertLineString("")

            .InsertString("经过连续梁的计算得到")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100.0, 100.0)
            SetDefault()
            WriteSpace(28)
            .InsertString("主梁支撑梁剪力图(kN)")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100.0, 100.0)
            SetDefault()
            WriteSpace(28)
            .InsertString("主梁支撑梁弯矩图(kN.m)")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100.0, 100.0)
            SetDefault()
            WriteSpace(28)
            .InsertString("主梁支撑梁变形图(mm)")
            .InsertLineString("")


            ' Two consecutive values follow: the support force at the outer wire-rope connection,
            ' then the maximum bending moment, which may be negative.
            Input(nFileNum, aa)
            .InsertString("外侧钢丝绳拉结位置支撑力为" & Format(aa, "###0.00") & "kN")
            .InsertLineString("")

            '经过计算得到最大弯矩M= -4.0
            Input(nFileNum, F)
            .InsertString("最大弯矩 M")
            WriteDownNote("max")
            .InsertString("=" & Format(F, "###0.00") & "kN.m")
            .InsertLineString("")

            WriteT3("3.抗弯强度计算")
            .InsertLineString("")
            WriteSpace(16)
            ' This bitmap shows the strength formula, and the InsertLaDing symbol followed by the
            ' subscript x labels the 1.05 plastic factor in the text.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE10.BMP", 100.0, 100.0)
            SetDefault()
            .InsertString("其中 ")
            PowerBmp.InsertLaDing(strPath, 3)
            WriteDownNote("x")
            .InsertString(" —— 截面塑性发展系数，取1.05；")
            .InsertLineString("")

            ' The design strength [f] is printed in N/mm², with WriteUpNote supplying the exponent
            ' 2.
            Input(nFileNum, F)
            .InsertString("     [f] —— 钢材抗压强度设计值，")
            .InsertString("[f] = " & Format(F, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            ' Five values are read: the moment, the section modulus, the axial force, the area and
            ' the resulting stress. For example, 48.8×10⁶/1.05/406.0 + 0.12×1000/10.5 shows the
            ' moment scaled by 10⁶ and the force by 1000. F is read from the file, not computed
            ' here.
            Input(nFileNum, aa)
            Input(nFileNum, bb)
            Input(nFileNum, A)
            Input(nFileNum, B)
            Input(nFileNum, F)

            SetDefault()
            .InsertString("经过计算得到强度 ")
            PowerBmp.InsertLaDing(strPath, 6)
            .InsertString("=" & Format(aa, "###0.00") & "×10")
            WriteUpNote("6")
            '                           "=48.8×10^6/1.05/406.0+0.12×1000/10.5 
            .InsertString("/1.05/" & Format(bb, "###0.0") & "+")
            .InsertString(Format(A, "###0.00") & "×1000")
            .InsertString("/" & Format(B, "###0.0"))

            .InsertString("=" & Format(F, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertLineString("")

            ' A value of 1 means the check passes. Any other value prints the failure line and
            ' sets gblnOpt to False, and this method never sets it back to True.
            Input(nFileNum, nCol)
            If nCol = 1 Then
                WriteW("主梁的抗弯强度计算强度小于[f]，满足要求!", True, True)
            Else
                WriteW("水平支撑梁的计算强度大于[f]，不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")

            SetDefault()
            WriteT3("4.整体稳定性计算")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE8.BMP", 100.0, 100.0)
            SetDefault()

            ' A value below 200 prints the formula for the stability coefficient and reads six
            ' values. A value of 200 or more prints the table-lookup wording and reads only the
            ' coefficient itself.
            Input(nFileNum, nCol)
            If nCol < 200 Then
                .InsertString("其中 ")
                PowerBmp.InsertLaDing(strPath, 5)
                WriteDownNote("b")
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，按照下式计算：")
                .InsertLineString("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE9.BMP", 100.0, 100.0)
                SetDefault()

                ' These values are printed as 570×aa×bb×235/(A×B×C)=F, where aa and bb use one
                ' decimal and F uses two.
                Input(nFileNum, aa)
                Input(nFileNum, bb)
                Input(nFileNum, A)
                Input(nFileNum, B)
                Input(nFileNum, C)
                Input(nFileNum, F)

                .InsertString("经过计算得到 ")
                PowerBmp.InsertLaDing(strPath, 5)
                WriteDownNote("b")
                .InsertString("=570×" & Format(aa, "###0.0"))
                .InsertString("×" & Format(bb, "###0.0") & "×235/")
                .InsertString("(" & Format(A, "###0.0"))
                .InsertString("×" & Format(B, "###0.0"))
                .InsertString("×" & Format(C, "###0.0") & ")=")
                .InsertString(Format(F, "###0.00"))
                .InsertLineString("")
            Else
                .InsertString("其中 ")
                PowerBmp.InsertLaDing(strPath, 5)
                WriteDownNote("b")
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，查《钢结构设计标准》附录得到：")

                Input(nFileNum, F)
                PowerBmp.InsertLaDing(strPath, 5)
                WriteDownNote("b")
                .InsertString("=")
                .InsertString(Format(F, "###0.00"))
                .InsertLineString("")
            End If

            ' Both the flag and the reduced coefficient F are always read. F is printed, with
            ' three decimals, only when the flag is 1.
            Input(nFileNum, nCol)
            Input(nFileNum, F)
            If nCol = 1 Then
                .InsertString("由于")
                PowerBmp.InsertLaDing(strPath, 5)
                WriteDownNote("b")
                .InsertString("大于0.6，按照《钢结构设计标准》(GB50017-2017)附录其值用")
                PowerBmp.InsertLaDing(strPath, 5)
                WriteDownNote("b")
                WriteUpNote("'")
                .InsertString("查表得到其值为" & Format(F, "###0.000"))
                .InsertLineString("")
            End If

            ' The stability stress is printed as aa×10⁶/(bb×A)=F. bb is shown with three decimals
            ' to match the reduced coefficient format.
            Input(nFileNum, aa)
            Input(nFileNum, bb)
            Input(nFileNum, A)
            Input(nFileNum, F)
            .InsertString("经过计算得到强度 ")
            PowerBmp.InsertLaDing(strPath, 6)
            .InsertString("=" & Format(aa, "###0.00"))
            .InsertString("×10")

            WriteUpNote("6")
            .InsertString("/(" & Format(bb, "###0.000"))
            .InsertString("×" & Format(A, "###0.00"))
            .InsertString(")=" & Format(F, "###0.00") & "N/mm")
            WriteUpNote("2")
            .InsertString("；")

            .InsertLineString("")
            ' This check follows the same pass/fail rule as the bending check: 1 passes, and
            ' anything else prints a failure and sets gblnOpt to False.
            Input(nFileNum, nCol)
            If nCol = 1 Then
                WriteW("主梁的稳定性计算 σ < [f],满足要求!", True, True)
            Else
                WriteW("主梁的稳定性计算 σ > [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
            SetDefault()
        End With
    End Sub

    '******************************************************************************
    '输出钢梁的轴力求解过程Project_LtKt_Bj_New
    '******************************************************************************
    Private Sub WriteGan22Lian(ByVal nFileNum As Integer, ByVal strPath As String)
        ' nYN and nADC are member-presence flags read from the file. nRow is first a member count
        ' and is then reused for the warning flag at the end.
        Dim i As Integer, nYN As Integer, nRow As Integer, F As Single, nADC As Integer

        With frmTestMyControl.MyRechTxt1

            ' Only three flag combinations print anything: 1/1 for ties and struts, 1/0 for ties
            ' only, and 0/1 for struts only. With both flags 0, no force lists are read, but the
            ' final warning flag is still consumed.
            Input(nFileNum, nYN)
            Input(nFileNum, nADC)
            If nYN = 1 And nADC = 1 Then
                .InsertString("水平钢梁的轴力R")
                WriteDownNote("AH")
                .InsertString("和拉杆的轴力R")
                WriteDownNote("Ui")
                .InsertString("、支杆的轴力R")
                WriteDownNote("Di")
                .InsertString("按照下面计算")
                .InsertLineString("")

                WriteSpace(16)
                ' The CAL_XU51 to CAL_XU53 bitmaps hold the equilibrium formulas for the case with
                ' both member types. The single-type cases use CAL_XU54 or CAL_XU55 instead.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU51.bmp", 100.0, 100.0)
                SetDefault()
                .InsertLineString("")

                .InsertString("其中R")
                WriteDownNote("Ui")
                SetDefault()
                .InsertString("cos")
                PowerBmp.InsertLaDing(strPath, 4)
                WriteDownNote("i")
                .InsertString("为钢绳的拉力对水平杆产生的轴压力；")
                .InsertLineString("")

                .InsertString("    R")
                WriteDownNote("Di")
                .InsertString("cos")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("i")
                .InsertString("为支杆的顶力对水平杆产生的轴拉力。")
                .InsertLineString("")

                .InsertString("当R")
                WriteDownNote("AH")
                .InsertString(">0时，水平钢梁受压；当R")
                WriteDownNote("AH")
                .InsertString("<0时，水平钢梁受拉；当R")
                WriteDownNote("AH")
                .InsertString("=0时，水平钢梁不受力。")
                .InsertLineString("")

                .InsertString("各支点的支撑力  R")
                WriteDownNote("Ci")
                .InsertString("=R")
                WriteDownNote("Ui")
                .InsertString("sin")
                PowerBmp.InsertLaDing(strPath, 4)
                WriteDownNote("i")
                .InsertString("+R")
                WriteDownNote("Di")
                .InsertString("sin")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("i")
                .InsertLineString("")
                .InsertString("且有            R")
                WriteDownNote("Ui")
                .InsertString("cos")
                PowerBmp.InsertLaDing(strPath, 4)
                WriteDownNote("i")
                .InsertString("=R")
                WriteDownNote("Di")
                .InsertString("cos")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("i")
                .InsertLineString("")

                .InsertString("可以得到")
                .InsertLineString("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU52.bmp", 100.0, 100.0)
                SetDefault()
                .InsertLineString("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU53.bmp", 100.0, 100.0)
                SetDefault()

                .InsertString("按照以上公式计算得到由左至右各杆件力分别为")
                .InsertLineString("")
                ' nRow gives the number of members. Two lists of nRow forces follow: the tie
                ' forces R_U1..R_Un first, then the strut forces R_D1..R_Dn.
                Input(nFileNum, nRow)
                '第1杆R= 2.17kN, 第2杆R= 2.62kN
                For i = 1 To nRow
                    Input(nFileNum, F)
                    WriteSpace(12)
                    .InsertString("R")
                    WriteDownNote("U" & Format(i, "###0"))
                    .InsertString("=" & Format(F, "###0.00") & "kN")
                    .InsertLineString("")
                Next
                .InsertLineString("")
                For i = 1 To nRow
                    Input(nFileNum, F)
                    WriteSpace(12)
                    .InsertString("R")
                    WriteDownNote("D" & Format(i, "###0"))
                    .InsertString("=" & Format(F, "###0.00") & "kN")
                    .InsertLineString("")
                Next
            ElseIf nYN = 1 And nADC = 0 Then
                .InsertString("水平钢梁的轴力R")
                WriteDownNote("AH")
                .InsertString("和拉杆的轴力R")
                WriteDownNote("Ui")
                .InsertString("按照下面计算")
                .InsertLineString("")

                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU54.bmp", 100.0, 100.0)
                SetDefault()
                .InsertLineString("")

                .InsertString("其中R")
                WriteDownNote("Ui")
                .InsertString("cos")
                PowerBmp.InsertLaDing(strPath, 4)
                WriteDownNote("i")
                .InsertString("为钢拉杆的拉力对水平杆产生的轴压力。")
                .InsertLineString("")

                .InsertString("各支点的支撑力  R")
                WriteDownNote("Ci")
                .InsertString("=R")
                WriteDownNote("Ui")
                .InsertString("sin")
                PowerBmp.InsertLaDing(strPath, 4)
                WriteDownNote("i")
                .InsertLineString("")
                .InsertString("按照以上公式计算得到由左至右各钢绳拉力分别为")
                .InsertLineString("")
                Input(nFileNum, nRow)
                '第1杆R= 2.17kN, 第2杆R= 2.62kN
                For i = 1 To nRow
                    Input(nFileNum, F)
                    WriteSpace(12)
                    .InsertString("R")
                    WriteDownNote("U" & Format(i, "###0"))
                    .InsertString("=" & Format(F, "###0.00") & "kN")
                    .InsertLineString("")
                Next
                ' In the ties-only case, the second list of nRow values is read and discarded so
                ' that the next read reaches the warning flag.
                For i = 1 To nRow
                    Input(nFileNum, F)
                Next

            ElseIf nYN = 0 And nADC = 1 Then
                .InsertString("水平钢梁的轴力R")
                WriteDownNote("AH")
                .InsertString("和支杆的轴力R")
                WriteDownNote("Di")
                .InsertString("按照下面计算")
                .InsertLineString("")

                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XU55.bmp", 100.0, 100.0)
                SetDefault()
                .InsertLineString("")
                .InsertString("其中R")
                WriteDownNote("Di")
                .InsertString("cos")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("i")
                .InsertString("为支杆的顶力对水平杆产生的轴拉力。")
                .InsertLineString("")

                .InsertString("各支点的支撑力  R")
                WriteDownNote("Ci")
                .InsertString("=R")
                WriteDownNote("Di")
                .InsertString("sin")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("i")
                .InsertLineString("")

                .InsertString("按照以上公式计算得到由左至右各支杆力分别为")
                .InsertLineString("")
                Input(nFileNum, nRow)
                '第1杆R= 2.17kN, 第2杆R= 2.62kN
                For i = 1 To nRow
                    Input(nFileNum, F)
                Next

                For i = 1 To nRow
                    Input(nFileNum, F)
                    WriteSpace(12)
                    .InsertString("R")
                    WriteDownNote("D" & Format(i, "###0"))
                    .InsertString("=" & Format(F, "###0.00") & "kN")
                    .InsertLineString("")
                Next
            End If

            ' nRow is reused here as a warning flag. The red notice about a compressed tie appears
            ' only when ties exist (nYN = 1) and the flag is 1. SetDefault afterwards restores the
            ' formatting in either case.
            Input(nFileNum, nRow)
            SetRed_Color()
            If nYN = 1 And nRow = 1 Then
                .InsertString("钢拉杆出现受压力，支点的距离设计不合理!")
                .InsertLineString("")
            End If
            SetDefault()
        End With
    End Sub
    '******************************************************************************
    '输出斜撑杆的计算求解过程
    '****************************************************************************

    Private Sub WriteSengGan(ByVal nFileNum As Integer, ByVal strPath As String)
        ' F1 is the maximum tie force and F2 is the maximum strut force, both printed with three
        ' decimals.
        Dim F1 As Single, F2 As Single
        Dim nYN As Integer, nADC As Integer

        With frmTestMyControl.MyRechTxt1
            ' Both flags and both forces are read before any branching, so all four values are
            ' consumed whichever case applies. When both flags are 0, nothing is printed and
            ' neither helper is called.
            Input(nFileNum, nYN)
            Input(nFileNum, nADC)

            Input(nFileNum, F1)
            Input(nFileNum, F2)

            '            钢丝拉绳的轴力R
            If (nYN = 1 And nADC = 1) Then
                .InsertString("钢丝拉绳(斜拉杆)的轴力R")
                WriteDownNote("U")
                .InsertString("与支杆的轴力R")
                WriteDownNote("D")
                .InsertString("我们均取最大值进行计算，分别为")
                .InsertLineString("")
                .InsertString("R")
                WriteDownNote("U")
                .InsertString("=" & Format(F1, "###0.000") & "kN   ")
                .InsertString("R")
                WriteDownNote("D")
                .InsertString("=" & Format(F2, "###0.000") & "kN")
                .InsertLineString("")
                ' WriteSengLa and WriteGanYa continue reading from the same file, so calling them
                ' in this order, tie first and then strut, must match the order of the data in the
                ' file.
                WriteSengLa(nFileNum, strPath)
                WriteGanYa(nFileNum, strPath)
            ElseIf (nYN = 1 And nADC = 0) Then
                .InsertString("钢丝拉绳(斜拉杆)的轴力R")
                WriteDownNote("U")
                .InsertString("我们均取最大值进行计算，为")
                .InsertLineString("")
                .InsertString("R")
                WriteDownNote("U")
                .InsertString("=" & Format(F1, "###0.000") & "kN   ")
                .InsertLineString("")
                ' With ties only, only the tie check runs, and F2 has been read but is not shown.
                WriteSengLa(nFileNum, strPath)
            ElseIf (nYN = 0 And nADC = 1) Then
                .InsertString("斜压支杆的轴力R")
                WriteDownNote("D")
                .InsertString("我们均取最大值进行计算，为")
                .InsertLineString("")
                .InsertString("R")
                WriteDownNote("D")
                .InsertString("=" & Format(F2, "###0.000") & "kN   ")
                .InsertLineString("")
                ' With struts only, only the strut check runs, and F1 has been read but is not
                ' shown.
                WriteGanYa(nFileNum, strPath)
            End If

        End With
    End Sub

End Class
