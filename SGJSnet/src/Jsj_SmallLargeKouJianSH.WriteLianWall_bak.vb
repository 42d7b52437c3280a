' Writes two sections of a scaffold calculation report into the rich-text control on
' mdlPublic.frmTestMyControl, reading every number from an already opened file with VB Input
' rather than computing it. Each sub first consumes a leading string, then reads flags and values
' strictly in the order the file was written. The Input calls must stay in step with whatever
' produced that file: skipping or reordering one read shifts every later value. WriteMaxHigh
' reports the allowed erection height with and without wind, and WriteLianWall_bak reports the
' wall-tie forces, checks and connection detail. Failed checks clear the shared gblnOpt flag.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Jsj_SmallLargeKouJianSH
	Inherits ClsBK



    '单根大横杆根数
    '双管立杆根数

    '卸荷附加荷载(kN) 2003.8.3
    '加固方式 2003.8.22

    '钢管立杆抗压强度设计值(N/mm2),a3新增

    '20031021,考虑风荷载时单、双排脚手架允许搭设高度计算改回原来的代码
    Private Sub WriteMaxHigh(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reports the allowed erection height for single-tube poles. The windless case is always
        ' written, the wind case only when the file flag asks for it, and in that case it ends
        ' with the smaller of the two heights.
        Dim tmpSingle As Single
        Dim nPrint As Integer, nWind As Integer
        Dim strTmp As String

        strTmp = ""
        ' The first record is read and discarded, but it must still be consumed so the following
        ' Input calls land on the numeric values.
        Input(nFileNum, strTmp)

        ' H1 and h2 keep the two heights so the smaller can be reported at the end; they widen the
        ' Single values read from the file to Double.
        Dim H1 As Double, h2 As Double

        ' Text is appended to the control in call order, so the order of Insert and Write calls is
        ' the order of the report.
        With mdlPublic.frmTestMyControl.MyRechTxt1
            '不考虑风荷载时按照稳定性计算的单脚手架允许搭设高度
            .InsertLineString("不考虑风荷载时，当立杆采用单管时，单、双排脚手架允许搭设高度[H]，按下式计算：", False)
            WriteSpace(4, False)
            ' nMark_Xiehe values 2 and 3 select a text formula that subtracts the unloading force
            ' N&Xie&; other values use a prepared bitmap under strPath\BMP. The same test gates
            ' the N&Xie& term line below, so the formula and its term list stay consistent.
            If nMark_Xiehe = 2 Or nMark_Xiehe = 3 Then
                WriteZWL_U_D("[H] = [φAσ-(1.2N&G2k&+1.4N&Qk&-N&Xie&)] / 1.2g&k&", True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Hs1.BMP", 100, 100, True, False)
            End If
            SetDefault(False)

            ' Three values follow in fixed order, N&G2k&, N&Qk&, then g&k&; each is only formatted
            ' to three decimals for display.
            Input(nFileNum, tmpSingle)
            WriteZWL_U_D("其中  N&G2k& —— 构配件自重标准值产生的轴向力，N&G2k& = " & Format(tmpSingle, "###0.000") & "kN；", True, False)
            Input(nFileNum, tmpSingle)
            WriteZWL_U_D("　   　 N&Qk& —— 活荷载标准值，                N&Qk& = " & Format(tmpSingle, "###0.000") & "kN；", True, False)
            Input(nFileNum, tmpSingle)
            WriteZWL_U_D("　   　 g&k& —— 每米立杆承受的结构自重标准值，g&k& = " & Format(tmpSingle, "###0.000") & "kN/m；", True, False)
            If nMark_Xiehe = 2 Or nMark_Xiehe = 3 Then
                ' ff_Xiehe and m_fStre_Des come from class state rather than the file, so no Input
                ' is consumed for them.
                WriteZWL_U_D("　   　 N&Xie& —— 轴向力钢丝绳卸荷部分，　    N&Xie& = " & Format(ff_Xiehe, "###0.000") & "kN；", True, False)
            End If
            WriteZWL_U_D("　   　 σ —— 钢管立杆抗压强度设计值，σ = " & Format(m_fStre_Des, "###0.00") & "N/mm#2#；", True, False)

            ' The windless height arrives already computed from the file; it is shown and kept in
            ' H1 for the final comparison.
            Input(nFileNum, tmpSingle)
            H1 = tmpSingle
            WriteZW_U_D("经计算得到，不考虑风荷载时，按照稳定性计算的搭设高度 [H]", False, False)
            WriteZWL_U_D(" = " & Format(tmpSingle, "###0.000") & "米。", True, False)

            ' An extra value follows only when this flag is 1. It is read just to keep the file
            ' position correct and is not written to the report.
            Input(nFileNum, nPrint)
            If nPrint = 1 Then Input(nFileNum, tmpSingle)

            '考虑风荷载时按照稳定性计算的单脚手架允许搭设高度
            Input(nFileNum, nWind)
            ' Only a flag of 1 produces the wind section. Any other value ends the method without
            ' further reads and without printing the minimum, leaving H1 as the only reported
            ' height.
            If nWind = 1 Then
                .InsertString("考虑风荷载时，当立杆采用单管时，单、双排脚手架允许搭设高度[H]，按下式计算：", False)
                .InsertLineString("", False)
                WriteSpace(4, False)
                If nMark_Xiehe = 2 Or nMark_Xiehe = 3 Then
                    WriteZWL_U_D("[H] = {φAσ-[1.2N&G2k&+0.9×1.4(N&Qk&+φAM&wk&/W)-N&Xie&]} / 1.2g&k&", True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_Hs2.BMP", 100, 100, True, False)
                End If
                SetDefault(False)

                Input(nFileNum, tmpSingle)
                WriteZWL_U_D("其中  N&G2k& —— 构配件自重标准值产生的轴向力，N&G2k& = " & Format(tmpSingle, "###0.000") & "kN；", True, False)
                Input(nFileNum, tmpSingle)
                WriteZWL_U_D("　   　 N&Qk& —— 活荷载标准值，                N&Qk& = " & Format(tmpSingle, "###0.000") & "kN；", True, False)
                Input(nFileNum, tmpSingle)
                WriteZWL_U_D("　   　 g&k& —— 每米立杆承受的结构自重标准值，g&k& = " & Format(tmpSingle, "###0.000") & "kN/m；", True, False)
                ' Unlike the windless block, a fourth value, the wind moment M&wk&, is read
                ' between g&k& and the height.
                Input(nFileNum, tmpSingle)
                WriteZWL_U_D("　　   M&wk& —— 计算立杆段由风荷载标准值产生的弯矩，M&wk& = " & Format(tmpSingle, "###0.000") & "kN.m；", True, False)
                If nMark_Xiehe = 2 Or nMark_Xiehe = 3 Then
                    WriteZWL_U_D("　   　 N&Xie& —— 轴向力钢丝绳卸荷部分，　    N&Xie& = " & Format(ff_Xiehe, "###0.000") & "kN；", True, False)
                End If
                WriteZWL_U_D("　   　 σ —— 钢管立杆抗压强度设计值，σ = " & Format(m_fStre_Des, "###0.00") & "N/mm#2#；", True, False)

                Input(nFileNum, tmpSingle)
                h2 = tmpSingle
                WriteZW_U_D("经计算得到，考虑风荷载时，按照稳定性计算的搭设高度 [H]", False, False)
                WriteZWL_U_D(" = " & Format(tmpSingle, "###0.000") & "米。", True, False)

                ' Same optional trailing value as in the windless block, read and ignored so the
                ' next section starts at the right place.
                Input(nFileNum, nPrint)
                If nPrint = 1 Then Input(nFileNum, tmpSingle)

                .InsertString("取上面两式计算结果的最小值，", False)
                ' mdlPublic.Min picks the governing height; for example, H1 = 45.2 and h2 = 38.7
                ' print [H]=38.700米.
                .InsertLineString("脚手架允许搭设高度 [H]=" & Format(mdlPublic.Min(H1, h2), "0.000") & "米。", False)
            End If
        End With

    End Sub

    '连墙件
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reports the wall-tie check. A first type code of 0 prints the formulas only and reads no
        ' values. Any other code reads the wind load, tie area and forces, the strength and
        ' stability results, and then a second type code that picks the connection detail. The
        ' locals are reused as scratch, so their names do not say what they hold at each step.
        Dim tmpSingle As Single
        Dim nPost_AddY1 As Single, nPost_AddY2 As Single, nArea As Single
        Dim nAxialf As Single, nLOver As Single, nR1 As Single, nR2 As Single

        Dim nTmp_Int As Integer, nType As Integer
        Dim strTmp As String

        strTmp = ""
        ' The leading record is consumed and discarded, as in WriteMaxHigh.
        Input(nFileNum, strTmp)

        nType = 0

        With mdlPublic.frmTestMyControl.MyRechTxt1
            Input(nFileNum, nType)

            ' With code 0, w&k& is printed as a fixed 0.0 and nothing more is read from the file,
            ' including the connection type code that the other branch reads.
            If nType = 0 Then
                .InsertString("连墙件的轴向力计算值应按照下式计算：")
                .InsertLineString("")

                .InsertString("     N")
                WriteDownNote("l")
                .InsertString(" = N")
                WriteDownNote("lw")
                .InsertString(" + N")
                WriteDownNote("o")
                .InsertLineString("")

                .InsertString("其中  N")
                WriteDownNote("lw")
                .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：")
                .InsertLineString("")

                .InsertString("               N")
                WriteDownNote("lw")
                .InsertString(" = 1.4 × w")
                WriteDownNote("k")
                .InsertString(" × A")
                WriteDownNote("w")
                .InsertLineString("")

                .InsertString("      w")
                WriteDownNote("k")
                .InsertString(" —— 风荷载标准值，w")
                WriteDownNote("k")
                .InsertString(" = 0.0kN/m")
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")

                .InsertString("      A")
                WriteDownNote("w")
                .InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；")
                .InsertLineString("")

                .InsertString("      N")
                WriteDownNote("o")
                .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；")
                .InsertLineString("")

                .InsertString("连墙件轴向力设计值 N")
                WriteDownNote("f")
                .InsertString(" = 0.85")
                ' The symbol inserted by PowerBmp.InsertLaDing with index 5 is the one the term
                ' list below describes as the stability coefficient.
                PowerBmp.InsertLaDing(strPath, 5)
                .InsertString("A[f]")
                .InsertLineString("")

                .InsertLineString("不考虑风荷载连墙件的轴向力计算无需计算!")

            Else

                .InsertString("连墙件的轴向力计算值应按照下式计算：")
                .InsertLineString("")
                .InsertString("                 N")
                WriteDownNote("l")
                .InsertString(" = N")
                WriteDownNote("lw")
                .InsertString(" + N")
                WriteDownNote("o")
                .InsertLineString("")
                .InsertString("其中  N")
                WriteDownNote("lw")
                .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：")
                .InsertLineString("")
                .InsertString("                 N")
                WriteDownNote("lw")
                .InsertString(" = 1.4 × w")
                WriteDownNote("k")
                .InsertString(" × A")
                WriteDownNote("w")
                .InsertLineString("")
                ' Read order in this branch is w&k&, the two dimensions of the covered area, A&w&,
                ' N&o&, N&lw&, then N&l&. A later read shifted by one would print under the wrong
                ' label.
                Input(nFileNum, tmpSingle)
                .InsertString("      w")
                WriteDownNote("k")
                .InsertString(" —— 风荷载标准值，w")
                WriteDownNote("k")
                .InsertString(" = " & Format(tmpSingle, "###0.000") & "kN/m")
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                ' The two dimensions are shown multiplied, e.g. 3.60 × 4.50 = 16.200 m², but the
                ' product itself is the next value read from the file, not computed here.
                Input(nFileNum, nPost_AddY1)
                Input(nFileNum, nPost_AddY2)
                Input(nFileNum, tmpSingle)
                .InsertString("      A")
                WriteDownNote("w")
                .InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:")
                WriteSpace(21)
                .InsertString(" A")
                WriteDownNote("w")
                .InsertString(" = " & Format(nPost_AddY1, "###0.00") & "×")
                .InsertString(Format(nPost_AddY2, "###0.00"))
                .InsertString(" = " & Format(tmpSingle, "###0.000") & "m")
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                Input(nFileNum, tmpSingle)
                .InsertString("      N")
                WriteDownNote("o")
                .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N")
                WriteDownNote("o")
                .InsertString(" = " & Format(tmpSingle, "###0.000"))
                .InsertLineString("")
                Input(nFileNum, tmpSingle)
                .InsertString("经计算得到 N")
                WriteDownNote("lw")
                .InsertString(" = " & Format(tmpSingle, "###0.000") & "kN，")
                Input(nFileNum, tmpSingle)
                .InsertString("连墙件轴向力计算值 N")
                WriteDownNote("l")
                .InsertString(" = " & Format(tmpSingle, "###0.000") & "kN")
                .InsertLineString("")
                ' Only the formulas for N&f1& and N&f2& are printed here. Their values come later,
                ' after the slenderness, the coefficient and the sections are read.
                .InsertString("根据连墙件杆件强度要求，轴向力设计值 N")
                WriteDownNote("f1")
                .InsertString(" = ")
                .InsertString("0.85Ac[f]")
                .InsertLineString("")
                .InsertString("根据连墙件杆件稳定性要求，轴向力设计值 N")
                WriteDownNote("f2")
                .InsertString(" = 0.85")
                PowerBmp.InsertLaDing(strPath, 5)
                .InsertString("A[f]")
                .InsertLineString("")
                ' Length, radius of gyration and coefficient are read in that order and printed as
                ' l/i, e.g. 300.00/1.58, followed by the coefficient value from the file. No table
                ' lookup happens here.
                Input(nFileNum, nLOver)
                Input(nFileNum, nR1)
                Input(nFileNum, tmpSingle)
                .InsertString("其中 ")

                PowerBmp.InsertLaDing(strPath, 5)
                .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
                .InsertString("/i=" & Format(nLOver, "###0.00"))
                .InsertString("/" & Format(nR1, "###0.00"))
                .InsertString("的结果查表得到")
                PowerBmp.InsertLaDing(strPath, 5)
                .InsertString("=" & Format(tmpSingle, "###0.00") & "；")
                .InsertLineString("")

                ' These three values are printed as net area Ac, gross area A and design strength
                ' [f] in that order, so nAxialf holds Ac and nArea holds [f] at this step.
                Input(nFileNum, nAxialf)
                Input(nFileNum, tmpSingle)
                Input(nFileNum, nArea)
                .InsertString("     净截面面积 Ac = " & Format(nAxialf, "###0.00") & "cm")
                WriteUpNote("2")
                .InsertString("；毛截面面积 A = " & Format(tmpSingle, "###0.00") & "cm")
                WriteUpNote("2")
                .InsertString("；[f] = " & Format(nArea, "###0.00") & "N/mm")
                WriteUpNote("2")
                .InsertString("。")
                .InsertLineString("")
                ' N&f1& from the strength requirement is followed by an integer flag. 1 prints the
                ' passing message; anything else prints the failing one and clears gblnOpt, which
                ' this code never sets back to True.
                Input(nFileNum, tmpSingle)
                .InsertString("经过计算得到 N")
                WriteDownNote("f1")
                .InsertString(" = " & Format(tmpSingle, "###0.000") & "kN")
                .InsertLineString("")
                Input(nFileNum, nTmp_Int)
                If nTmp_Int = 1 Then
                    WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True)
                Else
                    WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)
                    gblnOpt = False
                End If

                .InsertLineString("")

                SetDefault(False)

                ' The stability check N&f2& follows the same value-then-flag pattern as the
                ' strength check.
                Input(nFileNum, tmpSingle)
                .InsertString("经过计算得到 N")
                WriteDownNote("f2")
                .InsertString(" = " & Format(tmpSingle, "###0.000") & "kN")
                .InsertLineString("")
                Input(nFileNum, nTmp_Int)
                If nTmp_Int = 1 Then
                    WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True)
                Else
                    WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!建议减小步距或纵距，风荷载体形系数!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("")

                SetDefault(False)

                ' The second type code picks the tie connection. 0 is a single fastener, 1 a butt
                ' weld, 2 ordinary bolts, 3 expansion bolts, 4 to 6 pictures only, and 7 a double
                ' fastener; any other value writes nothing further.
                Input(nFileNum, nType)
                If nType = 0 Then
                    '单、双扣件，20080914
                    .InsertString("连墙件采用扣件与墙体连接。")
                    .InsertLineString("")
                    ' The flag is read before the computed N&1& and is three-way. 1 means within
                    ' the 8.0kN single-fastener limit, 0 means over it but within 12.0kN for
                    ' double fasteners, and any other value means over both. For example, 9.500
                    ' with flag 0 prints the double-fastener hint; both failing outcomes clear
                    ' gblnOpt.
                    Input(nFileNum, nTmp_Int)
                    Input(nFileNum, tmpSingle)
                    If nTmp_Int = 1 Then
                        WriteW("经过计算得到 N&1&=" & Format(tmpSingle, "###0.000") & "kN 小于扣件的抗滑力8.0kN，", True, False)
                        WriteW("连墙件单扣件满足要求!", True, True)
                    Else
                        If nTmp_Int = 0 Then
                            ''计算出来的这个值是单扣件的输出结果
                            WriteW("经过计算得到 N&1&=" & Format(tmpSingle, "###0.000") & "kN 大于扣件抗滑力8.0kN，但小于双扣件12.0kN", False, False, True)
                            WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                            gblnOpt = False
                        Else
                            WriteW("经过计算得到 N&1&=" & Format(tmpSingle, "###0.000") & "kN 大于扣件抗滑力8.0kN，且大于双扣件12.0kN", False, False, True)
                            WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                            gblnOpt = False
                        End If
                    End If
                    .InsertLineString("")

                    WriteSpace(16)
                    ' IndexLian 0 takes the _1 picture regardless of NumBigPole. Otherwise
                    ' NumBigPole 1 takes _3 and any other value takes _2.
                    If IndexLian = 0 Then
                        ''1=搭设的立杆采用双管立杆
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_1.BMP", 100, 100, True)
                    ElseIf NumBigPole = 1 Then '单管单横杆
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_3.BMP", 100, 100, True)
                    Else
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_2.BMP", 100, 100, True)
                    End If
                    SetDefault(False)
                    WriteSpace(16)

                    .InsertString("连墙件扣件连接示意图")
                    .InsertLineString("")

                ElseIf nType = 1 Then
                    .InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下")
                    .InsertLineString("")

                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True)
                    SetDefault(False)

                    ' Six values are read in order: axial force N in newtons, diameter, perimeter
                    ' l&w&, thickness t, resulting weld stress, and allowable strength.
                    Input(nFileNum, tmpSingle)
                    Input(nFileNum, nLOver)
                    Input(nFileNum, nR1)
                    Input(nFileNum, nR2)
                    Input(nFileNum, nArea)
                    Input(nFileNum, nAxialf)
                    ' The force is divided by 1000 only for the kN label. The stress line shows it
                    ' in newtons, e.g. 3.1416×48.0 = 150.80 and 10000/(150.80×3.50) = 18.95 N/mm².
                    .InsertString("其中 N为连墙件的轴向拉力，N=" & Format(tmpSingle / 1000, "###0.000") & "kN；")
                    .InsertLineString("")

                    .InsertString("     l")
                    WriteDownNote("w")
                    .InsertString("为连墙件的周长，取3.1416×" & Format(nLOver, "###0.0"))
                    .InsertString("=" & Format(nR1, "###0.00") & "mm；")
                    .InsertLineString("")
                    .InsertString("     t为连墙件的厚度，t=" & Format(nR2, "###0.00") & "mm；")
                    .InsertLineString("")
                    .InsertString("     f")
                    WriteDownNote("t")
                    .InsertString("或f")
                    WriteDownNote("c")
                    .InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(nAxialf, "###0.0") & "N/mm")
                    WriteUpNote("2")
                    .InsertString("；")
                    .InsertLineString("")

                    .InsertString("经过焊缝抗拉强度")
                    PowerBmp.InsertLaDing(strPath, 6)
                    .InsertString(" = " & Format(tmpSingle, "###0.00"))
                    .InsertString("/(" & Format(nR1, "###0.00"))
                    .InsertString("×" & Format(nR2, "###0.00"))
                    .InsertString(") = " & Format(nArea, "###0.00") & "N/mm")
                    WriteUpNote("2")
                    .InsertString("。")
                    .InsertLineString("")
                    ' Pass flag for the weld; any value other than 1 prints the failing message
                    ' and clears gblnOpt.
                    Input(nFileNum, nTmp_Int)
                    If nTmp_Int = 1 Then
                        WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True)
                    Else
                        WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertLineString("")
                    SetDefault(False)

                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True)

                    SetDefault(False)
                    WriteSpace(16)
                    .InsertString("连墙件对接焊缝连接示意图")
                    .InsertLineString("")


                ElseIf nType = 2 Then
                    ' Types 2 to 6 read nothing more from the file. They only add a reference line
                    ' or a picture and caption.
                    .InsertString("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。")
                    .InsertLineString("")

                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True)
                    SetDefault(False)
                    WriteSpace(16)

                    .InsertString("连墙件普通螺栓连接示意图")
                    .InsertLineString("")

                ElseIf nType = 3 Then
                    .InsertString("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。")
                    .InsertLineString("")

                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True)
                    SetDefault(False)
                    WriteSpace(16)

                    .InsertString("连墙件膨胀螺栓连接示意图")
                    .InsertLineString("")

                ElseIf nType = 4 Then
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True)
                    SetDefault(False)
                    WriteSpace(16)

                    .InsertString("连墙件连接示意图")
                    .InsertLineString("")

                ElseIf nType = 5 Then
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True)
                    SetDefault(False)
                    WriteSpace(16)

                    .InsertString("连墙件拉结楼板预埋钢管示意图")
                    .InsertLineString("")

                ElseIf nType = 6 Then
                    WriteSpace(16)
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True)
                    SetDefault(False)
                    WriteSpace(16)

                    .InsertString("连墙件拉结楼板焊接钢管示意图")
                    .InsertLineString("")


                ElseIf nType = 7 Then

                    '连墙件采用扣件与墙体连接时，连墙件计算中钢管与扣件间的抗滑移承载力要满足要求。

                    .InsertString("连墙件采用双扣件与墙体连接。")
                    .InsertLineString("")
                    ' The double-fastener case has only a two-way flag: 1 is within 12.0kN, and
                    ' anything else fails and clears gblnOpt.
                    Input(nFileNum, nTmp_Int)
                    Input(nFileNum, tmpSingle)

                    If nTmp_Int = 1 Then
                        WriteW("经过计算得到 N&1&=" & Format(tmpSingle, "###0.000") & "kN 小于双扣件的抗滑力12.0kN，", True, False)
                        WriteW("连墙件双扣件满足要求!", True, True)
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(tmpSingle, "###0.000") & "kN 大于双扣件的抗滑力12.0kN", False, False, True)
                        WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertLineString("")

                    WriteSpace(16)

                    ' Same picture choice by IndexLian and NumBigPole as the single-fastener case,
                    ' using the Lian_7 images.
                    If IndexLian = 0 Then
                        ''1=搭设的立杆采用双管立杆
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_1.BMP", 100, 100, True)
                    ElseIf NumBigPole = 1 Then '单管单横杆
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_3.BMP", 100, 100, True)
                    Else
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_2.BMP", 100, 100, True)
                    End If

                    SetDefault(False)
                    WriteSpace(16)

                    .InsertString("连墙件双扣件连接示意图")
                    .InsertLineString("")


                End If
            End If

        End With


    End Sub

End Class
