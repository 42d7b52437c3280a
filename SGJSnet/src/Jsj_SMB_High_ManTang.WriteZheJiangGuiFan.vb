' Writes a formatted report of a formwork-support upright stability check into the shared
' rich-text control, using values that WriteZheJiangGuiFan reads one by one with FileSystem.Input
' from an already open file number. The report covers upright vertical forces, wind pressure and
' wind moment, the horizontal force on the top formwork, the extra axial force, the effective
' length, and three stability results. Each Input takes the next field, so the order of reads must
' match the order in which the file was written; one read too many or too few shifts every later
' value. nType_SB, nJieGuo and each nManZu flag only choose which text, images and factor are
' written.
Partial Public Class Jsj_SMB_High_ManTang : Inherits ClsBK

    Public Sub WriteZheJiangGuiFan(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)

        Dim Rx As Single, fA As Single, fB As Single, fC As Single, fD As Single, fE As Single, fF As Single
        Dim i As Integer, nSumMax As Integer, nJieGuo As Integer, nManZu As Integer
        ' All text is appended to the control that frmTestMyControl exposes, so output goes
        ' wherever that control's insertion point is when this method is called.
        Dim TxTText As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        TxTText.InsertLineString("", False)

        ' When nType_SB is 1, only one list of vertical forces is read; any other value reads two
        ' lists of equal length, the first without and the second with steel-tube self-weight.
        If nType_SB = 1 Then
            TxTText.InsertString("选取六排立杆投影面内作为计算的各排立杆，其竖向力为", False)
            TxTText.InsertLineString("", False)
            ' The count comes first and controls the loop, so with a count of 3 the next three
            ' fields become V1, V2 and V3; a count of zero or less reads no forces and leaves an
            ' empty indented line.
            FileSystem.Input(nFileNum, nSumMax)
            WriteSpace(16, False)
            For i = 1 To nSumMax
                FileSystem.Input(nFileNum, fA)
                TxTText.InsertString("V", False)
                WriteDownNote(Format(i, "#0"), False)
                TxTText.InsertString("=" & Format(fA, "###0.000") & "kN  ", False)
            Next
            TxTText.InsertLineString("", False)
        Else
            TxTText.InsertString("按照连续梁的计算可以得到投影面内竖向荷载作用下各排立杆的竖向力[不考虑钢管自重]为", False)
            TxTText.InsertLineString("", False)
            FileSystem.Input(nFileNum, nSumMax)
            WriteSpace(16, False)
            For i = 1 To nSumMax
                FileSystem.Input(nFileNum, fA)
                TxTText.InsertString("V", False)
                WriteDownNote(Format(i, "#0"), False)
                TxTText.InsertString("=" & Format(fA, "###0.000") & "kN  ", False)
            Next
            TxTText.InsertLineString("", False)

            TxTText.InsertString("考虑钢管自重各排立杆的竖向力为", False)
            TxTText.InsertLineString("", False)
            WriteSpace(16, False)
            ' The second list reuses nSumMax from the first, so the file must hold exactly as many
            ' "with self-weight" values as "without" values.
            For i = 1 To nSumMax
                FileSystem.Input(nFileNum, fA)
                TxTText.InsertString("V", False)
                WriteDownNote(Format(i, "#0"), False)
                TxTText.InsertString("=" & Format(fA, "###0.000") & "kN  ", False)
            Next
            TxTText.InsertLineString("", False)
        End If

        ' Rx is read before its factors because the stored result comes first in the stream and is
        ' printed at the end of the equation.
        FileSystem.Input(nFileNum, Rx)

        FileSystem.Input(nFileNum, fA)
        FileSystem.Input(nFileNum, fB)
        FileSystem.Input(nFileNum, fC)
        ' The three factors are read into fA, fB and fC and printed in that order after the equals
        ' sign; the unit kN/m is followed by an up note "2".
        WriteZW_U_D("W" + "&k&" + "=" + "u" + "&z&" + "×" + "u" + "&s&" + "×" + "w" + "&0&" + " = " & Format(fA, "###0.000") + "×", False, False)
        TxTText.InsertString(Format(fB, "###0.000") + "×", False)
        TxTText.InsertString(Format(fC, "###0.000"), False)
        TxTText.InsertString("=" + Format(Rx, "###0.000") + "kN/m", False)
        WriteUpNote("2", False)
        TxTText.InsertLineString("", False)
        ' The stored moment is again read ahead of the three factors that produce it.
        FileSystem.Input(nFileNum, Rx)

        FileSystem.Input(nFileNum, fA)
        FileSystem.Input(nFileNum, fB)
        FileSystem.Input(nFileNum, fC)
        TxTText.InsertString("风荷载产生的弯矩 M", False)
        WriteDownNote("w", False)
        ' fC is printed twice, as a squared length over 10. With fA=0.3, fB=0.9 and fC=1.5, the
        ' printed product is 0.9×1.4×0.3×0.9×1.5×1.5/10.
        TxTText.InsertString("=0.9×1.4×" + Format(fA, "###0.000") + "×", False)
        TxTText.InsertString(Format(fB, "###0.000") + "×", False)
        TxTText.InsertString(Format(fC, "###0.000") + "×", False)
        TxTText.InsertString(Format(fC, "###0.000") + "/10=", False)
        TxTText.InsertString(Format(Rx, "###0.000") + "kN.m", False)
        TxTText.InsertLineString("", False)

        TxTText.InsertString("风荷载计算示意图如下", False)
        TxTText.InsertLineString("", False)
        WriteSpace(16, False)
        ' Each diagram is inserted from the BMP folder under strPath, so strPath must end with a
        ' path separator. SetDefault is called after every image before more text is written.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ZheW.BMP", 100, 100, True, False)
        SetDefault(False)

        TxTText.InsertString("按照规范4.2.9取整体模板支架的一排横向支架作为计算单元，计算作用在顶部模板上的水平力F，计算公式为：", False)
        TxTText.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe1.BMP", 100, 100, True, False)
        SetDefault(False)

        TxTText.InsertString("其中 A", False)
        WriteDownNote("F", False)
        TxTText.InsertString(" —— 结构模板纵向挡风面积；", False)
        TxTText.InsertLineString("", False)
        ' The symbol text for A_F takes no value from the stream; the next three reads fill Wk,
        ' the height ratio and the spacing that define F.
        FileSystem.Input(nFileNum, fA)
        TxTText.InsertString("     W", False)
        WriteDownNote("k", False)
        TxTText.InsertString(" —— 风荷载标准值，取" + Format(fA, "###0.000") + "kN/m", False)
        WriteUpNote("2", False)
        TxTText.InsertString("；", False)
        TxTText.InsertLineString("", False)
        FileSystem.Input(nFileNum, fB)
        TxTText.InsertString("     L", False)
        WriteDownNote("a", False)
        TxTText.InsertString(" —— 模板支架的纵向长度，A", False)
        WriteDownNote("F", False)
        TxTText.InsertString("/L", False)
        WriteDownNote("a", False)
        TxTText.InsertString("=截面高度，取" + Format(fB, "###0.000") + "m；", False)
        TxTText.InsertLineString("", False)
        FileSystem.Input(nFileNum, fC)
        TxTText.InsertString("     l", False)
        WriteDownNote("a", False)
        TxTText.InsertString(" —— 立杆纵距，取" + Format(fC, "###0.000") + "m；", False)
        TxTText.InsertLineString("", False)
        ' The result F is read after its three factors, and the line shows the fixed 0.85
        ' coefficient followed by fA, fB and fC.
        FileSystem.Input(nFileNum, Rx)
        TxTText.InsertString("经过计算得到作用在单元顶部模板上的水平力F=", False)
        TxTText.InsertString("0.85×" + Format(fA, "###0.000"), False)
        TxTText.InsertString("×" + Format(fB, "###0.000"), False)
        TxTText.InsertString("×" + Format(fC, "###0.000"), False)
        TxTText.InsertString("=" + Format(Rx, "###0.000") + "kN", False)
        TxTText.InsertLineString("", False)

        TxTText.InsertString("按照规范4.2.10风荷载引起的计算单元立杆附加轴力最大计算公式为", False)
        TxTText.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe2.BMP", 100, 100, True, False)
        SetDefault(False)

        ' Rx holds the extra axial force N1. It is read before F, H, m and Lb, but it is printed
        ' only after all four have been listed.
        FileSystem.Input(nFileNum, Rx)
        FileSystem.Input(nFileNum, fA)
        TxTText.InsertString("其中 F —— 作用在计算单元顶部模板上的水平力,取" + Format(fA, "###0.000") + "kN；", False)
        TxTText.InsertLineString("", False)
        FileSystem.Input(nFileNum, fB)
        TxTText.InsertString("     H —— 模板支架高度，取" + Format(fB, "###0.000") + "m；", False)
        TxTText.InsertLineString("", False)
        FileSystem.Input(nFileNum, fC)
        ' m is formatted without decimals, so a stored 4.6 would print as 5; the same "###0"
        ' format is used inside the bracket (m+1) in the N1 line.
        TxTText.InsertString("     m —— 计算单元中附加轴力为压力的立杆数，取" + Format(fC, "###0") + "；", False)
        TxTText.InsertLineString("", False)
        FileSystem.Input(nFileNum, fD)
        TxTText.InsertString("     L", False)
        WriteDownNote("b", False)
        TxTText.InsertString(" —— 模板支架的横向长度，取" + Format(fD, "###0.000") + "m；", False)
        TxTText.InsertLineString("", False)

        TxTText.InsertString("经过计算得到立杆附加轴力最大值为 N", False)
        WriteDownNote("1", False)
        TxTText.InsertString("=3×" + Format(fA, "###0.000"), False)
        TxTText.InsertString("×" + Format(fB, "###0.000"), False)
        TxTText.InsertString("/[(" + Format(fC, "###0"), False)
        TxTText.InsertString("+1)×" + Format(fD, "###0.000"), False)
        TxTText.InsertString("]=" + Format(Rx, "###0.000") + "kN", False)
        TxTText.InsertLineString("", False)

        ' nJieGuo is read once and used four times: it picks images Zhe3–5 or Zhe6–8 here, and it
        ' decides whether the 1.05× prefix appears in all three result lines below.
        FileSystem.Input(nFileNum, nJieGuo)
        If nJieGuo = 0 Then
            TxTText.InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
            TxTText.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe3.BMP", 100, 100, True, False)
            SetDefault(False)

            TxTText.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            TxTText.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe4.BMP", 100, 100, True, False)
            SetDefault(False)

            TxTText.InsertString("考虑风荷载作用在模板上，对立杆产生的附加轴力时,立杆的稳定性计算公式为：", False)
            TxTText.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe5.BMP", 100, 100, True, False)
            SetDefault(False)
        Else
            TxTText.InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
            TxTText.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe6.BMP", 100, 100, True, False)
            SetDefault(False)

            TxTText.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            TxTText.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe7.BMP", 100, 100, True, False)
            SetDefault(False)

            TxTText.InsertString("考虑风荷载作用在模板上，对立杆产生的附加轴力时,立杆的稳定性计算公式为：", False)
            TxTText.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe8.BMP", 100, 100, True, False)
            SetDefault(False)
        End If

        ' The maximum axial force, the stability coefficient, i, A, W, Mw, [f] and a follow in
        ' this fixed order.
        FileSystem.Input(nFileNum, Rx)
        TxTText.InsertString("其中 N", False)
        WriteDownNote("ut", False)
        TxTText.InsertString(" —— 立杆的轴心压力最大值，取" + Format(Rx, "###0.000") + "kN；", False)
        TxTText.InsertLineString("", False)
        ' The coefficient is shown only as an inserted symbol, not as a number, but its field is
        ' still read so the later fields line up.
        FileSystem.Input(nFileNum, Rx) '稳定系数
        TxTText.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        TxTText.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        TxTText.InsertString("/i 查表得到；", False)
        TxTText.InsertLineString("", False)
        FileSystem.Input(nFileNum, Rx)
        TxTText.InsertString("      i —— 计算立杆的截面回转半径，取" + Format(Rx, "###0.000") + "cm；", False)
        TxTText.InsertLineString("", False)
        FileSystem.Input(nFileNum, Rx)
        TxTText.InsertString("      A —— 立杆净截面面积，取" + Format(Rx, "###0.000") + "cm", False)
        WriteUpNote("2", False)
        TxTText.InsertString("；", False)
        TxTText.InsertLineString("", False)
        FileSystem.Input(nFileNum, Rx)
        TxTText.InsertString("      W —— 立杆净截面抵抗矩，取" + Format(Rx, "###0.000") + "cm", False)
        WriteUpNote("3", False)
        TxTText.InsertString("；", False)
        TxTText.InsertLineString("", False)
        FileSystem.Input(nFileNum, Rx)
        TxTText.InsertString("      M", False)
        WriteDownNote("W", False)
        TxTText.InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，取" + Format(Rx, "###0.000") + "kN.m；", False)
        TxTText.InsertLineString("", False)
        FileSystem.Input(nFileNum, Rx)
        TxTText.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        TxTText.InsertString("[f] = " + Format(Rx, "###0.00") + "N/mm", False)
        WriteUpNote("2", False)
        TxTText.InsertString("；", False)
        TxTText.InsertLineString("", False)
        FileSystem.Input(nFileNum, Rx)
        TxTText.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " + Format(Rx, "###0.00") + "m；", False)
        TxTText.InsertLineString("", False)
        ' Rx is the governing length, fA is h, fB is a, fC is k and fD is u; the two candidate
        ' lengths are worked out here rather than read.
        FileSystem.Input(nFileNum, Rx)
        FileSystem.Input(nFileNum, fA)
        FileSystem.Input(nFileNum, fB)
        FileSystem.Input(nFileNum, fC)
        FileSystem.Input(nFileNum, fD)

        TxTText.InsertString("      l", False)
        WriteDownNote("0", False)
        TxTText.InsertString(" —— 计算长度，按照表达式计算的结果取最大值，取" + Format(Rx, "###0.000") + "m；", False)
        TxTText.InsertLineString("", False)
        WriteSpace(16, False)
        TxTText.InsertString("      l", False)
        WriteDownNote("0", False)
        TxTText.InsertString(" = h + 2×a=" + Format(fA, "###0.000"), False)
        TxTText.InsertString("+2×" + Format(fB, "###0.000"), False)
        ' For example, h=1.5 and a=0.2 print 1.500+2×0.200=1.900m. Because this is computed from
        ' the rounded inputs, it can differ in the last digit from a stored value.
        TxTText.InsertString("=" + Format(fA + 2 * fB, "###0.000") + "m；", False)
        TxTText.InsertLineString("", False)
        WriteSpace(16, False)
        TxTText.InsertString("      l", False)
        WriteDownNote("0", False)
        TxTText.InsertString(" = kuh =" + Format(fC, "###0.000"), False)
        TxTText.InsertString("×" + Format(fD, "###0.000"), False)
        TxTText.InsertString("×" + Format(fA, "###0.000"), False)
        ' With k=1.155, u=1.2 and h=1.5, the printed product is 1.155×1.200×1.500=2.079m. Rx is
        ' printed above as the larger result, but nothing here checks it against the two values.
        TxTText.InsertString("=" + Format(fA * fC * fD, "###0.000") + "m；", False)
        TxTText.InsertLineString("", False)
        TxTText.InsertString("     k —— 计算长度附加系数，按规范附录D采用，" + "k=" + Format(fC, "###0.000") + "；", False)
        TxTText.InsertLineString("", False)
        TxTText.InsertString("     u —— 考虑支架整体稳定因素的单杆" + "等效计算长度系数，按规范附录D采用，" + "u=" + Format(fD, "###0.000") + "；", False)
        TxTText.InsertLineString("", False)

        '不考虑风荷载的计算
        TxTText.InsertLineString("", False)
        ' The no-wind result reads the stress Rx, then the axial force in kN, the stability
        ' coefficient, the area in cm² and the strength value, in that order.
        FileSystem.Input(nFileNum, Rx)
        FileSystem.Input(nFileNum, fA)
        FileSystem.Input(nFileNum, fB)
        FileSystem.Input(nFileNum, fC)
        FileSystem.Input(nFileNum, fD)
        TxTText.InsertString("不考虑风荷载的计算立杆稳定性结果：", True)
        TxTText.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        ' Multiplying by 1000 shows kN as N, so 12.345 kN prints as 12345, rounded to a whole
        ' number.
        If nJieGuo = 0 Then
            TxTText.InsertString("=" + Format(fA * 1000, "###0"), False)
        Else
            TxTText.InsertString("=1.05×" + Format(fA * 1000, "###0"), False)
        End If
        TxTText.InsertString("/(" + Format(fB, "###0.000"), False)
        ' Area in cm² times 100 gives mm², so 4.89 prints as 489, which keeps the quotient in
        ' N/mm².
        TxTText.InsertString("×" + Format(fC * 100, "###0"), False)
        TxTText.InsertString("×" + Format(fD, "###0.000"), False)
        TxTText.InsertString(")=" + Format(Rx, "###0.000") + "N/mm", False)
        WriteUpNote("2", False)
        TxTText.InsertString("，", False)
        '是否满足要求
        FileSystem.Input(nFileNum, nManZu)
        ' Only a flag of exactly 1 gives the pass sentence; 0 or any other value prints the
        ' failure sentence.
        If nManZu = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
        End If

        TxTText.InsertLineString("", False)
        SetDefault(False)

        '考虑风荷载的结果
        FileSystem.Input(nFileNum, Rx)
        ' The wind case reads seven fields. fD and fE sit between the area and the last factor in
        ' the stream, yet fF is printed before the moment term.
        FileSystem.Input(nFileNum, fA)
        FileSystem.Input(nFileNum, fB)
        FileSystem.Input(nFileNum, fC)
        FileSystem.Input(nFileNum, fD)
        FileSystem.Input(nFileNum, fE)
        FileSystem.Input(nFileNum, fF)

        TxTText.InsertString("考虑风荷载的计算立杆稳定性结果：", True)
        TxTText.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        If nJieGuo = 0 Then
            TxTText.InsertString("=" + Format(fA * 1000, "###0"), False)
        Else
            TxTText.InsertString("=1.05×" + Format(fA * 1000, "###0"), False)
        End If
        TxTText.InsertString("/(" + Format(fB, "###0.000"), False)
        TxTText.InsertString("×" + Format(fC * 100, "###0"), False)
        TxTText.InsertString("×" + Format(fF, "###0.000"), False)
        ' The moment term changes units: kN·m times 10^6 gives N·mm, and cm³ times 1000 gives mm³.
        ' For example, 0.150 and 5.08 print as 150000/5080.
        TxTText.InsertString(")+" + Format(fD * 1000 * 1000, "###0"), False)
        TxTText.InsertString("/" + Format(fE * 1000, "###0"), False)
        TxTText.InsertString("=" + Format(Rx, "###0.000") + "N/mm", False)
        WriteUpNote("2", False)
        TxTText.InsertString("，", False)
        '是否满足要求
        FileSystem.Input(nFileNum, nManZu)
        ' This check reads its own pass flag; it does not reuse the no-wind flag.
        If nManZu = 1 Then
            WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
        Else
            WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
        End If

        TxTText.InsertLineString("", False)
        SetDefault(False)

        '考虑风荷载作用在模板上，对立杆产生的附加轴力时
        FileSystem.Input(nFileNum, Rx)
        ' The third check reads six fields; fA and fB are two axial forces added inside the
        ' bracket, so both are printed in N.
        FileSystem.Input(nFileNum, fA)
        FileSystem.Input(nFileNum, fB)
        FileSystem.Input(nFileNum, fC)
        FileSystem.Input(nFileNum, fD)
        FileSystem.Input(nFileNum, fE)

        TxTText.InsertString("考虑风荷载作用在模板上，对立杆产生的附加轴力时，立杆稳定性结果：", False)
        TxTText.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        If nJieGuo = 0 Then
            TxTText.InsertString("=(" + Format(fA * 1000, "###0"), False)
        Else
            TxTText.InsertString("=1.05×(" + Format(fA * 1000, "###0"), False)
        End If
        ' fB is the extra force from wind on the formwork. It is added to fA before division by
        ' coefficient × area × fE, so the 1.05 prefix applies to the whole sum.
        TxTText.InsertString("+" + Format(fB * 1000, "###0"), False)
        TxTText.InsertString(")/(" + Format(fC, "###0.000"), False)
        TxTText.InsertString("×" + Format(fD * 100, "###0"), False)
        TxTText.InsertString("×" + Format(fE, "###0.000"), False)

        TxTText.InsertString(")=" + Format(Rx, "###0.000") + "N/mm", False)
        WriteUpNote("2", False)
        TxTText.InsertString("，", False)
        '是否满足要求
        FileSystem.Input(nFileNum, nManZu)
        ' The pass and fail sentences here repeat the wind-case wording; only the flag read just
        ' above decides which one is printed.
        If nManZu = 1 Then
            WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
        Else
            WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
        End If

        TxTText.InsertLineString("", False)
        SetDefault(False)

        ' Setting the local to Nothing only releases this method's reference; the form's control
        ' and its text stay as they are.
        TxTText = Nothing

    End Sub

End Class
