' Writes the pole-stability section of a calculation report into a shared rich-text control, in
' two passes: first without wind load, then with wind load. Every number shown comes from a
' sequential file opened by the caller, read with Input in a fixed order and formatted into
' formula lines, legends and formula images found under strPath. The only check worked out here is
' slenderness, a read value divided by a factor read once near the start and compared with 210.
' Stress pass/fail comes from flags in the file, and any failure clears the shared gblnOpt flag.
Option Strict Off
Option Explicit On
Imports TX.Framework
Imports TxTextControl
Imports Xceed.Words.NET
Partial Public Class Jsj_SMB_Jia
    Inherits ClsBK
#Region "计算书"
    '2、立杆的稳定性验算
    Private Sub WritePoleStability_CECS(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Most locals are reused for unrelated quantities as the stream advances, so a variable
        ' means whatever the last Input put in it. For example, k holds [f], then each σ, then
        ' W_k, M_Tk and N_wk in turn.
        Dim strTemp As String = ""

        Dim p_boot0 As Single
        Dim p_boot As Single, A_net_pole As Single, f_pole As Single
        ' ZW_pole (radius of gyration i, cm) and W_pole (printed as the net area A, cm²) are
        ' filled only once. Every later l0/i line and σ line depends on them keeping those first
        ' values.
        Dim ZW_pole As Single, W_pole As Single, R_boot As Single, solid_pole_XS As Single
        Dim H_xs_X As Single, Hm_pole As Single, W_net_pole As Single, N_w_pole As Single

        '立杆稳定性计算时----定义搭设参数
        Dim Ld_pole As Single, L1_pole As Single, l2_pole As Single
        ' u carries the top-segment factor u1 and s carries the non-top factor u2, so the two
        ' segments' factors never overwrite each other.
        Dim s As Single, u As Single
        Dim a_pole As Single, n_pole As Integer
        Dim k As Single

        ' Consumes the leading record as text so that the numeric reads after it start at the
        ' right position in the file.
        Input(nFileNum, strTemp)

        ' rtx points at the control owned by frmTestMyControl, so all text goes to that shared
        ' control in call order.
        Dim rtx As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        '无风荷载情况下，立杆的稳定性计算
        rtx.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
        rtx.InsertLineString("", False)

        WriteSpace(16, False)
        ' The path is built by plain concatenation, so strPath must already end with a directory
        ' separator for the BMP folder to resolve.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
        SetDefault(False)
        '读入计算数据
        Input(nFileNum, p_boot)
        ' The reads must match the writer's record order exactly. Any inserted or dropped Input
        ' shifts every later value into the wrong variable without raising an error.
        Input(nFileNum, ZW_pole)
        Input(nFileNum, W_pole)

        Input(nFileNum, f_pole)
        Input(nFileNum, k)
        ' L1_pole is printed as the extra length coefficient k and is never read again. All six
        ' slenderness checks divide by this same value. If it is zero, the quotient is infinite or
        ' NaN, and either way the test falls into the failing branch.
        Input(nFileNum, L1_pole)

        Input(nFileNum, l2_pole)
        Input(nFileNum, p_boot0)


        rtx.InsertLineString("其中 N —— 立杆的轴心压力设计值，", False)
        ' p_boot0 is the top-segment axial force and p_boot the non-top one, both in kN.
        rtx.InsertString("           顶部立杆 N = " & Format(p_boot0, "###0.000") & "kN，非顶部立杆 N = " & Format(p_boot, "###0.000") & "kN", False)

        rtx.InsertLineString("", False)
        rtx.InsertString("     ", False)
        ' Symbol index 5 is the one the legend labels as the stability coefficient. Index 6 marks
        ' the computed stress and index 7 the slenderness ratio, and later lines reuse the same
        ' indices.
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        rtx.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        rtx.InsertString("/i 查表得到；", False)

        rtx.InsertLineString("", False)
        rtx.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(ZW_pole, "###0.00"), False)
        rtx.InsertLineString("", False)
        rtx.InsertString("      A", False)
        rtx.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        rtx.InsertString(")； A", False)
        ' The value printed for the net area A is W_pole, and the one printed for the section
        ' modulus W is f_pole.
        rtx.InsertString(" = " & Format(W_pole, "###0.00"), False)

        rtx.InsertLineString("", False)
        rtx.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        rtx.InsertString(")；W = " & Format(f_pole, "###0.00"), False)
        rtx.InsertLineString("", False)
        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 6, False)
        rtx.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        rtx.InsertString(")；", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        ' [f] is printed from k here, before k is overwritten by the first σ value.
        rtx.InsertString("[f] = " & Format(k, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        rtx.InsertString("；", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("      l", False)
        WriteDownNote("0", False)
        rtx.InsertString(" —— 计算长度 (m)；", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("参照《扣件式规范》2011，由公式计算 ", False)
        rtx.InsertLineString("", False)
        WriteSpace(16, False)
        rtx.InsertString("顶部立杆段：l", False)
        WriteDownNote("0", False)
        rtx.InsertString(" = ku", False)
        WriteDownNote("1", False)
        rtx.InsertString("(h+2a)                    (1)", False)
        rtx.InsertLineString("", False)
        WriteSpace(16, False)
        rtx.InsertString("非顶部立杆段：l", False)
        WriteDownNote("0", False)
        rtx.InsertString(" = ku", False)
        WriteDownNote("2", False)
        rtx.InsertString("h                        (2) ", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("     k", False)
        rtx.InsertString(" —— 计算长度附加系数，按照表5.4.6取值为" & Format(L1_pole, "###0.000") & ",当允许长细比验算时k取1；", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("     u", False)
        WriteDownNote("1", False)
        rtx.InsertString("，u", False)
        WriteDownNote("2", False)
        rtx.InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(l2_pole, "###0.00") & "m；", False)
        rtx.InsertLineString("", False)
        rtx.InsertLineString("", False)

        '计算跨度
        Input(nFileNum, u)
        ' Each case reads five values in this order: length factor, l0 in m, slenderness l0/i,
        ' stability coefficient, and σ in N/mm².
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)
        Input(nFileNum, k)

        WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(u, "###0.000") & ",l&0&=" & Format(Ld_pole, "###0.000") & "m；", True, False)
        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 7, False)
        ' The display converts units inline: l0 from m to mm and i from cm to mm. For example,
        ' Ld_pole = 2.4 and ZW_pole = 1.59 print as 2400/15.9, followed by the slenderness value
        ' read from the file.
        WriteS_U_D("=" & Format(Ld_pole * 1000, "###0") & "/" & Format(ZW_pole * 10, "###0.0") & "=" & Format(solid_pole_XS, "###0.000"), True, False)


        rtx.InsertString("     ", False)
        ' The allowable slenderness is the read ratio divided by the k factor. For example,
        ' 231.000 / 1.155 = 200.000, which is below 210, so the first branch runs. Exactly 210 or
        ' more takes the failing branch.
        R_boot = solid_pole_XS / L1_pole
        If R_boot < 210 Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            ' This routine only ever clears gblnOpt. One failure anywhere leaves it False for the
            ' caller.
            gblnOpt = False
        End If

        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        rtx.InsertLineString("=" & Format(A_net_pole, "###0.000"), False)
        ' Shows σ = gfImp_XiShu × N / (φ × A). N goes from kN to N (×1000) and A from cm² to mm²
        ' (×100). The result printed is the σ read from the file, not one recomputed here. Both
        ' top cases use p_boot0.
        WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(p_boot0 * 1000, "###0") & "/(" & _
                  Format(A_net_pole, "###0.000") & "×" & (W_pole * 100) & ")=" & Format(k, "###0.000") & "N/mm#2#", True, False)

        rtx.InsertLineString("", False)

        ' Same five-value layout as above, now for the a = 0.5 m case.
        Input(nFileNum, u)
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)
        Input(nFileNum, k)

        WriteS_U_D("a=0.5m时，u&1&=" & Format(u, "###0.000") & ",l&0&=" & Format(Ld_pole, "###0.000") & "m；", True, False)
        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 7, False)
        WriteS_U_D("=" & Format(Ld_pole * 1000, "###0") & "/" & Format(ZW_pole * 10, "###0.0") & "=" & Format(solid_pole_XS, "###0.000"), True, False)

        rtx.InsertString("     ", False)
        R_boot = solid_pole_XS / L1_pole
        If R_boot < 210 Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If
        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        rtx.InsertLineString("=" & Format(A_net_pole, "###0.000"), False)
        WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(p_boot0 * 1000, "###0") & "/(" & _
                  Format(A_net_pole, "###0.000") & "×" & (W_pole * 100) & ")=" & Format(k, "###0.000") & "N/mm#2#", True, False)
        '读入计算数据
        Input(nFileNum, Ld_pole)
        ' Two values follow: the actual a, and the σ interpolated between the a = 0.2 m and a =
        ' 0.5 m results.
        Input(nFileNum, k)

        rtx.InsertString("依据规范做承载力插值计算 a=" & Format(Ld_pole, "###0.000") & "时，", False)
        WriteS_U_D("σ=" & Format(k, "###0.000") & "N/mm#2#,", False, False)

        Dim intTemp As Integer
        ' The file supplies the verdict as an integer. Only 1 counts as passing, and any other
        ' value, including 0, takes the failing branch.
        Input(nFileNum, intTemp)

        If intTemp = 1 Then
            WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If

        SetDefault(False)

        rtx.InsertLineString("", False)

        ' The non-top block reads one more value than the top blocks: p_boot is refreshed first,
        ' then s (u2), then the usual l0, slenderness, φ and σ.
        Input(nFileNum, p_boot)
        Input(nFileNum, s)
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)
        Input(nFileNum, k)

        WriteS_U_D("非顶部立杆段：u&2&=" & Format(s, "###0.000") & ",l&0&=" & Format(Ld_pole, "###0.000") & "m；", True, False)
        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 7, False)
        WriteS_U_D("=" & Format(Ld_pole * 1000, "###0") & "/" & Format(ZW_pole * 10, "###0.0") & "=" & Format(solid_pole_XS, "###0.000"), True, False)
        rtx.InsertString("     ", False)
        R_boot = solid_pole_XS / L1_pole
        If R_boot < 210 Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        rtx.InsertString("=" & Format(A_net_pole, "###0.000"), False)
        rtx.InsertLineString("", False)
        ' Non-top σ uses p_boot instead of p_boot0. Otherwise the formula and unit conversions
        ' match the top case.
        WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(p_boot * 1000, "###0") & "/(" & _
                  Format(A_net_pole, "###0.000") & "×" & (W_pole * 100) & ")=" & Format(k, "###0.000") & "N/mm#2#,", False, False)

        Input(nFileNum, intTemp)

        If intTemp = 1 Then
            WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If

        SetDefault(False)

        '有风荷载情况下，立杆的稳定性计算
        rtx.InsertLineString("", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
        rtx.InsertLineString("", False)
        WriteSpace(16, False)
        ' The wind-load section starts here. It follows the same pattern of formula image, legend
        ' and read values, with a bending term added to σ.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
        SetDefault(False)

        rtx.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
        WriteDownNote("W", False)
        rtx.InsertString("计算公式", False)
        rtx.InsertLineString("", False)
        ' Text between & pairs matches what other lines write with WriteDownNote, and text between
        ' # pairs matches WriteUpNote.
        WriteZWL_U_D("                 M&W&=ψ&w&γ&Q&M&wk&", True, False)
        WriteZWL_U_D("                 M&wk&=ξ&2&l&a&W&k&h#2#/10", True, False)
        rtx.InsertString("其中  W", False)
        WriteDownNote("k", False)
        rtx.InsertString(" ——  风荷载标准值(kN/m", False)
        WriteUpNote("2", False)
        rtx.InsertString(")；", False)
        rtx.InsertLineString("", False)

        ' Four values: W_k (result, into k), then the three factors multiplied to give it.
        Input(nFileNum, k)
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)
        WriteSpace(16, False)
        ' The product is assembled from three separate inserts so that each factor gets its own
        ' numeric format before the result is appended.
        WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(Ld_pole, "###0.000") & "×", False, False)
        rtx.InsertString(Format(solid_pole_XS, "###0.000") & "×", False)
        rtx.InsertString(Format(A_net_pole, "###0.000"), False)
        rtx.InsertString("=" & Format(k, "###0.000") & "kN/m", False)
        WriteUpNote("2", False)
        rtx.InsertLineString("", False)

        ' These three reads fill the step h and the longitudinal and transverse spacings used in
        ' the legend lines that follow.
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)


        rtx.InsertString("      h —— 立杆的步距，" & Format(Ld_pole, "###0.00") & "m；", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("      l", False)
        WriteDownNote("a", False)
        rtx.InsertString(" —— 立杆纵向间距，" & Format(solid_pole_XS, "###0.00") & "m；", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("      l", False)
        WriteDownNote("b", False)
        rtx.InsertString(" —— 立杆横向间距，" & Format(A_net_pole, "###0.00") & "m；", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("      N", False)
        WriteDownNote("w", False)
        rtx.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
        rtx.InsertLineString("", False)

        ' H_xs_X receives the wind moment M_w in kN·m. The next three values are the factors shown
        ' in its formula.
        Input(nFileNum, H_xs_X)
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)
        rtx.InsertString("风荷载产生的弯矩 M", False)
        WriteDownNote("w", False)
        ' The literal 1.4×0.6 stands for the factor pair ψ_w γ_Q in the legend formula. It is
        ' fixed text, not read from the file.
        rtx.InsertString("=1.4×0.6×" & Format(Ld_pole, "###0.000") & "×", False)
        rtx.InsertString(Format(solid_pole_XS, "###0.000") & "×", False)
        rtx.InsertString(Format(A_net_pole, "###0.000") & "×", False)
        ' The last factor is printed twice, standing for the squared term in M_wk = ... h²/10.
        rtx.InsertString(Format(A_net_pole, "###0.000") & "/10=", False)
        rtx.InsertString(Format(H_xs_X, "###0.000") & "kN.m；", False)

        rtx.InsertLineString("", False)
        rtx.InsertString("风荷载设计值产生的立杆段轴力 N", False)
        WriteDownNote("wk", False)
        rtx.InsertString("计算公式", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("                 N", False)
        WriteDownNote("wk", False)
        rtx.InsertString("=(6n/(n+1)(n+2))*M", False)
        WriteDownNote("Tk", False)
        rtx.InsertString("/B", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("其中  M", False)
        WriteDownNote("Tk", False)
        rtx.InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
        WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
        rtx.InsertString("      B —— 模板支撑架横向宽度(m)；", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
        rtx.InsertLineString("", False)
        rtx.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
        rtx.InsertLineString("", False)

        Input(nFileNum, k)
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)
        ' Hm_pole here is the top enclosure height used in M_Tk. It is overwritten later by the
        ' wind moment in the σ blocks.
        Input(nFileNum, Hm_pole)
        WriteSpace(16, False)
        ' solid_pole_XS is printed twice because the support height H appears both in the factor
        ' and in the 0.5×H term.
        WriteZWL_U_D("M&Tk& = " & Format(Ld_pole, "###0.000") & "×" & Format(solid_pole_XS, "###0.0") & "×" & Format(A_net_pole, "###0.00") & "×(0.5×" & Format(solid_pole_XS, "###0.0") & "+" & _
                   Format(Hm_pole, "###0.00") & ")=" & Format(k, "###0.000") & "kN.m", True, False)

        Input(nFileNum, k)
        Input(nFileNum, Ld_pole)
        ' n_pole is an Integer, so the span count is read as a whole number.
        Input(nFileNum, n_pole)
        Input(nFileNum, solid_pole_XS)

        WriteSpace(16, False)
        ' Shows N_wk = 6n/((n+1)(n+2)) × M_Tk/B. For example, n = 4 gives 24/30 = 0.8, which then
        ' multiplies M_Tk/B. The printed result is k from the file.
        WriteZWL_U_D("N&wk& = 6×" & Format(n_pole, "###0") & "/(" & Format(n_pole, "###0") & "+1)/(" & _
        Format(n_pole, "###0") & "+2)×(" & Format(solid_pole_XS, "###0.000") & "/" & Format(Ld_pole, "###0.00") & ")=" & Format(k, "###0.000") & "kN", True, False)
        rtx.InsertString("      N", False)
        WriteDownNote("w", False)
        rtx.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
        rtx.InsertLineString("", False)

        WriteSpace(16, False)
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)
        Input(nFileNum, a_pole)
        ' Five values are consumed for this line although only four are printed. This keeps the
        ' read position in step with the file.
        Input(nFileNum, N_w_pole)
        rtx.InsertString("顶部立杆N", False)
        WriteDownNote("w", False)
        rtx.InsertString("=" & Format(gfDeadL_XiShu, "###0.000") & "×" & Format(Ld_pole, "###0.000"), False)
        rtx.InsertString("+" & Format(gfLiveL_XiShu, "###0.000") & "×" & Format(solid_pole_XS, "###0.000"), False)
        rtx.InsertString("+ 1.4×0.6×" & Format(gfLiveL_XiShu, "###0.000") & "×" & Format(a_pole, "###0.000") & "=" & Format(N_w_pole, "###0.000") & "kN", False)
        rtx.InsertLineString("", False)

        WriteSpace(16, False)
        ' Same five-value layout as the top line, for the non-top segment's axial force under
        ' wind.
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)
        Input(nFileNum, a_pole)
        Input(nFileNum, N_w_pole)
        rtx.InsertString("非顶部立杆N", False)
        WriteDownNote("w", False)
        rtx.InsertString("=" & Format(gfDeadL_XiShu, "###0.000") & "×" & Format(Ld_pole, "###0.000"), False)
        rtx.InsertString("+" & Format(gfLiveL_XiShu, "###0.000") & "×" & Format(solid_pole_XS, "###0.000"), False)
        rtx.InsertString("+ 1.4×0.6×" & Format(gfLiveL_XiShu, "###0.000") & "×" & Format(a_pole, "###0.000") & "=" & Format(N_w_pole, "###0.000") & "kN", False)
        rtx.InsertLineString("", False)

        ' p_boot0 is refreshed here with the wind-case top axial force, replacing the no-wind
        ' value. Hm_pole becomes the wind moment and W_net_pole the section modulus.
        Input(nFileNum, p_boot0)
        Input(nFileNum, u)
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)
        Input(nFileNum, Hm_pole)
        Input(nFileNum, W_net_pole)
        Input(nFileNum, k)

        WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" & Format(u, "###0.000") & ",l&0&=" & Format(Ld_pole, "###0.000") & "m；", True, False)
        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 7, False)
        WriteS_U_D("=" & Format(Ld_pole * 1000, "###0") & "/" & Format(ZW_pole * 10, "###0.0") & "=" & Format(solid_pole_XS, "###0.000"), True, False)


        rtx.InsertString("     ", False)
        R_boot = solid_pole_XS / L1_pole
        If R_boot < 210 Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If
        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        rtx.InsertString("=" & Format(A_net_pole, "###0.000"), False)
        rtx.InsertLineString("", False)
        ' Adds the bending term gfImp_XiShu × M_w / W. The moment goes from kN·m to N·mm (×10⁶)
        ' and W from cm³ to mm³ (×1000). For example, 0.1 kN·m over 4.49 cm³ shows as 100000/4490.
        WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(p_boot0 * 1000, "###0") & "/(" & _
                  Format(A_net_pole, "###0.000") & "×" & (W_pole * 100) & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(Hm_pole * 1000 * 1000, "###0") & "/" & Format(W_net_pole * 1000, "###0") & "=" & Format(k, "###0.000") & "N/mm#2#", True, False)

        ' Second top case, a = 0.5 m. It reads six values and reuses p_boot0 from the previous
        ' block.
        Input(nFileNum, u)
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)
        Input(nFileNum, Hm_pole)
        Input(nFileNum, W_net_pole)
        Input(nFileNum, k)

        WriteS_U_D("a=0.5m时，u&1&=" & Format(u, "###0.000") & ",l&0&=" & Format(Ld_pole, "###0.000") & "m；", True, False)
        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 7, False)
        WriteS_U_D("=" & Format(Ld_pole * 1000, "###0") & "/" & Format(ZW_pole * 10, "###0.0") & "=" & Format(solid_pole_XS, "###0.000"), True, False)

        rtx.InsertString("     ", False)
        R_boot = solid_pole_XS / L1_pole
        If R_boot < 210 Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        rtx.InsertString("=" & Format(A_net_pole, "###0.000"), False)
        rtx.InsertLineString("", False)
        WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(p_boot0 * 1000, "###0") & "/(" & _
                  Format(A_net_pole, "###0.000") & "×" & (W_pole * 100) & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(Hm_pole * 1000 * 1000, "###0") & "/" & Format(W_net_pole * 1000, "###0") & "=" & Format(k, "###0.000") & "N/mm#2#", True, False)

        ' As in the no-wind pass, the interpolated a and σ follow the two top cases.
        Input(nFileNum, Ld_pole)
        Input(nFileNum, k)

        rtx.InsertString("依据规范做承载力插值计算 a=" & Format(Ld_pole, "###0.000") & "时，", False)
        WriteS_U_D("σ=" & Format(k, "###0.000") & "N/mm#2#,", False, False)


        ' The flag gives the wind-case verdict for the top segment, and only 1 passes.
        Input(nFileNum, intTemp)

        If intTemp = 1 Then
            WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
            gblnOpt = False
        End If

        SetDefault(False)

        rtx.InsertLineString("", False)

        ' The non-top wind block reads eight values, starting with the wind-case p_boot and u2.
        Input(nFileNum, p_boot)
        Input(nFileNum, s)
        Input(nFileNum, Ld_pole)
        Input(nFileNum, solid_pole_XS)
        Input(nFileNum, A_net_pole)
        Input(nFileNum, Hm_pole)
        Input(nFileNum, W_net_pole)
        Input(nFileNum, k)

        WriteS_U_D("非顶部立杆段：u&2&=" & Format(s, "###0.000") & ",l&0&=" & Format(Ld_pole, "###0.000") & "m；", True, False)
        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 7, False)
        WriteS_U_D("=" & Format(Ld_pole * 1000, "###0") & "/" & Format(ZW_pole * 10, "###0.0") & "=" & Format(solid_pole_XS, "###0.000"), True, False)
        rtx.InsertString("     ", False)
        R_boot = solid_pole_XS / L1_pole
        If R_boot < 210 Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" & Format(solid_pole_XS, "###0.000") & "/" & Format(L1_pole, "###0.000") & "=" & Format(R_boot, "###0.000") & " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        rtx.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        rtx.InsertString("=" & Format(A_net_pole, "###0.000"), False)
        rtx.InsertLineString("", False)
        ' Same combined axial-plus-bending form as the top case, using p_boot.
        WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(p_boot * 1000, "###0") & "/(" & _
                  Format(A_net_pole, "###0.000") & "×" & (W_pole * 100) & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(Hm_pole * 1000 * 1000, "###0") & "/" & Format(W_net_pole * 1000, "###0") & "=" & Format(k, "###0.000") & "N/mm#2#", True, False)

        Input(nFileNum, intTemp)

        If intTemp = 1 Then
            WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        rtx.InsertLineString("", False)

        '架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。
        SetDefault(False)
        ' Indents the closing advisory text that ends the section.
        WriteSpace(8, False)
        rtx.InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
        rtx.InsertLineString("", False)
        rtx.InsertLineString("", False)

        ' Only the local reference is released. The control stays owned by its form.
        rtx = Nothing

    End Sub

#End Region

End Class
