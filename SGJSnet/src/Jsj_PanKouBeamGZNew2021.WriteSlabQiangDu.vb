' Writes two sections of a calculation report into the shared rich text control
' frmTestMyControl.MyRechTxt1. The first checks the average pressure under a scaffold pole base
' against foundation bearing capacity. The second checks floor by floor whether slabs poured at a
' fixed day interval can carry the loads from the floors above. Apart from one quotient and one
' product, the methods compute nothing themselves: both pull numbers in a fixed order from an
' already open sequential file given by nFileNum and lay them out as formulas using helpers for
' superscripts, subscripts, bold text and images. Because every value comes from positional Input
' calls, the read sequence in each method is the record layout of that file, and adding, removing
' or reordering a read shifts every later value. strPath locates the bitmap and symbol images, and
' a failed bearing check clears the shared gblnOpt flag.
Imports Xceed.Words.NET
Imports XceedExcel = Xceed.Document.NET

Partial Public Class Jsj_PanKouBeamGZNew2021

    Inherits SGJSnet.ClsBK

#Region "片面计算书相关"

    ''' <summary>
    ''' Prints the bearing check p_k = N/A_g ≤ γ_u·f_a. It reads, in order, a header string, γ_u,
    ''' p_k, N, A_g, one value shown divided by γ_u as f_a, m_f, f_ak and a trailing integer. The
    ''' verdict compares p_k with a value saved before fFak is overwritten.
    ''' </summary>
    Private Sub WriteBaseForce_National(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strT As String = ""
        ' The leading record is read into strT and not printed; reading it only moves the file
        ' position past it.
        Input(nFileNum, strT)

        ' Every Insert and Write call appends to the shared MyRechTxt1 in call order, so the
        ' report layout mirrors the statement order here.
        With frmTestMyControl.MyRechTxt1

            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)
            Dim fGammu As Double, fN As Single, fA As Double, fPk As Double
            ' These four reads follow the file order γ_u, p_k, N, A_g, which differs from the
            ' order in which they are printed below.
            Input(nFileNum, fGammu)
            Input(nFileNum, fPk)
            Input(nFileNum, fN)
            Input(nFileNum, fA)
            WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(fPk, "###0.00") & " (kPa)", True, False)
            WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(fN, "###0.00") & "kN", True, False)
            .InsertString("      Ag", False)
            .InsertString(" —— 基础底面面积 (m", False)
            WriteUpnote("2", False)
            .InsertString(")；Ag", False)
            .InsertString(" = " & Format(fA, "###0.00"), False)
            .InsertLineString("", False)

            WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " & Format(fGammu, "###0.000"), True, False)
            Dim fFak As Single
            Dim fFa As Double
            ' The first value read into fFak is printed as fFak / fGammu, so 180 with γ_u = 1.2
            ' prints 150.00. The division is in floating point, so a zero γ_u gives an infinite or
            ' NaN result rather than raising an error.
            Input(nFileNum, fFak)
            .InsertString("     f", False)
            WriteDownNote("a", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpnote("2", False)
            .InsertString(")；f", False)
            WriteDownNote("a", False)
            .InsertString(" = " & Format(fFak / fGammu, "###0.00"), False)
            .InsertLineString("", False)

            ' fFa keeps the undivided first value because fFak is reused next as a read buffer.
            ' The pass test at the end of the method uses this saved value.
            fFa = fFak

            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)

            .InsertString("                   f", False)
            WriteDownNote("a", False)
            .InsertString(" = m", False)
            WriteDownNote("f", False)
            .InsertString(" × f", False)
            WriteDownNote("ak", False)
            .InsertLineString("", False)

            ' fFak now holds m_f and then f_ak. Both values are only printed and take no part in
            ' the verdict.
            Input(nFileNum, fFak)
            .InsertString("其中  m", False)
            WriteDownNote("f", False)
            .InsertString(" —— 脚手架地基承载力调整系数；m", False)
            WriteDownNote("f", False)
            .InsertString(" = " & Format(fFak, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fFak)
            .InsertString("     f", False)
            WriteDownNote("ak", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("ak", False)
            .InsertString(" = " & Format(fFak, "###0.00"), False)
            .InsertLineString("", False)

            Dim nDi As Integer
            ' nDi is read so that the whole record is consumed. Its value does not affect the
            ' output.
            Input(nFileNum, nDi)
            ' Equality passes, so p_k = 120 against a saved value of 120 prints the success line.
            ' On failure, the shared gblnOpt flag is cleared before the advice is written.
            If fPk <= fFa Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                gblnOpt = False
                WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If

            ' Restores default text formatting so that any styling applied by the verdict does not
            ' carry into the text that follows.
            SetDefault(False)

        End With
    End Sub

    ''' <summary>
    ''' Prints the staged slab strength check. An introduction gives the span, reinforcement,
    ''' section and pour interval rr. The method then loops once per floor to show, for day ii × rr,
    ''' the load on floor ii + 1, the design moment, the concrete strength reached, the resisting
    ''' moment and the verdict on keeping or removing the supports below. All numbers, including
    ''' each verdict, are read from the file.
    ''' </summary>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)

        '新版楼板强度计算

        Dim strT As String = ""
        ' As in the foundation check, a leading string record is read and skipped without
        ' printing.
        Input(nFileNum, strT)

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.计算楼板强度说明", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)

            Dim nGoubianJuli As Single
            Input(nFileNum, nGoubianJuli)
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
            .InsertString(Format(nGoubianJuli, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)
            .InsertLineString("", False)

            Dim nSlabGJNum As Integer           '板底配筋级别  如HRB335
            Input(nFileNum, nSlabGJNum)

            Dim nSlabGJArea, nSlabGJTG As Single     '板底配筋面积  钢筋抗拉强度设计值
            Input(nFileNum, nSlabGJArea)
            Input(nFileNum, nSlabGJTG)
            ' Format "###0" prints the grade as an integer. nSlabGJNum is reused at the end of
            ' each pass to hold the verdict flag.
            .InsertString("宽度范围内配筋" & Format(nSlabGJNum, "###0") & "级钢筋，", False)
            .InsertString("配筋面积A", False)
            WriteDownNote("s", False)
            .InsertString("=" & Format(nSlabGJArea, "###0.0") & "mm", False)
            WriteUpnote("2", False)
            .InsertString("，f", False)
            WriteDownNote("y", False)
            .InsertString("=" & Format(nSlabGJTG, "###0.0") & "N/mm", False)
            WriteUpnote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            Dim nBeamWidth As Single
            Dim nBeamHeight As Single         '板截面尺寸  如100*100   宽*高
            ' The variables are reused as read buffers here: nSlabGJArea now holds the section
            ' width b, nBeamWidth the height h and nBeamHeight the effective depth h0. The
            ' reinforcement area read earlier is lost after this line.
            Input(nFileNum, nSlabGJArea)
            Input(nFileNum, nBeamWidth)
            Input(nFileNum, nBeamHeight)
            .InsertString("板的截面尺寸为 b×h=", False)
            .InsertString(Format(nSlabGJArea, "###0") & "mm×", False)
            .InsertString(Format(nBeamWidth, "###0") & "mm，截面有效高度 h", False)
            WriteDownNote("0", False)
            .InsertString("=" & Format(nBeamHeight, "###0") & "mm。", False)
            .InsertLineString("", False)

            .InsertLineString("", False)

            Dim rr As Integer
            Input(nFileNum, rr)    '首次验算混凝土强度   如8天
            ' rr is the pour interval in days, and the introduction lists its first three
            ' multiples; for example, 8 prints 8天、16天、24天.
            .InsertString("按照楼板每" & Format(rr, "###0") & "天浇筑一层，所以需要验算", False)
            .InsertString(Format(rr, "###0") & "天、", False)
            .InsertString(Format(2 * rr, "###0") & "天、", False)
            .InsertString(Format(3 * rr, "###0") & "天...的", False)
            .InsertLineString("", False)
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Call WriteSpace(16, False)

            ' strPath is concatenated directly with the relative path, so it needs a trailing
            ' separator for the figure file to be found.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_SLAB.BMP", 100, 100, True, False)
            SetDefault(False)

            Dim nFloorNum As Integer
            Input(nFileNum, nFloorNum)
            ' One section is written per floor, and with nFloorNum of 0 or less only the
            ' introduction and figure appear. Headings start at 2 because the introduction is
            ' section 1, so with rr = 8 the second pass is headed 3 and checks day 16.
            For ii As Integer = 1 To nFloorNum
                SetBlackBold(False)
                .InsertString(Format(ii + 1, "###0") & ".计算楼板混凝土", False)

                .InsertString(Format(ii * rr, "###0") & "天的强度是否满足承载力要求", False)
                .InsertLineString("", False)
                SetDefault(False)
                .InsertLineString("", False)

                ' These Single buffers are refilled throughout each pass with whatever values the
                ' next printed line needs, so their names only match their first use.
                Dim nHcl, nHcd, nSlabLX, nSlabQ, nG2k As Single
                Dim nPiaoX, nPiaoY As Integer
                Dim nSlabMomentStatus As Single

                '读取板的信息
                Input(nFileNum, nHcl)    '计算楼板的长边  如6.6
                Input(nFileNum, nHcd)    '计算楼板的短边   如3.8
                Input(nFileNum, nSlabLX)  '计算楼板的长边*计算楼板的短边 如25.08
                .InsertString("楼板计算长边" & Format(nHcl, "###0.00") & "m，", False)
                .InsertString("短边" & Format(nHcl, "###0.00"), False)
                .InsertString("×" & Format(nHcd, "###0.00"), False)
                .InsertString("=" & Format(nSlabLX, "###0.00") & "m，", False)
                .InsertLineString("", False)

                Input(nFileNum, nPiaoX)
                Input(nFileNum, nPiaoY)
                .InsertString("楼板计算范围内摆放" & Format(nPiaoX, "#0"), False)
                .InsertString("×" & Format(nPiaoY, "#0") & "排脚手架，", False)
                .InsertString("将其荷载转换为计算宽度内均布荷载。", False)

                .InsertLineString("", False)
                .InsertString("第" & Format(ii + 1, "###0") & "层楼板所需承受的荷载为", False)
                .InsertLineString("", False)

                ' The load expression is built from three or four printed lines, each fed by fresh
                ' reads. The factors gfDeadL_XiShu and gfLiveL_XiShu come from shared state, not
                ' from the file.
                Input(nFileNum, nHcl)    '板计算长边
                Input(nFileNum, nHcd)    '板计算短边
                Input(nFileNum, nSlabLX)  '板的长边×短边
                Input(nFileNum, nSlabQ)   '计算单元板带所承受均布荷载

                Call WriteSpace(12, False)
                .InsertString("q=" & Format(1, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(nHcl, "###0.00") & "+", False)
                .InsertString(Format(nHcd, "###0.00") & "×", False)
                .InsertString(Format(nSlabLX, "###0.00") & ")+", False)
                .InsertLineString("", False)

                ' The middle term, with multiplier ii - 1, appears only from the second pass on;
                ' on the first pass neither its indent nor its line is written. For ii = 3, the
                ' printed multipliers are 1, 2 and 3.
                If ii > 1 Then
                    Call WriteSpace(12, False)
                End If

                '楼板自重  施工均布荷载+支撑水平力=设计荷载*长宽高=模板楼板自重
                If ii > 1 Then
                    .InsertString("  " & Format(ii - 1, "###0") & "×", False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    .InsertString(Format(nHcl, "###0.00") & "+", False)
                    .InsertString(Format(nHcd, "###0.00") & "×", False)
                    .InsertString(Format(nSlabQ, "###0.00") & ")+", False)
                    .InsertLineString("", False)
                End If

                ' The third term has multiplier ii and combines the counts nPiaoX × nPiaoY read
                ' earlier in this pass with three fresh values.
                Input(nFileNum, nHcl)    '板计算长边
                Input(nFileNum, nHcd)    '板计算短边
                Input(nFileNum, nSlabLX)  '板的长边×短边

                Call WriteSpace(12, False)
                .InsertString("  " & Format(ii, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(nHcl, "###0.00") & "×", False)
                .InsertString(Format(nPiaoX, "###0") & "×", False)
                .InsertString(Format(nPiaoY, "###0") & "/", False)
                .InsertString(Format(nHcd, "###0.00") & "/", False)
                .InsertString(Format(nSlabLX, "###0.00") & ")+", False)
                .InsertLineString("", False)

                Input(nFileNum, nHcl)    '板计算长边
                Input(nFileNum, nHcd)    '板计算短边
                '施工荷载  施工均布*长宽高=模板楼板施工荷载
                '施工均布*长宽高 = 模板楼板施工荷载
                Input(nFileNum, nG2k)
                Call WriteSpace(12, False)
                .InsertString("  ", False)
                .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(nHcd, "###0.00") & " = ", False)
                .InsertString(Format(nG2k, "###0.00") & "kN/m", False)
                WriteUpnote("2", False)
                .InsertString("", False)
                .InsertLineString("", False)

                ' The strip load is the only value computed in this method: the value read into
                ' nHcl times nG2k, so 1.00 × 8.50 prints 8.50 kN/m.
                Input(nFileNum, nHcl)    '计算单元板带所承受均布荷载
                .InsertString("计算单元板带所承受均布荷载q=", False)
                .InsertString(Format(nHcl, "###0.00") & "×", False)
                .InsertString(Format(nG2k, "###0.00") & "=", False)
                .InsertString(Format(nG2k * nHcl, "###0.00") & "kN/m", False)
                .InsertLineString("", False)

                ' A flag below 0.5 selects a one-way slab fixed at both ends, M = ql²/12, and that
                ' branch reads three values (q, l, result). Otherwise a two-way slab fixed on four
                ' edges is used, and that branch reads four values (coefficient, q, l, result).
                ' The file must follow the same choice, or every later read shifts.
                Input(nFileNum, nSlabMomentStatus)
                If nSlabMomentStatus < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                    .InsertLineString("", False)

                    Input(nFileNum, nHcl)    '计算单元板带所承受均布荷载
                    Input(nFileNum, nHcd)    '板计算短边
                    Input(nFileNum, nG2k)
                    Call WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=ql", False)
                    WriteUpnote("2", False)
                    .InsertString("/12=" & Format(nHcl, "###0.00") & "×", False)
                    .InsertString(Format(nHcd, "###0.00"), False)
                    WriteUpnote("2", False)
                    .InsertString("/12=" & Format(nG2k, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                    .InsertLineString("", False)

                    Input(nFileNum, nHcl)
                    Input(nFileNum, nHcd)
                    Input(nFileNum, nSlabLX)
                    Input(nFileNum, nG2k)

                    Call WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(nHcl, "###0.0000") & "×ql", False)
                    WriteUpnote("2", False)
                    .InsertString("=" & Format(nHcl, "###0.0000") & "×", False)
                    .InsertString(Format(nHcd, "###0.00") & "×", False)
                    .InsertString(Format(nSlabLX, "###0.00"), False)
                    WriteUpnote("2", False)
                    .InsertString("=" & Format(nG2k, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                End If

                '计算楼板已经达到设计承载强度
                .InsertLineString("", False)
                ' Of this first pair, only the second value is printed, as the percentage of
                ' strength reached at day ii × rr. The next pair are the nominal and equivalent
                ' concrete grades, followed by f_c.
                Input(nFileNum, nHcl)
                Input(nFileNum, nHcd)
                Call WriteSpace(12, False)
                .InsertString("按照混凝土的强度换算", False)
                .InsertLineString("", False)
                .InsertString("得到" & Format(ii * rr, "###0"), False)
                .InsertString("天后混凝土强度达到", False)
                .InsertString(Format(nHcd, "###0.00") & "%，C", False)
                Input(nFileNum, nHcl)
                Input(nFileNum, nHcd)
                .InsertString(Format(nHcl, "###0.0") & "混凝土强度近似等效为C", False)
                .InsertString(Format(nHcd, "###0.0") & "。", False)
                .InsertLineString("", False)
                Input(nFileNum, nHcl)
                .InsertString("混凝土轴心抗压强度设计值为f", False)
                WriteDownNote("c", False)
                .InsertString("=" & Format(nHcl, "###0.00") & "N/mm", False)
                WriteUpnote("2", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("则可以得到矩形截面相对受压区高度：", False)
                .InsertLineString("", False)

                Call WriteSpace(12, False)
                ' InsertLaDing places a symbol image found through strPath, chosen by index. The
                ' six reads that follow fill A_s, f_y, b, h0, f_c and the resulting value.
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
                Input(nFileNum, nHcl)
                Input(nFileNum, nHcd)
                .InsertString(Format(nHcl, "###0.00") & "×", False)
                .InsertString(Format(nHcd, "###0.00") & "/(", False)
                Input(nFileNum, nHcl)
                Input(nFileNum, nHcd)
                Input(nFileNum, nSlabLX)
                Input(nFileNum, nG2k)
                .InsertString(Format(nHcl, "###0.00") & "×", False)
                .InsertString(Format(nHcd, "###0.00") & "×", False)
                .InsertString(Format(nSlabLX, "###0.00") & ")=", False)
                .InsertString(Format(nG2k, "###0.00"), False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                ' α_s is read before its explanatory sentence and printed to three decimals after
                ' the symbol.
                Input(nFileNum, nHcl)
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
                .InsertLineString("", False)

                Call WriteSpace(12, False)
                .InsertString("", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("=" & Format(nHcl, "###0.000"), False)

                .InsertLineString("", False)
                ' The resisting moment line reads α_s, b and h0, then f_c and the result. The
                ' result is stored in nSlabGJTG, so the f_y read in the introduction is
                ' overwritten from the first pass on. The 10⁻⁶ factor turns N·mm into kN·m: 0.100
                ' × 1000 × 100² × 10.0 × 10⁻⁶ = 10.0 kN·m.
                Input(nFileNum, nHcl)
                Input(nFileNum, nHcd)
                Input(nFileNum, nSlabLX)
                .InsertLineString("", False)
                .InsertString("此层楼板所能承受的最大弯矩为：", False)
                .InsertLineString("", False)
                Call WriteSpace(12, False)
                .InsertString("M", False)
                WriteDownNote(Format(ii, "###0"), False)
                .InsertString("=", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("bh", False)
                WriteDownNote("0", False)
                WriteUpnote("2", False)
                .InsertString("f", False)
                WriteDownNote("c", False)
                .InsertString(" = " & Format(nHcl, "###0.000") & "×", False)
                .InsertString(Format(nHcd, "###0.000") & "×", False)
                .InsertString(Format(nSlabLX, "###0.000"), False)
                WriteUpnote("2", False)
                Input(nFileNum, nHcl)
                Input(nFileNum, nSlabGJTG)
                .InsertString("×" & Format(nHcl, "###0.0") & "×10", False)
                WriteUpnote("-6", False)
                .InsertString("=" & Format(nSlabGJTG, "###0.0") & "kN.m", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                .InsertString("结论：由于", False)
                PowerBmp.InsertLaDing(strPath, 9, False)
                .InsertString("M", False)
                WriteDownNote("i", False)
                .InsertString(" = ", False)
                ' Lists the resisting moments of all ii floors that share the load. One value is
                ' read per term, so pass ii consumes ii values here; the third pass, for example,
                ' prints three terms joined by +.
                For kk As Integer = 1 To ii
                    Input(nFileNum, nHcl)
                    If kk <> 1 Then
                        .InsertString("+", False)
                    End If
                    .InsertString(Format(nHcl, "###0.00"), False)
                Next
                ' Next come the total, M_max and a flag read into nSlabGJNum. A flag of 0 prints
                ' that the total falls short of M_max and the supports below floor ii + 1 must
                ' stay; any other value prints that they may be removed. The sign and verdict
                ' depend on the flag alone, not on comparing the printed numbers.
                Input(nFileNum, nSlabGJTG)
                .InsertString("=" & Format(nSlabGJTG, "###0.00"), False)
                Input(nFileNum, nHcl)

                Input(nFileNum, nSlabGJNum)
                If nSlabGJNum = 0 Then
                    .InsertString(" < M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(nHcl, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(ii * rr, "###0"), False)
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(ii + 1, "###0"), False)
                    .InsertString("层以下的模板支撑必须保存。", False)
                    .InsertLineString("", False)
                Else
                    .InsertString(" > M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(nHcl, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(ii * rr, "###0"), False)
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(ii + 1, "###0"), False)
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
