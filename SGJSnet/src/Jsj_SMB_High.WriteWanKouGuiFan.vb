' Writes the pole stability part of a calculation report: it reads precomputed numbers from the
' already open file nFileNum, one Input call at a time, and inserts them as text, formula pictures
' and verdicts into frmTestMyControl.MyRechTxt1. The method calculates nothing itself. Every
' result and every pass flag comes from the file, so the order and count of Input calls must match
' the file exactly, including the branch that nType selects. The report has three parts: stability
' without wind, stability with wind, and internal forces from wind node loads. Any failed check
' sets the shared gblnOpt to False.
Partial Public Class Jsj_SMB_High
    Inherits ClsBK


    '不考虑风荷载时的排架稳定性计算
    Public Sub WriteWanKouGuiFan(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' These are scratch values. sngQ, sngArea, sngV and sngM_w are overwritten many times.
        ' sngN, sngLD, sngW, sngK and sngFaceL4 keep values read earlier that later formulas print
        ' again.
        Dim sngArea As Single, sngQ As Single, sngN As Single, sngP As Single, sngQ1 As Single
        Dim sngQ2 As Single, sngDirectL As Single, sngV As Single, sngK As Single, sngbeita As Single
        Dim sngY As Single, sngFaceL3 As Single, sngLD As Single, sngFaceL2 As Single, sngFaceL4 As Single
        Dim sng_yj_w As Single, sngM_w As Single, sngW As Single
        Dim nValue As Integer, nFlag As Integer
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：") : .InsertLineString("")
            Call WriteSpace(16, False)
            ' strPath is joined with no separator added, so it must end in a backslash for the
            ' picture path to resolve.
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' When nType is 1, one design axial force is read. Any other value reads seven numbers
            ' that build N from the crossbar reaction and the steel self-weight, so the file
            ' layout has to follow the same nType passed here.
            If (nType = 1) Then
                Input(nFileNum, sngN) : .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format$(sngN, "###0.00") & "kN")
                .InsertLineString("")
            Else
                .InsertString("其中 N —— 立杆的轴心压力最大值，它包括：") : .InsertLineString("")
                Input(nFileNum, sngQ) : Call WriteSpace(16, False)
                .InsertString("横杆的最大支座反力 N") : Call WriteDownNote("1", False)
                .InsertString("=" & Format$(sngQ, "###0.000") & "kN (已经包括组合系数)") : .InsertLineString("")
                ' Three values are read. The first two are printed as factors next to the weight
                ' coefficient fDeadL_XiShu, and the third, in sngQ, is the product shown after the
                ' equals sign.
                Input(nFileNum, sngArea) : Input(nFileNum, sngV) : Input(nFileNum, sngQ) : Call WriteSpace(16, False)
                .InsertString("脚手架钢管的自重 N") : Call WriteDownNote("2", False)
                .InsertString(" = ") : .InsertString(Format$(fDeadL_XiShu, "###0.00") & "×")
                .InsertString(Format$(sngArea, "###0.000") & "×") : .InsertString(Format$(sngV, "###0.000"))
                .InsertString("=" & Format$(sngQ, "###0.000") & "kN") : .InsertLineString("")
                ' The sum N1 + N2 is read from the file rather than added here. The sngN from this
                ' line is the value the first stress formula divides.
                Input(nFileNum, sngArea) : Input(nFileNum, sngV) : Input(nFileNum, sngN) : Call WriteSpace(16, False)
                .InsertString("N = " & Format$(sngArea, "###0.000")) : .InsertString("+" & Format$(sngV, "###0.000"))
                .InsertString("=" & Format$(sngN, "###0.000") & "kN") : .InsertLineString("")
            End If
            ' Section properties are read in a fixed order: radius of gyration i (cm), net area A
            ' (cm²), section modulus W (cm³), then strength [f] (N/mm²). A and W stay in sngLD and
            ' sngW for both stress checks.
            Input(nFileNum, sngY) : .InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format$(sngY, "###0.00") & "cm；")
            .InsertLineString("")
            Input(nFileNum, sngLD) : .InsertString("　　 A") : .InsertString(" —— 立杆净截面面积，A")
            .InsertString("=" & Format$(sngLD, "###0.000") & "cm") : Call WriteUpNote("2", False) : .InsertString("；")
            .InsertLineString("")
            Input(nFileNum, sngW) : .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W")
            .InsertString("=" & Format$(sngW, "###0.000") & "cm") : Call WriteUpNote("3", False) : .InsertString("；")
            .InsertLineString("")
            Input(nFileNum, sngQ) : .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
            .InsertString("[f] = " & Format$((sngQ), "###0.00") & "N/mm") : Call WriteUpNote("2", False) : .InsertString("；")
            .InsertLineString("")
            ' sngQ1 holds a (m) and sngP holds h (m) only until the wind section reuses both
            ' variables.
            Input(nFileNum, sngQ1) : .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度，a=" & Format$(sngQ1, "###0.00") & "m；")
            .InsertLineString("")
            Input(nFileNum, sngP) : .InsertString("     h —— 最大步距，h=" & Format$(sngP, "###0.00") & "m；")
            .InsertLineString("")
            Input(nFileNum, sngbeita) : .InsertString("      l") : Call WriteDownNote("0", False)
            ' The text shows l0 = h + 2a from the values just read; for example, h = 1.500 and a =
            ' 0.300 print 1.500+2×0.300=2.100. The number after the equals sign is the file value
            ' sngbeita, not this sum.
            .InsertString(" —— 计算长度，取" & Format$(sngP, "###0.000")) : .InsertString("+2×" & Format$(sngQ1, "###0.000"))
            .InsertString("=" & Format$(sngbeita, "###0.000") & "m；") : .InsertLineString("")
            Input(nFileNum, sngFaceL2) : .InsertString("     ") : Call PowerBmp.InsertLaDing(strPath, 7, False)
            ' Slenderness is shown with unit conversion: l0 in metres ×1000 gives mm, and i in cm
            ' ×10 gives mm. So l0 = 2.100 m and i = 1.58 cm print 2100/16, with 15.8 rounded by
            ' the format. The ratio itself, sngFaceL2, comes from the file.
            .InsertString(" —— 由长细比，为") : .InsertString(Format$(sngbeita * 1000, "###0") & "/")
            .InsertString(Format$(sngY * 10, "###0") & "=") : .InsertString(Format$(sngFaceL2, "###0") & "；")
            .InsertLineString("")
            ' The stability coefficient read here stays in sngK and is printed again in the wind
            ' stress formula.
            Input(nFileNum, sngK) : .InsertString("     ") : Call PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l") : Call WriteDownNote("0", False)
            .InsertString("/i 查表得到") : .InsertString(Format$(sngK, "###0.000") & "；")
            .InsertLineString("")
            ' Stress σ = N/(φA) is shown in N and mm²: N (kN) ×1000 and A (cm²) ×100. For example,
            ' 10.50 kN, φ = 0.500 and A = 4.890 cm² print 10500/(0.500×489). The result sngQ is
            ' read from the file.
            Input(nFileNum, sngQ) : .InsertString("经计算得到") : Call PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format$(sngN * 1000, "###0")) : .InsertString("/(" & Format$(sngK, "###0.000"))
            .InsertString("×" & Format$(sngLD * 100, "###0")) : .InsertString(")=" & Format$(sngQ, "###0.000") & "N/mm")
            Call WriteUpNote("2", False) : .InsertString("；") : .InsertLineString("")
            ' A flag of exactly 1 means the check passed. Any other value reports failure and
            ' clears gblnOpt, which this method never sets back to True.
            Input(nFileNum, nValue)
            If nValue = 1 Then
                Call WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                Call WriteW("不考虑风荷载时立杆的稳定性计算 σ < [f],不满足要求，建议减少步距!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
            Call SetDefault(False)
            .InsertLineString("")
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：") : .InsertLineString("")
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL4.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertString("风荷载设计值产生的立杆段弯矩 M") : Call WriteDownNote("W", False) : .InsertString("计算公式") : .InsertLineString("")
            .InsertString("                 M") : Call WriteDownNote("W", False) : .InsertString("=" & Format$(fLiveL_XiShu, "###0.00") & "W")
            Call WriteDownNote("k", False) : .InsertString("l") : Call WriteDownNote("a", False) : .InsertString("l")
            Call WriteDownNote("0", False) : Call WriteUpNote("2", False) : .InsertString("/8-P") : Call WriteDownNote("r", False)
            .InsertString("l") : Call WriteDownNote("0", False) : .InsertString("/4") : .InsertLineString("")
            .InsertString("风荷载产生的内外排立杆间横杆的支撑力 P") : Call WriteDownNote("r", False) : .InsertString("计算公式") : .InsertLineString("")
            .InsertString("                 P") : Call WriteDownNote("r", False) : .InsertString("=5×" & Format$(fLiveL_XiShu, "###0.00") & "W")
            Call WriteDownNote("k", False) : .InsertString("l") : Call WriteDownNote("a", False) : .InsertString("l")
            Call WriteDownNote("0", False) : .InsertString("/16") : .InsertLineString("")
            .InsertString("其中  W") : Call WriteDownNote("k", False) : .InsertString(" ——  风荷载标准值(kN/m") : Call WriteUpNote("2", False) : .InsertString(")；")
            .InsertLineString("")
            ' The result W_k is read first and its three factors after it, the reverse of the
            ' printed order. So sngQ must come before sngArea, sngV and sngM_w.
            Input(nFileNum, sngQ) : Input(nFileNum, sngArea) : Input(nFileNum, sngV) : Input(nFileNum, sngM_w) : Call WriteSpace(16, False)
            Call WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format$(sngArea, "###0.000") & "×", False, False)
            .InsertString(Format$(sngV, "###0.000") & "×") : .InsertString(Format$(sngM_w, "###0.000"))
            .InsertString("=" & Format$(sngQ, "###0.000") & "kN/m") : Call WriteUpNote("2", False) : .InsertLineString("")
            ' These three reads are the step h and the pole spacings la and lb. They are only
            ' printed and feed no later formula.
            Input(nFileNum, sngArea) : Input(nFileNum, sngV) : Input(nFileNum, sngM_w)
            .InsertString("      h —— 立杆的步距，" & Format$(sngArea, "###0.00") & "m；") : .InsertLineString("")
            .InsertString("      l") : Call WriteDownNote("a", False)
            .InsertString(" —— 立杆迎风面的间距，" & Format$(sngV, "###0.00") & "m；")
            .InsertLineString("")
            .InsertString("      l") : Call WriteDownNote("b", False)
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format$(sngM_w, "###0.00") & "m；")
            .InsertLineString("")
            ' Results come first again: P_r goes into sngQ2 and the wind moment M_w into
            ' sngFaceL4. The factors W_k, la and l0 follow in sngArea, sngV and sngM_w, matching
            ' the P_r template 5×coef×Wk×la×l0/16.
            Input(nFileNum, sngQ2) : Input(nFileNum, sngFaceL4) : Input(nFileNum, sngArea)
            Input(nFileNum, sngV) : Input(nFileNum, sngM_w) : .InsertString("风荷载产生的内外排立杆间横杆的支撑力 P") : Call WriteDownNote("r", False)
            .InsertString("=5×" & Format$(fLiveL_XiShu, "###0.00") & "×" & Format$(sngArea, "###0.000") & "×")
            .InsertString(Format$(sngV, "###0.000") & "×") : .InsertString(Format$(sngM_w, "###0.000") & "/16=")
            .InsertString(Format$(sngQ2, "###0.000") & "kN.m；") : .InsertLineString("")
            .InsertString("风荷载产生的弯矩 M") : Call WriteDownNote("w", False)
            .InsertString("=" & Format$(fLiveL_XiShu, "###0.00") & "×" & Format$(sngArea, "###0.000") & "×")
            .InsertString(Format$(sngV, "###0.000") & "×") : .InsertString(Format$(sngM_w, "###0.000") & "×")
            ' sngM_w is printed twice to show l0 squared, following the template coef×Wk×la×l0²/8
            ' − Pr×l0/4.
            .InsertString(Format$(sngM_w, "###0.000") & "/8-")
            .InsertString(Format$(sngQ2, "###0.000") & "×") : .InsertString(Format$(sngM_w, "###0.000") & "/4=")
            .InsertString(Format$(sngFaceL4, "###0.000") & "kN.m；") : .InsertLineString("")
            .InsertString("      N") : Call WriteDownNote("w", False)
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；") : .InsertLineString("")
            Call WriteSpace(16, False)
            ' Both branches read the same four values in the same order and differ only in the
            ' printed formula. nType 1 shows 1.2×first + 0.9×coef×second; other types show first +
            ' 1.2×second. Both add 0.9×coef×sngFaceL4 divided by the third value. sngP, which held
            ' h, now holds N_w.
            If nType = 1 Then
                Input(nFileNum, sngArea) : Input(nFileNum, sngV) : Input(nFileNum, sngM_w) : Input(nFileNum, sngP)
                .InsertString("N") : Call WriteDownNote("w", False) : .InsertString("=1.2×" & Format$(sngArea, "###0.000"))
                .InsertString("+0.9×" & Format$(fLiveL_XiShu, "###0.00") & "×" & Format$(sngV, "###0.000"))
                .InsertString("+0.9×" & Format$(fLiveL_XiShu, "###0.00") & "×" & Format$(sngFaceL4, "###0.000"))
                .InsertString("/" & Format$(sngM_w, "###0.000")) : .InsertString("=" & Format$(sngP, "###0.000") & "kN")
            Else
                Input(nFileNum, sngArea) : Input(nFileNum, sngV) : Input(nFileNum, sngM_w) : Input(nFileNum, sngP)
                .InsertString("N") : Call WriteDownNote("w", False) : .InsertString("=" & Format$(sngArea, "###0.000"))
                .InsertString("+1.2×" & Format$(sngV, "###0.000")) : .InsertString("+0.9×" & Format$(fLiveL_XiShu, "###0.00") & "×" & Format$(sngFaceL4, "###0.000"))
                .InsertString("/" & Format$(sngM_w, "###0.000")) : .InsertString("=" & Format$(sngP, "###0.000") & "kN")
            End If
            .InsertLineString("")
            ' Wind stress is σ = N_w/(φA) + M_w/W, with M_w in kN·m ×10⁶ giving N·mm and W in cm³
            ' ×1000 giving mm³. For example, M_w = 0.050 and W = 5.080 print 50000/5080. φ and A
            ' are reused from the first check.
            Input(nFileNum, sngQ) : .InsertString("经计算得到") : Call PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format$(sngP * 1000, "###0")) : .InsertString("/(" & Format$(sngK, "###0.000"))
            .InsertString("×" & Format$(sngLD * 100, "###0")) : .InsertString(")+" & Format$(sngFaceL4 * 1000 * 1000, "###0"))
            .InsertString("/" & Format$(sngW * 1000, "###0")) : .InsertString("=" & Format$(sngQ, "###0.000") & "N/mm")
            Call WriteUpNote("2", False) : .InsertString("；") : .InsertLineString("")
            ' This flag follows the first check's convention: 1 passes, anything else fails and
            ' clears gblnOpt.
            Input(nFileNum, nValue)
            If nValue = 1 Then
                Call WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                Call WriteW("考虑风荷载时立杆的稳定性计算 σ < [f],不满足要求，建议减少步距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("") : Call SetDefault(False) : .InsertLineString("") : Call SetHead_2(False)
            .InsertLineString("　　风荷载作用下的内力计算") : Call SetDefault(False)
            ' Read order: sngArea, sngV and sngDirectL as the factors of w, sngQ1 as w, sngQ2 as a
            ' second length, then the results w_v and w_s. sngDirectL is printed both as a factor
            ' of w and as the length divided by sngQ2.
            Input(nFileNum, sngArea) : Input(nFileNum, sngV) : Input(nFileNum, sngDirectL) : Input(nFileNum, sngQ1)
            Input(nFileNum, sngQ2) : Input(nFileNum, sng_yj_w) : Input(nFileNum, sngFaceL3)
            .InsertString("架体中每个节点的风荷载转化的集中荷载 w =") : .InsertString(Format$(sngArea, "###0.000") & "×")
            .InsertString(Format$(sngV, "###0.000") & "×") : .InsertString(Format$(sngDirectL, "###0.000") & "=")
            .InsertString(Format$(sngQ1, "###0.000") & "kN") : .InsertLineString("")
            ' w_v is shown as sngDirectL/sngQ2 × w; for example, 1.200/1.500×0.400 = 0.320 kN.
            .InsertString("节点集中荷载w在立杆中产生的内力 w") : Call WriteDownNote("v", False) : .InsertString("=" & Format$(sngDirectL, "###0.000"))
            .InsertString("/" & Format$(sngQ2, "###0.000")) : .InsertString("×" & Format$(sngQ1, "###0.000"))
            .InsertString("=" & Format$(sng_yj_w, "###0.000") & "kN") : .InsertLineString("")
            ' w_s uses the hypotenuse of the two lengths, with the 1/2 exponent marking the square
            ' root. With 1.200, 1.500 and w = 0.400, √(1.44+2.25) = 1.921, then /1.500×0.400 ≈
            ' 0.512 kN.
            .InsertString("节点集中荷载w在斜杆中产生的内力 w") : Call WriteDownNote("s", False) : .InsertString("=(" & Format$(sngDirectL, "###0.000"))
            .InsertString("×" & Format$(sngDirectL, "###0.000")) : .InsertString("+" & Format$(sngQ2, "###0.000"))
            .InsertString("×" & Format$(sngQ2, "###0.000") & ")") : Call WriteUpNote("1/2", False)
            .InsertString("/" & Format$(sngQ2, "###0.000")) : .InsertString("×" & Format$(sngQ1, "###0.000"))
            .InsertString("=" & Format$(sngFaceL3, "###0.000") & "kN")
            .InsertLineString("")
            ' The step count n is read as an integer before five more values. Its ###0.000 format
            ' prints, for example, 5 as 5.000 inside the formulas.
            Input(nFileNum, nFlag)
            Input(nFileNum, sngArea) : Input(nFileNum, sngV) : Input(nFileNum, sngDirectL) : Input(nFileNum, sngQ1)
            Input(nFileNum, sngQ2)
            .InsertString("支撑架的步数 n=" & Format$(nFlag, "###0"))
            .InsertLineString("")
            ' The printed sum is sngArea+(n−1)×sngArea; for example, n = 5 and 0.512 show
            ' 0.512+(5.000-1)×0.512. The result after it is the file value sngDirectL.
            .InsertString("节点集中荷载w在斜杆中产生的内力和为") : .InsertString(Format$(sngArea, "###0.000"))
            .InsertString("+(" & Format$(nFlag, "###0.000")) : .InsertString("-1)×" & Format$(sngArea, "###0.000"))
            .InsertString("=" & Format$(sngDirectL, "###0.000") & "kN")
            .InsertLineString("")
            ' The vertical sum is shown as n × sngV with result sngQ1. The self-weight sngQ2
            ' printed next is what the second flag below is about.
            .InsertString("节点集中荷载w在立杆中产生的内力和为") : .InsertString(Format$(nFlag, "###0.000"))
            .InsertString("×" & Format$(sngV, "###0.000"))
            .InsertString("=" & Format$(sngQ1, "###0.000") & "kN")
            .InsertLineString("")
            .InsertString("架体自重为" & Format$(sngQ2, "###0.000") & "kN")
            .InsertLineString("")
            ' Two final flags are each read right before their verdict. The first covers the
            ' diagonal sum against the 8 kN fastener slip capacity named in the text, and the
            ' second covers the vertical sum against the self-weight. Each failure clears gblnOpt.
            Input(nFileNum, nValue)
            If nValue = 1 Then
                Call WriteW("节点集中荷载w在斜杆中产生的内力和小于扣件的抗滑承载力8kN,满足要求!", True, True, False)
            Else
                Call WriteW("节点集中荷载w在斜杆中产生的内力和大于扣件的抗滑承载力8kN,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
            Call SetDefault(False)
            Input(nFileNum, nValue)
            If nValue = 1 Then
                Call WriteW("节点集中荷载w在立杆中产生的内力和小于架体自重,满足要求!", True, True, False)
            Else
                Call WriteW("节点集中荷载w在立杆中产生的内力和大于架体自重,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("")
            Call SetDefault(False)
        End With
    End Sub

End Class
