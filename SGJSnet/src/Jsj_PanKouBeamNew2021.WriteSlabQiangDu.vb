' Turns a sequential data file of precomputed values into formatted Chinese calculation-report
' text in the rich-text control frmTestMyControl.MyRechTxt1. Each routine takes an already-open
' file number, discards one leading string field, then alternates Input reads with text, subscript
' and superscript writes. The values are not derived here: nearly every number printed, and every
' pass/fail outcome, comes from the file. The order and count of Input calls must therefore match,
' field for field, the order in which the file was written. Reading one field too many or too few
' shifts every later value into the wrong place in the report.
Imports System.Math
Partial Public Class Jsj_PanKouBeamNew2021 : Inherits ClsBK
#Region "计算书生成过程"
    ''' <summary>
    ''' Writes the check of average bearing pressure under the scaffold pole base. It reads γu, pk,
    ''' N, Ag, the capacity value, mf, fak and one integer in that fixed order.
    ''' </summary>
    Private Sub WriteBaseForce_National(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim D As Double, D0 As Double, D1 As Double, D2 As Single, D5 As Double, D6 As Double, i As Integer, D3 As Double, strTemp As String = ""
        ' The first field of the record is read into a string and not printed. This read keeps the
        ' numeric fields that follow aligned with their Input calls.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)
            ' The read order is fixed: D0 = γu, D1 = pk, D2 = N, D5 = Ag. D2 is a Single, so N is
            ' read at single precision.
            Input(nFileNum, D0)
            Input(nFileNum, D1)
            Input(nFileNum, D2)
            Input(nFileNum, D5)
            WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(D1, "###0.00") & " (kPa)", True, False)
            WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(D2, "###0.00") & "kN", True, False)
            .InsertString("      Ag", False)
            .InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            .InsertString(")；Ag", False)
            .InsertString(" = " & Format(D5, "###0.00"), False)
            .InsertLineString("", False)
            WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " & Format(D0, "###0.000"), True, False)
            ' This field is the factored capacity γu·fa. The report shows fa by dividing it by γu,
            ' so with γu = 1.250 and a read value of 100.00 it prints fa = 80.00.
            Input(nFileNum, D2)
            .InsertString("     f", False)
            WriteDownNote("a", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；f", False)
            WriteDownNote("a", False)
            .InsertString(" = " & Format(D2 / D0, "###0.00"), False)
            .InsertLineString("", False)
            ' Keeps the factored capacity in D6 before D2 is reused for mf and fak. The final
            ' check needs this value.
            D6 = D2
            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            WriteDownNote("a", False)
            .InsertString(" = m", False)
            WriteDownNote("f", False)
            .InsertString(" × f", False)
            WriteDownNote("ak", False)
            .InsertLineString("", False)
            ' D2 is reused as a scratch slot: first for mf here, then for fak in the next read.
            ' Both are only printed.
            Input(nFileNum, D2)
            .InsertString("其中  m", False)
            WriteDownNote("f", False)
            .InsertString(" —— 脚手架地基承载力调整系数；m", False)
            WriteDownNote("f", False)
            .InsertString(" = " & Format(D2, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, D2)
            .InsertString("     f", False)
            WriteDownNote("ak", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("ak", False)
            .InsertString(" = " & Format(D2, "###0.00"), False)
            .InsertLineString("", False)
            ' Reads the integer field that follows fak, so the file position ends just past this
            ' record.
            Input(nFileNum, i)
            ' The pass/fail decision compares the read pressure pk with the stored γu·fa, with
            ' equality counting as a pass. For example, pk = 95.00 against 100.00 passes, and
            ' 105.00 fails.
            If D1 <= D6 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                ' On failure the shared gblnOpt flag is cleared. Success leaves it unchanged, so
                ' once any check has cleared it, a later pass here does not set it back.
                gblnOpt = False
                WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If
            ' Restores the default text style after the coloured conclusion line.
            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the staged slab-strength check for floors cast every nSlabCSDay days. It prints a
    ''' general description and the calculation sketch, then one numbered section per stage. Each
    ''' section covers the load carried, the required moment, the concrete strength at that age, the
    ''' resisting moment, and whether the shores below may be removed.
    ''' </summary>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fSlabWH As Single, fSlabSmj As Single, fRebarFy As Single, fSlabDeep As Single
        Dim fConcreteC As Single, fSlabL As Single, D1 As Single
        Dim nSlabCSDay As Integer
        Dim nConcreteS As Integer, nPaiPuZBG As Integer, nPaiPuDBG As Integer
        Dim i As Integer, j As Integer, nPinSHu As Integer, strTemp As String = ""
        ' Discards the leading string field so that the first numeric read lands on the span.
        Input(nFileNum, strTemp)
        ' fSlabSmj, fRebarFy, fSlabDeep and fSlabL are reused throughout as generic scratch slots
        ' for successive fields, so their names do not describe what they hold at a given point.
        ' Read each one's meaning from the label printed next to it.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.计算楼板强度说明", False)
            .InsertLineString("", False)

            SetDefault(False)
            .InsertLineString("", False)
            Input(nFileNum, fSlabL)
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
            .InsertString(Format(fSlabL, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)
            .InsertLineString("", False)

            ' nPinSHu holds the reinforcement grade here. Later, inside the loop, the same
            ' variable holds the pass/fail flag.
            Input(nFileNum, nPinSHu)
            Input(nFileNum, fSlabSmj)
            Input(nFileNum, fRebarFy)
            .InsertString("宽度范围内配筋" & Format(nPinSHu, "###0") & "级钢筋，", False)
            .InsertString("配筋面积A", False)
            WriteDownNote("s", False)
            .InsertString("=" & Format(fSlabSmj, "###0.0") & "mm", False)
            WriteUpNote("2", False)
            .InsertString("，f", False)
            WriteDownNote("y", False)
            .InsertString("=" & Format(fRebarFy, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' The same three slots are refilled with b, h and h0 in millimetres.
            Input(nFileNum, fSlabSmj)
            Input(nFileNum, fRebarFy)
            Input(nFileNum, fSlabDeep)
            .InsertString("板的截面尺寸为 b×h=", False)
            .InsertString(Format(fSlabSmj, "###0") & "mm×", False)
            .InsertString(Format(fRebarFy, "###0") & "mm，截面有效高度 h", False)
            WriteDownNote("0", False)
            .InsertString("=" & Format(fSlabDeep, "###0") & "mm。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, nSlabCSDay)
            ' Prints the first three check ages as multiples of the casting interval. With 7 days
            ' it prints 7, 14, 21.
            .InsertString("按照楼板每" & Format(nSlabCSDay, "###0") & "天浇筑一层，所以需要验算", False)
            .InsertString(Format(nSlabCSDay, "###0") & "天、", False)
            .InsertString(Format(2 * nSlabCSDay, "###0") & "天、", False)
            .InsertString(Format(3 * nSlabCSDay, "###0") & "天...的", False)
            .InsertLineString("", False)
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The sketch bitmap is loaded from the BMP folder under strPath, so strPath must end
            ' with a path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100, True, False)
            SetDefault(False)
            ' The stage count controls the loop and also how many per-stage field groups the file
            ' must hold. With a count of zero, no stage sections are written.
            Input(nFileNum, nPaiPuZBG)
            For i = 1 To nPaiPuZBG
                SetBlackBold(False)
                ' Stage sections are numbered i + 1 because section 1 is the description above.
                ' The age is i × nSlabCSDay, so stage 3 with a 7-day interval is titled 4 and
                ' checks 21 days.
                .InsertString(Format(i + 1, "###0") & ".计算楼板混凝土", False)
                .InsertString(Format(i * nSlabCSDay, "###0") & "天的强度是否满足承载力要求", False)
                .InsertLineString("", False)

                SetDefault(False)
                .InsertLineString("", False)

                Input(nFileNum, fSlabSmj)
                Input(nFileNum, fRebarFy)
                Input(nFileNum, fSlabDeep)
                .InsertString("楼板计算长边" & Format(fSlabSmj, "###0.00") & "m，", False)
                .InsertString("短边" & Format(fSlabSmj, "###0.00"), False)
                .InsertString("×" & Format(fRebarFy, "###0.00"), False)
                .InsertString("=" & Format(fSlabDeep, "###0.00") & "m，", False)
                .InsertLineString("", False)

                ' Reads the two scaffold row counts. They are printed here and again inside the
                ' distributed-load term below.
                Input(nFileNum, nConcreteS)
                Input(nFileNum, nPaiPuDBG)
                .InsertString("楼板计算范围内摆放" & Format(nConcreteS, "#0"), False)
                .InsertString("×" & Format(nPaiPuDBG, "#0") & "排脚手架，", False)
                .InsertString("将其荷载转换为计算宽度内均布荷载。", False)
                .InsertLineString("", False)
                .InsertString("第" & Format(i + 1, "###0") & "层楼板所需承受的荷载为", False)
                .InsertLineString("", False)

                ' The fourth value, D1, belongs to the same field group. It is used only in the
                ' extra term printed for stages after the first.
                Input(nFileNum, fSlabSmj)
                Input(nFileNum, fRebarFy)
                Input(nFileNum, fSlabDeep)
                Input(nFileNum, D1)
                WriteSpace(12, False)
                .InsertString("q=" & Format(1, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(fSlabSmj, "###0.00") & "+", False)
                .InsertString(Format(fRebarFy, "###0.00") & "×", False)
                .InsertString(Format(fSlabDeep, "###0.00") & ")+", False)
                .InsertLineString("", False)
                ' From stage 2 on, an (i − 1)× term is printed for the lower floors. At stage 1
                ' that term is omitted, but the fields for it were already read above, so the
                ' record layout is the same for every stage.
                If i > 1 Then
                    WriteSpace(12, False)
                    .InsertString("  " & Format(i - 1, "###0") & "×", False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    .InsertString(Format(fSlabSmj, "###0.00") & "+", False)
                    .InsertString(Format(fRebarFy, "###0.00") & "×", False)
                    .InsertString(Format(D1, "###0.00") & ")+", False)
                    .InsertLineString("", False)
                End If

                ' The i× term spreads the scaffold load over the strip. It prints value × rows ×
                ' rows / divisor / divisor, using the two row counts read earlier in this stage.
                Input(nFileNum, fSlabSmj)
                Input(nFileNum, fRebarFy)
                Input(nFileNum, fSlabDeep)
                WriteSpace(12, False)
                .InsertString("  " & Format(i, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(fSlabSmj, "###0.00") & "×", False)
                .InsertString(Format(nConcreteS, "###0") & "×", False)
                .InsertString(Format(nPaiPuDBG, "###0") & "/", False)
                .InsertString(Format(fRebarFy, "###0.00") & "/", False)
                .InsertString(Format(fSlabDeep, "###0.00") & ")+", False)
                .InsertLineString("", False)

                ' fSlabL now receives the total area load. The next step uses it in the line-load
                ' product.
                Input(nFileNum, fSlabSmj)
                Input(nFileNum, fRebarFy)
                Input(nFileNum, fSlabL)
                WriteSpace(12, False)
                .InsertString("  ", False)
                .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(fRebarFy, "###0.00") & " = ", False)
                .InsertString(Format(fSlabL, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("", False)
                .InsertLineString("", False)

                Input(nFileNum, fSlabSmj)
                .InsertString("计算单元板带所承受均布荷载q=", False)
                .InsertString(Format(fSlabSmj, "###0.00") & "×", False)
                .InsertString(Format(fSlabL, "###0.00") & "=", False)
                ' This is the only product computed in this routine rather than read. For example,
                ' a strip width of 1.50 times 10.00 kN/m² prints 15.00 kN/m.
                .InsertString(Format(fSlabL * fSlabSmj, "###0.00") & "kN/m", False)
                .InsertLineString("", False)

                ' The threshold of 0.5 selects between the one-way and two-way moment forms. The
                ' branches consume different numbers of fields: three for the one-way case and
                ' four for the two-way case.
                Input(nFileNum, fConcreteC)
                If fConcreteC < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                    .InsertLineString("", False)

                    ' The one-way case reads q, l and the resulting Mmax = ql²/12. For example, q
                    ' = 15 and l = 4 give 20.00.
                    Input(nFileNum, fSlabSmj)
                    Input(nFileNum, fRebarFy)
                    Input(nFileNum, fSlabL)
                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=ql", False)
                    WriteUpNote("2", False)
                    .InsertString("/12=" & Format(fSlabSmj, "###0.00") & "×", False)
                    .InsertString(Format(fRebarFy, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("/12=" & Format(fSlabL, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                    .InsertLineString("", False)

                    ' The two-way case reads the moment coefficient, q, l and the resulting Mmax.
                    ' The coefficient is printed to four decimals.
                    Input(nFileNum, fSlabSmj)
                    Input(nFileNum, fRebarFy)
                    Input(nFileNum, fSlabDeep)
                    Input(nFileNum, fSlabL)
                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(fSlabSmj, "###0.0000") & "×ql", False)
                    WriteUpNote("2", False)
                    .InsertString("=" & Format(fSlabSmj, "###0.0000") & "×", False)
                    .InsertString(Format(fRebarFy, "###0.00") & "×", False)
                    .InsertString(Format(fSlabDeep, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("=" & Format(fSlabL, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)

                ' Two fields are read here, but only the second, the strength percentage, is
                ' printed. fSlabSmj is refilled before it is used.
                Input(nFileNum, fSlabSmj)
                Input(nFileNum, fRebarFy)
                WriteSpace(12, False)
                .InsertString("按照混凝土的强度换算", False)
                .InsertLineString("", False)
                .InsertString("得到" & Format(i * nSlabCSDay, "###0"), False)
                .InsertString("天后混凝土强度达到", False)
                .InsertString(Format(fRebarFy, "###0.00") & "%，C", False)
                ' Reads the nominal concrete grade and its equivalent grade at this age, both
                ' printed with one decimal.
                Input(nFileNum, fSlabSmj)
                Input(nFileNum, fRebarFy)
                .InsertString(Format(fSlabSmj, "###0.0") & "混凝土强度近似等效为C", False)
                .InsertString(Format(fRebarFy, "###0.0") & "。", False)
                .InsertLineString("", False)

                ' fc of the equivalent grade is printed here. It is also printed as a factor in
                ' the ξ and resisting-moment formulas below.
                Input(nFileNum, fSlabSmj)
                .InsertString("混凝土轴心抗压强度设计值为f", False)
                WriteDownNote("c", False)
                .InsertString("=" & Format(fSlabSmj, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("则可以得到矩形截面相对受压区高度：", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                PowerBmp.InsertLaDing(strPath, 10, False)
                .InsertString("= A", False)
                WriteDownNote("s", False)
                .InsertString("f", False)
                WriteDownNote("y", False)
                .InsertString("/bh", False)
                WriteDownNote("0", False)
                .InsertString("f", False)
                WriteDownNote("c", False)
                .InsertString(" = ", False)
                ' The relative compression depth is printed as As·fy/(b·h0·fc). The numerator
                ' values are read first, then b, h0, fc and the result, all as printed values from
                ' the file.
                Input(nFileNum, fSlabSmj)
                Input(nFileNum, fRebarFy)
                .InsertString(Format(fSlabSmj, "###0.00") & "×", False)
                .InsertString(Format(fRebarFy, "###0.00") & "/(", False)

                Input(nFileNum, fSlabSmj)
                Input(nFileNum, fRebarFy)
                Input(nFileNum, fSlabDeep)
                Input(nFileNum, fSlabL)
                .InsertString(Format(fSlabSmj, "###0.00") & "×", False)
                .InsertString(Format(fRebarFy, "###0.00") & "×", False)
                .InsertString(Format(fSlabDeep, "###0.00") & ")=", False)
                .InsertString(Format(fSlabL, "###0.00"), False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                ' Reads αs. The file supplies it already evaluated from αs = ξ(1 − 0.5ξ).
                Input(nFileNum, fSlabSmj)
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("=" & Format(fSlabSmj, "###0.000"), False)
                .InsertLineString("", False)

                ' The resisting moment of this floor is αs·b·h0²·fc. The 10⁻⁶ factor converts N·mm
                ' to kN·m, so αs = 0.100, b = 1000, h0 = 100 and fc = 10 give 10.0 kN·m.
                Input(nFileNum, fSlabSmj)
                Input(nFileNum, fRebarFy)
                Input(nFileNum, fSlabDeep)
                .InsertLineString("", False)
                .InsertString("此层楼板所能承受的最大弯矩为：", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                .InsertString("M", False)
                ' The subscript is the stage number, which labels this floor's capacity M1, M2,
                ' and so on.
                WriteDownNote(Format(i, "###0"), False)
                .InsertString("=", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("bh", False)
                WriteDownNote("0", False)
                WriteUpNote("2", False)
                .InsertString("f", False)
                WriteDownNote("c", False)
                .InsertString(" = " & Format(fSlabSmj, "###0.000") & "×", False)
                .InsertString(Format(fRebarFy, "###0.000") & "×", False)
                .InsertString(Format(fSlabDeep, "###0.000"), False)
                WriteUpNote("2", False)
                Input(nFileNum, fSlabSmj)
                Input(nFileNum, fSlabL)
                .InsertString("×" & Format(fSlabSmj, "###0.0") & "×10", False)
                WriteUpNote("-6", False)
                .InsertString("=" & Format(fSlabL, "###0.0") & "kN.m", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                .InsertString("结论：由于", False)
                PowerBmp.InsertLaDing(strPath, 9, False)
                .InsertString("M", False)
                WriteDownNote("i", False)
                .InsertString(" = ", False)
                ' Reads exactly i moment terms at stage i, one for each floor acting so far. Each
                ' stage's record is therefore one field longer than the previous one.
                For j = 1 To i
                    Input(nFileNum, fSlabSmj)
                    If j <> 1 Then .InsertString("+", False)
                    .InsertString(Format(fSlabSmj, "###0.00"), False)
                Next
                Input(nFileNum, fSlabL)
                .InsertString("=" & Format(fSlabL, "###0.00"), False)

                ' Reads Mmax and then the outcome flag into nPinSHu. The comparison sign and
                ' conclusion are chosen from the flag alone and are not recomputed from the
                ' printed sums.
                Input(nFileNum, fSlabSmj)
                Input(nFileNum, nPinSHu)
                ' A flag of 0 means the summed capacity is below Mmax, so the supports under floor
                ' i + 1 must stay. Any non-zero value prints the opposite conclusion, that they
                ' may be removed.
                If nPinSHu = 0 Then
                    .InsertString(" < M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(fSlabSmj, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(i * nSlabCSDay, "###0"), False)
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(i + 1, "###0"), False)
                    .InsertString("层以下的模板支撑必须保存。", False)
                    .InsertLineString("", False)
                Else
                    .InsertString(" > M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(fSlabSmj, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(i * nSlabCSDay, "###0"), False)
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(i + 1, "###0"), False)
                    .InsertString("层以下的模板支撑可以拆除。", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)
            Next
            .InsertLineString("", False)
        End With
    End Sub

#End Region
End Class
