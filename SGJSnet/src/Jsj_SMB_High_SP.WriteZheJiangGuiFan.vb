' Appends a calculation-sheet section for a formwork support frame to the rich text control
' frmTestMyControl.MyRechTxt1. The section covers pole vertical forces, wind load and wind moment,
' the horizontal force on the formwork, the additional axial force, and three pole stability
' checks. Every number comes from an already-open sequential file through Input in a fixed order.
' Each number is formatted into Chinese report text, and formula bitmaps are loaded from strPath.
' Apart from the two candidate effective lengths, the method recomputes nothing: results printed
' after "=" are values read from the file. The flags nType_SB and NumWindTieOn choose between
' alternative text and images.
Imports TXTextControl
Imports TXTextControl.DocumentServer
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Partial Public Class Jsj_SMB_High_SP : Inherits ClsBK


#Region "计算书"

    ''' <summary>
    ''' nFileNum must be open for sequential input and positioned at this section's data. strPath is
    ''' joined directly to "BMP\...", so it must end with a path separator. Each Input consumes the
    ''' next field, so adding, removing or reordering any Input shifts every later value and must be
    ''' matched by the code that writes the file.
    ''' </summary>
    Public Sub WriteZheJiangGuiFan(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)
        With frmTestMyControl.MyRechTxt1


            .InsertLineString("", False)
            Dim i As Integer, nNum As Integer

            ' nType_SB = 1 gives one list of pole vertical forces. Any other value gives two
            ' lists: one without and one with the steel tube self-weight. Both lists use the
            ' single count nNum read before the first list, so the file must hold nNum values for
            ' each list.
            If nType_SB = 1 Then
                .InsertString("选取六排立杆投影面内作为计算的各排立杆，其竖向力为", False)
                .InsertLineString("", False)

                ' If nNum is zero or negative, the loop writes no forces but the caption and
                ' indent are still written.
                Input(nFileNum, nNum)
                WriteSpace(16, False)
                ' Each force prints as V with its index as a subscript. For example, i=3 and
                ' Vi=12.5 give "V" + subscript "3" + "=12.500kN  ".
                For i = 1 To nNum
                    Dim Vi As Single
                    Input(nFileNum, Vi)
                    .InsertString("V", False)
                    WriteDownNote(Format(i, "#0"), False)
                    .InsertString("=" & Format(Vi, "###0.000") & "kN  ", False)

                Next
                .InsertLineString("", False)
            Else
                .InsertString("按照连续梁的计算可以得到投影面内竖向荷载作用下各排立杆的竖向力[不考虑钢管自重]为", False)
                .InsertLineString("", False)
                Input(nFileNum, nNum)
                WriteSpace(16, False)
                For i = 1 To nNum
                    Dim Vi As Single
                    Input(nFileNum, Vi)
                    .InsertString("V", False)
                    WriteDownNote(Format(i, "#0"), False)
                    .InsertString("=" & Format(Vi, "###0.000") & "kN  ", False)

                Next
                .InsertLineString("", False)
                .InsertString("考虑钢管自重各排立杆的竖向力为", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                ' The second list reuses nNum; no new count is read.
                For i = 1 To nNum
                    Dim Vi As Single
                    Input(nFileNum, Vi)
                    .InsertString("V", False)
                    WriteDownNote(Format(i, "#0"), False)
                    .InsertString("=" & Format(Vi, "###0.000") & "kN  ", False)

                Next
                .InsertLineString("", False)
            End If


            ' The first of the four reads fills w0, but w0 is printed after "=" as the result, and
            ' Wk, Uz, Us are printed as the factors. For example, Wk=0.4, Uz=1.0, Us=0.5, w0=0.2
            ' prints "0.400×1.000×0.500=0.200kN/m²".
            Dim Wk As Single, Uz As Single, Us As Single, w0 As Single
            Input(nFileNum, w0)
            Input(nFileNum, Wk)
            Input(nFileNum, Uz)
            Input(nFileNum, Us)

            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(Wk, "###0.000") & "×", False, False)
            .InsertString(Format(Uz, "###0.000") & "×", False)
            .InsertString(Format(Us, "###0.000"), False)
            .InsertString("=" & Format(w0, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)


            ' The same four variables are refilled for the wind moment line: w0 is the result in
            ' kN.m, and the others are the printed factors after the fixed 0.9×1.4 prefix.
            Input(nFileNum, w0)
            Input(nFileNum, Wk)
            Input(nFileNum, Uz)
            Input(nFileNum, Us)

            .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            .InsertString("=0.9×1.4×" & Format(Wk, "###0.000") & "×", False)
            .InsertString(Format(Uz, "###0.000") & "×", False)
            .InsertString(Format(Us, "###0.000") & "×", False)
            .InsertString(Format(Us, "###0.000") & "/10=", False)
            .InsertString(Format(w0, "###0.000") & "kN.m", False)
            .InsertLineString("", False)


            ' Each formula image is inserted the same way: indent with WriteSpace(16), insert a
            ' 100×100 bitmap from strPath & "BMP\...", then call SetDefault(False) before further
            ' text.
            .InsertString("风荷载计算示意图如下", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_ZheW.BMP", 100, 100, True, False)
            SetDefault(False)

            .InsertString("按照规范4.2.9取整体模板支架的一排横向支架作为计算单元，计算作用在顶部模板上的水平力F，计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe1.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("其中 A", False)
            WriteDownNote("F", False)
            .InsertString(" —— 结构模板纵向挡风面积；", False)
            .InsertLineString("", False)


            ' Wk is read again instead of reused, so the file repeats the standard wind value at
            ' this point.
            Input(nFileNum, Wk)
            .InsertString("     W", False)
            WriteDownNote("k", False)
            .InsertString(" —— 风荷载标准值，取" & Format(Wk, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' La is printed as the A_F/L_a height and Lal as the longitudinal pole spacing; both
            ' are kept for the F line below.
            Dim La As Single, Lal As Single
            Input(nFileNum, La)
            .InsertString("     L", False)
            WriteDownNote("a", False)
            .InsertString(" —— 模板支架的纵向长度，A", False)

            WriteDownNote("F", False)
            .InsertString("/L", False)
            WriteDownNote("a", False)

            .InsertString("=截面高度，取" & Format(La, "###0.000") & "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, Lal)
            .InsertString("     l", False)
            WriteDownNote("a", False)
            .InsertString(" —— 立杆纵距，取" & Format(Lal, "###0.000") & "m；", False)
            .InsertLineString("", False)


            ' w0 now holds the precomputed F. The line shows 0.85×Wk×La×Lal, e.g.
            ' 0.85×0.400×1.200×0.900 = 0.367 kN, but the product itself is not computed here.
            Input(nFileNum, w0)
            .InsertString("经过计算得到作用在单元顶部模板上的水平力F=", False)
            .InsertString("0.85×" & Format(Wk, "###0.000"), False)
            .InsertString("×" & Format(La, "###0.000"), False)
            .InsertString("×" & Format(Lal, "###0.000"), False)
            .InsertString("=" & Format(w0, "###0.000") & "kN", False)
            .InsertLineString("", False)

            .InsertString("按照规范4.2.10风荷载引起的计算单元立杆附加轴力最大计算公式为", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe2.BMP", 100, 100, True, False)
            SetDefault(False)

            Dim H As Single, m As Single, Lb As Single, NumWindTieOn As Integer, H2 As Single

            ' w0 takes the N1 result and Wk takes F, which is printed both in its definition line
            ' and as the numerator factor.
            Input(nFileNum, w0)
            Input(nFileNum, Wk)

            .InsertString("其中 F —— 作用在计算单元顶部模板上的水平力,取" & Format(Wk, "###0.000") & "kN；", False)
            .InsertLineString("", False)


            ' H2 keeps a copy of the frame height for the height adjustment text further down.
            Input(nFileNum, H)

            H2 = H
            .InsertString("     H —— 模板支架高度，取" & Format(H, "###0.000") & "m；", False)
            .InsertLineString("", False)

            ' m is a Single formatted with "###0", so a fractional value prints rounded.
            Input(nFileNum, m)

            .InsertString("     m —— 计算单元中附加轴力为压力的立杆数，取" & Format(m, "###0") & "；", False)
            .InsertLineString("", False)

            Input(nFileNum, Lb)
            .InsertString("     L", False)
            WriteDownNote("b", False)
            .InsertString(" —— 模板支架的横向长度，取" & Format(Lb, "###0.000") & "m；", False)
            .InsertLineString("", False)
            ' Prints N1 = 3×F×H/[(m+1)×Lb]. For example, F=0.367, H=6, m=4, Lb=10 gives
            ' 3×0.367×6/(5×10) ≈ 0.132 kN; the value shown after "=" is w0 from the file.
            .InsertString("经过计算得到立杆附加轴力最大值为 N", False)

            WriteDownNote("1", False)
            .InsertString("=3×" & Format(Wk, "###0.000"), False)
            .InsertString("×" & Format(H, "###0.000"), False)
            .InsertString("/[(" & Format(m, "###0"), False)

            .InsertString("+1)×" & Format(Lb, "###0.000"), False)
            .InsertString("]=" & Format(w0, "###0.000") & "kN", False)
            .InsertLineString("", False)


            ' NumWindTieOn = 0 selects bitmaps CAL_Zhe3 to CAL_Zhe5, and any other value selects
            ' CAL_Zhe6 to CAL_Zhe8. It is read once and reused later to decide whether each stress
            ' numerator carries a 1.05× prefix.
            Input(nFileNum, NumWindTieOn)


            If NumWindTieOn = 0 Then
                .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe3.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe4.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("考虑风荷载作用在模板上，对立杆产生的附加轴力时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe5.BMP", 100, 100, True, False)
                SetDefault(False)
            Else
                .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe6.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe7.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("考虑风荷载作用在模板上，对立杆产生的附加轴力时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Zhe8.BMP", 100, 100, True, False)
                SetDefault(False)
            End If

            ' Several of these variables are refilled repeatedly below with different quantities,
            ' so each meaning holds only until the next Input into that variable.
            Dim Nut As Single, Fai As Single, JieMian As Single, WZhong As Single
            Dim MW As Single, fk As Single, L0 As Single, L01 As Single, L02 As Single, K0 As Single

            Input(nFileNum, Nut)
            .InsertString("其中 N", False)
            WriteDownNote("ut", False)
            .InsertString(" —— 立杆的轴心压力最大值，取" & Format(Nut, "###0.000") & "kN；", False)
            .InsertLineString("", False)


            ' Fai is read to keep the file position aligned, but its value is not printed here;
            ' the symbol comes from PowerBmp.InsertLaDing with index 5.
            Input(nFileNum, Fai)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)

            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)


            ' JieMian is read twice: first as the radius of gyration i in cm, then overwritten
            ' with the net area A in cm².
            Input(nFileNum, JieMian)
            .InsertString("      i —— 计算立杆的截面回转半径，取" & Format(JieMian, "###0.000") & "cm；", False)
            .InsertLineString("", False)


            Input(nFileNum, JieMian)
            .InsertString("      A —— 立杆净截面面积，取" & Format(JieMian, "###0.000") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, WZhong)
            .InsertString("      W —— 立杆净截面抵抗矩，取" & Format(WZhong, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, MW)
            .InsertString("      M", False)
            WriteDownNote("W", False)
            .InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，取" & Format(MW, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)

            ' fk first holds [f] in N/mm², printed with two decimals, and is then overwritten by a
            ' in m.
            Input(nFileNum, fk)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(fk, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)


            Input(nFileNum, fk)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；" & "a = " & Format(fk, "###0.00") & "m；", False)
            .InsertLineString("", False)

            ' The five reads are L0 (the chosen effective length), L01 (h), L02 (a), K0 (k) and w0
            ' (u). The two candidate lengths are computed in the text as L01+2*L02 and L01*K0*w0.
            ' For example, h=1.5 and a=0.3 give 2.100 m, and k=1.155, u=1.5 give ≈2.599 m. L0 is
            ' printed as the maximum but is the file's value, not computed from these.
            Input(nFileNum, L0)
            Input(nFileNum, L01)
            Input(nFileNum, L02)
            Input(nFileNum, K0)
            Input(nFileNum, w0)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度，按照表达式计算的结果取最大值，取" & Format(L0, "###0.000") & "m；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" = h + 2×a=" & Format(L01, "###0.000"), False)
            .InsertString("+2×" & Format(L02, "###0.000"), False)
            .InsertString("=" & Format(L01 + 2 * L02, "###0.000") & "m；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" = kuh =" & Format(K0, "###0.000"), False)
            .InsertString("×" & Format(w0, "###0.000"), False)
            .InsertString("×" & Format(L01, "###0.000"), False)
            .InsertString("=" & Format(L01 * K0 * w0, "###0.000") & "m；", False)
            .InsertLineString("", False)

            ' The k and u lines print K0 and w0 as read just above.
            .InsertString("     k —— 计算长度附加系数，按规范附录D采用，k=" & Format(K0, "###0.000") & "；", False)
            .InsertLineString("", False)
            .InsertString("     u —— 考虑支架整体稳定因素的单杆等效计算长度系数，按规范附录D采用，u=" & Format(w0, "###0.000") & "；", False)
            .InsertLineString("", False)


            ' For the check without wind, Nut is the stress result, Kh the axial force in kN
            ' (printed ×1000 as N), Fai the stability coefficient, JieMian the area in cm²
            ' (printed ×100 as mm²) and Lb the height adjustment factor.
            Dim Kh As Single, UHz As Single
            Input(nFileNum, Nut)
            Input(nFileNum, Kh)
            Input(nFileNum, Fai)
            Input(nFileNum, JieMian)
            Input(nFileNum, Lb)

            WriteZWL_U_D("     K&H& —— 高度调整系数，模板支架高" & Format(H2, "###0.00") & "m，所以", True, False)

            ' A height above 4 m shows 1/(1+0.005(H−4)); e.g. H2=6 gives 1/1.01 ≈ 0.990. The
            ' number printed after "=" is Lb from the file. At 4 m or less, the fixed 1.0 text is
            ' written instead.
            If H2 > 4 Then
                WriteSpace(16, False)

                WriteZWL_U_D("     高度调整系数 K&H&=1/(1+0.005(" & Format(H2, "###0.00") & "-4))=" & Format(Lb, "###0.000"), True, False)
            Else

                WriteSpace(16, False)

                WriteZWL_U_D("     高度调整系数 K&H&=1.0", True, False)

            End If


            .InsertLineString("", False)
            WriteZWL_U_D("不考虑风荷载的计算立杆稳定性结果：", True, False)
            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 6, False)

            ' A nonzero NumWindTieOn adds the 1.05× prefix, matching the choice of bitmaps
            ' CAL_Zhe6 to CAL_Zhe8.
            If NumWindTieOn = 0 Then
                WriteZW_U_D("=" & Format(Kh * 1000, "###0"), False, False)
            Else
                WriteZW_U_D("=1.05×" & Format(Kh * 1000, "###0"), False, False)
            End If


            ' Example: Kh=15, Fai=0.5, JieMian=4.89, Lb=0.99 prints 15000/(0.500×489×0.990), which
            ' is ≈62; the printed result is Nut from the file.
            WriteZW_U_D("/(" & Format(Fai, "###0.000") & "×" & Format(JieMian * 100, "###0") & "×" & Format(Lb, "###0.000"), False, False)
            WriteZWL_U_D(")=" & Format(Nut, "###0.000") & "N/mm#2#", True, False)

            WriteSpace(16, False)
            Dim bS As Integer

            ' bS = 1 writes the pass sentence; any other value writes the fail sentence, and the
            ' first argument passed to WriteW differs between the two.
            Input(nFileNum, bS)
            If bS = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)

            End If

            .InsertLineString("", False)


            ' The wind check reads seven values: Nut (result), Kh (force, kN), Fai, JieMian (area,
            ' cm²), w0 (wind moment, kN.m, printed ×10^6 as N.mm), WZhong (modulus, cm³, printed
            ' ×1000 as mm³) and UHz (height factor). For example, w0=0.05 and WZhong=5.08 print
            ' "50000/5080".
            Input(nFileNum, Nut)
            Input(nFileNum, Kh)
            Input(nFileNum, Fai)
            Input(nFileNum, JieMian)
            Input(nFileNum, w0)
            Input(nFileNum, WZhong)
            Input(nFileNum, UHz)           '高度调整系数 UHz
            WriteZWL_U_D("考虑风荷载的计算立杆稳定性结果：", True, False)
            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            If NumWindTieOn = 0 Then

                WriteZW_U_D("=" & Format(Kh * 1000, "###0"), False, False)
            Else
                WriteZW_U_D("=1.05×" & Format(Kh * 1000, "###0"), False, False)
            End If
            WriteZW_U_D("/(" & Format(Fai, "###0.000") & "×" & Format(JieMian * 100, "###0") & "×" & Format(UHz, "###0.000"), False, False)
            WriteZW_U_D(")+" & Format(w0 * 1000 * 1000, "###0") & "/" & Format(WZhong * 1000, "###0"), False, False)
            WriteZWL_U_D("=" & Format(Nut, "###0.000") & "N/mm#2#", True, False)

            WriteSpace(16, False)


            ' This is the same pass/fail rule as the check without wind, but with its own flag
            ' read from the file.
            Input(nFileNum, bS)
            If bS = 1 Then

                WriteW("考虑风荷载,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
            Else
                WriteW("考虑风荷载,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)

            End If
            .InsertLineString("", False)


            ' Here the printed roles differ from the variable names. Kh and Fai are both forces in
            ' kN, each ×1000, added in the numerator; JieMian is the stability coefficient, w0 the
            ' area in cm² (×100) and WZhong the height factor.
            Input(nFileNum, Nut)
            Input(nFileNum, Kh)
            Input(nFileNum, Fai)
            Input(nFileNum, JieMian)
            Input(nFileNum, w0)
            Input(nFileNum, WZhong)


            WriteZWL_U_D("考虑风荷载作用在模板上，对立杆产生的附加轴力时，立杆稳定性结果：", True, False)
            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 6, False)

            If NumWindTieOn = 0 Then

                .InsertString("=(" & Format(Kh * 1000, "###0"), False)
            Else
                .InsertString("=1.05×(" & Format(Kh * 1000, "###0"), False)
            End If

            WriteZW_U_D("+" & Format(Fai * 1000, "###0") & ")/(" & Format(JieMian, "###0.000") & "×" & Format(w0 * 100, "###0") & "×" & Format(WZhong, "###0.000"), False, False)
            WriteZWL_U_D(")=" & Format(Nut, "###0.000") & "N/mm#2#", True, False)
            WriteSpace(16, False)

            ' A third bS flag from the file decides pass or fail for the additional axial force
            ' check.
            Input(nFileNum, bS)
            If bS = 1 Then

                WriteW("考虑附加轴力,立杆的稳定性计算 σ < [f],满足要求!", True, True, True)
            Else
                WriteW("考虑附加轴力,立杆的稳定性计算 σ > [f],不满足要求!", False, True, True)

            End If

            .InsertLineString("", False)

        End With

    End Sub




#End Region


End Class
