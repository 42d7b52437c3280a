' Writes the stability check for the vertical poles of a support frame into the shared rich text
' control frmTestMyControl.MyRechTxt1 as formatted calculation text. Almost every number comes
' from sequential Input reads on the already open file nFileNum; fDeadL_XiShu and fLiveL_XiShu
' come from elsewhere and are only printed. The reads must therefore follow exactly the order in
' which the file was written, and nType changes how many values two of the sections read. The
' output has three parts: the check without wind, the check with wind, and the internal forces
' caused by wind node loads. Each part ends with pass or fail flags read from the file, and any
' failure sets gblnOpt to False.
Imports SGJSnet.mdlPublic
Partial Public Class Jsj_SMB_High_BeamGZ
	Inherits ClsBK

    '--功能：输出碗扣杆件的稳定性
    '--参数：nFileNum-------文件号
    '--      nType----------计算类型(1为模板)
    '       strPath――――――存放文件的路径名
    '--返回：无
    Public Sub WriteWanKouGuiFan(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Everything in the With block goes to one shared control, so text is appended after
        ' whatever earlier writers left there, and SetDefault(False) calls between sections put
        ' the formatting back after headings and warnings.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' strPath is used as a folder prefix with "BMP\" appended directly, so it must already
            ' end with a path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)
            Dim fN, fLa As Single
            Dim fN1, fN2, fa, fb, fL As Single      '横杆的最大支座反力,脚手架钢管的自重
            ' With nType = 1 only one value (N) is read here; any other value reads seven, so a
            ' file written for one nType cannot be read with the other.
            If nType = 1 Then   '模板
                Input(nFileNum, fN)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format$(fN, "###0.00") & "kN", False)
                .InsertLineString("", False)
            Else  ' 悬挑梁或者挑梁
                .InsertString("其中 N —— 立杆的轴心压力最大值，它包括：", False)
                .InsertLineString("", False)
                ' fa and fb are read twice in this branch, and each Input overwrites them, so the
                ' printed self-weight line uses the first pair and the N sum line uses the second
                ' pair.
                Input(nFileNum, fN1)
                WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N", False)
                WriteDownNote("1", False)
                .InsertString("=" & Format$(fN1, "###0.000") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)
                Input(nFileNum, fa)
                Input(nFileNum, fb)
                Input(nFileNum, fN2)
                WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N", False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                ' fDeadL_XiShu is not read from the file, so the printed factor has to match the
                ' one used when N2 was computed and written.
                .InsertString(Format$(fDeadL_XiShu, "###0.00") & "×", False)
                .InsertString((Format$(fa, "###0.000")) & "×", False)
                .InsertString((Format$(fb, "###0.000")), False)
                .InsertString("=" & Format$(fN2, "###0.000") & "kN", False)
                .InsertLineString("", False)
                Input(nFileNum, fa)
                Input(nFileNum, fb)
                Input(nFileNum, fN)
                WriteSpace(16, False)
                .InsertString("N = " & Format$(fa, "###0.000"), False)
                .InsertString("+" & Format$(fb, "###0.000"), False)
                .InsertString("=" & Format$(fN, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If

            ' The next eleven reads come in a fixed order: i, A, W, [f], a, h, l0, slenderness,
            ' stability factor, stress, and pass flag. The results are read from the file, not
            ' computed here, so the printed formulas only show how they were obtained.
            Dim fi_1, fA_1, fW_1, fExt_1, fh_1, fL0_1, fL_1, fP_1, flxj_1 As Single
            Dim fType As Integer
            '计算立杆的截面回转半径,立杆净截面面积,立杆净截面模量(抵抗矩),钢管立杆抗压强度设计值,立杆上端伸出顶层横杆中心线至模板支撑点的长度,最大步距,
            '计算长度,由长细比,轴心受压立杆的稳定系数
            Input(nFileNum, fi_1)
            .InsertString("　　 i" & " —— 计算立杆的截面回转半径，i=" & Format$(fi_1, "###0.00") & "cm；", False)
            .InsertLineString("", False)
            Input(nFileNum, fA_1)
            .InsertString("　　 A", False)
            .InsertString(" —— 立杆净截面面积，" & "A", False)
            .InsertString("=" & Format$(fA_1, "###0.000") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, fW_1)
            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            .InsertString("=" & Format$(fW_1, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLa)
            .InsertString("    [f]" & " —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format$(fLa, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, fExt_1)
            .InsertString("     a" & " —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，" & "a=" & Format$(fExt_1, "###0.00") & "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fh_1)
            .InsertString("     h" & " —— 最大步距，" & "h=" & Format$(fh_1, "###0.00") & "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fL0_1)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            ' The printed effective length is h + 2a; for example, h = 1.2 m and a = 0.3 m are
            ' shown as 1.200+2×0.300=1.800, beside the l0 value read from the file.
            .InsertString(" —— 计算长度，取" & Format$(fh_1, "###0.000"), False)
            .InsertString("+2×" & Format$(fExt_1, "###0.000"), False)
            .InsertString("=" & Format$(fL0_1, "###0.000") & "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fL_1)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            .InsertString(" —— 由长细比，为", False)
            ' Units are converted only for display: l0 goes from m to mm (×1000) and i from cm to
            ' mm (×10). For example, l0 = 1.8 and i = 1.58 print as 1800/16 because "###0" rounds.
            .InsertString((Format$(fL0_1 * 1000, "###0")) & "/", False)
            .InsertString(Format$(fi_1 * 10, "###0") & "=", False)
            .InsertString(Format$(fL_1, "###0") & "；", False)
            .InsertLineString("", False)
            Input(nFileNum, flxj_1)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到", False)
            .InsertString(Format$(flxj_1, "###0.000") & "；", False)
            .InsertLineString("", False)
            Input(nFileNum, fP_1)
            .InsertString("经计算得到", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' N goes from kN to N (×1000) and A from cm² to mm² (×100), so the shown division
            ' yields N/mm². For example, N = 10, φ = 0.5 and A = 4.89 print as 10000/(0.500×489).
            .InsertString("=" & Format$(fN * 1000, "###0"), False)
            .InsertString("/(" & Format$(flxj_1, "###0.000"), False)
            .InsertString("×" & Format$(fA_1 * 100, "###0"), False)
            .InsertString(")=" & Format$(fP_1, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' A flag of 1 from the file means the check passed; any other value prints the warning
            ' and clears gblnOpt. Nothing in this method sets it back to True.
            Input(nFileNum, fType)
            If fType = 1 Then
                WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],不满足要求，建议减少步距!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            '-------------------------
            Dim Lla, Luw, Luq As Single
            '风荷载标准值,风压高度变化系数,风荷载体型系数
            .InsertLineString("", False)
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL4.BMP", 100, 100, True, False)
            SetDefault(False)
            '----------------------------------------------------------------------------------------------
            .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            .InsertString("计算公式", False)
            .InsertLineString("", False)
            .InsertString("                 M", False)
            WriteDownNote("W", False)
            ' fLiveL_XiShu is printed as the leading factor of M_W and, below, of P_r and the N_w
            ' wind term; it is never read from the file.
            .InsertString("=" & Format$(fLiveL_XiShu, "###0.00") & "W", False)
            WriteDownNote("k", False)
            .InsertString("l", False)
            WriteDownNote("a", False)
            .InsertString("l", False)
            WriteDownNote("0", False)
            WriteUpNote("2", False)
            .InsertString("/8-P", False)
            WriteDownNote("r", False)
            .InsertString("l", False)
            WriteDownNote("0", False)
            .InsertString("/4", False)
            .InsertLineString("", False)
            .InsertString("风荷载产生的内外排立杆间横杆的支撑力 P", False)
            WriteDownNote("r", False)
            .InsertString("计算公式", False)
            .InsertLineString("", False)
            .InsertString("                 P", False)
            WriteDownNote("r", False)
            .InsertString("=5×" & Format$(fLiveL_XiShu, "###0.00") & "W", False)
            WriteDownNote("k", False)
            .InsertString("l", False)
            WriteDownNote("a", False)
            .InsertString("l", False)
            WriteDownNote("0", False)
            .InsertString("/16", False)
            .InsertLineString("", False)
            .InsertString("其中  W", False)
            WriteDownNote("k", False)
            .InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            '------------------------------
            Dim Lh_2 As Single
            '基本风压
            Input(nFileNum, Lla)
            ' The file holds W_k first and then u_z, u_s and w0, but they are printed in formula
            ' order (u_z×u_s×w0 = W_k), so Lla carries the result.
            Input(nFileNum, Luw)
            Input(nFileNum, Luq)
            Input(nFileNum, Lh_2)
            WriteSpace(16, False)
            ' WriteZW_U_D receives the ampersand-marked formula text in one call. The following
            ' InsertString calls append the remaining operands directly after it.
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format$(Luw, "###0.000") & "×", False, False)
            .InsertString(Format$(Luq, "###0.000") & "×", False)
            .InsertString(Format$(Lh_2, "###0.000"), False)
            .InsertString("=" & Format$(Lla, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            '--------------------------------------------------------------
            Input(nFileNum, fa)
            Input(nFileNum, fb)
            Input(nFileNum, fL)
            .InsertString("      h —— 立杆的步距，" & Format$(fa, "###0.00") & "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("a", False)
            .InsertString(" —— 立杆迎风面的间距，" & Format$(fb, "###0.00") & "m；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("b", False)
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format$(fL, "###0.00") & "m；", False)
            .InsertLineString("", False)
            '--------------------------------------------------------
            Dim fM_1, fPr As Single
            ' fM_1 is printed as the P_r result and fPr as the M_w result, both in kN·m. fPr is
            ' used again below, in N_w and in the combined stress, as the wind moment.
            Input(nFileNum, fM_1)
            Input(nFileNum, fPr)
            Input(nFileNum, fa)
            Input(nFileNum, fb)
            Input(nFileNum, fL)
            .InsertString("风荷载产生的内外排立杆间横杆的支撑力 P", False)
            WriteDownNote("r", False)
            ' The printed P_r is 5 × factor × fa × fb × fL / 16, using the three values just read.
            ' For example, factor 1.4, 0.3, 1.2 and 1.8 give 5×1.40×0.300×1.200×1.800/16.
            .InsertString("=5×" & Format$(fLiveL_XiShu, "###0.00") & "×" & Format$(fa, "###0.000") & "×", False)
            .InsertString(Format$(fb, "###0.000") & "×", False)
            .InsertString(Format$(fL, "###0.000") & "/16=", False)
            .InsertString(Format$(fM_1, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)
            .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            ' The printed M_w reuses the same fa, fb and fL, shown as factor×fa×fb×fL×fL/8 minus
            ' fM_1×fL/4, with fPr printed as its result.
            .InsertString("=" & Format$(fLiveL_XiShu, "###0.00") & "×" & Format$(fa, "###0.000") & "×", False)
            .InsertString(Format$(fb, "###0.000") & "×", False)
            .InsertString(Format$(fL, "###0.000") & "×", False)
            .InsertString(Format$(fL, "###0.000") & "/8-", False)
            .InsertString(Format$(fM_1, "###0.000") & "×", False)
            .InsertString(Format$(fL, "###0.000") & "/4=", False)
            .InsertString(Format$(fPr, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)
            .InsertString("      N", False)
            WriteDownNote("w", False)
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            .InsertLineString("", False)
            '-------------------------------------------------------
            WriteSpace(16, False)
            Dim fN_1 As Single
            ' Both branches read four values (two load terms, a divisor and N_w), but the printed
            ' factors differ. nType 1 shows 1.2×fa + 0.9×factor×fb + 0.9×factor×fPr/fL, and the
            ' other branch shows fa + 1.2×fb + 0.9×factor×fPr/fL.
            If nType = 1 Then   '模板
                Input(nFileNum, fa)
                Input(nFileNum, fb)
                Input(nFileNum, fL)
                Input(nFileNum, fN_1)
                .InsertString("N", False)
                WriteDownNote("w", False)
                .InsertString("=1.2×" & Format$(fa, "###0.000"), False)
                .InsertString("+0.9×" & Format$(fLiveL_XiShu, "###0.00") & "×" & Format$(fb, "###0.000"), False)
                .InsertString("+0.9×" & Format$(fLiveL_XiShu, "###0.00") & "×" & Format$(fPr, "###0.000"), False)
                .InsertString("/" & Format$(fL, "###0.000"), False)
                .InsertString("=" & Format$(fN_1, "###0.000") & "kN", False)
            Else  ' 悬挑梁或者挑梁
                Input(nFileNum, fa)
                Input(nFileNum, fb)
                Input(nFileNum, fL)
                Input(nFileNum, fN_1)
                .InsertString("N", False)
                WriteDownNote("w", False)
                .InsertString("=" & Format$(fa, "###0.000"), False)
                .InsertString("+1.2×" & Format$(fb, "###0.000"), False)
                .InsertString("+0.9×" & Format$(fLiveL_XiShu, "###0.00") & "×" & Format$(fPr, "###0.000"), False)
                .InsertString("/" & Format$(fL, "###0.000"), False)
                .InsertString("=" & Format$(fN_1, "###0.000") & "kN", False)
            End If
            .InsertLineString("", False)
            ' fP_1 is overwritten with the stress that includes wind. The stability factor and A
            ' are still the values read in the no-wind part, so that part must run first.
            Input(nFileNum, fP_1)
            .InsertString("经计算得到", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format$(fN_1 * 1000, "###0"), False)
            .InsertString("/(" & Format$(flxj_1, "###0.000"), False)
            .InsertString("×" & Format$(fA_1 * 100, "###0"), False)
            ' The moment is converted from kN·m to N·mm (×10⁶) and W from cm³ to mm³ (×1000), so
            ' the added bending term is also in N/mm². For example, fPr = 0.05 and W = 5.08 print
            ' as +50000/5080.
            .InsertString(")+" & Format$(fPr * 1000 * 1000, "###0"), False)
            .InsertString("/" & Format$(fW_1 * 1000, "###0"), False)
            .InsertString("=" & Format$(fP_1, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' This flag is read independently of the no-wind flag, so both checks can fail and
            ' each one clears gblnOpt.
            Input(nFileNum, fType)
            If fType = 1 Then
                WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],不满足要求，建议减少步距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            '---------------------
            '风荷载作用下的内力计算
            .InsertLineString("", False)
            ' SetHead_2 formats the heading line, and the SetDefault call right after it restores
            ' the normal style before the body text.
            SetHead_2(False)
            .InsertLineString("　　风荷载作用下的内力计算", False)
            SetDefault(False)
            Dim fatuo, wh, Ai, Ns, Nv, Nss, Nz, X_WW1 As Single
            Dim fv2 As Integer
            '架体中每个节点的风荷载转化的集中荷载w,节点集中荷载W在立杆中产生的内力,节点集中荷载W在斜杆中产生的内力
            '支撑架的步数,节点集中荷载w在斜杆中产生的内力和,节点集中荷载W在立杆中产生的内力和,架体自重
            Input(nFileNum, fLa)
            ' fLa, Luw, Luq and fl0_1 (the same variable as fL0_1, since VB names ignore case) are
            ' overwritten here with new quantities. From this point on they carry the wind
            ' node-load values, not their earlier meanings.
            Input(nFileNum, Luw)
            Input(nFileNum, Luq)
            Input(nFileNum, fatuo)
            Input(nFileNum, fl0_1)
            Input(nFileNum, wh)
            Input(nFileNum, Ai)
            .InsertString("架体中每个节点的风荷载转化的集中荷载 w =", False)
            .InsertString(Format$(fLa, "###0.000") & "×", False)
            .InsertString(Format$(Luw, "###0.000") & "×", False)
            .InsertString(Format$(Luq, "###0.000") & "=", False)
            .InsertString(Format$(fatuo, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("节点集中荷载w在立杆中产生的内力 w", False)
            WriteDownNote("v", False)
            ' The printed pole force is Luq / fl0_1 × w, the node load resolved by the ratio of
            ' the two lengths, with wh read from the file as the result.
            .InsertString("=" & Format$(Luq, "###0.000"), False)
            .InsertString("/" & Format$(fl0_1, "###0.000"), False)
            .InsertString("×" & Format$(fatuo, "###0.000"), False)
            .InsertString("=" & Format$(wh, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("节点集中荷载w在斜杆中产生的内力 w", False)
            WriteDownNote("s", False)
            ' The "1/2" superscript after the bracket shows a square root, so the diagonal force
            ' is √(Luq² + fl0_1²) / fl0_1 × w. For example, 1.2 and 0.9 give √2.25 = 1.5, divided
            ' by 0.9 that is about 1.667 times w.
            .InsertString("=(" & Format$(Luq, "###0.000"), False)
            .InsertString("×" & Format$(Luq, "###0.000"), False)
            .InsertString("+" & Format$(fl0_1, "###0.000"), False)
            .InsertString("×" & Format$(fl0_1, "###0.000") & ")", False)
            WriteUpNote("1/2", False)
            .InsertString("/" & Format$(fl0_1, "###0.000"), False)
            .InsertString("×" & Format$(fatuo, "###0.000"), False)
            .InsertString("=" & Format$(Ai, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' fv2 is an Integer, so the step count must be written to the file as an integer. It
            ' is still formatted with "###0.000" in the sums below, so 5 prints as 5.000.
            Input(nFileNum, fv2)
            Input(nFileNum, Ns)
            Input(nFileNum, Nv)
            Input(nFileNum, Nss)
            Input(nFileNum, Nz)
            Input(nFileNum, X_WW1)
            .InsertString("支撑架的步数 n=" & Format$(fv2, "###0"), False)
            .InsertLineString("", False)
            .InsertString("节点集中荷载w在斜杆中产生的内力和为", False)
            .InsertString(Format$(Ns, "###0.000"), False)
            ' The diagonal sum is shown as Ns + (n−1)×Ns. For example, n = 5 and Ns = 0.2 show
            ' 0.200+(5.000-1)×0.200, with Nss read from the file as the result.
            .InsertString("+(" & Format$(fv2, "###0.000"), False)
            .InsertString("-1)×" & Format$(Ns, "###0.000"), False)
            .InsertString("=" & Format$(Nss, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("节点集中荷载w在立杆中产生的内力和为", False)
            ' The pole sum is shown as n × Nv and is compared against X_WW1 (the frame
            ' self-weight) by the second flag below.
            .InsertString(Format$(fv2, "###0.000"), False)
            .InsertString("×" & Format$(Nv, "###0.000"), False)
            .InsertString("=" & Format$(Nz, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("架体自重为" & Format$(X_WW1, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '--------------------------------------------------
            Input(nFileNum, fType)
            ' The first of the last two flags covers the diagonal force sum against the 8 kN slip
            ' resistance in the printed text. Both flags are read in this order even if the first
            ' one fails.
            If fType = 1 Then
                WriteW("节点集中荷载w在斜杆中产生的内力和小于扣件的抗滑承载力8kN,满足要求!", True, True, False)
            Else
                WriteW("节点集中荷载w在斜杆中产生的内力和大于扣件的抗滑承载力8kN,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            ' The last read in the method is the self-weight flag, so the file must end this block
            ' with exactly two flags after X_WW1.
            Input(nFileNum, fType)
            If fType = 1 Then
                WriteW("节点集中荷载w在立杆中产生的内力和小于架体自重,满足要求!", True, True, False)
            Else
                WriteW("节点集中荷载w在立杆中产生的内力和大于架体自重,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            '-----------
        End With
    End Sub
End Class
