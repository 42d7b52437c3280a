' Builds one section of a scaffold design report by reading precomputed numbers one after another
' from an open file and laying them out in the rich-text control frmTestMyControl.MyRechTxt1. The
' section holds the table of upright forces, the wind pressure and wind moment, the horizontal
' force on the formwork, the extra axial force, the stability inputs and three stability checks.
' Formula bitmaps are placed between the text lines. A type flag read partway through decides
' which formula images appear and whether each of the three stability results is printed with a
' leading "1.05×". The method computes no results itself: every result, and every pass or fail, is
' read from the file.
Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK
#Region "分段/浙江"
    '浙江JGJ-----------------------------------
    ''' <summary>
    ''' Writes this standard's section of the report from the open results file nFileNum. Every
    ''' Input call consumes the next value, so the order of reads must match the order the file was
    ''' written in; adding, removing or reordering one read shifts every value after it. strPath is
    ''' joined directly to "BMP\...", so it needs a trailing separator.
    ''' </summary>
    Public Sub WriteZheJiangGuiFan(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)   'nType =1是混凝土， 2是组合钢模板   =3是钢管 =4 碗扣
        ' These Single locals are reused slots: each block reads fresh values into them, so a name
        ' says nothing about its meaning beyond the block that last read it.
        Dim fValue As Single, fB1 As Single, fL1 As Single, fL2 As Single, fL3 As Single, fL4 As Single, fW0 As Single
        Dim nResult As Integer, nType As Integer, nDim As Integer

        ' i:  对应一排立杆的第 i  个立杆
        Dim i As Integer
        ' WriteDownNote and WriteUpNote are called right after a symbol or unit, where the formula
        ' needs a subscript (V then an index) or an exponent (kN/m then 2).
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            ' When nType_SB = 1, one list of nDim forces is read. Any other value reads two lists
            ' of nDim forces each, without and then with the tube self-weight. The file must
            ' therefore hold 1+nDim or 1+2·nDim values here. If nDim is 0 or less, no forces are
            ' read.
            Select Case nType_SB
                Case 1
                    .InsertString("选取六排立杆投影面内作为计算的各排立杆，其竖向力为")
                    .InsertLineString("")
                    Input(nFileNum, nDim)
                    WriteSpace(16)
                    ' For example, nDim = 3 prints "V1=…kN  V2=…kN  V3=…kN" on one line after a
                    ' 16-space indent.
                    For i = 1 To nDim
                        Input(nFileNum, fValue)
                        .InsertString("V")
                        WriteDownNote(Format(i, "#0"))
                        .InsertString("=" + Format(fValue, "###0.000") + "kN  ")
                    Next
                    .InsertLineString("")
                Case Else
                    .InsertString("按照连续梁的计算可以得到投影面内竖向荷载作用下各排立杆的竖向力[不考虑钢管自重]为")
                    .InsertLineString("")
                    Input(nFileNum, nDim)
                    WriteSpace(16)
                    For i = 1 To nDim
                        Input(nFileNum, fValue)
                        .InsertString("V")
                        WriteDownNote(Format(i, "#0"))
                        .InsertString("=" + Format(fValue, "###0.000") + "kN  ")
                    Next
                    .InsertLineString("")
                    .InsertString("考虑钢管自重各排立杆的竖向力为")
                    .InsertLineString("")
                    WriteSpace(16)
                    ' This loop reuses the count read at the start of this branch. No second count
                    ' is read, so both lists must have the same length.
                    For i = 1 To nDim
                        Input(nFileNum, fValue)
                        .InsertString("V")
                        WriteDownNote(Format(i, "#0"))
                        .InsertString("=" + Format(fValue, "###0.000") + "kN  ")
                    Next
                    .InsertLineString("")
            End Select
            ' Of the four values, fW0 is the result and is printed last. fValue, fB1 and fL1 are
            ' the three printed factors. The result comes from the file rather than from
            ' multiplying the factors, so any rounding difference shows up in the text.
            Input(nFileNum, fW0)
            Input(nFileNum, fValue)
            Input(nFileNum, fB1)
            Input(nFileNum, fL1)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " + Format(fValue, "###0.000") + "×", False, False)
            .InsertString(Format(fB1, "###0.000") + "×")
            .InsertString(Format(fL1, "###0.000"))
            .InsertString("=" + Format(fW0, "###0.000") + "kN/m")
            WriteUpNote("2")
            .InsertLineString("")

            ' This block follows the same result-first pattern. The printed moment formula is
            ' 0.9×fLiveL_XiShu×fValue×fB1×fL1×fL1/10, with fL1 shown twice as the squared span.
            ' fLiveL_XiShu is not read from the file; its current value is printed as it stands.
            Input(nFileNum, fW0)
            Input(nFileNum, fValue)
            Input(nFileNum, fB1)
            Input(nFileNum, fL1)
            .InsertString("风荷载产生的弯矩 M")
            WriteDownNote("w")
            .InsertString("=0.9×" + Format(fLiveL_XiShu, "###0.00") + "×" + Format(fValue, "###0.000") + "×")
            .InsertString(Format(fB1, "###0.000") + "×")
            .InsertString(Format(fL1, "###0.000") + "×")
            .InsertString(Format(fL1, "###0.000") + "/10=")
            .InsertString(Format(fW0, "###0.000") + "kN.m")

            .InsertLineString("")
            .InsertString("风荷载计算示意图如下")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_ZheW.BMP", 100, 100, True)
            SetDefault()

            .InsertString("按照规范4.2.9取整体架体的一排横向支架作为计算单元，计算作用在顶部模板上的水平力F，计算公式为：")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe1.BMP", 100, 100, True)
            SetDefault()
            .InsertString("其中 A")
            WriteDownNote("F")
            .InsertString(" —— 结构模板纵向挡风面积；")
            .InsertLineString("")
            ' The Wk read here stays in fValue and is printed again in the F formula below. The
            ' order in the file is therefore Wk, section height, upright spacing, and then F.
            Input(nFileNum, fValue)
            .InsertString("     W")
            WriteDownNote("k")
            .InsertString(" —— 风荷载标准值，取" + Format(fValue, "###0.000") + "kN/m")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")
            Input(nFileNum, fB1)
            .InsertString("     L")
            WriteDownNote("a")
            .InsertString(" —— 架体的纵向长度，A")
            WriteDownNote("F")
            .InsertString("/L")
            WriteDownNote("a")
            .InsertString("=截面高度，取" + Format(fB1, "###0.000") + "m；")
            .InsertLineString("")
            Input(nFileNum, fL1)
            .InsertString("     l")
            WriteDownNote("a")
            .InsertString(" —— 立杆纵距，取" + Format(fL1, "###0.000") + "m；")
            .InsertLineString("")
            ' Here the result F is read after its factors, which reverses the order used in the
            ' two blocks above.
            Input(nFileNum, fW0)
            .InsertString("经过计算得到作用在单元顶部模板上的水平力F=")
            .InsertString("0.85×" + Format(fValue, "###0.000"))
            .InsertString("×" + Format(fB1, "###0.000"))
            .InsertString("×" + Format(fL1, "###0.000"))
            .InsertString("=" + Format(fW0, "###0.000") + "kN")
            .InsertLineString("")

            .InsertString("按照规范4.2.10风荷载引起的计算单元立杆附加轴力最大计算公式为")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe2.BMP", 100, 100, True)
            SetDefault()
            ' The result N1 is read first, followed by F, H, m and Lb. The printed formula is
            ' 3·F·H/[(m+1)·Lb]. For example, F=2, H=10, m=4 and Lb=8 give 60/40=1.5, but the
            ' printed value is the one read from the file.
            Input(nFileNum, fW0)
            Input(nFileNum, fValue)
            .InsertString("其中 F —— 作用在计算单元顶部模板上的水平力,取" + Format(fValue, "###0.000") + "kN；")
            .InsertLineString("")
            Input(nFileNum, fB1)
            .InsertString("     H —— 架体高度，取" + Format(fB1, "###0.000") + "m；")
            .InsertLineString("")
            Input(nFileNum, fL1)
            ' The count m is held in a Single and shown with "###0", so any fractional part is
            ' rounded away in the text.
            .InsertString("     m —— 计算单元中附加轴力为压力的立杆数，取" + Format(fL1, "###0") + "；")
            .InsertLineString("")
            Input(nFileNum, fL2)
            .InsertString("     L")
            WriteDownNote("b")
            .InsertString(" —— 架体的横向长度，取" + Format(fL2, "###0.000") + "m；")
            .InsertLineString("")
            .InsertString("经过计算得到立杆附加轴力最大值为 N")
            WriteDownNote("1")
            .InsertString("=3×" + Format(fValue, "###0.000"))
            .InsertString("×" + Format(fB1, "###0.000"))
            .InsertString("/[(" + Format(fL1, "###0"))
            .InsertString("+1)×" + Format(fL2, "###0.000"))
            .InsertString("]=" + Format(fW0, "###0.000") + "kN")
            .InsertLineString("")

            ' nType stays in force for the rest of the method. When it is 0, images Zhe3 to Zhe5
            ' are shown and the three results print no factor. Any other value shows Zhe6 to Zhe8
            ' and prefixes "1.05×" to each result.
            Input(nFileNum, nType)
            If (nType = 0) Then
                .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：")
                .InsertLineString("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe3.BMP", 100, 100, True)
                SetDefault()
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：")
                .InsertLineString("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe4.BMP", 100, 100, True)
                SetDefault()
                .InsertString("考虑风荷载作用在模板上，对立杆产生的附加轴力时,立杆的稳定性计算公式为：")
                .InsertLineString("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe5.BMP", 100, 100, True)
                SetDefault()
            Else
                .InsertString("不考虑风荷载时,立杆的稳定性计算公式为：")
                .InsertLineString("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe6.BMP", 100, 100, True)
                SetDefault()
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：")
                .InsertLineString("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe7.BMP", 100, 100, True)
                SetDefault()
                .InsertString("考虑风荷载作用在模板上，对立杆产生的附加轴力时,立杆的稳定性计算公式为：")
                .InsertLineString("")
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Zhe8.BMP", 100, 100, True)
                SetDefault()
            End If
            Input(nFileNum, fW0)
            .InsertString("其中 N")
            WriteDownNote("ut")
            .InsertString(" —— 立杆的轴心压力最大值，取" + Format(fW0, "###0.000") + "kN；")
            .InsertLineString("")

            ' This value is read only to move past it in the file. The line prints the coefficient
            ' symbol and no number, and fW0 is overwritten by the next read.
            Input(nFileNum, fW0)
            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 5)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
            WriteDownNote("0")
            .InsertString("/i 查表得到；")
            .InsertLineString("")

            Input(nFileNum, fW0)
            .InsertString("      i —— 计算立杆的截面回转半径，取" + Format(fW0, "###0.000") + "cm；")
            .InsertLineString("")
            Input(nFileNum, fW0)
            .InsertString("      A —— 立杆净截面面积，取" + Format(fW0, "###0.000") + "cm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")
            Input(nFileNum, fW0)
            .InsertString("      W —— 立杆净截面抵抗矩，取" + Format(fW0, "###0.000") + "cm")
            WriteUpNote("3")
            .InsertString("；")
            .InsertLineString("")

            Input(nFileNum, fW0)
            .InsertString("      M")
            WriteDownNote("W")
            .InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，取" + Format(fW0, "###0.000") + "kN.m；")
            .InsertLineString("")

            ' [f] is shown with two decimals, while most other values use three.
            Input(nFileNum, fW0)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
            .InsertString("[f] = " + Format(fW0, "###0.00") + "N/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            Input(nFileNum, fW0)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " + Format(fW0, "###0.00") + "m；")
            .InsertLineString("")
            ' Five values are read in this order: the chosen l0, h, a, k and u. Unlike the earlier
            ' blocks, the two candidate lengths are computed here. For example, h=1.5 and a=0.3
            ' give h+2a=2.100, and k=1.155, u=1.3 give k·u·h≈2.252. The l0 printed above is the
            ' value from the file and is not compared with these two.
            Input(nFileNum, fW0)
            Input(nFileNum, fValue)
            Input(nFileNum, fB1)
            Input(nFileNum, fL1)
            Input(nFileNum, fL2)
            .InsertString("      l")
            WriteDownNote("0")
            .InsertString(" —— 计算长度，按照表达式计算的结果取最大值，取" + Format(fW0, "###0.000") + "m；")
            .InsertLineString("")
            WriteSpace(16)
            .InsertString("      l")
            WriteDownNote("0")
            ' The a used in this formula is the one read in this block, not the a printed in the
            ' line above.
            .InsertString(" = h + 2×a=" + Format(fValue, "###0.000"))
            .InsertString("+2×" + Format(fB1, "###0.000"))
            .InsertString("=" + Format(fValue + 2 * fB1, "###0.000") + "m；")
            .InsertLineString("")
            WriteSpace(16)
            .InsertString("      l")
            WriteDownNote("0")
            .InsertString(" = kuh =" + Format(fL1, "###0.000"))
            .InsertString("×" + Format(fL2, "###0.000"))
            .InsertString("×" + Format(fValue, "###0.000"))
            .InsertString("=" + Format(fValue * fL1 * fL2, "###0.000") + "m；")
            .InsertLineString("")
            .InsertString("     k —— 计算长度附加系数，按规范附录D采用，k=" + Format(fL1, "###0.000") + "；")
            .InsertLineString("")
            .InsertString("     u —— 考虑支架整体稳定因素的单杆等效计算长度系数，按规范附录D采用，u=" + Format(fL2, "###0.000") + "；")
            .InsertLineString("")
            .InsertLineString("")
            ' Here fW0 is the stress, fValue the axial force in kN (printed ×1000 as N) and fL1 an
            ' area in cm² (printed ×100 as mm²). For example, 20.5 kN prints as 20500 and 4.24 cm²
            ' prints as 424. fB1 and fL2 are the other two printed factors.
            Input(nFileNum, fW0)
            Input(nFileNum, fValue)
            Input(nFileNum, fB1)
            Input(nFileNum, fL1)
            Input(nFileNum, fL2)
            .InsertString("不考虑风荷载的计算立杆稳定性结果：", True)
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.InsertLaDing(strPath, 6)
            If (nType = 0) Then
                .InsertString("=" + Format(fValue * 1000, "###0"))
            Else
                .InsertString("=1.05×" + Format(fValue * 1000, "###0"))
            End If
            .InsertString("/(" + Format(fB1, "###0.000"))
            .InsertString("×" + Format(fL1 * 100, "###0"))
            .InsertString("×" + Format(fL2, "###0.000"))
            .InsertString(")=" + Format(fW0, "###0.000") + "N/mm")
            WriteUpNote("2")
            .InsertString("，")
            ' Pass or fail comes from the file. Only 1 gives the pass message; any other value
            ' gives the fail message, whatever the printed numbers show.
            Input(nFileNum, nResult)
            If (nResult = 1) Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True)
            End If
            .InsertLineString("")


            SetDefault()
            ' Seven values are read. fL2 is a moment in kN·m, printed ×10⁶ as N·mm, and fL3 a
            ' section modulus in cm³, printed ×1000 as mm³. For example, 0.25 becomes 250000 and
            ' 4.49 becomes 4490. fL4 is read last but printed inside the first term.
            Input(nFileNum, fW0)
            Input(nFileNum, fValue)
            Input(nFileNum, fB1)
            Input(nFileNum, fL1)
            Input(nFileNum, fL2)
            Input(nFileNum, fL3)
            Input(nFileNum, fL4)
            .InsertString("考虑风荷载的计算立杆稳定性结果：", True)
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.InsertLaDing(strPath, 6)
            If (nType = 0) Then
                .InsertString("=" + Format(fValue * 1000, "###0"))
            Else
                .InsertString("=1.05×" + Format(fValue * 1000, "###0"))
            End If
            .InsertString("/(" + Format(fB1, "###0.000"))
            .InsertString("×" + Format(fL1 * 100, "###0"))
            .InsertString("×" + Format(fL4, "###0.000"))
            .InsertString(")+" + Format(fL2 * 1000 * 1000, "###0"))
            .InsertString("/" + Format(fL3 * 1000, "###0"))
            .InsertString("=" + Format(fW0, "###0.000") + "N/mm")
            WriteUpNote("2")
            .InsertString("，")
            Input(nFileNum, nResult)
            If (nResult = 1) Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True)
            End If
            .InsertLineString("")

            SetDefault()
            ' Six values are read. fB1 is an extra axial force in kN that is added to fValue, and
            ' both are printed ×1000. When nType is nonzero, the 1.05 factor applies to the
            ' bracketed sum.
            Input(nFileNum, fW0)
            Input(nFileNum, fValue)
            Input(nFileNum, fB1)
            Input(nFileNum, fL1)
            Input(nFileNum, fL2)
            Input(nFileNum, fL3)
            .InsertString("考虑风荷载作用在模板上，对立杆产生的附加轴力时，立杆稳定性结果：")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.InsertLaDing(strPath, 6)
            If (nType = 0) Then
                .InsertString("=(" + Format(fValue * 1000, "###0"))
            Else
                .InsertString("=1.05×(" + Format(fValue * 1000, "###0"))
            End If
            .InsertString("+" + Format(fB1 * 1000, "###0"))
            .InsertString(")/(" + Format(fL1, "###0.000"))
            .InsertString("×" + Format(fL2 * 100, "###0"))
            .InsertString("×" + Format(fL3, "###0.000"))
            .InsertString(")=" + Format(fW0, "###0.000") + "N/mm")
            WriteUpNote("2")
            .InsertString("，")
            ' The flag convention matches the earlier checks, with 1 meaning pass. The pass and
            ' fail messages here are the same text as those of the second check.
            Input(nFileNum, nResult)
            If (nResult = 1) Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ < [f],满足要求!", True, True)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ > [f],不满足要求!", False, True)
            End If
            .InsertLineString("")

            SetDefault()

        End With
    End Sub
#End Region

End Class
