' Writes foundation bearing-capacity checks and floor-slab strength checks into the report editor
' frmTestMyControl.MyRechTxt1. The printed numbers come mostly from an already open sequential
' data file, read through Input. Each routine first reads a title line, then reads values in a
' fixed order between the pieces of text it writes. The order of Input calls must therefore match
' the file layout exactly: one read too many or too few shifts every later value. Subscripts and
' superscripts are written by WriteDownNote and WriteUpNote between InsertString calls, and a
' failed foundation check clears the shared gblnOpt flag.
Imports System.Math
Imports System.Collections.Generic.List(Of Double)
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports TxTextControl
Partial Public Class Jsj_PanKou_High2021
    Inherits ClsBK

#Region "地基承载力的计算==WriteBaseForce_National"
    ''' <summary>
    ''' Prints the p ≤ γu·fa check. It reads γu, p, N and A, then the bearing-capacity values, and
    ''' decides pass or fail itself by comparing the read pressure with the stored limit; strPath
    ''' plays no part here.
    ''' </summary>
    Private Sub WriteBaseForce_National(ByVal nFileNum As Integer, ByVal strPath As String)

        ' The title line is read into sLine and not printed, so the next Input starts at the first
        ' numeric field.
        Dim sLine As String = "" : Input(nFileNum, sLine) '标题

        With frmTestMyControl.MyRechTxt1

            .InsertString("立杆基础底面的平均压力应满足下式的要求", False) : .InsertLineString("", False)
            WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)

            Dim gf_u, gp_k, A_g As Double
            Dim N_k As Single
            ' Read order in the file is γu, p, N, A, which differs from the order in which the
            ' values are printed below; N_k is a Single while the others are Double.
            Input(nFileNum, gf_u) : Input(nFileNum, gp_k) : Input(nFileNum, N_k) : Input(nFileNum, A_g)

            WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(gp_k, "###0.00") & " (kPa)", True, False)
            WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(N_k, "###0.00") & "kN", True, False)

            .InsertString("      Ag", False) : .InsertString(" —— 基础底面面积 (m", False) : WriteUpNote("2", False) : .InsertString(")；Ag", False) : .InsertString(" = " & Format(A_g, "###0.00"), False) : .InsertLineString("", False)
            WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " & Format(gf_u, "###0.000"), True, False)
            ' N_k is reused as a scratch variable. The value just read is printed divided by γu as
            ' fa, for example 180.00 / 1.200 = 150.00.
            Input(nFileNum, N_k) : .InsertString("     f", False) : WriteDownNote("a", False) : .InsertString(" —— 地基承载力设计值 (kN/m", False) : WriteUpNote("2", False) : .InsertString(")；f", False) : WriteDownNote("a", False) : .InsertString(" = " & Format(N_k / gf_u, "###0.00"), False) : .InsertLineString("", False)
            ' The undivided value read above is kept in gf_aa and is the limit used in the pass
            ' test below.
            Dim gf_aa As Double = N_k
            .InsertString("地基承载力设计值应按下式计算", False) : .InsertLineString("", False)

            .InsertString("                   f", False) : WriteDownNote("a", False) : .InsertString(" = m", False) : WriteDownNote("f", False) : .InsertString(" × f", False) : WriteDownNote("ak", False) : .InsertLineString("", False)
            ' mf and fak both pass through N_k and are only printed; neither one takes part in the
            ' pass test.
            Input(nFileNum, N_k) : .InsertString("其中  m", False) : WriteDownNote("f", False) : .InsertString(" —— 脚手架地基承载力调整系数；m", False) : WriteDownNote("f", False) : .InsertString(" = " & Format(N_k, "###0.00"), False) : .InsertLineString("", False)
            Input(nFileNum, N_k) : .InsertString("     f", False) : WriteDownNote("ak", False) : .InsertString(" —— 地基承载力特征值；f", False) : WriteDownNote("ak", False) : .InsertString(" = " & Format(N_k, "###0.00"), False) : .InsertLineString("", False)

            Dim nExplainLine As Integer
            ' This value is read so the file position stays in step with the layout; nothing below
            ' depends on it.
            Input(nFileNum, nExplainLine)

            ' Equality counts as passing. For example, p = 120.00 against a limit of 150.00 prints
            ' the satisfied message. A p of 160.00 prints the warning and clears gblnOpt.
            If gp_k <= gf_aa Then '满足要求
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                gblnOpt = False
                WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If

            SetDefault(False)
        End With
    End Sub
#End Region
#Region "地基承载力的计算==WriteBaseForce"
    ''' <summary>
    ''' Prints the p ≤ fg check, where fg = kc × fgk. Unlike the national variant, it does not
    ''' recompute the verdict: the verdict comes from a state flag stored in the file after the
    ''' displayed values.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim sLine As String = "" : Input(nFileNum, sLine) '标题

        With frmTestMyControl.MyRechTxt1
            Dim U_N_k, gp_k, N_k, A_g, fg, gf_a As Single
            ' This first value is consumed before any text is written; the p shown below comes
            ' from the next read, not from this one.
            Input(nFileNum, U_N_k) '立杆基础底面的平均压力
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False) : .InsertLineString("", False)
            .InsertString("                   p ≤ f", False) : WriteDownNote("g", False) : .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, gp_k) : .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False) : WriteUpNote("2", False) : .InsertString(")，p = N/A；p = " & Format(gp_k, "###0.00"), False) : .InsertLineString("", False)

            Input(nFileNum, N_k) : .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(N_k, "###0.00"), False) : .InsertLineString("", False)

            Input(nFileNum, A_g) : .InsertString("      A", False) : .InsertString(" —— 基础底面面积 (m", False) : WriteUpNote("2", False) : .InsertString(")；A", False) : .InsertString(" = " & Format(A_g, "###0.00"), False) : .InsertLineString("", False)

            Input(nFileNum, fg) : .InsertString("     f", False) : WriteDownNote("g", False) : .InsertString(" —— 地基承载力设计值 (kN/m", False) : WriteUpNote("2", False) : .InsertString(")；f", False) : WriteDownNote("g", False) : .InsertString(" = " & Format(fg, "###0.00"), False) : .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("地基承载力设计值应按下式计算", False) : .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("                   f", False) : WriteDownNote("g", False) : .InsertString(" = k", False) : WriteDownNote("c", False) : .InsertString(" × f", False) : WriteDownNote("gk", False) : .InsertLineString("", False)
            .InsertLineString("", False)

            ' gf_a holds kc here and is then overwritten with fgk on the next line; both values
            ' are display only.
            Input(nFileNum, gf_a) : .InsertString("其中  k", False) : WriteDownNote("c", False) : .InsertString(" —— 脚手架地基承载力调整系数；k", False) : WriteDownNote("c", False) : .InsertString(" = " & Format(gf_a, "###0.00"), False) : .InsertLineString("", False)

            Input(nFileNum, gf_a) : .InsertString("     f", False) : WriteDownNote("gk", False) : .InsertString(" —— 地基承载力特征值；f", False) : WriteDownNote("gk", False) : .InsertString(" = " & Format(gf_a, "###0.00"), False) : .InsertLineString("", False)
            Dim nState As Integer
            Input(nFileNum, nState)
            ' Only a flag of exactly 1 passes. Any other value, including 0, prints the failure
            ' advice and clears gblnOpt.
            If nState = 1 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub
#End Region
#Region "2.计算楼层强度="
    ''' <summary>
    ''' Writes the slab strength report. It starts with a general description: span, reinforcement,
    ''' section size and pour interval, followed by a diagram. It then adds one numbered section per
    ''' concrete age. The number of values read per section grows with the section index, so the
    ''' data file must have been written with the same loop structure.
    ''' </summary>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim sLine As String = "" : Input(nFileNum, sLine) '标题

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.计算楼板强度说明", False) : .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)
            Dim Slab_L As Single
            Input(nFileNum, Slab_L)
            ' The span is printed to two decimals; it is used only in this sentence.
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False) : .InsertString(Format(Slab_L, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False) : .InsertLineString("", False)
            Dim Slab_a_i, Slab_fy As Single
            Dim L_Grade, SlabSt As Integer
            Input(nFileNum, L_Grade)
            Input(nFileNum, Slab_a_i)
            Input(nFileNum, Slab_fy)
            ' The reinforcement grade is printed as a whole number, while As (mm²) and fy (N/mm²)
            ' are printed to one decimal.
            .InsertString("宽度范围内配筋" & Format(L_Grade, "###0") & "级钢筋，", False) : .InsertString("配筋面积A", False) : WriteDownNote("s", False) : .InsertString("=" & Format(Slab_a_i, "###0.0") & "mm", False) : WriteUpNote("2", False) : .InsertString("，f", False) : WriteDownNote("y", False) : .InsertString("=" & Format(Slab_fy, "###0.0") & "N/mm", False) : WriteUpNote("2", False) : .InsertString("。", False) : .InsertLineString("", False)

            Dim Slab_b, Slab_h As Single '板的截面尺寸，宽和高
            Dim Slab_h0 As Single '截面有效高度

            Input(nFileNum, Slab_b)
            Input(nFileNum, Slab_h)
            Input(nFileNum, Slab_h0)
            .InsertString("板的截面尺寸为 b×h=", False) : .InsertString(Format(Slab_b, "###0") & "mm×", False) : .InsertString(Format(Slab_h, "###0") & "mm，截面有效高度 h", False) : WriteDownNote("0", False) : .InsertString("=" & Format(Slab_h0, "###0") & "mm。", False) : .InsertLineString("", False)

            .InsertLineString("", False)
            Dim day_No As Integer
            Input(nFileNum, day_No)
            ' The ages listed are multiples of day_No. For example, day_No = 7 prints
            ' "7天、14天、21天...", matching the i × day_No ages used in the loop below.
            .InsertString("按照楼板每" & Format(day_No, "###0") & "天浇筑一层，所以需要验算", False) : .InsertString(Format(day_No, "###0") & "天、", False) : .InsertString(Format(2 * day_No, "###0") & "天、", False) : .InsertString(Format(3 * day_No, "###0") & "天...的", False) : .InsertLineString("", False)
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：", False) : .InsertLineString("", False)

            .InsertLineString("", False)

            WriteSpace(16, False)
            ' The diagram is loaded from the BMP folder under strPath, after a 16-space indent.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100, True, False)
            SetDefault(False)

            Dim OrderNO As Integer
            ' OrderNO sets how many ages are checked. A value of 0 or less skips the loop, so only
            ' the general description is written.
            Input(nFileNum, OrderNO)

            For i As Integer = 1 To OrderNO
                SetBlackBold(False)
                ' Section numbers start at 2 because the general description is section 1. With
                ' day_No = 7, iteration i = 2 is headed "3.计算楼板混凝土14天…".
                .InsertString(Format(i + 1, "###0") & ".计算楼板混凝土", False) : .InsertString(Format(i * day_No, "###0") & "天的强度是否满足承载力要求", False) : .InsertLineString("", False)
                SetDefault(False)
                .InsertLineString("", False)
                Dim slab_L1, slab_L2, slab_l3 As Single
                Input(nFileNum, slab_L1)
                Input(nFileNum, slab_L2) : Input(nFileNum, slab_l3)
                .InsertString("楼板计算长边" & Format(slab_L1, "###0.00") & "m，", False) : .InsertString("短边" & Format(slab_L1, "###0.00"), False) : .InsertString("×" & Format(slab_L2, "###0.00"), False) : .InsertString("=" & Format(slab_l3, "###0.00") & "m，", False) : .InsertLineString("", False)

                Dim L_Grade1, L_Grade2 As Integer
                Input(nFileNum, L_Grade1)
                Input(nFileNum, L_Grade2)
                .InsertString("楼板计算范围内摆放" & Format(L_Grade1, "#0"), False) : .InsertString("×" & Format(L_Grade2, "#0") & "排脚手架，", False) : .InsertString("将其荷载转换为计算宽度内均布荷载。", False) : .InsertLineString("", False)
                .InsertString("第" & Format(i + 1, "###0") & "层楼板所需承受的荷载为", False) : .InsertLineString("", False)

                Dim slab_ji_Q, Slab_w, slab_Y_L1, slab_Y_L2 As Single
                ' The last of these four values, slab_ji_Q, is reused as the final multiplier of
                ' the (i−1) lower-floor term when i > 1.
                Input(nFileNum, slab_L1) : Input(nFileNum, slab_L2) : Input(nFileNum, slab_l3) : Input(nFileNum, slab_ji_Q)
                WriteSpace(12, False)
                .InsertString("q=" & Format(1, "###0") & "×", False) : .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False) : .InsertString(Format(slab_L1, "###0.00") & "+", False) : .InsertString(Format(slab_L2, "###0.00") & "×", False) : .InsertString(Format(slab_l3, "###0.00") & ")+", False) : .InsertLineString("", False)
                ' This branch reads nothing, so the file holds the same values for i = 1 as for
                ' later floors; only the printed expression changes.
                If i > 1 Then

                    WriteSpace(12, False)
                    .InsertString("  " & Format(i - 1, "###0") & "×", False) : .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False) : .InsertString(Format(slab_L1, "###0.00") & "+", False) : .InsertString(Format(slab_L2, "###0.00") & "×", False) : .InsertString(Format(slab_ji_Q, "###0.00") & ")+", False) : .InsertLineString("", False)

                End If
                Input(nFileNum, slab_L1) : Input(nFileNum, slab_L2) : Input(nFileNum, slab_l3)
                WriteSpace(12, False)
                ' The scaffold term reuses L_Grade1 and L_Grade2, read earlier in this iteration,
                ' as the row counts multiplied into the expression.
                .InsertString("  " & Format(i, "###0") & "×", False) : .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False) : .InsertString(Format(slab_L1, "###0.00") & "×", False) : .InsertString(Format(L_Grade1, "###0") & "×", False) : .InsertString(Format(L_Grade2, "###0") & "/", False) : .InsertString(Format(slab_L2, "###0.00") & "/", False) : .InsertString(Format(slab_l3, "###0.00") & ")+", False) : .InsertLineString("", False)
                Input(nFileNum, slab_L1) : Input(nFileNum, slab_L2) : Input(nFileNum, slab_ji_Q)
                WriteSpace(12, False)
                ' The total area load after "=" is read from the file, not summed here; it is then
                ' carried into the strip-load line below.
                .InsertString("  ", False) : .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False) : .InsertString(Format(slab_L2, "###0.00") & " = ", False) : .InsertString(Format(slab_ji_Q, "###0.00") & "kN/m", False) : WriteUpNote("2", False) : .InsertString("", False) : .InsertLineString("", False)

                Input(nFileNum, slab_L1)
                ' The strip load is the only product computed in this routine. For example, a
                ' width of 1.00 and an area load of 8.50 print "1.00×8.50=8.50kN/m".
                .InsertString("计算单元板带所承受均布荷载q=", False) : .InsertString(Format(slab_L1, "###0.00") & "×", False) : .InsertString(Format(slab_ji_Q, "###0.00") & "=", False) : .InsertString(Format(slab_ji_Q * slab_L1, "###0.00") & "kN/m", False) : .InsertLineString("", False)

                Input(nFileNum, Slab_w)
                ' The branch changes the file layout as well as the text. Below 0.5, three values
                ' are read for M = ql²/12 (two-edge fixed one-way slab). Otherwise four are read,
                ' the first being the moment coefficient for a four-edge fixed two-way slab.
                If Slab_w < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False) : .InsertLineString("", False)
                    Input(nFileNum, slab_L1) : Input(nFileNum, slab_L2) : Input(nFileNum, slab_ji_Q)
                    WriteSpace(12, False)
                    .InsertString("M", False) : WriteDownNote("max", False) : .InsertString("=ql", False) : WriteUpNote("2", False) : .InsertString("/12=" & Format(slab_L1, "###0.00") & "×", False) : .InsertString(Format(slab_L2, "###0.00"), False) : WriteUpNote("2", False) : .InsertString("/12=" & Format(slab_ji_Q, "###0.00") & "kN.m", False) : .InsertLineString("", False)
                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False) : .InsertLineString("", False)
                    Input(nFileNum, slab_Y_L1) : Input(nFileNum, slab_Y_L2) : Input(nFileNum, slab_L1) : Input(nFileNum, slab_ji_Q)
                    WriteSpace(12, False)
                    ' The coefficient is printed to four decimals because it is a small factor;
                    ' the resulting Mmax is read from the file rather than computed.
                    .InsertString("M", False) : WriteDownNote("max", False) : .InsertString("=" & Format(slab_Y_L1, "###0.0000") & "×ql", False) : WriteUpNote("2", False) : .InsertString("=" & Format(slab_Y_L1, "###0.0000") & "×", False) : .InsertString(Format(slab_Y_L2, "###0.00") & "×", False) : .InsertString(Format(slab_L1, "###0.00"), False) : WriteUpNote("2", False) : .InsertString("=" & Format(slab_ji_Q, "###0.00") & "kN.m", False) : .InsertLineString("", False)

                End If
                .InsertLineString("", False)
                ' Slab_h0 is overwritten with the next file value. The section sizes printed
                ' before the loop are unaffected, and this value is not printed again in this
                ' iteration.
                Input(nFileNum, Slab_h0) : Input(nFileNum, slab_Y_L1)
                WriteSpace(12, False)
                .InsertString("按照混凝土的强度换算", False) : .InsertLineString("", False)
                .InsertString("得到" & Format(i * day_No, "###0"), False) : .InsertString("天后混凝土强度达到", False) : .InsertString(Format(slab_Y_L1, "###0.00") & "%，C", False)
                ' Two values follow: the concrete grade and the lower grade it is treated as
                ' equivalent to at this age.
                Input(nFileNum, slab_Y_L1) : Input(nFileNum, slab_Y_L2) : .InsertString(Format(slab_Y_L1, "###0.0") & "混凝土强度近似等效为C", False)
                .InsertString(Format(slab_Y_L2, "###0.0") & "。", False) : .InsertLineString("", False)

                Input(nFileNum, slab_Y_L1)
                .InsertString("混凝土轴心抗压强度设计值为f", False) : WriteDownNote("c", False) : .InsertString("=" & Format(slab_Y_L1, "###0.00") & "N/mm", False) : WriteUpNote("2", False) : .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("则可以得到矩形截面相对受压区高度：", False) : .InsertLineString("", False)
                WriteSpace(12, False)
                PowerBmp.InsertLaDing(strPath, 10, False)
                .InsertString("= A", False) : WriteDownNote("s", False) : .InsertString("f", False) : WriteDownNote("y", False) : .InsertString("/bh", False) : WriteDownNote("0", False) : .InsertString("f", False) : WriteDownNote("c", False) : .InsertString(" = ", False)
                ' The ξ expression is assembled from two numerator values (As, fy) and three
                ' denominator values (b, h0, fc); the result after "=" is read from the file as
                ' well.
                Input(nFileNum, slab_Y_L1) : Input(nFileNum, slab_Y_L2)
                .InsertString(Format(slab_Y_L1, "###0.00") & "×", False) : .InsertString(Format(slab_Y_L2, "###0.00") & "/(", False)
                Input(nFileNum, slab_Y_L1) : Input(nFileNum, slab_Y_L2) : Input(nFileNum, slab_L1) : Input(nFileNum, slab_ji_Q)
                .InsertString(Format(slab_Y_L1, "###0.00") & "×", False) : .InsertString(Format(slab_Y_L2, "###0.00") & "×", False) : .InsertString(Format(slab_L1, "###0.00") & ")=", False) : .InsertString(Format(slab_ji_Q, "###0.00"), False) : .InsertLineString("", False)
                .InsertLineString("", False)
                ' αs is read before its formula text is written, because the value is printed only
                ' after the symbol image.
                Input(nFileNum, slab_Y_L1)
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("", False)
                PowerBmp.InsertLaDing(strPath, 1, False)

                WriteDownNote("s", False) : .InsertString("=" & Format(slab_Y_L1, "###0.000"), False) : .InsertLineString("", False)

                Input(nFileNum, slab_Y_L1) : Input(nFileNum, slab_Y_L2) : Input(nFileNum, slab_L1) : .InsertLineString("", False)
                .InsertString("此层楼板所能承受的最大弯矩为：", False) : .InsertLineString("", False)
                WriteSpace(12, False)
                ' The moment capacity is computed as αs × b × h0² × fc × 10⁻⁶. Since mm and N/mm²
                ' give N·mm, the 10⁻⁶ factor yields kN·m. For example, 0.100 × 1000 × 100² × 10.0
                ' × 10⁻⁶ = 10.0 kN·m.
                .InsertString("M", False) : WriteDownNote(Format(i, "###0"), False) : .InsertString("=", False) : PowerBmp.InsertLaDing(strPath, 1, False) : WriteDownNote("s", False) : .InsertString("bh", False) : WriteDownNote("0", False) : WriteUpNote("2", False) : .InsertString("f", False) : WriteDownNote("c", False) : .InsertString(" = " & Format(slab_Y_L1, "###0.000") & "×", False) : .InsertString(Format(slab_Y_L2, "###0.000") & "×", False) : .InsertString(Format(slab_L1, "###0.000"), False) : WriteUpNote("2", False)
                Input(nFileNum, slab_Y_L1) : Input(nFileNum, slab_ji_Q)
                .InsertString("×" & Format(slab_Y_L1, "###0.0") & "×10", False) : WriteUpNote("-6", False) : .InsertString("=" & Format(slab_ji_Q, "###0.0") & "kN.m", False)
                .InsertLineString("", False) : .InsertLineString("", False)
                .InsertString("结论：由于", False) : PowerBmp.InsertLaDing(strPath, 9, False) : .InsertString("M", False) : WriteDownNote("i", False) : .InsertString(" = ", False)
                ' This inner loop reads i capacity values, one for each slab poured so far, and
                ' joins them with "+". For i = 3 it prints "a+b+c", so later iterations consume
                ' more of the file.
                For j As Integer = 1 To i
                    Input(nFileNum, slab_Y_L1)
                    If j <> 1 Then
                        .InsertString("+", False)
                    End If
                    .InsertString(Format(slab_Y_L1, "###0.00"), False)
                Next
                ' The sum is read from the file rather than added up here, so it stays whatever
                ' the file recorded.
                Input(nFileNum, slab_ji_Q)
                .InsertString("=" & Format(slab_ji_Q, "###0.00"), False)

                Input(nFileNum, slab_Y_L1) '地不上上部传下来的弯矩值

                Input(nFileNum, SlabSt)
                ' The "<" or ">" sign and the advice come from SlabSt, not from comparing the sum
                ' with Mmax. A value of 0 means the supports below floor i+1 must stay; any other
                ' value means they may be removed.
                If SlabSt = 0 Then
                    .InsertString(" < M", False) : WriteDownNote("max", False) : .InsertString("=" & Format(slab_Y_L1, "###0.00"), False) : .InsertLineString("", False)
                    .InsertString("所以第" & Format(i * day_No, "###0"), False) : .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False) : .InsertLineString("", False)
                    .InsertString("第" & Format(i + 1, "###0"), False) : .InsertString("层以下的模板支撑必须保存。", False) : .InsertLineString("", False)
                Else
                    .InsertString(" > M", False) : WriteDownNote("max", False) : .InsertString("=" & Format(slab_Y_L1, "###0.00"), False) : .InsertLineString("", False)
                    .InsertString("所以第" & Format(i * day_No, "###0"), False) : .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False) : .InsertLineString("", False)
                    .InsertString("第" & Format(i + 1, "###0"), False) : .InsertString("层以下的模板支撑可以拆除。", False) : .InsertLineString("", False)
                End If
                .InsertLineString("", False)
            Next
            .InsertLineString("", False)
        End With
    End Sub
#End Region
End Class
