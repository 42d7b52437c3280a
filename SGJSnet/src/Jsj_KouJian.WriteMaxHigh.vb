' Renders two sections of a scaffold calculation report into frmTestMyControl.MyRechTxt1, filling
' in formula explanations, bitmaps and pass/fail verdicts with values read in a fixed order from
' an already open sequential file. WriteMaxHigh reports the allowed erection height without wind
' and, when flagged, with wind, then prints the smaller of the two. WriteLianWall_bak reports the
' wall-tie axial force, its strength and stability checks, and a connection-type section. Each
' Input call consumes the next field, so the file's write order must match these reads one for
' one. Class fields steer which text appears, and gblnOpt is cleared when a check fails.
Imports Microsoft.VisualBasic.PowerPacks
Imports TXTextControl

Partial Public Class Jsj_KouJian
    Inherits ClsBK


#Region "手册"

    '********************************************************************
    '  nFileNum－－临时文件号
    '  strPath－－ 工程路径
    '********************************************************************
    Private Sub WriteMaxHigh(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp As String
        strTmp = ""
        ' The first field of the block is read only to move past it; its text is not printed, but
        ' dropping this read would shift every later numeric read by one field.
        Input(nFileNum, strTmp)

        ' f_JiaZai receives every numeric read in turn; only the two height results are copied
        ' out, into fMaxHigh1 and fMaxHigh2, because each is needed after f_JiaZai has been
        ' overwritten.
        Dim f_JiaZai As Single
        Dim fMaxHigh1 As Double
        Dim fMaxHigh2 As Double

        ' Every write goes to the same rich text control in call order, so the sequence of Insert
        ' and Write calls below is the layout of the report.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("不考虑风荷载时，单、双排脚手架允许搭设高度[H]，按下式计算：", False)
            WriteSpace(4, False)

            ' Unloading cases 2 and 3 of nMark_Xiehe print the formula as text with the extra N
            ' Xie term; any other value inserts CAL_Hs1.BMP instead. strPath is concatenated
            ' directly with "BMP\", so it must already end with a path separator.
            If nMark_Xiehe = 2 Or nMark_Xiehe = 3 Then
                WriteZWL_U_D("[H] = [φAσ-(γ&G&N&G2k&+γ&Q&N&Qk&-N&Xie&)] / γ&G&g&k&", True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Hs1.BMP", 100, 100, True, False)
            End If
            SetDefault(False)

            ' The next three reads are printed in order as N G2k, N Qk and g k with format
            ' ###0.000, so 0.5 prints as 0.500 and 1234.5678 as 1234.568.
            Input(nFileNum, f_JiaZai)
            WriteZWL_U_D("其中  N&G2k& —— 构配件自重标准值产生的轴向力，N&G2k& = " + Format(f_JiaZai, "###0.000") + "kN；", True, False)

            Input(nFileNum, f_JiaZai)
            WriteZWL_U_D("　   　 N&Qk& —— 活荷载标准值，                N&Qk& = " + Format(f_JiaZai, "###0.000") + "kN；", True, False)

            Input(nFileNum, f_JiaZai)
            WriteZWL_U_D("　   　 g&k& —— 每米立杆承受的结构自重标准值，g&k& = " + Format(f_JiaZai, "###0.000") + "kN/m；", True, False)

            ' N Xie is not read from the file but taken from the field ff_Xiehe, and σ on the next
            ' line comes from m_fStre_Des with two decimals; both fields must be set before this
            ' method runs.
            If nMark_Xiehe = 2 Or nMark_Xiehe = 3 Then
                WriteZWL_U_D("　   　 N&Xie& —— 轴向力钢丝绳卸荷部分，　    N&Xie& = " + Format(ff_Xiehe, "###0.000") + "kN；", True, False)
            End If
            WriteZWL_U_D("　   　 σ —— 钢管立杆抗压强度设计值，σ = " + Format(m_fStre_Des, "###0.00") + "N/mm#2#；", True, False)

            ' The height without wind is kept in fMaxHigh1 so the final minimum can be taken once
            ' the wind block has been read.
            Input(nFileNum, f_JiaZai)
            fMaxHigh1 = f_JiaZai
            WriteZW_U_D("经计算得到，不考虑风荷载时，按照稳定性计算的搭设高度 [H]", False, False)
            WriteZWL_U_D(" = " + Format(f_JiaZai, "###0.000") + "米。", True, False)

            Dim nTmp As Integer
            ' A flag of 1 means one extra value follows; it is read into f_JiaZai and then
            ' overwritten without being printed, which keeps the read position aligned with the
            ' file.
            Input(nFileNum, nTmp)
            If nTmp = 1 Then Input(nFileNum, f_JiaZai)
            ' A second flag decides whether the wind case is present. When it is not 1, the
            ' section ends after the no-wind height, no minimum is printed and no further fields
            ' of this block are read.
            Input(nFileNum, nTmp)
            If nTmp = 1 Then
                .InsertString("考虑风荷载时，单、双排脚手架允许搭设高度[H]，按下式计算：", False)
                .InsertLineString("", False)
                WriteSpace(4, False)

                ' Same choice as for the no-wind formula: unloading cases 2 and 3 print text with
                ' N Xie, and any other value inserts CAL_Hs2.BMP.
                If nMark_Xiehe = 2 Or nMark_Xiehe = 3 Then
                    WriteZWL_U_D("[H] = {φAσ-[γ&G&N&G2k&+0.9×γ&Q&(N&Qk&+φAM&wk&/W)-N&Xie&]} / γ&G&g&k&", True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Hs2.BMP", 100, 100, True, False)
                End If
                SetDefault(False)

                Input(nFileNum, f_JiaZai)
                WriteZWL_U_D("其中  N&G2k& —— 构配件自重标准值产生的轴向力，N&G2k& = " + Format(f_JiaZai, "###0.000") + "kN；", True, False)

                Input(nFileNum, f_JiaZai)
                WriteZWL_U_D("　   　 N&Qk& —— 活荷载标准值，                N&Qk& = " + Format(f_JiaZai, "###0.000") + "kN；", True, False)

                Input(nFileNum, f_JiaZai)
                WriteZWL_U_D("　   　 g&k& —— 每米立杆承受的结构自重标准值，g&k& = " + Format(f_JiaZai, "###0.000") + "kN/m；", True, False)

                ' The wind case reads one value more than the no-wind case, the moment M wk, which
                ' comes after g k. The full order is N G2k, N Qk, g k, M wk, then the height.
                Input(nFileNum, f_JiaZai)
                WriteZWL_U_D("　　   M&wk& —— 计算立杆段由风荷载标准值产生的弯矩，M&wk& = " + Format(f_JiaZai, "###0.000") + "kN.m；", True, False)

                If nMark_Xiehe = 2 Or nMark_Xiehe = 3 Then
                    WriteZWL_U_D("　   　 N&Xie& —— 轴向力钢丝绳卸荷部分，　    N&Xie& = " + Format(ff_Xiehe, "###0.000") + "kN；", True, False)
                End If

                WriteZWL_U_D("　   　 σ —— 钢管立杆抗压强度设计值，σ = " + Format(m_fStre_Des, "###0.00") + "N/mm#2#；", True, False)

                Input(nFileNum, f_JiaZai)
                fMaxHigh2 = f_JiaZai
                WriteZW_U_D("经计算得到，考虑风荷载时，按照稳定性计算的搭设高度 [H]", False, False)
                WriteZWL_U_D(" = " + Format(f_JiaZai, "###0.000") + "米。", True, False)

                ' As after the first height, a flag of 1 consumes one more field that is not
                ' shown.
                Input(nFileNum, nTmp)
                If nTmp = 1 Then Input(nFileNum, f_JiaZai)

                ' The reported allowed height is the smaller of the two results: for example, 45.2
                ' without wind and 38.7 with wind prints 38.700 米.
                .InsertString("取上面两式计算结果的最小值，", False)
                .InsertLineString("脚手架允许搭设高度 [H]=" + Format(Min(fMaxHigh1, fMaxHigh2), "0.000") + "米。", False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds the wall-tie section. A first flag chooses between a formula-only outline and the
    ''' full calculation. In the full case the reads run as follows: wind load; the two factors and
    ''' product of A w; N o; N lw; N l; the l/i pair and φ; net area, gross area and [f]; N f1 and
    ''' its pass flag; N f2 and its pass flag; then a connection-type code followed by that type's
    ''' own fields.
    ''' </summary>
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTmp As String = ""
        ' As in WriteMaxHigh, the leading text field is read only to advance past it.
        Input(nFileNum, strTmp)

        Dim tmp1 As Single
        Dim tmp2 As Single
        Dim tmp3 As Single
        Dim tmp4 As Single
        Dim tmp5 As Single
        Dim tmp6 As Single
        Dim tmp7 As Single

        With frmTestMyControl.MyRechTxt1
            Dim nUse As Integer
            Input(nFileNum, nUse)
            ' With a flag of 0 nothing else is read from the block, so the file must hold only
            ' this flag here. The text prints w k as a literal 0.0 and ends by stating that the
            ' calculation is not needed without wind.
            If nUse = 0 Then
                .InsertString("连墙件的轴向力计算值应按照下式计算：", False)

                .InsertLineString("", False)

                .InsertString("     N", False)
                WriteDownNote("l", False)
                .InsertString(" = N", False)
                WriteDownNote("lw", False)
                .InsertString(" + N", False)
                WriteDownNote("o", False)
                .InsertLineString("", False)

                .InsertString("其中  N", False)
                WriteDownNote("lw", False)
                .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                .InsertLineString("", False)

                .InsertString("               N", False)
                WriteDownNote("lw", False)
                ' The coefficient in front of w k comes from the field gfLiveL_XiShu rather than
                ' the file, and is printed with two decimals, so 1.4 shows as 1.40.
                .InsertString(" = " + Format(gfLiveL_XiShu, "###0.00") + " × w", False)
                WriteDownNote("k", False)
                .InsertString(" × A", False)
                WriteDownNote("w", False)
                .InsertLineString("", False)

                .InsertString("      w", False)
                WriteDownNote("k", False)
                .InsertString(" —— 风荷载标准值，w", False)
                WriteDownNote("k", False)
                .InsertString(" = 0.0kN/m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                .InsertString("      A", False)
                WriteDownNote("w", False)
                .InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", False)
                .InsertLineString("", False)

                .InsertString("      N", False)
                WriteDownNote("o", False)
                .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", False)
                .InsertLineString("", False)

                .InsertString("连墙件轴向力设计值 N", False)
                WriteDownNote("f", False)
                .InsertString(" = 0.85", False)
                ' InsertLaDing places a symbol image selected by index 5 from under strPath; the
                ' full branch uses the same index where the stability coefficient is named.
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("A[f]", False)
                .InsertLineString("", False)

                .InsertLineString("不考虑风荷载连墙件的轴向力计算无需计算!", False)

            Else
                .InsertString("连墙件的轴向力计算值应按照下式计算：", False)

                .InsertLineString("", False)

                .InsertString("                 N", False)
                WriteDownNote("l", False)
                .InsertString(" = N", False)
                WriteDownNote("lw", False)
                .InsertString(" + N", False)
                WriteDownNote("o", False)
                .InsertLineString("", False)

                .InsertString("其中  N", False)
                WriteDownNote("lw", False)
                .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                .InsertLineString("", False)

                .InsertString("                 N", False)
                WriteDownNote("lw", False)
                .InsertString(" = " + Format(gfLiveL_XiShu, "###0.00") + " × w", False)
                WriteDownNote("k", False)
                .InsertString(" × A", False)
                WriteDownNote("w", False)
                .InsertLineString("", False)

                ' tmp7 is reused for many unrelated values, so each one is printed right after its
                ' read, before the next read overwrites it.
                Input(nFileNum, tmp7)
                .InsertString("      w", False)
                WriteDownNote("k", False)
                .InsertString(" —— 风荷载标准值，w", False)
                WriteDownNote("k", False)
                .InsertString(" = " + Format(tmp7, "###0.000") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                ' The two factors of A w and their product all arrive already computed and are
                ' only printed; for example, reads of 3.6, 3.0 and 10.8 print A w = 3.60×3.00 =
                ' 10.800 m².
                Input(nFileNum, tmp1)
                Input(nFileNum, tmp2)
                Input(nFileNum, tmp7)
                .InsertString("      A", False)
                WriteDownNote("w", False)
                .InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False)

                WriteSpace(21, False)
                .InsertString(" A", False)
                WriteDownNote("w", False)
                .InsertString(" = " + Format(tmp1, "###0.00") + "×", False)
                .InsertString(Format(tmp2, "###0.00"), False)
                .InsertString(" = " + Format(tmp7, "###0.000") + "m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, tmp7)
                .InsertString("      N", False)
                WriteDownNote("o", False)
                .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False)

                WriteDownNote("o", False)
                .InsertString(" = " + Format(tmp7, "###0.000"), False)
                .InsertLineString("", False)

                ' N lw and N l are read back to back and printed on one line; N l is the value
                ' named in both later verdict lines.
                Input(nFileNum, tmp7)
                .InsertString("经计算得到 N", False)
                WriteDownNote("lw", False)
                .InsertString(" = " + Format(tmp7, "###0.000") + "kN，", False)
                Input(nFileNum, tmp7)
                .InsertString("连墙件轴向力计算值 N", False)
                WriteDownNote("l", False)
                .InsertString(" = " + Format(tmp7, "###0.000") + "kN", False)
                .InsertLineString("", False)

                ' nMark_GuiFan values 0, 2 and 3 print both design-force formulas with the divisor
                ' γ0, and every other value prints them without it. Only the wording changes; the
                ' resulting forces still come from the file.
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
                Else
                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
                End If

                ' These three values print as l/i = first/second and φ = third, each with two
                ' decimals.
                Input(nFileNum, tmp1)
                Input(nFileNum, tmp2)
                Input(nFileNum, tmp7)
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                .InsertString("/i=" + Format(tmp1, "###0.00"), False)
                .InsertString("/" + Format(tmp2, "###0.00"), False)
                .InsertString("的结果查表得到", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + Format(tmp7, "###0.00") + "；", False)
                .InsertLineString("", False)

                ' The read order is net area, gross area, then [f], landing in tmp1, tmp7 and
                ' tmp2, which is why the print uses tmp7 for A and tmp2 for [f].
                Input(nFileNum, tmp1)
                Input(nFileNum, tmp7)
                Input(nFileNum, tmp2)
                .InsertString("     净截面面积 Ac = " + Format(tmp1, "###0.00") + "cm", False)
                WriteUpNote("2", False)
                .InsertString("；毛截面面积 A = " + Format(tmp7, "###0.00") + "cm", False)
                WriteUpNote("2", False)
                .InsertString("；[f] = " + Format(tmp2, "###0.00") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)

                Input(nFileNum, tmp7)
                .InsertString("经过计算得到 N", False)
                WriteDownNote("f1", False)
                .InsertString(" = " + Format(tmp7, "###0.000") + "kN", False)
                .InsertLineString("", False)

                ' The pass decision is read from the file rather than computed here. A value of 1
                ' prints the passing verdict; any other value prints the failing one and clears
                ' gblnOpt, which nothing in this file sets back to True.
                Input(nFileNum, nUse)
                If nUse = 1 Then
                    WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)

                Input(nFileNum, tmp7)
                .InsertString("经过计算得到 N", False)
                WriteDownNote("f2", False)
                .InsertString(" = " + Format(tmp7, "###0.000") + "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, nUse)
                If nUse = 1 Then
                    WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)

                '连接示意图
                Input(nFileNum, nUse)

                ' The connection code selects one of eight layouts, 0 to 7, and a code outside
                ' that range prints and reads nothing more. Each layout reads its own extra
                ' fields, so the file must carry exactly those fields for the code it wrote.
                If nUse = 0 Then
                    .InsertString("连墙件采用扣件与墙体连接。", False)
                    .InsertLineString("", False)

                    Dim nMarkJJXY As Integer
                    ' The N 1 value is read before the flag is tested, so it is consumed in every
                    ' case. Flag 1 passes against the 8.0 kN single-clamp limit; 0 fails but
                    ' suggests a double clamp; any other value fails against 12.0 kN as well. Both
                    ' failing branches clear gblnOpt.
                    Input(nFileNum, nMarkJJXY)
                    Input(nFileNum, tmp7)
                    If nMarkJJXY = 1 Then
                        WriteW("经过计算得到 N&1&=" + Format(tmp7, "###0.000") + "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        WriteW("连墙件单扣件满足要求!", True, True, False)
                    Else
                        If nMarkJJXY = 0 Then
                            WriteW("经过计算得到 N&1&=" + Format(tmp7, "###0.000") + "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                            WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                            gblnOpt = False
                        Else
                            WriteW("经过计算得到 N&1&=" + Format(tmp7, "###0.000") + "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                            WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                            gblnOpt = False
                        End If
                    End If

                    .InsertLineString("", False)

                    WriteSpace(16, False)

                    '注意 BMP文件的正确
                    If IndexLian = 0 Then
                        ' IndexLian 0 selects Lian_0_1.BMP; otherwise NumBigPole 1 selects
                        ' Lian_0_3.BMP and any other value selects Lian_0_2.BMP. Case 7 below
                        ' repeats this choice with the Lian_7 files.
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_1.BMP", 100, 100, True, False)
                    Else
                        If NumBigPole = 1 Then
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_3.BMP", 100, 100, True, False)
                        Else
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_2.BMP", 100, 100, True, False)
                        End If
                    End If
                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("连墙件扣件连接示意图", False)
                    .InsertLineString("", False)
                Else
                    If nUse = 1 Then
                        .InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                        .InsertLineString("", False)

                        WriteSpace(16, False)

                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Han_00.BMP", 100, 100, True, False)
                        SetDefault(False)

                        ' Six values are read: the axial force in N, the number multiplied by
                        ' 3.1416 for the perimeter, the perimeter itself, the thickness, the
                        ' resulting stress and the weld strength. The force is printed in kN by
                        ' dividing by 1000, so 12500 shows as 12.500kN.
                        Input(nFileNum, tmp1)
                        Input(nFileNum, tmp2)
                        Input(nFileNum, tmp3)
                        Input(nFileNum, tmp4)
                        Input(nFileNum, tmp5)
                        Input(nFileNum, tmp6)

                        .InsertString("其中 N为连墙件的轴向拉力，N=" + Format(tmp1 / 1000.0F, "###0.000") + "kN；", False)
                        .InsertLineString("", False)
                        .InsertString("     l", False)
                        WriteDownNote("w", False)
                        .InsertString("为连墙件的周长，取3.1416×" + Format(tmp2, "###0.0"), False)
                        .InsertString("=" + Format(tmp3, "###0.00") + "mm；", False)
                        .InsertLineString("", False)
                        .InsertString("     t为连墙件的厚度，t=" + Format(tmp4, "###0.00") + "mm；", False)
                        .InsertLineString("", False)
                        .InsertString("     f", False)
                        WriteDownNote("t", False)
                        .InsertString("或f", False)
                        WriteDownNote("c", False)
                        .InsertString("为对接焊缝的抗拉或抗压强度，取" + Format(tmp6, "###0.0") + "N/mm", False)
                        WriteUpNote("2", False)
                        .InsertString("；", False)
                        .InsertLineString("", False)

                        ' The stress line shows N/(l w × t) with the values read, in N, but the
                        ' result after the equals sign is the fifth value from the file and is not
                        ' computed here.
                        .InsertString("经过焊缝抗拉强度", False)
                        PowerBmp.InsertLaDing(strPath, 6, False)
                        .InsertString(" = " + Format(tmp1, "###0.00"), False)
                        .InsertString("/(" + Format(tmp3, "###0.00"), False)
                        .InsertString("×" + Format(tmp4, "###0.00"), False)
                        .InsertString(") = " + Format(tmp5, "###0.00") + "N/mm", False)
                        WriteUpNote("2", False)
                        .InsertString("。", False)
                        .InsertLineString("", False)

                        Dim nMarkHan As Integer
                        ' A nMarkHan value of 1 prints the passing weld verdict; any other value
                        ' prints the failing one and clears gblnOpt.
                        Input(nFileNum, nMarkHan)
                        If nMarkHan = 1 Then
                            WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                        Else
                            WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                            gblnOpt = False
                        End If

                        .InsertLineString("", False)
                        SetDefault(False)

                        WriteSpace(16, False)

                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_1.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16, False)
                        .InsertString("连墙件对接焊缝连接示意图", False)
                        .InsertLineString("", False)
                    Else
                        ' Codes 2 and 3 print a sentence pointing to the steel-structure part of
                        ' the calculation handbook, plus a figure. Codes 4, 5 and 6 print only a
                        ' figure and its caption. None of these codes reads further fields.
                        If nUse = 2 Then
                            .InsertString("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", False)
                            .InsertLineString("", False)

                            WriteSpace(16, False)
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_2.BMP", 100, 100, True, False)
                            SetDefault(False)
                            WriteSpace(16, False)
                            .InsertString("连墙件普通螺栓连接示意图", False)
                            .InsertLineString("", False)
                        Else
                            If nUse = 3 Then
                                .InsertString("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", False)
                                .InsertLineString("", False)

                                WriteSpace(16, False)

                                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_3.BMP", 100, 100, True, False)
                                SetDefault(False)

                                WriteSpace(16, False)
                                .InsertString("连墙件膨胀螺栓连接示意图", False)
                                .InsertLineString("", False)
                            Else
                                If nUse = 4 Then

                                    WriteSpace(16, False)

                                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_4.BMP", 100, 100, True, False)
                                    SetDefault(False)

                                    WriteSpace(16, False)
                                    .InsertString("连墙件连接示意图", False)
                                    .InsertLineString("", False)
                                Else
                                    If nUse = 5 Then

                                        WriteSpace(16, False)

                                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_5.BMP", 100, 100, True, False)
                                        SetDefault(False)

                                        WriteSpace(16, False)

                                        .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                                        .InsertLineString("", False)
                                    Else
                                        If nUse = 6 Then

                                            WriteSpace(16, False)

                                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_6.BMP", 100, 100, True, False)
                                            SetDefault(False)

                                            WriteSpace(16, False)
                                            .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                                            .InsertLineString("", False)
                                        Else
                                            If nUse = 7 Then
                                                .InsertString("连墙件采用双扣件与墙体连接。", False)
                                                .InsertLineString("", False)

                                                Dim nMarkJJXY As Integer
                                                ' In the double-clamp case the N 1 value is also
                                                ' read before its flag. Only flag 1 passes against
                                                ' 12.0 kN; any other value fails and clears gblnOpt.
                                                Input(nFileNum, nMarkJJXY)
                                                Input(nFileNum, tmp7)
                                                If nMarkJJXY = 1 Then
                                                    WriteW("经过计算得到 N&1&=" + Format(tmp7, "###0.000") + "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                                                    WriteW("连墙件双扣件满足要求!", True, True, False)
                                                Else
                                                    WriteW("经过计算得到 N&1&=" + Format(tmp7, "###0.000") + "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                                                    WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                                                    gblnOpt = False
                                                End If

                                                .InsertLineString("", False)

                                                WriteSpace(16, False)

                                                If IndexLian = 0 Then
                                                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_1.BMP", 100, 100, True, False)
                                                Else
                                                    If NumBigPole = 1 Then
                                                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_3.BMP", 100, 100, True, False)
                                                    Else
                                                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_2.BMP", 100, 100, True, False)
                                                    End If
                                                End If
                                                SetDefault(False)

                                                WriteSpace(16, False)
                                                .InsertString("连墙件双扣件连接示意图", False)
                                                .InsertLineString("", False)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End With
    End Sub
#End Region


End Class
