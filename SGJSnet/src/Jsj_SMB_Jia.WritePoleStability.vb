' Writes the pole stability part of a calculation report into the rich text box on
' frmTestMyControl. Every number is read in sequence from an already open file, not computed here.
' WritePoleStability runs four checks in a fixed order: the top pole segment and then the non-top
' segment, first without wind load and then with it. For the top segment it prints the a=0.2 m and
' a=0.5 m cases and then an interpolated result. The only arithmetic in the method is the
' slenderness ratio nC3/fK, which is tested against 210; each stress verdict comes from a flag in
' the file. Every failing check clears the shared gblnOpt flag, and this method never sets it back
' to True.
Partial Public Class Jsj_SMB_Jia
    Inherits ClsBK
    '<summary>
    '立杆稳定性验算
    '</summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Kept in cm². Each stress line multiplies it by 100 to get mm², so 4.24 is printed as
        ' 424.
        Dim fAi_A As Single  '立杆的净截面面积(cm^2)
        Dim fW As Single '截面模量
        ' Read twice. The second read, at the start of the wind-load top segment block, replaces
        ' the no-wind value. Both stress lines of that block then use the new value.
        Dim fPole_KN As Single '顶部立杆承受的荷载设计值 kN
        ' Read three times: in the header group, at the start of the no-wind non-top block and at
        ' the start of the wind non-top block. Each read replaces the previous value, so the
        ' legend line near the top shows only the first one.
        Dim fPole_KN_2 As Single '非顶部立杆承受的荷载设计值 kN
        ' Holds the verdict flag read after each stress block. Only the value 1 gives the passing
        ' message; any other integer gives the failing message and clears gblnOpt.
        Dim iTmp As Integer
        Dim s1 As String = ""
        Dim fa As Single '立杆上端伸出长度 a
        Dim nU_D As Single '顶部u
        Dim nU_U As Single   '非顶部u
        ' The only value this method computes itself. It is recalculated in each of the six
        ' slenderness checks.
        Dim fLamda As Single '长细比 λ
        ' Kept in cm and multiplied by 10 in the slenderness lines, so 1.59 is printed as 15.9
        ' next to the length in mm.
        Dim fImiu_A As Single '截面回转半径 i
        ' Reused for different quantities. The first read is the design strength [f], which is
        ' printed in the legend. Each later read overwrites it with a computed stress, the wind
        ' load standard value or an interpolated stress. The legend line must therefore stay
        ' before the first stress read group.
        Dim fRupture As Single

        Dim fK As Single '计算长度附加系数
        ' First holds the wind moment M_w. It is then reused for the third term of each N_w
        ' expression.
        Dim fHp As Single '风荷载产生的弯矩 M_w

        Dim fN_W As Single   '考虑风荷载时立杆的轴力 N_w
        ' nC2, nC3 and fA_WD are scratch slots, and their meaning changes with each read group.
        ' For example, nC2 is the computed length l0 in the slenderness blocks, the interpolated a
        ' in the interpolation lines and the step h in the wind legend.
        Dim nC2 As Single
        Dim nC3 As Single
        Dim fA_WD As Single
        Dim fM_W As Single
        Dim fW_N As Single
        ' Used in a strict less-than test, so a ratio of exactly 210 fails. The messages hard-code
        ' the text 210, so changing this constant also means changing those strings.
        Const ConstUPoleAlwaysRatio = 210 '允许长细比

        ' Each Input call advances the file position. The reads must follow exactly the order in
        ' which the values were written, because adding, removing or reordering one read shifts
        ' every value after it.
        Call Input(nFileNum, s1)

        Call Input(nFileNum, fPole_KN_2)
        Call Input(nFileNum, fImiu_A)
        Call Input(nFileNum, fAi_A)
        Call Input(nFileNum, fW)
        Call Input(nFileNum, fRupture)
        Call Input(nFileNum, fK)
        Call Input(nFileNum, fa)
        Call Input(nFileNum, fPole_KN)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Me.WriteSpace(16, False)

        ' strPath is joined directly to the relative bitmap name, so it must already end with a
        ' path separator.
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
        Call SetDefault(False)
        '--------------------------
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("其中 N —— 立杆的轴心压力设计值，", False)
        ' The format "###0.000" always prints at least one integer digit and three decimals, so
        ' 12.5 appears as 12.500.
        frmTestMyControl.MyRechTxt1.InsertString("           顶部立杆 N = " + Format(fPole_KN, "###0.000") + "kN，非顶部立杆 N = " + Format(fPole_KN_2, "###0.000") + "kN", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        '====================
        frmTestMyControl.MyRechTxt1.InsertString("     ", False)
        ' The symbol codes given to InsertLaDing are used consistently. 5 comes before each
        ' stability coefficient value, 6 before each stress value and 7 before each slenderness
        ' value, matching the legend entries they head here.
        PowerBmp.InsertLaDing(strPath, 5, False) '5代表Ddot拉丁大写字母
        frmTestMyControl.MyRechTxt1.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        ' Subscripts and superscripts are inserted between plain InsertString calls. The order of
        ' the calls is the order of the output, so a note call must sit exactly where its mark
        ' should appear.
        WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString("/i 查表得到；", False)

        '帮助信息
        '======================================

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(fImiu_A, "###0.00"), False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Several calls share one physical line, joined by colons. They still run left to right,
        ' which builds the legend entry for A one piece at a time.
        frmTestMyControl.MyRechTxt1.InsertString("      A", False) : frmTestMyControl.MyRechTxt1.InsertString(" —— 立杆净截面面积 (cm", False) : WriteUpNote("2", False) : frmTestMyControl.MyRechTxt1.InsertString(")； A", False) : frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fAi_A, "###0.00"), False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("      W —— 立杆净截面抵抗矩(cm", False) : WriteUpNote("3", False) : frmTestMyControl.MyRechTxt1.InsertString(")；W = " + Format(fW, "###0.00"), False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False) : frmTestMyControl.MyRechTxt1.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False) : WriteUpNote("2", False) : frmTestMyControl.MyRechTxt1.InsertString(")；", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Prints the first fRupture value, the design strength. It is the only place that value is
        ' shown before the next read group overwrites it.
        frmTestMyControl.MyRechTxt1.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False) : frmTestMyControl.MyRechTxt1.InsertString("[f] = " + Format(fRupture, "###0.00") + "N/mm", False) : WriteUpNote("2", False) : frmTestMyControl.MyRechTxt1.InsertString("；", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("      l", False) : WriteDownNote("0", False) : frmTestMyControl.MyRechTxt1.InsertString(" —— 计算长度 (m)；", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("参照《扣件式规范》2011，由公式计算 ", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Me.WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("顶部立杆段：l", False) : WriteDownNote("0", False) : frmTestMyControl.MyRechTxt1.InsertString(" = ku", False) : WriteDownNote("1", False) : frmTestMyControl.MyRechTxt1.InsertString("(h+2a)                    (1)", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Me.WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("非顶部立杆段：l", False) : WriteDownNote("0", False) : frmTestMyControl.MyRechTxt1.InsertString(" = ku", False) : WriteDownNote("2", False) : frmTestMyControl.MyRechTxt1.InsertString("h                        (2) ", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' The same fK shown here is the divisor in every slenderness ratio below.
        frmTestMyControl.MyRechTxt1.InsertString("     k", False) : frmTestMyControl.MyRechTxt1.InsertString(" —— 计算长度附加系数，按照表5.4.6取值为" + Format(fK, "###0.000") + ",当允许长细比验算时k取1；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("     u", False) : WriteDownNote("1", False) : frmTestMyControl.MyRechTxt1.InsertString("，u", False) : WriteDownNote("2", False) : frmTestMyControl.MyRechTxt1.InsertString(" —— 计算长度系数，参照《扣件式规范》附录C表；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " + Format(fa, "###0.00") + "m；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        '=============不考虑风荷载  顶部的稳定性验算==============================================
        Call Input(nFileNum, nU_D)
        Call Input(nFileNum, nC2)
        Call Input(nFileNum, nC3)
        Call Input(nFileNum, fA_WD)
        Call Input(nFileNum, fRupture)

        ' The label a=0.2m is literal text, and only u1 and l0 come from the file. In these
        ' strings, &0& stands where other lines write l followed by WriteDownNote("0"), and #2#
        ' where they write WriteUpNote("2").
        WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" + Format(nU_D, "###0.000") + ",l&0&=" + Format(nC2, "###0.000") + "m；", True, False)
        ' Shows l0/i in mm: l0 = 2.1 m gives 2100, and i = 1.59 cm gives 15.9. The quotient
        ' printed after it is the file's nC3, not a value recomputed here.
        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False) : WriteS_U_D("=" + Format(nC2 * 1000, "###0") + "/" + Format(fImiu_A * 10, "###0.0") + "=" + Format(nC3, "###0.000"), True, False)

        ' Example: nC3 = 150 and fK = 1.155 give about 129.870, which passes. If fK is 0, Single
        ' division yields Infinity, or NaN when nC3 is also 0. Both make the test below false, so
        ' the failing branch runs.
        fLamda = nC3 / fK

        ' The two branches differ only in the sign in the message, the WriteW flags and the
        ' clearing of gblnOpt.
        If fLamda < ConstUPoleAlwaysRatio Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            ' gblnOpt is only ever cleared in this method. One failure anywhere leaves it False
            ' for the rest of the report.
            gblnOpt = False
        End If

        ' fA_WD here is the stability coefficient for this case. It is also the divisor factor
        ' printed in the stress line that follows.
        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fA_WD, "###0.000"), False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' Prints N/(coefficient×A) in N and mm². For example, 10.5 kN becomes 10500, and 0.386 ×
        ' 424 gives about 64.156 N/mm². The result shown is the file's fRupture.
        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False) : WriteS_U_D("=" + Format(fPole_KN * 1000, "###0") + "/(" + Format(fA_WD, "###0.000") + "×" + CStr(fAi_A * 100) + ")=" + Format(fRupture, "###0.000") + "N/mm#2#", True, False)

        '=========================当 a=0.5m时，同上=========================================================
        Call Input(nFileNum, nU_D)
        Call Input(nFileNum, nC2)
        Call Input(nFileNum, nC3)
        Call Input(nFileNum, fA_WD)
        Call Input(nFileNum, fRupture)
        ' Repeats the a=0.2 m block with the a=0.5 m values. It reads the same five fields in the
        ' same order.
        WriteS_U_D("a=0.5m时，u&1&=" + Format(nU_D, "###0.000") + ",l&0&=" + Format(nC2, "###0.000") + "m；", True, False)

        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False) : WriteS_U_D("=" + Format(nC2 * 1000, "###0") + "/" + Format(fImiu_A * 10, "###0.0") + "=" + Format(nC3, "###0.000"), True, False)

        fLamda = nC3 / fK
        If fLamda < ConstUPoleAlwaysRatio Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fA_WD, "###0.000"), False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False) : WriteS_U_D("=" + Format(fPole_KN * 1000, "###0") + "/(" + Format(fA_WD, "###0.000") + "×" + CStr(fAi_A * 100) + ")=" + Format(fRupture, "###0.000") + "N/mm#2#", True, False)

        '===============

        Call Input(nFileNum, nC2)
        Call Input(nFileNum, fRupture)
        ' nC2 now holds the interpolated value of a, and fRupture holds the interpolated stress.
        ' Both are only printed, not derived from the two cases above.
        frmTestMyControl.MyRechTxt1.InsertString("依据规范做承载力插值计算 a=" + Format(nC2, "###0.000") + "时，", False)

        PowerBmp.InsertLaDing(strPath, 6, False)
        ' The second argument is False here, unlike most calls, and the text ends with a comma.
        ' The verdict written by WriteW continues the statement.
        WriteS_U_D("=" + Format(fRupture, "###0.000") + "N/mm#2#,", False, False)
        ' The verdict comes from this flag alone. The stress printed above is not compared with
        ' [f] in this method.
        Call Input(nFileNum, iTmp)
        If iTmp = 1 Then
            WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,顶部立杆的稳定性计算 σ > [f],不满足要求! 建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        '3.非顶部立杆段：（非顶部受压立杆）

        Call SetDefault(False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The non-top no-wind group reads six values: N again, then u2, l0, the l0/i value, the
        ' stability coefficient and the stress.
        Call Input(nFileNum, fPole_KN_2)
        Call Input(nFileNum, nU_U)
        Call Input(nFileNum, nC2)
        Call Input(nFileNum, nC3)
        Call Input(nFileNum, fA_WD)
        Call Input(nFileNum, fRupture)

        WriteS_U_D("非顶部立杆段：u&2&=" + Format(nU_U, "###0.000") + ",l&0&=" + Format(nC2, "###0.000") + "m；", True, False)
        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False) : WriteS_U_D("=" + Format(nC2 * 1000, "###0") + "/" + Format(fImiu_A * 10, "###0.0") + "=" + Format(nC3, "###0.000"), True, False)

        fLamda = nC3 / fK
        If fLamda < ConstUPoleAlwaysRatio Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fA_WD, "###0.000"), False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' Uses fPole_KN_2 instead of fPole_KN. Like the interpolation line, it ends with a comma
        ' and passes False, because a verdict follows.
        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False) : WriteS_U_D("=" + Format(fPole_KN_2 * 1000, "###0") + "/(" + Format(fA_WD, "###0.000") + "×" + CStr(fAi_A * 100) + ")=" + Format(fRupture, "###0.000") + "N/mm#2#,", False, False)

        Call Input(nFileNum, iTmp)

        '===========

        If iTmp = 1 Then
            WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,非顶部立杆的稳定性计算 σ > [f],不满足要求!建议调整立杆间距或步距", False, True, True)
            gblnOpt = False
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Call SetDefault(False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Call SetDefault(False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Me.WriteSpace(16, False)

        ' Inserts the formula bitmap for the wind load case, using the same path and size
        ' arguments as the no-wind formula.
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL3.BMP", 100, 100, True, False)

        Call SetDefault(False)
        frmTestMyControl.MyRechTxt1.InsertString("风荷载设计值产生的立杆段弯矩 M", False) : Me.WriteDownNote("W", False) : frmTestMyControl.MyRechTxt1.InsertString("计算公式", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Shows M_w = 0.9×1.4·W_k·l_a·h²/10. The numeric line further down prints its factors in
        ' this order.
        frmTestMyControl.MyRechTxt1.InsertString("                 M", False) : Me.WriteDownNote("W", False) : frmTestMyControl.MyRechTxt1.InsertString("=0.9×1.4W", False) : Me.WriteDownNote("k", False) : frmTestMyControl.MyRechTxt1.InsertString("l", False) : Me.WriteDownNote("a", False) : frmTestMyControl.MyRechTxt1.InsertString("h", False) : Me.WriteUpNote("2", False) : frmTestMyControl.MyRechTxt1.InsertString("/10", False)
        '帮助信息
        '======================================
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("其中  W", False) : Me.WriteDownNote("k", False) : frmTestMyControl.MyRechTxt1.InsertString(" ——  风荷载标准值(kN/m", False) : Me.WriteUpNote("2", False) : frmTestMyControl.MyRechTxt1.InsertString(")；", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        '====================
        Call Input(nFileNum, fRupture)
        ' The wind group starts with a read of fRupture into the result slot for W_k. nC2, nC3 and
        ' fA_WD then receive its three printed factors.
        Call Input(nFileNum, nC2)
        Call Input(nFileNum, nC3)
        Call Input(nFileNum, fA_WD)
        Me.WriteSpace(16, False)

        ' W_k is shown as a product of three file values equal to fRupture in kN/m². Nothing here
        ' multiplies them.
        frmTestMyControl.MyRechTxt1.InsertString("W", False) : Me.WriteDownNote("k", False) : frmTestMyControl.MyRechTxt1.InsertString("=" + Format(nC2, "###0.000") + "×", False) : frmTestMyControl.MyRechTxt1.InsertString(Format(nC3, "###0.000") + "×", False) : frmTestMyControl.MyRechTxt1.InsertString(Format(fA_WD, "###0.000"), False) : frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fRupture, "###0.000") + "kN/m", False) : Me.WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' By the legend lines that follow, nC2 is the step h, nC3 is the spacing l_a facing the
        ' wind, and fA_WD is the spacing l_b perpendicular to it.
        Call Input(nFileNum, nC2)
        Call Input(nFileNum, nC3)
        Call Input(nFileNum, fA_WD)

        frmTestMyControl.MyRechTxt1.InsertString("      h —— 立杆的步距，" + Format(nC2, "###0.00") + "m；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("      l", False) : Me.WriteDownNote("a", False) : frmTestMyControl.MyRechTxt1.InsertString(" —— 立杆迎风面的间距，" + Format(nC3, "###0.00") + "m；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("      l", False) : Me.WriteDownNote("b", False) : frmTestMyControl.MyRechTxt1.InsertString(" —— 与迎风面垂直方向的立杆间距，" + Format(fA_WD, "###0.00") + "m；", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' fHp receives M_w first. The next three reads are the factors printed after 0.9×1.4.
        Call Input(nFileNum, fHp)
        Call Input(nFileNum, nC2)
        Call Input(nFileNum, nC3)
        Call Input(nFileNum, fA_WD)

        ' fA_WD is printed twice, which gives the h² term of the formula above. The moment shown
        ' is the file's fHp.
        frmTestMyControl.MyRechTxt1.InsertString("风荷载产生的弯矩 M", False) : Me.WriteDownNote("w", False) : frmTestMyControl.MyRechTxt1.InsertString("=0.9×1.4×" + Format(nC2, "###0.000") + "×", False) : frmTestMyControl.MyRechTxt1.InsertString(Format(nC3, "###0.000") + "×", False) : frmTestMyControl.MyRechTxt1.InsertString(Format(fA_WD, "###0.000") + "×", False) : frmTestMyControl.MyRechTxt1.InsertString(Format(fA_WD, "###0.000") + "/10=", False) : frmTestMyControl.MyRechTxt1.InsertString(Format(fHp, "###0.000") + "kN.m；", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("      N", False) : Me.WriteDownNote("w", False) : frmTestMyControl.MyRechTxt1.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Me.WriteSpace(16, False)

        ' Each N_w line reads five values: a dead load term, a live load term, a divisor, the wind
        ' term placed in fHp, and the result.
        Call Input(nFileNum, nC2)
        Call Input(nFileNum, nC3)
        Call Input(nFileNum, fA_WD)
        Call Input(nFileNum, fHp)
        Call Input(nFileNum, fN_W)
        ' The load factors gfDeadL_XiShu and gfLiveL_XiShu come from shared state outside this
        ' method. They are only printed here.
        frmTestMyControl.MyRechTxt1.InsertString("顶部立杆N", False) : Me.WriteDownNote("w", False) : frmTestMyControl.MyRechTxt1.InsertString("=" + Format(gfDeadL_XiShu, "###0.000") + "×" + Format(nC2, "###0.000"), False)

        frmTestMyControl.MyRechTxt1.InsertString("+" + Format(gfLiveL_XiShu, "###0.000") + "×" + Format(nC3, "###0.000"), False)

        frmTestMyControl.MyRechTxt1.InsertString("+0.9×" + Format(gfLiveL_XiShu, "###0.000") + "×" + Format(fHp, "###0.000"), False)

        ' The divisor is written after the wind term as plain text, with no brackets added around
        ' the preceding sum.
        frmTestMyControl.MyRechTxt1.InsertString("/" + Format(fA_WD, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fN_W, "###0.000") + "kN", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Me.WriteSpace(16, False)

        Call Input(nFileNum, nC2)
        Call Input(nFileNum, nC3)
        Call Input(nFileNum, fA_WD)
        Call Input(nFileNum, fHp)
        Call Input(nFileNum, fN_W)
        frmTestMyControl.MyRechTxt1.InsertString("非顶部立杆N", False) : Me.WriteDownNote("w", False) : frmTestMyControl.MyRechTxt1.InsertString("=" + Format(gfDeadL_XiShu, "###0.000") + "×" + Format(nC2, "###0.000"), False)

        frmTestMyControl.MyRechTxt1.InsertString("+" + Format(gfLiveL_XiShu, "###0.000") + "×" + Format(nC3, "###0.000"), False)

        frmTestMyControl.MyRechTxt1.InsertString("+0.9×" + Format(gfLiveL_XiShu, "###0.000") + "×" + Format(fHp, "###0.000"), False)

        frmTestMyControl.MyRechTxt1.InsertString("/" + Format(fA_WD, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fN_W, "###0.000") + "kN", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        '=====================================考虑风荷载 顶部立杆=========================================================
        Call Input(nFileNum, fPole_KN) '顶部立杆承受的荷载设计值 kN
        Call Input(nFileNum, nU_D)
        Call Input(nFileNum, nC2)
        Call Input(nFileNum, nC3)
        Call Input(nFileNum, fA_WD)
        ' fM_W is in kN·m and fW_N in cm³. The stress line scales them by 10⁶ and 10³ to reach
        ' N·mm and mm³.
        Call Input(nFileNum, fM_W)
        Call Input(nFileNum, fW_N)
        Call Input(nFileNum, fRupture)

        WriteS_U_D("顶部立杆段：a=0.2m时，u&1&=" + Format(nU_D, "###0.000") + ",l&0&=" + Format(nC2, "###0.000") + "m；", True, False)

        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False) : WriteS_U_D("=" + Format(nC2 * 1000, "###0") + "/" + Format(fImiu_A * 10, "###0.0") + "=" + Format(nC3, "###0.000"), True, False)

        fLamda = nC3 / fK
        If fLamda < ConstUPoleAlwaysRatio Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fA_WD, "###0.000"), False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' Adds the bending term to the axial term. For example, 0.25 kN·m becomes 250000, and 4.49
        ' cm³ becomes 4490, giving about 55.679 N/mm² on top of the axial stress.
        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False) : WriteS_U_D("=" + Format(fPole_KN * 1000, "###0") + "/(" + Format(fA_WD, "###0.000") + "×" + CStr(fAi_A * 100) + ")+" + Format(fM_W * 1000 * 1000, "###0") + "/" + Format(fW_N * 1000, "###0") + "=" + Format(fRupture, "###0.000") + "N/mm#2#", True, False)

        '=========================当 a=0.5m时，同上=========================================================

        Call Input(nFileNum, nU_D)
        Call Input(nFileNum, nC2)
        Call Input(nFileNum, nC3)
        Call Input(nFileNum, fA_WD)
        Call Input(nFileNum, fM_W)
        Call Input(nFileNum, fW_N)
        Call Input(nFileNum, fRupture)

        ' This block differs from the a=0.2 m wind block only in its label and its values. It
        ' reads seven fields in the same order.
        WriteS_U_D("a=0.5m时，u&1&=" + Format(nU_D, "###0.000") + ",l&0&=" + Format(nC2, "###0.000") + "m；", True, False)

        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False) : WriteS_U_D("=" + Format(nC2 * 1000, "###0") + "/" + Format(fImiu_A * 10, "###0.0") + "=" + Format(nC3, "###0.000"), True, False)
        fLamda = nC3 / fK
        If fLamda < ConstUPoleAlwaysRatio Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fA_WD, "###0.000"), False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False) : WriteS_U_D("=" + Format(fPole_KN * 1000, "###0") + "/(" + Format(fA_WD, "###0.000") + "×" + CStr(fAi_A * 100) + ")+" + Format(fM_W * 1000 * 1000, "###0") + "/" + Format(fW_N * 1000, "###0") + "=" + Format(fRupture, "###0.000") + "N/mm#2#", True, False)

        '===============

        Call Input(nFileNum, nC2)
        Call Input(nFileNum, fRupture)
        ' As in the no-wind case, the interpolated a and stress are read as finished values. The
        ' pass flag that follows decides the message.
        frmTestMyControl.MyRechTxt1.InsertString("依据规范做承载力插值计算 a=" + Format(nC2, "###0.000") + "时，", False)

        PowerBmp.InsertLaDing(strPath, 6, False)
        WriteS_U_D("=" + Format(fRupture, "###0.000") + "N/mm#2#,", False, False)
        Call Input(nFileNum, iTmp)

        If iTmp = 1 Then
            WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            ' The failing message here suggests reducing the step rather than the spacing, and
            ' gblnOpt is cleared on the same line.
            WriteW("考虑风荷载时,顶部立杆的稳定性计算 σ > [f],不满足要求!建议减少步距！", False, True, True) : gblnOpt = False
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Call SetDefault(False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' The non-top wind group reads eight values: N, u2, l0, the l0/i value, the coefficient,
        ' M_w, W and the stress.
        Call Input(nFileNum, fPole_KN_2)
        Call Input(nFileNum, nU_U)
        Call Input(nFileNum, nC2)
        Call Input(nFileNum, nC3)
        Call Input(nFileNum, fA_WD)
        Call Input(nFileNum, fM_W)
        Call Input(nFileNum, fW_N)
        Call Input(nFileNum, fRupture)

        ' CStr prints u2 and l0 without the three-decimal formatting used everywhere else, so more
        ' digits can appear.
        WriteS_U_D("非顶部立杆段：u&2&=" + CStr(nU_U) + ",l&0&=" + CStr(nC2) + "m；", True, False)

        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 7, False) : WriteS_U_D("=" + Format(nC2 * 1000, "###0") + "/" + Format(fImiu_A * 10, "###0.0") + "=" + Format(nC3, "###0.000"), True, False)

        fLamda = nC3 / fK
        If fLamda < ConstUPoleAlwaysRatio Then
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " <210", False, False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            WriteZW_U_D("允许长细比(k取1) λ&0&=" + Format(nC3, "###0.000") + "/" + Format(fK, "###0.000") + "=" + Format(fLamda, "###0.000") + " >210", False, False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fA_WD, "###0.000"), False)

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' Ends with a comma and passes False, so the verdict that follows completes this stress
        ' statement.
        frmTestMyControl.MyRechTxt1.InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False) : WriteS_U_D("=" + Format(fPole_KN_2 * 1000, "###0") + "/(" + Format(fA_WD, "###0.000") + "×" + CStr(fAi_A * 100) + ")+" + Format(fM_W * 1000 * 1000, "###0") + "/" + Format(fW_N * 1000, "###0") + "=" + Format(fRupture, "###0.000") + "N/mm#2#,", False, False)

        Call Input(nFileNum, iTmp)

        If iTmp = 1 Then
            WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("考虑风荷载时,非顶部立杆的稳定性计算 σ > [f],不满足要求!建议减少步距！", False, True, True) : gblnOpt = False
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Call SetDefault(False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Call SetDefault(False)
        ' The closing advice is written after every run, whatever the verdicts above.
        frmTestMyControl.MyRechTxt1.InsertString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
    End Sub

End Class
