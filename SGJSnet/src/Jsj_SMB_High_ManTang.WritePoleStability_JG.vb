' Turns a precomputed pole-stability check for a formwork support frame into report text: each
' value is read in a fixed order from an already-open sequential file and printed inside Chinese
' formula lines, and nothing is computed here except unit conversions for display. The flow is the
' effective-length derivation (with or without scissor bracing), then the check without wind, then
' the check with wind. Every Input call must match the order in which the calculation wrote the
' file, because reading one value too many or too few shifts all later values. A failed check
' clears the shared gblnOpt flag.
Partial Public Class Jsj_SMB_High_ManTang
    Inherits ClsBK


    Public Sub WritePoleStability_JG(nFileNum As Integer, nType As Long, strPath As String)

        '  输入参数：
        '  nFileNum----文件号，调用前已经打开的文件号！
        '  nType------脚手架类型（1 扣件式，2 碗扣式）
        '  strPath----文件路径
        Dim BhKaHao As String = ""
        Dim strType As Integer, n0 As Integer, nx As Integer, nn As Integer, bz As Integer
        Dim as1, Hb2, alf_b1, ua, us, wo, phi, Ab As Single
        Dim Aall As Single, Lwk As Single, r As Single, M, L As Single, wall As Single, Mlk As Single, Mtk As Single, Mwwk As Single
        Dim ddd As Single, fN1 As Single, fN2 As Single, k As Single, alfx As Single, pud As Single, Nwk As Single, ni As Single, am As Single
        Dim aaaa As Single, bbb As Single, mu As Single, pD As Single, minganN As Single
        Dim Nc As Single, mingan As Single, i As Single, lamda As Single, afi As Single, tmp As Single, mu1 As Single


        ' Local handle to the form's rich-text control, used only for blank separator lines and
        ' released at the end of the method.
        Dim MyRechCtrl1 As MyRechTxt2

        Input(nFileNum, BhKaHao)
        MyRechCtrl1 = frmTestMyControl.MyRechTxt1

        ' strType selects the bracing case: 0 reads six values for the unbraced frame, and any
        ' other value reads fourteen values for the braced frame. This choice is tested again in
        ' the wind section, so both sections must agree with the file.
        Input(nFileNum, strType)
        If strType = 0 Then
            Input(nFileNum, n0)
            Input(nFileNum, pD)
            Input(nFileNum, alf_b1)
            Input(nFileNum, mingan)
            Input(nFileNum, minganN)
            Input(nFileNum, Hb2)
            WriteZWL_U_D("按照无剪刀撑框架式支撑结构计算", True, False)
            WriteZWL_U_D("经计算立杆步数n&z& = " & Format$(n0, "###0") & "，支撑结构的刚度比 K = " & Format$(pD, "###0.00"), True, False)
            WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " & Format$(alf_b1, "###0.00"), True, False)
            WriteZWL_U_D("依据规范附表B-1并对K和α做双向插值，可得计算长度系数 μ = " & Format$(mingan, "###0.00"), True, False)
            WriteZWL_U_D("所以，立杆计算长度 l&0& = μh = " & Format$(mingan, "###0.00") & "×" & Format$(Hb2, "###0.00") & "=" & Format$(minganN, "###0.00") & " m", True, False)

        Else
            Input(nFileNum, nx)
            Input(nFileNum, Lwk)
            Input(nFileNum, alfx)
            Input(nFileNum, mu1)
            Input(nFileNum, nn)
            Input(nFileNum, k)
            Input(nFileNum, alf_b1)
            Input(nFileNum, as1)
            Input(nFileNum, Hb2)
            Input(nFileNum, mu)
            Input(nFileNum, aaaa)
            Input(nFileNum, bbb)
            Input(nFileNum, minganN)
            Input(nFileNum, mingan)

            WriteZWL_U_D("按照有剪刀撑框架式支撑结构计算", True, False)
            WriteZWL_U_D("x向取纵向计算：", True, False)
            WriteZWL_U_D("单元框架x向跨数 n&x& = " & Format$(nx, "###0"), True, False)
            WriteZWL_U_D("支撑结构的刚度比 K = " & Format$(Lwk, "###0.00"), True, False)
            WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " & Format$(alfx, "###0.00"), True, False)
            WriteZWL_U_D("依据规范附表B-3并对K和α&x&做双向插值，可得计算长度系数 μ = " & Format$(mu1, "###0.00"), True, False)
            WriteZWL_U_D("x向取横向计算：", True, False)
            WriteZWL_U_D("单元框架x向跨数 n&x& = " & Format$(nn, "###0"), True, False)
            WriteZWL_U_D("支撑结构的刚度比 K = " & Format$(k, "###0.00"), True, False)
            WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " & Format$(alf_b1, "###0.00"), True, False)
            WriteZWL_U_D("依据规范附表B-3并对K和α&x&做双向插值，可得计算长度系数 μ = " & Format$(as1, "###0.00"), True, False)
            WriteZWL_U_D("μ取计算结果的较大值，所以计算长度系数 μ = max(" & Format$(mu1, "###0.00") & "," & Format$(as1, "###0.00") & ")=" & Format$(Hb2, "###0.00"), True, False)
            WriteZWL_U_D("依据规范表4.4.10并做插值可得高度修正系数 β&H& = " & Format$(mu, "###0.00"), True, False)

            WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " & Format$(aaaa, "###0.00"), True, False)
            WriteZWL_U_D("依据规范附表B-5并对α和α&x&做双向插值,可得扫地杆高度与悬臂杆长度修正系数β&a& = " & Format$(bbb, "###0.00"), True, False)
            WriteZWL_U_D("所以，立杆计算长度 l&0& = β&H&β&a&μh = " & Format$(mu, "###0.00") & "×" & Format$(bbb, "###0.00") & "×" & Format$(Hb2, "###0.00") & "×" & Format$(mingan, "###0.00") & "=" & Format$(minganN, "###0.00") & " m", True, False)

        End If

        WriteZWL("不考虑风荷载时，立杆的稳定性计算公式", True, False)
        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)  '运行时插入对应位图
        SetDefault(False)
        ' nType decides how many axial-force values are read: 1 reads one value, and 2 reads four.
        ' For any other value nothing is read, and ddd stays 0 in the no-wind σ line.
        If nType = 1 Then ' 用于扣件式脚手架
            Input(nFileNum, ddd)
            WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，N = " & Format$(ddd, "###0.00") & "kN", True, False)
        ElseIf nType = 2 Then '用于碗扣式脚手架
            WriteZWL_U_D("其中 N —— 立杆的轴心压力设计值，它包括：", True, False)
            ' bz is read here but read again before it is tested. fN1 is read twice: first it is
            ' printed as the beam support reaction, then it is overwritten and printed as the
            ' self-weight product fDeadL_XiShu × fN2.
            Input(nFileNum, bz)
            Input(nFileNum, fN1)
            Call WriteSpace(16, False)
            WriteZWL_U_D("横杆的最大支座反力 N&1&=" & Format$(fN1, "###0.00") & "kN (已经包括组合系数)", True, False)
            Input(nFileNum, fN2)
            Input(nFileNum, fN1)
            Call WriteSpace(16, False)
            WriteZWL_U_D("脚手架钢管的自重 N&2&=" & Format$(fDeadL_XiShu, "###0.00") & "×" & Format$(fN2, "###0.000") & "=" & Format$(fN1, "###0.000") & "kN", True, False)
            Input(nFileNum, ddd)
            Call WriteSpace(16, False)
            WriteZWL_U_D("所以立杆轴心压力设计值 N=N&1&+N&2& = " & Format$(ddd, "###0.000") & "kN", True, False)
        End If

        ' The section properties i, A and W and the design strength [f] are read once here and
        ' reused in the wind check below, so their position in the file is shared by both checks.
        WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", True, False)
        Input(nFileNum, i)
        WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format$(i, "###0.00"), True, False)
        MyRechCtrl1.InsertLineString("", False)
        Input(nFileNum, Aall)
        WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " & Format$(Aall, "###0.00"), True, False)
        Input(nFileNum, Ab)
        WriteZWL_U_D("      W —— 立杆净截面抵抗矩(cm#3#)；W = " & Format$(Ab, "###0.00"), True, False)
        WriteZWL_U_D("      σ —— 钢管立杆抗压强度计算值 (N/mm#2#)；", True, False)
        Input(nFileNum, ni)
        WriteZWL_U_D("    [f] —— 钢管立杆抗压强度设计值，[f] = " & Format$(ni, "###0.00") & "N/mm#2#；", True, False)
        WriteZWL_U_D("      l&0& —— 计算长度 (m)，l&0&=" & Format$(minganN, "###0.00") & "；", True, False)

        Input(nFileNum, lamda)
        Input(nFileNum, phi)
        WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format$(minganN, "###0.000") & "m；", True, False)
        ' Converts l0 from m to mm and i from cm to mm so the printed ratio is dimensionless. For
        ' example, l0 = 1.5 m and i = 1.59 cm print as 1500/15.9, about 94.3.
        WriteZWL_U_D("     λ=l&0&/i=" & Format$(minganN * 1000, "###0") & "/" & Format$(i * 10, "###0.0") & "=" & Format$(lamda, "###0.000"), True, False)
        WriteZWL_U_D("     查规范附表A-1可得 φ=" & Format$(phi, "###0.000"), True, False)
        ' ni now takes the computed σ, replacing the [f] value that was already printed. bz = 1
        ' means the check passed.
        Input(nFileNum, ni)
        Input(nFileNum, bz)
        ' Converts N from kN to N and A from cm² to mm², so σ comes out in N/mm². For example, N =
        ' 10 kN, φ = 0.5 and A = 4.24 cm² print as 10000/(0.500×424) = 47.17. Aall × 100 is
        ' concatenated without a Format mask.
        WriteZWL_U_D("     σ=" & Format$(ddd * 1000, "###0") & "/(" & Format$(phi, "###0.000") & "×" & Aall * 100 & ")=" & Format$(ni, "###0.000") & "N/mm#2#,", False, False)
        ' Only bz = 1 counts as passing. Any other value prints the failure advice in the
        ' alternate WriteW style and sets gblnOpt to False. This method never sets the flag back
        ' to True.
        If bz = 1 Then
            WriteW("     立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("     立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
            gblnOpt = False
        End If
        Call SetDefault(False) '恢复段落默认设置

        MyRechCtrl1.InsertLineString("", False)
        WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)
        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL5.BMP", 100, 100, True, False)  '运行时插入对应位图
        SetDefault(False)
        WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)", True, False)
        WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", True, False)

        WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " & Format$(Aall, "###0.00"), True, False)
        WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " & Format$(Ab, "###0.00"), True, False)
        WriteZWL_U_D("      M—— 立杆弯矩设计值；", True, False)
        WriteZWL_U_D("      N'&E&—— 立杆的欧拉临界力，N'&E& = π#2#EA / λ#2#；", True, False)
        WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；", True, False)
        WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format$(i, "###0.00"), True, False)


        Input(nFileNum, ua)
        Input(nFileNum, us)
        Input(nFileNum, wo)
        Input(nFileNum, Lwk)
        Input(nFileNum, r)
        Input(nFileNum, wall)

        ' Each formula is split across a WriteZW_U_D call that carries the expression and a
        ' WriteZWL_U_D call that carries "=" and the result.
        WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " & Format$(us, "###0.000") & "×" & Format$(wo, "###0.000") & "×" & Format$(Lwk, "###0.000"), False, False)
        WriteZWL_U_D("=" & Format$(ua, "###0.000") & "kN/m#2#", True, False)
        WriteZW_U_D("风荷载的线荷载标准值：p&wk&=W&k&×l&a& = " & Format$(ua, "###0.000") & "×" & Format$(r, "###0.000"), False, False)
        WriteZWL_U_D("=" & Format$(wall, "###0.000") & "kN/m", True, False)

        ' This branch must follow the same strType as the effective-length section. The unbraced
        ' case reads eight values, including Mtk and a span count in nx. The braced case reads
        ' seven, and nx holds n_wa. In both cases Hb2 is overwritten with the overall height H
        ' used in N_WK = p_wk·H²/2B.
        If strType = 0 Then
            Input(nFileNum, Nwk)
            Input(nFileNum, Hb2)
            Input(nFileNum, pud)
            WriteZWL_U_D("风荷载作用于无剪刀撑框架式支撑结构，引起的立杆轴力标准值为：", True, False)
            WriteZW_U_D("  N&WK&=p&wk&H#2#/2B = " & Format$(wall, "###0.000") & "×" & Format$(Hb2, "###0.00") & "#2# / (2×" & Format$(pud, "###0.00"), False, False)
            WriteZWL_U_D(") = " & Format$(Nwk, "###0.000") & "kN", True, False)
            Input(nFileNum, M)
            Input(nFileNum, L)
            Input(nFileNum, Mtk)
            Input(nFileNum, nx)
            Input(nFileNum, Mlk)
            WriteZWL_U_D("风荷载直接作用于立杆引起的立杆局部弯矩标准值为：", True, False)
            WriteZW_U_D("  M&LK&=p&wk&h#2#/10 = " & Format$(wall, "###0.000") & "×" & Format$(L, "###0.00") & "#2# / 10", False, False)
            WriteZWL_U_D(" = " & Format$(M, "###0.000") & "kN.m", True, False)
            WriteZWL_U_D("风荷载作用于无剪刀撑框架式支撑结构引起的立杆弯矩标准值为：", True, False)
            WriteZW_U_D("  M&TK&=p&wk&hH / 2(n&b&+1) = " & Format$(wall, "###0.000") & "×" & Format$(L, "###0.00") & "×" & Format$(Hb2, "###0.00") & " / 2 / (", False, False)
            WriteZWL_U_D(Format$(nx, "###0") & "+1)= " & Format$(Mtk, "###0.000") & "kN.m", True, False)
            WriteZWL_U_D("风荷载引起的立杆弯矩标准值为：", True, False)
            WriteZW_U_D("  M&WK&=M&LK&+M&TK& = " & Format$(M, "###0.000") & "+" & Format$(Mtk, "###0.00"), False, False)
            WriteZWL_U_D(" = " & Format$(Mlk, "###0.000") & "kN.m", True, False)
        Else
            Input(nFileNum, Nwk)
            Input(nFileNum, Hb2)
            Input(nFileNum, pud)
            Input(nFileNum, nx)
            WriteZWL_U_D("风荷载作用于有剪刀撑框架式支撑结构，引起的立杆轴力标准值为：", True, False)
            WriteZW_U_D("  N&WK&=n&wa&p&wk&H#2#/2B = " & Format$(nx, "###0.000") & "×" & Format$(wall, "###0.000") & "×" & Format$(Hb2, "###0.00") & "#2# / (2×" & Format$(pud, "###0.00"), False, False)
            WriteZWL_U_D(") = " & Format$(Nwk, "###0.000") & "kN", True, False)
            Input(nFileNum, M)
            Input(nFileNum, L)
            ' With scissor bracing there is no frame moment term, so the value read into Mlk is
            ' printed directly as M_WK.
            Input(nFileNum, Mlk)
            WriteZWL_U_D("风荷载直接作用于立杆引起的立杆局部弯矩标准值为：", True, False)
            WriteZW_U_D("  M&LK&=p&wk&h#2#/10 = " & Format$(wall, "###0.000") & "×" & Format$(L, "###0.00") & "#2# / 10", False, False)
            WriteZWL_U_D(" = " & Format$(M, "###0.000") & "kN.m", True, False)
            WriteZWL_U_D("风荷载引起的立杆弯矩标准值为：", True, False)
            WriteZWL_U_D("  M&WK&=M&LK& = " & Format$(Mlk, "###0.000") & "kN.m", True, False)
        End If
        ' Mwwk is read from the file rather than derived here. The 1.4 in the text is a fixed
        ' label and is not applied to Mlk in this method.
        Input(nFileNum, Mwwk)
        WriteZWL_U_D("风荷载引起的立杆弯矩设计值为：M=γ&Q&M&WK& = 1.4×" & Format$(Mlk, "###0.000") & "=" & Format$(Mwwk, "###0.000") & "kN.m", True, False)
        ' tmp is the combined axial design force N. ni, am and Nc are the three terms printed in
        ' the combination, and their coefficients differ by nType.
        Input(nFileNum, tmp)
        Input(nFileNum, ni)
        Input(nFileNum, am)
        Input(nFileNum, Nc)
        WriteZWL_U_D("立杆轴力设计值为：", True, False)
        WriteZW_U_D("  N=γ&G&N&GK&+Ψ&Q&γ&Q&(N&QK&+N&WK&) = ", False, False)
        If nType = 1 Then '用于扣件式脚手架
            WriteZW_U_D("1.2×" & Format$(ni, "###0.000") & "+0.9×1.4×" & Format$(am, "###0.000") & "+0.9×1.4×", False, False)
            WriteZWL_U_D(Format$(Nc, "###0.000") & " = " & Format$(tmp, "###0.000") & "kN", True, False)
        Else ' 碗扣式脚手架
            ' For bowl-buckle frames the permanent-load term ni is printed without a factor, and
            ' the second term uses the fDeadL_XiShu field instead of 0.9×1.4.
            WriteZW_U_D(Format$(ni, "###0.000") & "+" & Format$(fDeadL_XiShu, "###0.000") & "×" & Format$(am, "###0.000") & "+0.9×1.4×", False, False)
            WriteZWL_U_D(Format$(Nc, "###0.000") & " = " & Format$(tmp, "###0.000") & "kN", True, False)
        End If
        ' The slenderness and φ are read again for the wind check and overwrite the no-wind
        ' values, while l0 and i are still the earlier ones.
        Input(nFileNum, lamda)
        Input(nFileNum, phi)
        WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format$(minganN, "###0.000") & "m；", True, False)
        WriteZWL_U_D("     λ=l&0&/i=" & Format$(minganN * 1000, "###0") & "/" & Format$(i * 10, "###0.0") & "=" & Format$(lamda, "###0.000"), True, False)
        WriteZWL_U_D("     查规范附表A-1可得 φ=" & Format$(phi, "###0.000"), True, False)
        Input(nFileNum, afi)
        WriteZWL_U_D("立杆的欧拉临界力为：N'&E& = π#2#EA / λ#2# = " & Format$(afi, "###0.000") & "kN", True, False)
        Input(nFileNum, ni)
        Input(nFileNum, bz)
        ' The units are converted for display: N becomes tmp × 1000 in N, M becomes Mwwk × 10⁶ in
        ' N·mm, W becomes Ab × 1000 in mm³, and N'_E becomes afi × 1000 in N. This keeps both σ
        ' terms in N/mm², matching the bending-plus-axial formula with the 1 − 1.1φN/N'_E
        ' amplification.
        WriteZWL_U_D("     σ=" & Format$(tmp * 1000, "###0") & "/(" & Format$(phi, "###0.000") & "×" & Aall * 100 & ")+" & Format$(Mwwk * 1000 * 1000, "###0") & "/" & Format$(Ab * 1000, "###0") & "/(1-1.1×" & Format$(phi, "###0.000") & "×" & Format$(tmp * 1000, "###0") & "/" & Format$(afi * 1000, "###0") & ")=" & Format$(ni, "###0.000") & "N/mm#2#,", True, False)

        If bz = 1 Then
            WriteW("     立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("     立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
            gblnOpt = False
        End If
        Call SetDefault(False) '恢复段落默认设置

        MyRechCtrl1.InsertLineString("", False)
        ' Setting the local variable to Nothing only drops this method's reference. The form's
        ' control itself is left in place.
        MyRechCtrl1 = Nothing
    End Sub

End Class
