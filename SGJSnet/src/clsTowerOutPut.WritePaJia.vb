' Builds the climbing-frame calculation report. WritePaJia first reads every input through
' FindValue and getdata using fixed labels. It then works out the tube section properties, the
' loads, the stresses and the limits, and only after that writes the numbered report sections in
' order to the shared rich text output. Section areas, radii of gyration and stability factors
' come from yTable. Each failing check writes a failure line and clears the shared flag gblnOpt,
' and nothing here sets that flag back to True.
Partial Public Class clsTowerOutPut
    Inherits ClsBK
    '-------------写爬架计算--------------------------
    Private Sub WritePaJia()
        Dim m, Nhu, Nxie, Jzt2, Jzt3, Jzt, J, K As Integer
        Dim nLg, nStep, x As Integer
        Dim w, b, a, d, e, O, P, wk, V, u As Double
        Dim p7_cal, w0, uz, us, p12_cal, Ng1, Emod, ro, ri As Double
        Dim pt, Pt1, gama1 As Double
        Dim lLg, lDhg, lXhg, p12, p1, p2, p3, p5, p25, pm, pn, pe, pf As Double
        Dim pBS, pbx, p6, fw, pa1, pb1, rm1, rm2, reb0, rv0, p8, p8b As Double
        Dim rg1, mg1k, mg2k, mg3k, mg4k, Ng, Nq, N1, N2, rmw As Double
        Dim L0, lamda, rfi, reb, reb1, L0d As Double
        Dim Ht2, Ht3, Ht25, Ht4 As String
        Dim pl1 As MyRechTxt2

        '-------------------------输入计算参数-------------------------------------

        O = c2dbl(getdata(FindValue("爬架高度", "")))
        b = c2dbl(getdata(FindValue("爬架跨度", "")))
        w = c2dbl(getdata(FindValue("爬架宽度", "")))
        P = c2dbl(getdata(FindValue("爬架立杆的间距", "")))
        d = c2dbl(getdata(FindValue("爬架步距", "")))
        e = c2dbl(getdata(FindValue("爬架小横杆间距", "")))
        m = Int(getdata(FindValue("爬架剪刀撑道数", "")))
        p12_cal = c2dbl(getdata(FindValue("爬架剪刀撑杆件长度", "")))
        Nhu = Int(getdata(FindValue("爬架横缀条数", "")))
        Nxie = c2dbl(getdata(FindValue("爬架斜缀条数", "")))
        Jzt2 = Int(getdata(FindValue("爬架钢管类型", "")))
        Ht2 = getdata(FindValue("爬架钢管类型1", ""))
        Jzt3 = Int(getdata(FindValue("爬架边柱材料", "")))
        Jzt = Int(getdata(FindValue("爬架边柱截面", "")))
        Ht3 = getdata(FindValue("爬架边柱截面1", ""))
        wk = c2dbl(getdata(FindValue("爬架脚手板重", "")))
        V = c2dbl(getdata(FindValue("爬架栏杆重", "")))
        a = c2dbl(getdata(FindValue("爬架安全网", "")))
        J = Int(getdata(FindValue("爬架铺设层数", "")))
        K = Int(getdata(FindValue("爬架同时施工层数", "")))
        p7_cal = c2dbl(getdata(FindValue("爬架活荷载", "")))
        w0 = c2dbl(getdata(FindValue("爬架基本风压", "")))
        uz = c2dbl(getdata(FindValue("爬架风荷载高度变化系数", "")))
        us = c2dbl(getdata(FindValue("爬架风荷载体型系数", "")))
        Ht25 = getdata(FindValue("爬架脚手板类别1", ""))
        Ht4 = getdata(FindValue("爬架栏杆类型1", ""))

        ' The tube area from the table is multiplied by 7.856/1000 and used as a weight per metre.
        ' The report later divides it by 100 wherever it prints kN/m.
        Ng1 = yTable.GetModelSteelA(Ht2) * 7.856 / 1000
        Emod = 206000

        ' Maps the tube designation to its outer radius ro and inner radius ri in mm, that is,
        ' half the diameter and half the diameter minus the wall. For "Φ48×3.5" this gives ro = 24
        ' and ri = 20.5. A string not listed leaves both at zero.
        Select Case Ht2
            Case "Φ48×3.5"
                ro = 24
                ri = 20.5
            Case "Φ48×3.25"
                ro = 24
                ri = 20.75
            Case "Φ48×3.2"
                ro = 24
                ri = 20.8
            Case "Φ48×3.0"
                ro = 24
                ri = 21
            Case "Φ51×3.0"
                ro = 25.5
                ri = 21
            Case "Φ48×2.9"
                ro = 24
                ri = 21.1
            Case "Φ48×2.8"
                ro = 24
                ri = 21.2
            Case "Φ48.3×3.6"
                ro = 24
                ri = 20.549999999999997
            Case "Φ48×2.7"
                ro = 24
                ri = 21.3
            Case "Φ48×2.6"
                ro = 24
                ri = 21.4
            Case "Φ48×2.5"
                ro = 24
                ri = 21.5
        End Select

        ' Picks the calculation-length coefficient from the frame width: below 1.05 m gives 1.5,
        ' below 1.3 m gives 1.55, and otherwise 1.6. For example, w = 1.2 gives u = 1.55.
        If w < 1.05 Then
            u = 1.5
        ElseIf w < 1.3 Then
            u = 1.55
        Else
            u = 1.6
        End If

        ' When Jzt2 is 7, fixed section values replace the computed ones, and the per-metre weight
        ' Ng1 is also overridden.
        If Jzt2 = 7 Then
            pt = 5260
            Pt1 = 127100
            gama1 = 15.9
            Ng1 = 3.97
        Else
            ' pt is the elastic section modulus W in mm³, π(ro⁴−ri⁴)/(4ro), and Pt1 = W·ro is the
            ' moment of inertia in mm⁴. For Φ48×3.5 this gives W ≈ 5078 mm³, I ≈ 121900 mm⁴ and
            ' gama1 = √(576+420.25)/2 ≈ 15.78 mm.
            pt = PI * (ro ^ 4 - ri ^ 4) / (4 * ro)
            Pt1 = pt * ro
            gama1 = (ro ^ 2 + ri ^ 2) ^ 0.5 / 2                        '截面回转半径
        End If

        ' nLg is the whole number of pole bays across the span, and the poles form two rows of
        ' nLg+1. With O = 15, b = 6 and P = 1.5, nLg = 4 and lLg = 15×5×2 = 150 m.
        nLg = CInt(Int(b / P))
        lLg = O * (nLg + 1) * 2
        ' nStep counts the full lifts. Each lift has two ledgers of b+0.5 m, plus Int(b/e+1)
        ' transoms of w+0.3 m. With d = 1.8, nStep = 8 and lDhg = 8×2×6.5 = 104 m.
        nStep = CInt(Int(O / d))
        lDhg = nStep * 2 * (b + 0.5)
        lXhg = nStep * Int(b / e + 1) * (w + 0.3)
        p12 = m * 2 * p12_cal
        ' Lacing on each of the two edge frames is made of Nxie diagonals. Each diagonal spans the
        ' width w and a height of O/Nxie. The frame also has Nhu horizontals of length w.
        p1 = (Nxie * (w ^ 2 + (O / Nxie) ^ 2) ^ 0.5 + Nhu * w) * 2
        p2 = lLg + lDhg + lXhg + p12 + p1
        p3 = p2 * Ng1
        ' Four edge columns of height O are weighted from the edge-column section area. In p25
        ' their weight is raised by 10% and added to the tube weight p3.
        p5 = 4 * O * yTable.GetModelSteelA(Ht3) * 7.8 / 1000
        p25 = p3 + p5 * 1.1
        ' The ×100 turns kN-based unit weights into the kg figures printed in the report. pf then
        ' adds a fixed 120 kg for two supports.
        pm = wk * b * w * J * 100      '脚手板的自重荷载的标准值
        pn = V * b * J * 100     '栏杆与挡脚板的自重荷载标准值
        pe = a * b * O * 100
        pf = p25 + pm + pn + pe + 120
        ' The in-use live load takes the input intensity. The lifting/falling state, pbx, uses a
        ' fixed 0.5 kN/m² over the same area and number of working levels.
        pBS = p7_cal * b * w * K                                        '施工荷载标准值
        pbx = 0.5 * b * w * K
        ' The wind standard value is raised by 10% for the safety net. The report prints p6/1.1
        ' first, then p6.
        p6 = w0 * us * uz * 1.1                 '风荷载的标准值
        fw = p6 * b * O
        ' These are the factored line loads on one ledger, which carries half the width. Dead load
        ' is board plus tube, times 1.2, and live load is times 1.4. Both are in kN/m.
        pa1 = (wk * w / 2 + Ng1 / 100) * 1.2
        pb1 = p7_cal * w / 2 * 1.4
        ' Three-span continuous beam coefficients: midspan is 0.08 dead + 0.101 live; support
        ' (negative) is 0.10 dead + 0.117 live.
        rm1 = 0.08 * pa1 * P * P + 0.101 * pb1 * P * P
        rm2 = -0.1 * pa1 * P * P - 0.117 * pb1 * P * P
        ' Takes the larger of the midspan moment and the support moment magnitude, converts kN·m
        ' to N·mm (×10⁶), and divides by W to get N/mm².
        reb0 = Max(rm1, Abs(rm2)) * 1000 * 1000 / pt
        ' Deflection uses the unfactored loads, so it divides out the 1.2 and 1.4. The span is
        ' converted to mm, and kN/m equals N/mm, so the result is in mm.
        rv0 = (0.667 * pa1 / 1.2 * (P * 1000) ^ 4 + 0.99 * pb1 / 1.4 * (P * 1000) ^ 4) / (100 * Emod * Pt1)
        ' p8 is the factored vertical reaction at one fastener: tube weight over P + w/2 metres,
        ' board and live load over the area w·P/2. It is checked against 8 kN below.
        p8 = Ng1 * (P / 100 + w / 200) * 1.2 + wk * w * P / 2 * 1.2 + p7_cal * w * P * 1.4 / 2
        p8b = (Ng1 * P / 100 + wk * w * P / 2) * 1.2 + wk * w * P * 1.4 / 2
        ' The table's per-metre structure weight for this lift and spacing is scaled by the ratio
        ' of this tube's weight to 3.81656, then multiplied by the height in mg1k.
        rg1 = yTable.GetGk(d, P) * (Ng1 / 3.81656)
        mg1k = rg1 * O
        mg2k = wk * J * P * w / 2
        mg3k = V * J * P
        mg4k = a * P * O
        Ng = mg1k + mg2k + mg3k + mg4k
        ' Live load on one pole is half of one bay's construction load over K working levels.
        Nq = p7_cal * K * P * w / 2
        ' N1 is the axial design force with wind, where 1.19 = 0.85×1.4 as printed in the report.
        ' N2 is the force without wind.
        N1 = 1.2 * Ng + 1.19 * Nq
        N2 = 1.2 * Ng + 1.4 * Nq
        ' The wind bending moment on one lift is in kN·m, with the same 0.85×1.4 factor.
        rmw = 1.19 * p6 * P * d * d / 10
        ' The effective length in metres is 1.155·u·d. Slenderness converts it to mm before
        ' dividing by the radius of gyration in mm, and the stability factor rfi is looked up from
        ' that slenderness.
        L0 = 1.155 * u * d
        lamda = L0 * 1000 / gama1
        rfi = yTable.Getφ1(lamda, -1)
        ' These are stability stresses in N/mm². Axial force is converted from kN to N over φ·A,
        ' and the wind case adds the bending stress Mw·10⁶/W.
        reb = N2 * 1000 / (rfi * yTable.GetModelSteelA(Ht2))
        reb1 = N1 * 1000 / (rfi * yTable.GetModelSteelA(Ht2)) + rmw * 1000 * 1000 / pt
        ' The edge-column slenderness uses the same effective length but takes the radius of
        ' gyration of the edge-column section from the table.
        L0d = 1.155 * u * d * 1000 / yTable.GetModelSteelHuiZhuan(Ht3)

        InsertLineStringEx("", False)             '输出说明
        WriteTitle("爬架计算书", False)
        InsertLineStringEx("", False)

        ' Sets the font size and colour on the shared rich text box so they apply to the heading
        ' written next. The local reference is then released.
        pl1 = frmTestMyControl.MyRechTxt1
        pl1.SelFontSize = 12
        pl1.SelColor = RGB(0, 0, 255)
        pl1 = Nothing
        ' x numbers the report sections. Each section increments it before its heading, and the
        ' heading goes through Change2Num.
        x = 1
        WriteT2(Change2Num(x) + ". 参数信息", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("架体高度" & O & "米，架体跨度" & b & "米，宽度" & Format(w, "0.00") & "米，。", False)
        InsertLineStringEx("架体立杆间距" & Format(P, "0.00") & "米，步距" & Format(d, "0.00") & "米," & "小横杆间距" & Format(e, "0.00") & "米。", False)
        InsertLineStringEx("脚手架杆件采用" & Ht2 & "，采用" & Ht25 & "，栏杆采用" & Ht4, False)
        WriteS_U_D("施工均布荷载为" & Format(p7_cal, "0.00") & "kN/m#2#，同时施工" & K & "层，脚手板共铺设" & J & "层。", True, False)
        InsertLineStringEx("", False)

        x = x + 1
        WriteT2(Change2Num(x) + ". 荷载分析", False)
        InsertLineStringEx("", False)
        ' In the strings passed to WriteS_U_D, text between & marks and text between # marks go to
        ' the two script-style markers. For example, G&K& and kN/m#2# follow this pattern.
        WriteT3("1、恒载标准值G&K& ", False)
        InsertLineStringEx("（1）采用" & Ht2 & "钢管的构件的长度：", False)
        InsertLineStringEx("立  杆：L=" & O & "×" & (nLg + 1) & "×2=" & lLg & "米", False)
        InsertLineStringEx("大横杆：L=" & nStep & "×" & b + 0.5 & "×2=" & lDhg & "米   (每根长度按" & b + 0.5 & "m计算）", False)
        InsertLineStringEx("小横杆：L=" & nStep & "×" & Int(b / e + 1) & "×" & (w + 0.3) & "=" & lXhg & "米   (每根长度按" & w + 0.3 & "计算）", False)
        InsertLineStringEx("纵向支撑（剪刀撑）：L=" & m & "×2×" & p12_cal & "=" & p12 & "米", False)
        InsertLineStringEx("架体结构边柱的缀条：横缀条" & Nhu & "根，" & "斜缀条" & Nxie & "根，共两片。", False)
        WriteS_U_D("    L=2×[" & Nxie & "×(" & Format(w, "0.0") & "#2#+" & Format(O / Nxie, "0.00") & "#2#)#0.5#+" & Nhu & "×" & Format(w, "0.0") & "]=" & Format(p1, "0.00") & "米", True, False)
        InsertLineStringEx("    采用" & Ht2 & "钢管的构件的总长度为: " & lLg & "+" & lDhg & "+" & lXhg & "+" & Format(p12, "0.00") & "+" & Format(p1, "0.00") & "=" & Format(p2, "0.00") & "米", False)
        WriteS_U_D("所用钢管的总重量为：", True, False)
        WriteS_U_D("    G&1& = " & Format(p2, "0.00") & "×" & Format(Ng1, "0.00") & "=" & Format(p3, "0.00") & "kg", True, False)
        InsertLineStringEx("采用" & Ht3 & "的架体构件为架体结构的边柱。长" & O & "m，共四根。", False)
        WriteS_U_D("所用" & Ht3 & "的总重量为：", True, False)
        WriteS_U_D("    G&2& =4×" & O & "×" & Format(yTable.GetModelSteelA(Ht3) * 7.8 / 1000, "0.00") & "=" & Format(p5, "0.00") & "kg。", True, False)
        InsertLineStringEx("则架体结构的自重为（对架体边柱考虑10%的构造系数）：", False)
        WriteS_U_D("    G=G&1&+G&2&×1.1=" & Format(p3, "0.00") & "+1.1×" & Format(p5, "0.00") & "=" & Format(p25, "0.00") & "kg", True, False)
        InsertLineStringEx("（2）脚手板自重", False)
        ' Multiplying the unit weights by 100 here makes the printed factors match the kg results
        ' calculated earlier.
        InsertLineStringEx("    G=" & wk * 100 & "×" & b & "×" & w & "×" & J & "=" & Format(pm, "0.00") & "kg", False)
        InsertLineStringEx("（3）栏杆挡板自重", False)
        InsertLineStringEx("    G=" & V * 100 & "×" & b & "×" & J & "=" & Format(pn, "0.00") & "kg", False)
        InsertLineStringEx("（3）安全网自重", False)
        InsertLineStringEx("    G=" & a * 100 & "×" & b & "×" & O & "=" & Format(pe, "0.00") & "kg", False)
        InsertLineStringEx("（5）固定支架及支座：（一个支座重量60kg）", False)
        InsertLineStringEx("    G=60×2=120kg", False)
        WriteS_U_D("恒载标准值G&K&：" + "G&K&=" & Format(p25, "0.00") & "+" & Format(pm, "0.00") & "+" & Format(pn, "0.00") & "+" & Format(pe, "0.00") & "+120" & "=" & Format(pf, "0.00") & "kg", True, False)

        InsertLineStringEx("", False)
        WriteT3("2、施工活荷载标准值Q&k&", False)
        WriteS_U_D("使用状态             ：Q&k&=" & p7_cal & "×" & b & "×" & w & "×" & K & "=" & Format(pBS, "0.00") & "kN", True, False)
        WriteS_U_D("升降、坠落状态       ：Q&k&=0.5×" & b & "×" & w & "×" & K & "=" & Format(pbx, "0.00") & "kN", True, False)

        InsertLineStringEx("", False)
        WriteT3("3、风荷载", False)
        InsertStringEx("根据《建筑施工扣件式钢管脚手架安全技术规范》（JGJ 130-2011）及《建筑结构荷载规范》", False)
        InsertLineStringEx("，风荷载标准值应按照以下公式计算", False)
        InsertStringEx("    ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_WIND_JSJ.BMP", 100, 100, True, False)
        WriteS_U_D("其中 W&0&—— 基本风压(kN/m#2#)，   W&0&=" & Format(w0, "0.00") & "", True, False)
        WriteS_U_D("      U&z&—— 风荷载高度变化系数，U&z&=" & Format(uz, "0.00"), True, False)
        WriteS_U_D("      U&s&—— 风荷载体型系数：    U&s&=" & Format(us, "0.00"), True, False)
        WriteS_U_D("经计算得到，风荷载标准值W&k&", True, False)
        ' Dividing p6 by 1.1 recovers the wind value before the safety-net increase, so the two
        ' printed lines show the value before and after the 10% increase.
        WriteS_U_D("    W&k&=" & w0 & "×" & uz & "×" & us & "=" & Format(p6 / 1.1, "0.00") & "kN/m#2#。", True, False)
        InsertLineStringEx("考虑架体外侧有安全网，增加挡风系数，所以将风荷载WK增加10％", False)
        WriteS_U_D("    W&k&=1.1×" & p6 / 1.1 & "=" & Format(p6, "0.00") & "kN/m#2#。", True, False)

        InsertLineStringEx("", False)
        x = x + 1
        WriteT2(Change2Num(x) + ". 纵向杆件强度计算：", True)
        InsertLineStringEx("", False)
        InsertLineStringEx("纵向杆件按照三跨连续梁进行强度和挠度计算，采用" + Ht2 + "钢管，柱距取b=" & P & "m。", False)
        InsertLineStringEx("按照纵向杆件上面的脚手板和活荷载作为均布荷载计算纵向杆件的最大弯矩和变形。", False)

        WriteT3("1.均布荷载值计算", False)
        ' These lines print the unfactored line loads that pa1 and pb1 were built from. The tube
        ' weight is shown as Ng1/100 to four decimals.
        WriteS_U_D("纵向杆自重标准值：     P&1&=" & Format(Ng1 / 100, "0.0000") & "kN/m", True, False)
        WriteS_U_D("脚手板荷载标准值：     P&2&=" & Format(wk, "0.00") & "×" & Format(w / 2, "0.00") & "=" & Format(wk * w / 2, "0.00") & "kN/m", True, False)
        WriteS_U_D("活荷载标准值：         Q=" & Format(p7_cal, "0.00") & "×" & Format(w / 2, "0.00") & "=" & Format(p7_cal * w / 2, "0.00") & "kN/m", True, False)
        WriteS_U_D("静荷载的计算值：       q&1&=(" & Format(wk * w / 2, "0.00") & "+" & Format(Ng1 / 100, "0.0000") & ")×1.2=" & Format(pa1, "0.00") & "kN/m", True, False)
        WriteS_U_D("活荷载的计算值：       q&2&=" & Format(p7_cal * w / 2, "0.00") & "×1.4=" & Format(pb1, "0.00") & "kN/m", True, False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_1_0.BMP", 100, 100, True, False)
        WriteSpace(32, False)
        InsertLineStringEx("大横杆计算荷载组合简图(跨中最大弯矩和跨中最大挠度)", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_1_4.BMP", 100, 100, True, False)
        WriteSpace(32, False)
        InsertLineStringEx("大横杆计算荷载组合简图(支座最大弯矩)", False)
        WriteT3("2.抗弯强度计算", True)
        InsertLineStringEx("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩", False)
        InsertLineStringEx("跨中最大弯矩计算公式如下:", False)
        InsertStringEx("     ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_1_1.bmp", 100, 100, True, False)
        InsertLineStringEx("跨中最大弯矩为:", False)
        WriteS_U_D("    M=(0.080×" & Format(pa1, "0.00") & "+0.101×" & Format(pb1, "0.00") & ")×" & P & "#2#=" & Format(rm1, "0.00") & "kN.m", True, False)
        InsertLineStringEx("支座最大弯矩计算公式如下:", False)
        InsertStringEx("    ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_1_3.bmp", 100, 100, True, False)
        InsertLineStringEx("支座最大弯矩为:", False)
        WriteS_U_D("    M=-(0.100×" & Format(pa1, "0.00") & "+0.117×" & Format(pb1, "0.00") & ")×" & P & "#2#=" & Format(rm2, "0.00") & "kN.m", True, False)
        InsertLineStringEx("选择支座弯矩和跨中弯矩的最大值进行强度验算：", False)
        ' Prints the governing moment, meaning the larger of the midspan value and the support
        ' value, together with the stress reb0 computed earlier.
        WriteS_U_D("    σ=M/W=" & Format(Max(Abs(rm2), rm1), "0.00") & "×10#6#/" & Format(pt, "0.00") & "=" & Format(reb0, "0.00") & "N/mm#2#", True, False)
        ' 205 N/mm² is the design strength used for every stress check in this report. Any check
        ' that exceeds it clears gblnOpt.
        If reb0 > 205 Then
            WriteW("纵向杆的计算强度大于205.0N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        Else
            WriteW("纵向杆的计算强度小于205.0N/mm#2#,满足要求!", True, True, True)
        End If

        WriteT3("3.挠度计算；", True)
        InsertLineStringEx("最大挠度考虑为三跨连续梁均布荷载作用下的挠度:", False)
        InsertLineStringEx("计算公式如下:", False)
        InsertStringEx("    ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_1_2.BMP", 100, 100, True, False)
        ' Dividing pa1 by 1.2 and pb1 by 1.4 shows the standard values actually used in rv0.
        WriteS_U_D("静荷载标准值： q&1&=" & Format(wk * w / 2, "0.00") & "+" & Format(Ng1 / 100, "0.0000") & "=" & Format(pa1 / 1.2, "0.00") & "kN/m", True, False)
        WriteS_U_D("活荷载标准值： q&2&=" & Format(pb1 / 1.4, "0.00") & "kN/m", True, False)
        InsertLineStringEx("三跨连续梁均布荷载作用下的最大挠度:", False)
        WriteS_U_D("    V&max&=(0.667×" & Format(pa1 / 1.2, "0.00") & "+0.99×" & Format(pb1 / 1.4, "0.00") & ")×" & P * 1000 & "#4#/(100×" & Emod & "×" & Format(Pt1, "0.000") & ")=" & Format(rv0, "0.00") & "mm", True, False)
        frmTestMyControl.MyRechTxt1.SelFontSize = 12
        ' With P = 1.5 m, span/150 is exactly 10 mm. For larger spans 10 mm sets the limit, and
        ' for smaller spans span/150 does.
        If rv0 <= Min(P * 1000 / 150, 10) Then
            WriteW("纵向杆件的最大挠度" & Format(rv0, "0.00") & "小于" & P * 1000 & "/150与10mm，满足要求!", True, True, True)
        Else
            WriteW("纵向杆件的最大挠度" & Format(rv0, "0.00") & "大于" & P * 1000 & "/150与10mm，不满足要求!", False, True, True)
            gblnOpt = False
        End If

        x = x + 1
        WriteT2(Change2Num(x) + ". 扣件抗滑力的计算：", True)

        InsertLineStringEx("", False)
        InsertLineStringEx("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算(规范5.2.5):", False)
        WriteSpace(35, False)
        WriteS_U_D("R≤R&c&", True, False)
        WriteS_U_D("其中  R&c& -- 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", True, False)
        InsertLineStringEx("       R -- 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
        InsertLineStringEx("1.荷载值计算", False)
        WriteS_U_D("横杆的自重标准值：      P&1&=" & Format(Ng1 / 100, "0.00") & "×(" & P & "+" & w & "/2)=" & Format(Ng1 * (P / 100 + w / 200), "0.00") & "kN", True, False)
        WriteS_U_D("脚手板的荷载标准值：   P&2&=" & Format(wk, "0.00") & "×" & Format(w, "0.00") & "×" & Format(P, "0.00") & "/2=" & Format(wk * w * P / 2, "0.00") & "kN", True, False)
        WriteS_U_D("活荷载标准值：         Q=" & Format(p7_cal, "0.00") & "×" & Format(w, "0.00") & "×" & Format(P, "0.00") & "/2=" & Format(p7_cal * w * P / 2, "0.00") & "kN", True, False)
        WriteS_U_D("荷载的计算值：         P=(" & Format(Ng1 * (P / 100 + w / 200), "0.00") & "+" & Format(wk * w * P / 2, "0.00") & ")×1.2+" & Format(p7_cal * w * P / 2, "0.00") & "×1.4=" & Format(p8, "0.00") & "kN", True, False)
        ' Compares the fastener reaction with the single-fastener capacity of 8.0 kN stated in the
        ' report text. The 12 kN double-fastener value is only printed, not checked.
        If p8 <= 8 Then
            WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, True)
        Else
            WriteW("单扣件抗滑承载力的设计计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        InsertLineStringEx("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN；", False)
        InsertLineStringEx("双扣件在20kN的荷载下会滑动,其抗滑承载力可取12.0kN。", False)
        x = x + 1
        WriteT2(Change2Num(x) + ". 脚手架荷载标准值：", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("作用于脚手架的荷载包括静荷载、活荷载和风荷载。", False)
        InsertLineStringEx("静荷载标准值包括以下内容：", False)
        ' Each static load component is printed with its factors in the same order as mg1k to
        ' mg4k, and Ng is their sum.
        InsertLineStringEx("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" & Format(rg1, "0.0000") & "：", False)
        WriteS_U_D("    N&G1&=" & Format(rg1, "0.0000") & "×" & O & "=" & Format(mg1k, "0.000") & "kN", True, False)
        WriteS_U_D("(2)脚手板的自重标准值(kN/m#2#)；本例采用竹笆片脚手板，标准值为" & Format(wk, "0.00") & "：", True, False)
        WriteS_U_D("    N&G2&=" & Format(wk, "0.000") & "×" & J & "×" & P & "×" & w & "/2=" & Format(mg2k, "0.000") & "kN", True, False)
        InsertLineStringEx("(3)栏杆与挡脚手板自重标准值(kN/m)；本例采用栏杆、竹笆片脚手板挡板，标准值为" & Format(V, "0.00") & "：", False)
        WriteS_U_D("     N&G3&=" & Format(V, "0.000") & "×" & J & "×" & P & "=" & Format(mg3k, "0.000") & "kN", True, False)
        WriteS_U_D("(4)吊挂的安全设施荷载，包括安全网(kN/m#2#)；" & Format(a, "0.0000") & "：", True, False)
        WriteS_U_D("     N&G4&=" & Format(a, "0.000") & "×" & O & "×" & P & "=" & Format(mg4k, "0.000") & "kN", True, False)
        WriteS_U_D("经计算得到，静荷载标准值 N&G& = N&G1&+N&G2&+N&G3&+N&G4& = " & Format(Ng, "0.000") & "kN。", True, False)
        InsertLineStringEx("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
        WriteS_U_D("经计算得到，活荷载标准值:", True, False)
        WriteS_U_D("    N&Q& = " & Format(p7_cal, "0.00") & "×" & K & "×" & P & "×" & w & "/2=" & Format(Nq, "0.000") & "kN", True, False)
        InsertLineStringEx("", False)
        InsertLineStringEx("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        WriteS_U_D("    N = 1.2N&G& + 0.85×1.4N&Q&", True, False)
        WriteS_U_D("经过计算得到，底部立杆的最大轴向压力N=1.2×" + Format(Ng, "0.000") + "+0.85×1.4×" + Format(Nq, "0.000") + "=" + Format(N1, "0.000") + "kN", True, False)
        InsertLineStringEx("", False)
        InsertLineStringEx("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        WriteS_U_D("    N = 1.2N&G& + 1.4N&Q&", True, False)
        WriteS_U_D("经过计算得到，底部立杆的最大轴向压力N=1.2×" + Format(Ng, "0.000") + "+1.4×" + Format(Nq, "0.000") + "=" + Format(N2, "0.000") + "kN", True, False)

        InsertLineStringEx("", False)
        WriteS_U_D("风荷载设计值产生的立杆段弯矩 M&W&计算公式:", True, False)
        WriteS_U_D("     M&W&= 0.85×1.4W&k&l&a&h#2#/10", True, False)
        WriteS_U_D("其中  W&k&—— 风荷载标准值(kN/m#2#);", True, False)
        WriteS_U_D("      l&a& —— 立杆的纵距 (m)；", True, False)
        WriteS_U_D("      h —— 立杆的步距 (m)。", True, False)
        WriteS_U_D("经过计算得到风荷载产生的弯矩 M&W&=0.85×1.4×" + Format(p6, "0.00") & "×" & P & "×" & d & "#2#/10=" & Format(rmw, "0.000") + "kN.m", True, False)
        InsertLineStringEx("", False)
        x = x + 1
        WriteT2(Change2Num(x) + ". 立杆的稳定性计算：", True)
        InsertLineStringEx("", False)
        InsertLineStringEx("1.不考虑风荷载时,立杆的稳定性计算", False)
        WriteSpace(20, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_POL2.BMP", 100, 100, True, False)

        InsertLineStringEx("其中 N —— 立杆的轴心压力设计值，N=" & Format(N2, "###0.000") & "kN；", False)
        ' The radius of gyration is converted from mm to cm for printing, and the area below from
        ' mm² to cm² (÷100).
        InsertLineStringEx("　　 i —— 计算立杆的截面回转半径，i=" & Format(gama1 / 10, "###0.00") & "cm；", False)
        InsertLineStringEx("　　 k —— 计算长度附加系数，取1.155；", False)
        InsertLineStringEx("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(u, "###0.000") & "；", False)
        WriteS_U_D("　　 l&0&—— 计算长度 (m),由公式 l&0&= kuh 确定，l&0&=1.155×" & Format(u, "###0.000") & "×" & Format(d, "###0.000") & "=" & Format(L0, "###0.000") & "m；", True, False)
        WriteS_U_D("　　 A—— 立杆净截面面积，A=" & Format(yTable.GetModelSteelA(Ht2) / 100, "###0.000") & "cm#2#；", True, False)
        InsertStringEx("     ", False)
        ' InsertLaDing places a symbol image from the application folder before each explanatory
        ' line. The number passed selects which symbol.
        PowerBmp.InsertLaDing(app.path & "/", 7, False)
        WriteS_U_D("—— 由长细比，为" & Format(L0 * 1000, "###0") & "/" & Format(gama1, "###0") & "=" & Format(lamda, "###0") & "；", True, False)
        InsertStringEx("     ", False)
        PowerBmp.InsertLaDing(app.path & "/", 5, False)
        WriteS_U_D(" —— 轴心受压立杆的稳定系数,由长细比 l&0&/i 的结果查表得到" & Format(rfi, "###0.000") & "；", True, False)
        InsertStringEx("     ", False)
        PowerBmp.InsertLaDing(app.path & "/", 6, False)
        WriteS_U_D(" —— 钢管立杆受压强度计算值 (N/mm#2#)；经计算得到:", True, False)
        InsertStringEx("        ", False)
        PowerBmp.InsertLaDing(app.path & "/", 6, False)
        ' This line prints the stability stress without wind, N2 in newtons over φ·A, using the
        ' same operands as reb.
        WriteS_U_D("=" & Format(N2 * 1000, "###0") & "/(" & Format(rfi, "###0.00") & "×" & Format(yTable.GetModelSteelA(Ht2), "###0") & ")=" & Format(reb, "###0.000") & "N/mm#2#；", True, False)
        WriteS_U_D("　　 [f] —— 钢管立杆抗压强度设计值，[f]=205N/mm#2#；", True, False)

        If reb <= 205 Then
            WriteW("不考虑风荷载时，立杆的稳定性计算满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时，立杆的稳定性计算不满足要求!", False, True, False)
            gblnOpt = False
        End If

        InsertLineStringEx("     2.考虑风荷载时,立杆的稳定性计算", False)
        WriteSpace(20, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_POL1.BMP", 100, 100, True, False)

        InsertLineStringEx("其中 N —— 立杆的轴心压力设计值，N=" & Format(N1, "###0.000") & "kN；", False)
        ' W is printed in cm³ (÷1000), while the stress formula below uses it in mm³.
        WriteS_U_D("     W —— 立杆净截面模量(抵抗矩),W=" & Format(pt / 1000, "###0.000") & "cm#3#；", True, False)
        WriteS_U_D("　　 M&W&—— 计算立杆段由风荷载设计值产生的弯矩，M&W&=" & Format(rmw, "0.000") + "kN.m；", True, False)
        InsertStringEx("     ", False)
        PowerBmp.InsertLaDing(app.path & "/", 6, False)
        WriteS_U_D(" —— 钢管立杆受压强度计算值 (N/mm#2#)；经计算得到:", True, False)
        InsertStringEx("        ", False)
        PowerBmp.InsertLaDing(app.path & "/", 6, False)
        WriteS_U_D("=" & Format(N1 * 1000, "###0") & "/(" & Format(rfi, "###0.00") & "×" & Format(yTable.GetModelSteelA(Ht2), "###0") & ")+" & Format(rmw * 1000 * 1000, "###0.000") & "/" & Format(pt, "###0.000") & "=" & Format(reb1, "###0.000") & "N/mm#2#；", True, False)
        WriteS_U_D("　　 [f] —— 钢管立杆抗压强度设计值，[f]=205N/mm#2#；", True, False)
        ' The combined axial and wind-bending stress must also stay within 205 N/mm² for the check
        ' to pass.
        If reb1 <= 205 Then
            WriteW("考虑风荷载时，立杆的稳定性计算满足要求!", True, True, True)
        Else
            WriteW("考虑风荷载时，立杆的稳定性计算不满足要求!", False, True, True)
            gblnOpt = False
        End If

        x = x + 1
        WriteT2(Change2Num(x) + ". 架体结构的主框架计算：", True)

        InsertLineStringEx("", False)
        InsertLineStringEx("边柱计算", False)
        ' The edge-column radius of gyration is printed straight from the table and divides the
        ' effective length in mm, so L0d is a plain ratio even though the report labels it mm.
        InsertLineStringEx("边柱采用" & Ht3 & ",回转半径" & yTable.GetModelSteelHuiZhuan(Ht3) & "，其长细比必须不大于210:", False)
        InsertStringEx("      ", False)
        PowerBmp.InsertLaDing(app.path & "/", 7, False)
        WriteS_U_D("=l&0&/i=1.155×" & Format(u, "###0.000") & "×" & Format(d * 1000, "###0.000") & "/" & yTable.GetModelSteelHuiZhuan(Ht3) & "=" & Format(L0d, "###0.00") & "mm", False, False)
        ' A slenderness above 210 fails the edge-column check. The pass and fail branches each set
        ' their own font size and colour before writing the result.
        If L0d > 210 Then
            InsertStringEx(">210，", False)
            frmTestMyControl.MyRechTxt1.SelFontSize = 12
            frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
            WriteW("不满足要求", False, True, True)
            gblnOpt = False
        Else
            InsertStringEx("≤210，", False)
            frmTestMyControl.MyRechTxt1.SelFontSize = 12
            frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
            WriteW("满足要求", True, True, True)
        End If

    End Sub

End Class
