' Builds two sections of a scaffold calculation report in the rich text control
' frmTestMyControl.MyRechTxt1 from precomputed values that it reads with Input, in a fixed
' sequence, from an already opened sequential file. WriteMaxHigh reports the allowable erection
' height without wind. When a flag in the file asks for it, it also reports the height with wind
' and then the smaller of the two. WriteLianWall_bak reports the connector axial force, the
' strength and stability checks, and one of several connection methods chosen by a code read from
' the file. Each Input call advances the shared file position, so the order of reads here must
' match the order in which the values were written. A failed check clears the shared gblnOpt flag,
' and nothing here sets it back.
Imports TXTextControl

Partial Public Class Jsj_KouJianSH : Inherits ClsBK


    ''' <summary>
    ''' Reads in this order: a string that is not printed, then N_G2k, N_Qk, g_k and the no-wind
    ''' height, then a flag with an optional extra value, then a second flag. When the second flag
    ''' is 1, the wind case reads N_G2k, N_Qk, g_k, M_wk, the wind height, and another flag with its
    ''' optional value. ff_Xiehe and m_fStre_Des come from fields, not from the file. strPath is
    ''' expected to end with a path separator, because image names are appended to it directly.
    ''' </summary>
    Private Sub WriteMaxHigh(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim maxH1 As Single, NJLMark1 As Integer, NJLMark2 As Integer
        Dim strSymbol As String, fHigh1 As Double, fHigh2 As Double
        ' The first field of the block is read into this variable and then ignored; the read is
        ' still needed to move past that field.
        strSymbol = ""
        Input(nFileNum, strSymbol)
        ' Every unqualified Insert call inside this With block targets the same control, so the
        ' report text appears in the order these statements run.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("不考虑风荷载时，当立杆采用单管时，单、双排脚手架允许搭设高度[H]，按下式计算：", False)
            WriteSpace(4, False)
            ' Values 2 and 3 of nMark_Xiehe both select the variant with the unloading term: the
            ' formula is written as text and an extra N_Xie line is added below. Any other value
            ' inserts the image CAL_Hs1.BMP instead and leaves that line out.
            If nMark_Xiehe = 3 Or nMark_Xiehe = 2 Then
                WriteZWL_U_D("[H] = [φAσ-(1.2N&G2k&+1.4N&Qk&-N&Xie&)] / 1.2g&k&", True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Hs1.BMP", 100, 100, True, False)
            End If

            SetDefault(False)
            ' The reads below all reuse maxH1 and print it straight away, so each value must be
            ' formatted before the next Input overwrites it. The "###0.000" format keeps at least
            ' one integer digit and three decimals: 12.3456 prints 12.346 and 0.5 prints 0.500.
            Input(nFileNum, maxH1)
            WriteZWL_U_D("其中  N&G2k& —— 构配件自重标准值产生的轴向力，N&G2k& = " & Format(maxH1, "###0.000") & "kN；", True, False)
            Input(nFileNum, maxH1)
            WriteZWL_U_D("　   　 N&Qk& —— 活荷载标准值，                N&Qk& = " & Format(maxH1, "###0.000") & "kN；", True, False)
            Input(nFileNum, maxH1)
            WriteZWL_U_D("　   　 g&k& —— 每米立杆承受的结构自重标准值，g&k& = " & Format(maxH1, "###0.000") & "kN/m；", True, False)
            If nMark_Xiehe = 3 Or nMark_Xiehe = 2 Then
                ' ff_Xiehe is a field, not a file value, so showing it does not change how many
                ' values are read.
                WriteZWL_U_D("　   　 N&Xie& —— 轴向力钢丝绳卸荷部分，　    N&Xie& = " & Format(ff_Xiehe, "###0.000") & "kN；", True, False)
            End If
            WriteZWL_U_D("　   　 σ —— 钢管立杆抗压强度设计值，σ = " & Format(m_fStre_Des, "###0.00") & "N/mm#2#；", True, False)
            Input(nFileNum, maxH1)
            ' The height is copied to fHigh1 because maxH1 is reused by later reads, and the final
            ' minimum needs this value.
            fHigh1 = maxH1
            WriteZW_U_D("经计算得到，不考虑风荷载时，按照稳定性计算的搭设高度 [H]", False, False)
            WriteZWL_U_D(" = " & Format(maxH1, "###0.000") & "米。", True, False)

            ' When this flag is 1, one more value follows in the file. It is read but not printed;
            ' skipping the read would shift every later value by one field.
            Input(nFileNum, NJLMark1)
            If NJLMark1 = 1 Then
                Input(nFileNum, maxH1)
            End If

            ' Only exactly 1 produces the wind section and the final minimum. Any other value ends
            ' the output after the no-wind height, and fHigh2 keeps its default of 0.
            Input(nFileNum, NJLMark2)
            If NJLMark2 = 1 Then

                .InsertString("考虑风荷载时，当立杆采用单管时，单、双排脚手架允许搭设高度[H]，按下式计算：", False)
                .InsertLineString("", False)
                WriteSpace(4, False)
                ' This is the same choice as in the no-wind case, but it uses image CAL_Hs2.BMP,
                ' and the text formula adds the 0.9×1.4 combination with the wind moment term.
                If nMark_Xiehe = 3 Or nMark_Xiehe = 2 Then
                    WriteZWL_U_D("[H] = {φAσ-[1.2N&G2k&+0.9×1.4(N&Qk&+φAM&wk&/W)-N&Xie&]} / 1.2g&k&", True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Hs2.BMP", 100, 100, True, False)
                End If
                SetDefault(False)
                ' The reads follow the no-wind order with M_wk added after g_k, so this block of
                ' the file holds four load values instead of three.
                Input(nFileNum, maxH1)
                WriteZWL_U_D("其中  N&G2k& —— 构配件自重标准值产生的轴向力，N&G2k& = " & Format(maxH1, "###0.000") & "kN；", True, False)
                Input(nFileNum, maxH1)
                WriteZWL_U_D("　   　 N&Qk& —— 活荷载标准值，                N&Qk& = " & Format(maxH1, "###0.000") & "kN；", True, False)
                Input(nFileNum, maxH1)
                WriteZWL_U_D("　   　 g&k& —— 每米立杆承受的结构自重标准值，g&k& = " & Format(maxH1, "###0.000") & "kN/m；", True, False)
                Input(nFileNum, maxH1)
                WriteZWL_U_D("　　   M&wk& —— 计算立杆段由风荷载标准值产生的弯矩，M&wk& = " & Format(maxH1, "###0.000") & "kN.m；", True, False)
                If nMark_Xiehe = 3 Or nMark_Xiehe = 2 Then
                    WriteZWL_U_D("　   　 N&Xie& —— 轴向力钢丝绳卸荷部分，　    N&Xie& = " & Format(ff_Xiehe, "###0.000") & "kN；", True, False)
                End If
                WriteZWL_U_D("　   　 σ —— 钢管立杆抗压强度设计值，σ = " & Format(m_fStre_Des, "###0.00") & "N/mm#2#；", True, False)
                Input(nFileNum, maxH1)
                fHigh2 = maxH1
                WriteZW_U_D("经计算得到，考虑风荷载时，按照稳定性计算的搭设高度 [H]", False, False)
                WriteZWL_U_D(" = " & Format(maxH1, "###0.000") & "米。", True, False)


                ' This is the same trailing flag-and-value pair as after the no-wind height, and
                ' it must be consumed before the minimum line.
                Input(nFileNum, NJLMark1)
                If NJLMark1 = 1 Then
                    Input(nFileNum, maxH1)
                End If
                ' The reported height is the smaller of the two stored heights, formatted with
                ' "0.000". For example, fHigh1 = 45.2 and fHigh2 = 38.7 print [H]=38.700米.
                .InsertString("取上面两式计算结果的最小值，", False)
                .InsertLineString("脚手架允许搭设高度 [H]=" & Format(Min(fHigh1, fHigh2), "0.000") & "米。", False)
            End If


        End With

    End Sub


    ''' <summary>
    ''' Reads a string that is not printed and a wind flag. With flag 0 it writes fixed text,
    ''' showing w_k as 0.0, and reads nothing more. Otherwise it reads the wind and force values,
    ''' two check flags and a connection code, in that order. Mark is reused for all of these, so
    ''' each read replaces the previous meaning.
    ''' </summary>
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim i As Single, j As Single, a As Single, s1 As Single, s2 As Single, s3 As Single, s4 As Single
        Dim m As Integer, Mark As Integer
        Dim symbol As String
        symbol = ""
        Input(nFileNum, symbol)
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, Mark)
            ' This branch leaves the file position right after the flag, so the file block for
            ' this case holds only the string and the flag.
            If Mark = 0 Then '不考虑风荷载的情况
                .InsertString("双排架连结件的轴向力计算值应按照下式计算：", False)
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
                .InsertString(" = 1.4 × w", False)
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
                .InsertString(" —— 每个连结件的覆盖面积内脚手架外侧的迎风面积；", False)
                .InsertLineString("", False)

                .InsertString("      N", False)
                WriteDownNote("o", False)
                .InsertString(" —— 连结件约束脚手架平面外变形所产生的轴向力(kN)；", False)
                .InsertLineString("", False)
                .InsertString("连结件轴向力设计值 N", False)
                WriteDownNote("f", False)

                .InsertString(" = 0.85", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("A[f]", False)
                .InsertLineString("", False)

                .InsertLineString("不考虑风荷载连结件的轴向力计算无需计算!", False)
            Else
                .InsertString("双排架架体连结件的轴向力计算值应按照下式计算：", False)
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
                .InsertString(" —— 风荷载产生的连结件轴向力设计值(kN)，应按照下式计算：", False)
                .InsertLineString("", False)
                .InsertString("                 N", False)
                WriteDownNote("lw", False)
                .InsertString(" = 1.4 × w", False)
                WriteDownNote("k", False)
                .InsertString(" × A", False)
                WriteDownNote("w", False)
                .InsertLineString("", False)
                ' Each numeric field is read into a scratch variable and printed before the next
                ' Input reuses it. i, j and a carry different quantities at different steps.
                Input(nFileNum, a)
                .InsertString("      w", False)
                WriteDownNote("k", False)
                .InsertString(" —— 风荷载标准值，w", False)
                WriteDownNote("k", False)
                .InsertString(" = " & Format(a, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                ' These are the area inputs: two dimensions and their product. The product a is
                ' read, not computed, so the printed A_w = i × j = a depends on the file values
                ' agreeing. For example, 3.6 and 3 print as 3.60×3.00 with a following value such
                ' as 10.800.
                Input(nFileNum, i)
                Input(nFileNum, j)
                Input(nFileNum, a)
                .InsertString("      A", False)
                WriteDownNote("w", False)
                .InsertLineString(" —— 每个连结件的覆盖面积内脚手架外侧的迎风面积:", False)
                WriteSpace(21, False)
                .InsertString(" A", False)
                WriteDownNote("w", False)
                .InsertString(" = " & Format(i, "###0.00") & "×", False)
                .InsertString(Format(j, "###0.00"), False)
                .InsertString(" = " & Format(a, "###0.000") & "m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                ' N_o is printed without a unit. N_lw and N_l then follow as two separate reads.
                Input(nFileNum, a)
                .InsertString("      N", False)
                WriteDownNote("o", False)
                .InsertString(" —— 连结件约束脚手架平面外变形所产生的轴向力(kN)；N", False)
                WriteDownNote("o", False)
                .InsertString(" = " & Format(a, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, a)
                .InsertString("经计算得到 N", False)
                WriteDownNote("lw", False)
                .InsertString(" = " & Format(a, "###0.000") & "kN，", False)
                Input(nFileNum, a)
                .InsertString("连结件轴向力计算值 N", False)
                WriteDownNote("l", False)
                .InsertString(" = " & Format(a, "###0.000") & "kN", False)
                .InsertLineString("", False)

                .InsertString("根据连结件杆件强度要求，轴向力设计值 N", False)
                WriteDownNote("f1", False)
                .InsertString(" = ", False)
                .InsertString("0.85Ac[f]", False)

                .InsertLineString("", False)
                .InsertString("根据连结件杆件稳定性要求，轴向力设计值 N", False)
                WriteDownNote("f2", False)

                .InsertString(" = 0.85", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("A[f]", False)
                .InsertLineString("", False)
                ' These are the slenderness inputs: i and j are printed as the two parts of l/i,
                ' and a is the stability coefficient. All three are read from the file.
                Input(nFileNum, i)
                Input(nFileNum, j)
                Input(nFileNum, a)
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                .InsertString("/i=" & Format(i, "###0.00"), False)
                .InsertString("/" & Format(j, "###0.00"), False)
                .InsertString("的结果查表得到", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(a, "###0.00") & "；", False)
                .InsertLineString("", False)
                ' The read order here is Ac into i, A into a, and [f] into j, which differs from
                ' the variable order used just above. Changing these reads would print the areas
                ' and the strength under the wrong labels.
                Input(nFileNum, i)
                Input(nFileNum, a)
                Input(nFileNum, j)
                .InsertString("     净截面面积 Ac = " & Format(i, "###0.00") & "cm", False)
                WriteUpNote("2", False)
                .InsertString("；毛截面面积 A = " & Format(a, "###0.00") & "cm", False)
                WriteUpNote("2", False)
                .InsertString("；[f] = " & Format(j, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
                ' The strength result N_f1 is followed by its pass flag. Only 1 counts as a pass;
                ' any other value prints the failure text and clears gblnOpt for the whole report.
                Input(nFileNum, a)
                .InsertString("经过计算得到 N", False)
                WriteDownNote("f1", False)
                .InsertString(" = " & Format(a, "###0.000") & "kN", False)
                .InsertLineString("", False)
                Input(nFileNum, Mark)
                If Mark = 1 Then
                    WriteW("N&f1&>N&l&，连结件的设计计算满足强度设计要求!", True, True, False)
                Else
                    WriteW("N&f1&<N&l&，连结件的设计计算不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
                ' The stability check works the same way as the strength check, using N_f2 and its
                ' own flag.
                Input(nFileNum, a)
                .InsertString("经过计算得到 N", False)
                WriteDownNote("f2", False)
                .InsertString(" = " & Format(a, "###0.000") & "kN", False)
                .InsertLineString("", False)
                Input(nFileNum, Mark)
                If Mark = 1 Then
                    WriteW("N&f2&>N&l&，连结件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    WriteW("N&f2&<N&l&，连结件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)


                SetDefault(False)

                ' Codes 0, 1 and 7 read further values. Codes 2 to 6 only insert an image and a
                ' caption, and codes 4 to 6 have no introductory sentence. A code outside 0 to 7
                ' writes nothing and reads nothing more.
                Input(nFileNum, Mark)
                If Mark = 0 Then
                    '选择采用扣件与型钢梁连接的情况...
                    .InsertString("连结件采用扣件与型钢梁连接。", False)
                    .InsertLineString("", False)
                    ' m selects the verdict. 1 means the force is below the 8.0 kN single-fastener
                    ' capacity; 0 means it is above that but below the 12.0 kN double-fastener
                    ' capacity; any other value means it is above both. Only m = 1 leaves gblnOpt
                    ' untouched, and the force a is printed in every case.
                    Input(nFileNum, m)
                    Input(nFileNum, a)
                    If m = 1 Then
                        WriteW("经过计算得到 N&1&=" & Format(a, "###0.000") & "kN 小于扣件的抗滑力8.0kN，", True, False, False)
                        WriteW("连结件单扣件满足要求!", True, True, False)
                    ElseIf m = 0 Then
                        WriteW("经过计算得到 N&1&=" & Format(a, "###0.000") & "kN 大于扣件抗滑力8.0kN，但小于双扣件12.0kN", False, False, True)
                        WriteW("连结件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                        gblnOpt = False
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(a, "###0.000") & "kN 大于扣件抗滑力8.0kN，且大于双扣件12.0kN", False, False, True)
                        WriteW("连结件扣件不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertLineString("", False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\16.05.lian-1.bmp", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("架体与钢梁扣件连接示意图", False)
                    .InsertLineString("", False)

                ElseIf Mark = 1 Then
                    '选择采用焊接的情况...
                    .InsertString("连结件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                    .InsertLineString("", False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
                    SetDefault(False)
                    ' a is shown divided by 1000 as kN but used undivided in the stress line, so
                    ' it is held in N. s1 is shown times 3.1416 equal to the perimeter s2, s3 is
                    ' the thickness, i is the resulting stress and s4 is the weld strength. For
                    ' example, a = 5000 prints N=5.000kN and 5000.00/(s2×s3). The read order a,
                    ' s1, s2, s3, i, s4 must be kept.
                    Input(nFileNum, a)
                    Input(nFileNum, s1)
                    Input(nFileNum, s2)
                    Input(nFileNum, s3)
                    Input(nFileNum, i)
                    Input(nFileNum, s4)
                    .InsertString("其中 N为连墙件的轴向拉力，N=" & Format(a / 1000, "###0.000") & "kN；", False)
                    .InsertLineString("", False)
                    .InsertString("     l", False)
                    WriteDownNote("w", False)
                    .InsertString("为连墙件的周长，取3.1416×" & Format(s1, "###0.0"), False)
                    .InsertString("=" & Format(s2, "###0.00") & "mm；", False)
                    .InsertLineString("", False)
                    .InsertString("     t为连墙件的厚度，t=" & Format(s3, "###0.00") & "mm；", False)
                    .InsertLineString("", False)
                    .InsertString("     f", False)
                    WriteDownNote("t", False)
                    .InsertString("或f", False)
                    WriteDownNote("c", False)
                    .InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(s4, "###0.0") & "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    .InsertString("经过焊缝抗拉强度", False)
                    PowerBmp.InsertLaDing(strPath, 6, False)
                    .InsertString(" = " & Format(a, "###0.00"), False)
                    .InsertString("/(" & Format(s2, "###0.00"), False)
                    .InsertString("×" & Format(s3, "###0.00"), False)
                    .InsertString(") = " & Format(i, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("。", False)
                    .InsertLineString("", False)
                    ' Mark is overwritten again, this time as the weld pass flag. The connection
                    ' code is no longer needed because this branch has already been chosen.
                    Input(nFileNum, Mark)
                    If Mark = 1 Then
                        WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                    Else
                        WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertLineString("", False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("连墙件对接焊缝连接示意图", False)
                    .InsertLineString("", False)
                ElseIf Mark = 2 Then
                    '选择采用普通螺栓的情况
                    .InsertString("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", False)
                    .InsertLineString("", False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("连墙件普通螺栓连接示意图", False)
                    .InsertLineString("", False)
                ElseIf Mark = 3 Then
                    '选择采用膨胀螺栓的情况
                    .InsertString("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", False)
                    .InsertLineString("", False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("连墙件膨胀螺栓连接示意图", False)
                    .InsertLineString("", False)
                ElseIf Mark = 4 Then
                    '选择采用预埋铁方式的情况
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("连墙件连接示意图", False)
                    .InsertLineString("", False)
                ElseIf Mark = 5 Then
                    '选择采用预埋钢管方式的情况
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                    .InsertLineString("", False)
                ElseIf Mark = 6 Then
                    '选择采用焊接钢管方式的情况
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                    .InsertLineString("", False)
                ElseIf Mark = 7 Then
                    '选择采用双扣件的情况...
                    .InsertString("连墙件采用双扣件与墙体连接。", False)
                    .InsertLineString("", False)
                    ' Only m = 1 passes. Unlike code 0 there is no middle case, so any other value
                    ' reports that the 12.0 kN double-fastener capacity is exceeded and clears
                    ' gblnOpt.
                    Input(nFileNum, m)
                    Input(nFileNum, a)
                    If m = 1 Then
                        WriteW("经过计算得到 N&1&=" & Format(a, "###0.000") & "kN 小于双扣件的抗滑力12.0kN，", True, False, False)
                        WriteW("连墙件双扣件满足要求!", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(a, "###0.000") & "kN 大于双扣件的抗滑力12.0kN", False, False, True)
                        WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertLineString("", False)
                    WriteSpace(16, False)
                    ' The image depends on fields, not on the file. IndexLian 0 picks Lian_7_1;
                    ' otherwise NumBigPole 1 picks Lian_7_3, and any other value picks Lian_7_2.
                    If IndexLian = 0 Then
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_1.BMP", 100, 100, True, False)
                    Else
                        If NumBigPole = 1 Then
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_3.BMP", 100, 100, True, False)
                        Else
                            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_2.BMP", 100, 100, True, False)
                        End If
                    End If
                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("连墙件双扣件连接示意图", False)
                    .InsertLineString("", False)
                End If

            End If
        End With

    End Sub

End Class
