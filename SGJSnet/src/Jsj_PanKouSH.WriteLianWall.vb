Partial Public Class Jsj_PanKouSH : Inherits ClsBK

    'WriteLianWall*********************************************************************************
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)
        'nFileNum:文件号码  strPath:执行文件夹路径(BMP文件夹上一个文件夹)
        Dim fRelat_L_Opt As Single      '读入的数值
        ' fRelat_L_Opt and fRelat_L_Optb work as a scratch pair. They hold the two spacings behind
        ' the windward area, then the length and radius of the slenderness ratio, then the net
        ' area and the strength value, and in the weld case the tension and the diameter.
        Dim fRelat_L_Optb As Single     '读入的数值
        ' These four weld values are read only when the connection code selects the weld. They are
        ' printed straight from the file, and none of them is computed here.
        Dim fHan_Zh_Ro_RO As Single     '连墙件的周长
        Dim fHan_Las_Thickn As Single   '连墙件的厚度
        Dim fHan_Sigma As Single        '焊缝抗拉强度计算值
        Dim fHan_StrenT_Load As Single  '对接焊缝的抗拉或抗压强度
        ' fLoad_WK is overwritten by almost every single-value read in turn, so each value is
        ' printed before the next Input replaces it.
        Dim fLoad_WK As Single          '读入的数值
        ' Holds the result flag for the fastener and weld checks. Only 1 is treated as a pass.
        Dim nMark_JieGuo As Integer     '计算结果的判断
        ' This one Integer serves four fields in sequence: the wind flag, the strength pass flag,
        ' the stability pass flag and the connection code. Each earlier value is gone once the
        ' next one is read.
        Dim nLianWall_Opt As Integer    '是否考虑风荷载、计算结果或连墙件的类型
        Dim strValue As String = ""
        ' Writes the wall-tie section. It reads the section's block from file number nFileNum one
        ' field at a time and appends formatted text to frmTestMyControl.MyRechTxt1. Each indexed
        ' symbol is built from a letter followed by a separate WriteDownNote or WriteUpNote call.
        ' The leading label is read and dropped, but it must still be consumed so that the next
        ' Input lands on the wind flag.
        Call Input(nFileNum, strValue)    '工程名称
        '******************************************************************************************
        With frmTestMyControl.MyRechTxt1
            ' Input reads fields strictly in sequence, so every read in this method must follow
            ' the order in which the file was written. One read too many or too few shifts every
            ' later value, including those read by the next section.
            Call Input(nFileNum, nLianWall_Opt)  '是否考虑风荷载
            ' Flag 0 writes the formulas with w_k fixed at 0.0 and then stops, so in that case the
            ' file block holds only the label and the flag. Any non-zero flag expects the full
            ' numeric block handled by the Else branch.
            If nLianWall_Opt = 0 Then
                .InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                .InsertLineString("", False)
                .InsertString("     N", False)
                Call WriteDownNote("l", False)
                .InsertString(" = N", False)
                Call WriteDownNote("lw", False)
                .InsertString(" + N", False)
                Call WriteDownNote("o", False)
                .InsertLineString("", False)
                .InsertString("其中  N", False)
                Call WriteDownNote("lw", False)
                .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                .InsertLineString("", False)
                .InsertString("               N", False)
                Call WriteDownNote("lw", False)
                ' The wind factor 1.4 is a literal in this method, while WriteLianWall prints
                ' gfLiveL_XiShu in the same place.
                .InsertString(" = 1.4 × w", False)
                Call WriteDownNote("k", False)
                .InsertString(" × A", False)
                Call WriteDownNote("w", False)
                .InsertLineString("", False)
                .InsertString("      w", False)
                Call WriteDownNote("k", False)
                .InsertString(" —— 风荷载标准值，w", False)
                Call WriteDownNote("k", False)
                .InsertString(" = 0.0kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("      A", False)
                Call WriteDownNote("w", False)
                .InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", False)
                .InsertLineString("", False)
                .InsertString("      N", False)
                Call WriteDownNote("o", False)
                .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", False)
                .InsertLineString("", False)
                .InsertString("连墙件轴向力设计值 N", False)
                Call WriteDownNote("f", False)
                .InsertString(" = 0.85", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("A[f]", False)
                .InsertLineString("", False)
                ' With no wind the section ends here. No pass flag, connection code or diagram is
                ' read, and gblnOpt is left untouched.
                .InsertLineString("不考虑风荷载连墙件的轴向力计算无需计算!", False)
            Else
                .InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                .InsertLineString("", False)
                .InsertString("                 N", False)
                Call WriteDownNote("l", False)
                .InsertString(" = N", False)
                Call WriteDownNote("lw", False)
                .InsertString(" + N", False)
                Call WriteDownNote("o", False)
                .InsertLineString("", False)
                .InsertString("其中  N", False)
                Call WriteDownNote("lw", False)
                .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                .InsertLineString("", False)
                .InsertString("                 N", False)
                Call WriteDownNote("lw", False)
                .InsertString(" = 1.4 × w", False)
                Call WriteDownNote("k", False)
                .InsertString(" × A", False)
                Call WriteDownNote("w", False)
                .InsertLineString("", False)
                ' After a non-zero flag the fields come in this order: w_k, the two spacings, A_w,
                ' N_o, N_lw, N_l, then length, radius and φ, the three section values, N_f1 and
                ' its flag, the second force and its flag, and finally the connection code with
                ' its own fields.
                Call Input(nFileNum, fLoad_WK)      '风荷载标准值
                .InsertString("      w", False)
                Call WriteDownNote("k", False)
                .InsertString(" —— 风荷载标准值，w", False)
                Call WriteDownNote("k", False)
                .InsertString(" = " & Format(fLoad_WK, "###0.000") & "kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                ' A_w is read after its two factors and printed as read, so the product is not
                ' recomputed here. If the writer rounds differently, the printed product and the
                ' printed A_w can disagree in the last digit.
                Call Input(nFileNum, fRelat_L_Opt)
                Call Input(nFileNum, fRelat_L_Optb)
                Call Input(nFileNum, fLoad_WK)       '迎风面积
                .InsertString("      A", False)
                Call WriteDownNote("w", False)
                .InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False)
                ' Indents the A_w line so that it sits under the description on the line before.
                Call WriteSpace(21, False)
                .InsertString(" A", False)
                Call WriteDownNote("w", False)
                .InsertString(" = " & Format(fRelat_L_Opt, "###0.00") & "×", False)
                .InsertString(Format(fRelat_L_Optb, "###0.00"), False)
                .InsertString(" = " & Format(fLoad_WK, "###0.000") & "m", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                ' w_k, the spacings and A_w have all been printed by now, so fLoad_WK can take
                ' N_o.
                Call Input(nFileNum, fLoad_WK)
                .InsertString("      N", False)
                Call WriteDownNote("o", False)
                .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False)
                Call WriteDownNote("o", False)
                .InsertString(" = " & Format(fLoad_WK, "###0.000"), False)
                .InsertLineString("", False)
                ' N_lw comes before N_l. Swapping these two reads would print the total as the
                ' wind part.
                Call Input(nFileNum, fLoad_WK)
                .InsertString("经计算得到 N", False)
                Call WriteDownNote("lw", False)
                .InsertString(" = " & Format(fLoad_WK, "###0.000") & "kN，", False)
                Call Input(nFileNum, fLoad_WK)
                .InsertString("连墙件轴向力计算值 N", False)
                Call WriteDownNote("l", False)
                .InsertString(" = " & Format(fLoad_WK, "###0.000") & "kN", False)
                .InsertLineString("", False)
                ' Both design-force formulas are printed before any of their inputs are read, so
                ' they are fixed text rather than a trace of the numbers.
                .InsertString("根据连墙件杆件强度要求，轴向力设计值 N", False)
                Call WriteDownNote("f1", False)
                .InsertString(" = ", False)
                .InsertString("An[f]", False)
                .InsertLineString("", False)
                .InsertString("根据连墙件杆件稳定性要求，轴向力设计值 N", False)
                Call WriteDownNote("f2", False)
                .InsertString(" = ", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("A[f]", False)
                .InsertLineString("", False)
                '稳定系数
                Call Input(nFileNum, fRelat_L_Opt)
                Call Input(nFileNum, fRelat_L_Optb)
                Call Input(nFileNum, fLoad_WK)
                ' Length, radius and φ were read in that order. The ratio is printed as its two
                ' operands, not as their quotient, and φ is the file value.
                .InsertString("其中 ", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                .InsertString("/i=" & Format(fRelat_L_Opt, "###0.00"), False)
                .InsertString("/" & Format(fRelat_L_Optb, "###0.00"), False)
                .InsertString("的结果查表得到", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" & Format(fLoad_WK, "###0.00") & "；", False)
                .InsertLineString("", False)
                ' The three reads land in three different variables. The print below therefore
                ' takes the net area from fRelat_L_Opt, the gross area from fLoad_WK and [f] from
                ' fRelat_L_Optb. Keep these pairings if the read order changes.
                Call Input(nFileNum, fRelat_L_Opt)     '净截面面积
                Call Input(nFileNum, fLoad_WK)         '毛截面面积
                Call Input(nFileNum, fRelat_L_Optb)    '强度设计值
                .InsertString("     净截面面积 An = " & Format(fRelat_L_Opt, "###0.00") & "cm", False)
                Call WriteUpNote("2", False)
                .InsertString("；毛截面面积 A = " & Format(fLoad_WK, "###0.00") & "cm", False)
                Call WriteUpNote("2", False)
                .InsertString("；[f] = " & Format(fRelat_L_Optb, "###0.00") & "N/mm", False)
                Call WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
                '确定轴向力:
                Call Input(nFileNum, fLoad_WK)
                ' Only N_f1 is printed here. The comparison with N_l is made when the file is
                ' written, and only its outcome arrives in the next field.
                .InsertString("经过计算得到 N", False)
                Call WriteDownNote("f1", False)
                .InsertString(" = " & Format(fLoad_WK, "###0.000") & "kN", False)
                .InsertLineString("", False)
                ' A flag of 1 prints the pass line. Any other value, including 0, prints the
                ' failure and clears gblnOpt, and nothing in this method sets it back to True.
                Call Input(nFileNum, nLianWall_Opt)
                If nLianWall_Opt = 1 Then
                    Call WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    Call WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                ' Every WriteW verdict in this method is followed by SetDefault before ordinary
                ' text resumes. Keep that pairing when adding a verdict.
                Call SetDefault(False)
                ' The stability force is read here and its pass flag follows, in the same
                ' force-then-flag order used for N_f1.
                Call Input(nFileNum, fLoad_WK)
                .InsertString("经过计算得到 N", False)
                Call WriteDownNote("f", False)
                .InsertString(" = " & Format(fLoad_WK, "###0.000") & "kN", False)
                .InsertLineString("", False)
                Call Input(nFileNum, nLianWall_Opt)
                If nLianWall_Opt = 1 Then
                    Call WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    Call WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                Call SetDefault(False)
                '插入连墙件
                Call Input(nFileNum, nLianWall_Opt)    '连墙件的类型
                ' In this layout code 0 is a fastener, 1 a butt weld, 2 and 3 bolts, and 4 to 7
                ' diagrams only. Only codes 0 and 1 read further values.
                If nLianWall_Opt = 0 Then
                    .InsertString("连墙件采用扣件与墙体连接。", False)
                    .InsertLineString("", False)
                    ' The fastener block holds a flag and then the force. Flag 1 prints the pass
                    ' line against 8.0 kN, and every other value prints the failure; there is no
                    ' middle outcome.
                    Call Input(nFileNum, nMark_JieGuo)        '计算的结果
                    Call Input(nFileNum, fLoad_WK)
                    If nMark_JieGuo = 1 Then
                        Call WriteW("经过计算得到 N&1&=" & Format(fLoad_WK, "###0.000") & "kN 小于扣件的抗滑力8.0kN，满足要求！", True, True, False)
                    Else
                        Call WriteW("经过计算得到 N&1&=" & Format(fLoad_WK, "###0.000") & "kN 大于扣件的抗滑力8.0kN，不满足要求", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)           '空格
                    ' IndexLian and NumBigPole are not read from the file. They are class state
                    ' that must already be set when this runs, and IndexLian 0 takes priority over
                    ' NumBigPole.
                    If IndexLian = 0 Then
                        ' The path is strPath followed directly by "BMP\", so strPath must end
                        ' with a path separator for the image to be found.
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_1.BMP", 100, 100, True, False)           '插入BMP图形
                    ElseIf NumBigPole = 1 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_3.BMP", 100, 100, True, False)           '插入BMP图形
                    Else
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_2.BMP", 100, 100, True, False)           '插入BMP图形
                    End If
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    .InsertString("连墙件扣件连接示意图", False)
                    .InsertLineString("", False)
                ElseIf nLianWall_Opt = 1 Then
                    ' The weld case writes its formula diagram first and only then reads its six
                    ' values, so the diagram does not depend on the file.
                    .InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)           '空格
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)           '插入BMP图形
                    Call SetDefault(False)
                    ' Six values in fixed order: tension in N, diameter, circumference, thickness,
                    ' computed stress and weld strength. All of them are printed as read.
                    Call Input(nFileNum, fRelat_L_Opt)          '轴向拉力
                    Call Input(nFileNum, fRelat_L_Optb)         '连墙件的直径
                    Call Input(nFileNum, fHan_Zh_Ro_RO)         '连墙件的周长
                    Call Input(nFileNum, fHan_Las_Thickn)       '连墙件的厚度
                    Call Input(nFileNum, fHan_Sigma)            '焊缝抗拉强度计算值
                    Call Input(nFileNum, fHan_StrenT_Load)      '对接焊缝的抗拉或抗压强度
                    ' The tension is shown in kN here but in N inside the stress expression
                    ' further down.
                    .InsertString("其中 N为连墙件的轴向拉力，N=" & Format(fRelat_L_Opt / 1000, "###0.000") & "kN；", False)
                    .InsertLineString("", False)
                    .InsertString("     l", False)
                    Call WriteDownNote("w", False)
                    ' The circumference is printed as 3.1416 × d followed by the value read. For
                    ' example, d = 42.0 mm shows 3.1416×42.0=131.95 mm.
                    .InsertString("为连墙件的周长，取3.1416×" & Format(fRelat_L_Optb, "###0.0"), False)
                    .InsertString("=" & Format(fHan_Zh_Ro_RO, "###0.00") & "mm；", False)
                    .InsertLineString("", False)
                    .InsertString("     t为连墙件的厚度，t=" & Format(fHan_Las_Thickn, "###0.00") & "mm；", False)
                    .InsertLineString("", False)
                    .InsertString("     f", False)
                    Call WriteDownNote("t", False)
                    .InsertString("或f", False)
                    Call WriteDownNote("c", False)
                    .InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(fHan_StrenT_Load, "###0.0") & "N/mm", False)
                    Call WriteUpNote("2", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    .InsertString("经过焊缝抗拉强度", False)
                    Call PowerBmp.InsertLaDing(strPath, 6, False)
                    ' The stress line prints N/(l_w×t) = σ, with σ taken from the file. For
                    ' example, 5000.00/(131.95×2.50) = 15.16 N/mm².
                    .InsertString(" = " & Format(fRelat_L_Opt, "###0.00"), False)
                    .InsertString("/(" & Format(fHan_Zh_Ro_RO, "###0.00"), False)
                    .InsertString("×" & Format(fHan_Las_Thickn, "###0.00"), False)
                    .InsertString(") = " & Format(fHan_Sigma, "###0.00") & "N/mm", False)
                    Call WriteUpNote("2", False)
                    .InsertString("。", False)
                    .InsertLineString("", False)
                    ' The weld pass flag comes after all six values. 1 passes, and any other value
                    ' fails and clears gblnOpt.
                    Call Input(nFileNum, nMark_JieGuo)       '计算的结果
                    If nMark_JieGuo = 1 Then
                        Call WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                    Else
                        Call WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertLineString("", False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    ' A second diagram, Lian_1, follows the verdict. It is separate from the
                    ' formula diagram inserted above.
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)           '插入BMP图形
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    .InsertString("连墙件对接焊缝连接示意图", False)
                    .InsertLineString("", False)
                ElseIf nLianWall_Opt = 2 Then
                    ' Codes 2 and 3 print fixed text and a diagram and read nothing more from the
                    ' file.
                    .InsertString("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)           '空格
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)           '插入BMP图形
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    .InsertString("连墙件普通螺栓连接示意图", False)
                    .InsertLineString("", False)
                ElseIf nLianWall_Opt = 3 Then
                    .InsertString("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)           '空格
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)           '插入BMP图形
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    .InsertString("连墙件膨胀螺栓连接示意图", False)
                    .InsertLineString("", False)
                ElseIf nLianWall_Opt = 4 Then
                    ' Codes 4 to 7 insert only a diagram and a caption. A code outside 0 to 7
                    ' matches no branch, so the section ends with nothing written or read after
                    ' the code.
                    Call WriteSpace(16, False)           '空格
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)           '插入BMP图形
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    .InsertString("连墙件连接示意图", False)
                    .InsertLineString("", False)
                ElseIf nLianWall_Opt = 5 Then
                    Call WriteSpace(16, False)           '空格
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)           '插入BMP图形
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                    .InsertLineString("", False)
                ElseIf nLianWall_Opt = 6 Then
                    Call WriteSpace(16, False)           '空格
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)           '插入BMP图形
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                    .InsertLineString("", False)
                ElseIf nLianWall_Opt = 7 Then
                    Call WriteSpace(16, False)           '空格
                    ' Code 7 picks among the Lian_7 diagrams using the same IndexLian and
                    ' NumBigPole test as code 0.
                    If IndexLian = 0 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_1.BMP", 100, 100, True, False)           '插入BMP图形
                    ElseIf NumBigPole = 1 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_3.BMP", 100, 100, True, False)           '插入BMP图形
                    Else
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_2.BMP", 100, 100, True, False)           '插入BMP图形
                    End If
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    .InsertString("连墙件双扣件连接示意图", False)
                    .InsertLineString("", False)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes the wall-tie section from nFileNum into MyRechTxt1 in the same overall order as
    ''' WriteLianWall_bak. Here each line is a single string passed to WriteZWL_U_D, with
    ''' &amp;x&amp; and #x# markers where WriteLianWall_bak makes separate WriteDownNote and
    ''' WriteUpNote calls. The connection codes differ between the two methods: here 0 and 1 are
    ''' fasteners, 2 is the weld, and 3 to 7 each read a fastener check before their diagram. A file
    ''' laid out for one method therefore cannot be read by the other.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)
        'nFileNum:文件号码  strPath:执行文件夹路径(BMP文件夹上一个文件夹)
        Dim fRelat_L_Opt As Single      '读入的数值
        Dim fRelat_L_Optb As Single     '读入的数值
        Dim fHan_Zh_Ro_RO As Single     '连墙件的周长
        Dim fHan_Las_Thickn As Single   '连墙件的厚度
        Dim fHan_Sigma As Single        '焊缝抗拉强度计算值
        Dim fHan_StrenT_Load As Single  '对接焊缝的抗拉或抗压强度
        ' fLoad_WK carries, in turn, w_k, A_w, N_o, N_lw, N_l, φ, the gross area, N_f1, N_f2 and
        ' the fastener force. Each is printed before it is overwritten.
        Dim fLoad_WK As Single          '读入的数值
        ' For a single fastener this flag distinguishes three outcomes and for a double fastener
        ' two. In the weld case only 1 passes.
        Dim nMark_JieGuo As Integer     '计算结果的判断
        Dim nLianWall_Opt As Integer    '是否考虑风荷载、计算结果或连墙件的类型
        Dim strValue As String = ""
        ' Wall tie section. The layout of its reads depends on the wind flag and the connection
        ' type.
        Call Input(nFileNum, strValue)    '工程名称
        '******************************************************************************************
        With frmTestMyControl.MyRechTxt1
            ' A flag of 0 prints fixed text only, with w_k shown as 0.0, and reads nothing more.
            ' In that case the file block is just the label and this flag.
            Call Input(nFileNum, nLianWall_Opt)  '是否考虑风荷载
            If nLianWall_Opt = 0 Then
                ' Both branches start with the same four formula lines. Only the Else branch goes
                ' on to read values, so when wind is off no verdict is written and gblnOpt is not
                ' changed.
                Call WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                Call WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
                Call WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                ' The wind factor in the text comes from gfLiveL_XiShu, not from the file.
                Call WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
                Call WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True, False)
                Call WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
                Call WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)
                Call WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True, False)
                ' This is the last line of the no-wind case. The connection code and the diagrams
                ' are not reached.
                Call WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True, False)
            Else
                Call WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                Call WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
                Call WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                Call WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
                ' From here up to the connection code, the read order matches WriteLianWall_bak
                ' field for field: w_k, two spacings, A_w, N_o, N_lw, N_l, length, radius, φ, the
                ' three section values, N_f1 and its flag, N_f2 and its flag.
                Call Input(nFileNum, fLoad_WK)      '风荷载标准值
                Call WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(fLoad_WK, "###0.000") & "kN/m#2#；", True, False)
                ' The spacings are read after w_k has been printed. The A_w read then reuses
                ' fLoad_WK, so w_k is gone by the time the area line is written.
                Call Input(nFileNum, fRelat_L_Opt)
                Call Input(nFileNum, fRelat_L_Optb)
                Call Input(nFileNum, fLoad_WK)       '迎风面积
                Call WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
                Call WriteSpace(21, False)
                ' The area is printed as the product of two spacings. For example, 3.60 × 3.00 =
                ' 10.800 m².
                Call WriteZWL_U_D(" A&w& = " & Format(fRelat_L_Opt, "###0.00") & "×" & Format(fRelat_L_Optb, "###0.00") & " = " & Format(fLoad_WK, "###0.000") & "m#2#；", True, False)
                ' N_o, N_lw and N_l are all file values. They are not summed here, so a mismatch
                ' between them would be printed as it stands.
                Call Input(nFileNum, fLoad_WK)
                Call WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " & Format(fLoad_WK, "###0.000"), True, False)
                ' N_lw is read first and N_l = N_lw + N_o second. Example: 1.4 × 0.300 × 10.8 =
                ' 4.536 kN, plus N_o = 3.0 gives 7.536 kN.
                Call Input(nFileNum, fLoad_WK)
                Call WriteZWL_U_D("经计算得到 N&lw& = " & Format(fLoad_WK, "###0.000") & "kN，", True, False)
                Call Input(nFileNum, fLoad_WK)
                Call WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(fLoad_WK, "###0.000") & "kN", True, False)
                ' The γ0 divisor is shown only when nMark_GuiFan is 0, 2 or 3. It changes only the
                ' text, because N_f1 and N_f2 are read from the file.
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                    ' A&c& and [f] in these formulas are filled in only by the section values read
                    ' further down. The formula lines themselves contain no numbers.
                    Call WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True, False)
                    Call WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
                Else
                    Call WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                    Call WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
                End If
                '稳定系数
                Call Input(nFileNum, fRelat_L_Opt)
                Call Input(nFileNum, fRelat_L_Optb)
                Call Input(nFileNum, fLoad_WK)
                ' Length and radius are printed side by side as l/i. φ is the value read, not
                ' computed here.
                Call WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" & Format(fRelat_L_Opt, "###0.00") & "/" & Format(fRelat_L_Optb, "###0.00") & "的结果查表得到φ=" & Format(fLoad_WK, "###0.00") & "；", True, False)
                ' The three section values land in three variables in the order net, gross,
                ' strength. The line below must keep net with fRelat_L_Opt, gross with fLoad_WK
                ' and [f] with fRelat_L_Optb.
                Call Input(nFileNum, fRelat_L_Opt)     '净截面面积
                Call Input(nFileNum, fLoad_WK)         '毛截面面积
                Call Input(nFileNum, fRelat_L_Optb)    '强度设计值
                Call WriteZWL_U_D("     净截面面积 Ac = " & Format(fRelat_L_Opt, "###0.00") & "cm#2#；毛截面面积 A = " & Format(fLoad_WK, "###0.00") & "cm#2#；[f] = " & Format(fRelat_L_Optb, "###0.00") & "N/mm#2#。", True, False)
                '确定轴向力:
                Call Input(nFileNum, fLoad_WK)
                ' A verdict flag follows each force, so the file holds N_f1, flag, N_f2, flag in
                ' that order.
                Call WriteZWL_U_D("经过计算得到 N&f1& = " & Format(fLoad_WK, "###0.000") & "kN", True, False)
                ' nLianWall_Opt is reused three times: first as the wind flag, then as two pass
                ' flags, then as the connection type.
                Call Input(nFileNum, nLianWall_Opt)
                ' The inequality shown in the text is set by the flag, not by comparing N_f1 with
                ' N_l here. Flag 1 prints ">", and anything else prints "<" and clears gblnOpt.
                If nLianWall_Opt = 1 Then
                    Call WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    Call WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If
                ' This empty WriteZWL_U_D call takes the place that .InsertLineString("") holds in
                ' WriteLianWall_bak, after the verdict and before SetDefault.
                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
                Call Input(nFileNum, fLoad_WK)
                Call WriteZWL_U_D("经过计算得到 N&f2& = " & Format(fLoad_WK, "###0.000") & "kN", True, False)
                ' Second pass flag, for stability. As above, only 1 passes.
                Call Input(nFileNum, nLianWall_Opt)
                If nLianWall_Opt = 1 Then
                    Call WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    Call WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
                '插入连墙件
                Call Input(nFileNum, nLianWall_Opt)    '连墙件的类型
                ' Code 0 is a single fastener, 1 a double fastener and 2 a weld. Every other code
                ' shares one fastener check and then picks a diagram by code.
                If nLianWall_Opt = 0 Then
                    Call WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)
                    ' There are three outcomes. 1 means at most 8 kN. 0 means between 8 and 12 kN.
                    ' Any other value means above 12 kN. Only 1 passes.
                    Call Input(nFileNum, nMark_JieGuo)        '计算的结果
                    Call Input(nFileNum, fLoad_WK)
                    If nMark_JieGuo = 1 Then
                        Call WriteW("经过计算得到 N&1&=" & Format(fLoad_WK, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        Call WriteW("连墙件单扣件满足要求!", True, True, False)
                    Else
                        If nMark_JieGuo = 0 Then
                            Call WriteW("经过计算得到 N&1&=" & Format(fLoad_WK, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                            Call WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                            ' Both failing outcomes clear gblnOpt. So the advice to consider
                            ' double fasteners still marks the whole calculation as failing.
                            gblnOpt = False
                        Else
                            Call WriteW("经过计算得到 N&1&=" & Format(fLoad_WK, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                            Call WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                            gblnOpt = False
                        End If
                    End If
                    Call WriteZWL_U_D("", True, False)
                    Call WriteSpace(16, False)           '空格
                    ' IndexLian 0 picks the "_1" diagram. Otherwise NumBigPole 1 picks "_3", and
                    ' every other count picks "_2".
                    If IndexLian = 0 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_1.BMP", 100, 100, True, False)           '插入BMP图形
                    ElseIf NumBigPole = 1 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_3.BMP", 100, 100, True, False)           '插入BMP图形
                    Else
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_0_2.BMP", 100, 100, True, False)           '插入BMP图形
                    End If
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    Call WriteZWL_U_D("连墙件扣件连接示意图", True, False)
                ElseIf nLianWall_Opt = 1 Then
                    Call WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)
                    ' The double-fastener block has the same flag-then-force layout as code 0 but
                    ' only two outcomes. 1 passes against 12.0 kN, and any other value fails and
                    ' clears gblnOpt.
                    Call Input(nFileNum, nMark_JieGuo)        '计算的结果
                    Call Input(nFileNum, fLoad_WK)
                    If nMark_JieGuo = 1 Then
                        Call WriteW("经过计算得到 N&1&=" & Format(fLoad_WK, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                        Call WriteW("连墙件双扣件满足要求!", True, True, False)
                    Else
                        Call WriteW("经过计算得到 N&1&=" & Format(fLoad_WK, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                        Call WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If
                    Call WriteZWL_U_D("", True, False)
                    Call WriteSpace(16, False)           '空格
                    ' Code 1 uses the Lian_7 diagram set, which WriteLianWall_bak shows for its
                    ' code 7. The choice between them uses the same IndexLian and NumBigPole test
                    ' as code 0.
                    If IndexLian = 0 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_1.BMP", 100, 100, True, False)           '插入BMP图形
                    ElseIf NumBigPole = 1 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_3.BMP", 100, 100, True, False)           '插入BMP图形
                    Else
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_7_2.BMP", 100, 100, True, False)           '插入BMP图形
                    End If
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    Call WriteZWL_U_D("连墙件双扣件连接示意图", True, False)
                ElseIf nLianWall_Opt = 2 Then
                    Call WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                    Call WriteSpace(16, False)           '空格
                    ' The formula diagram is inserted before any weld value is read.
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)           '插入BMP图形
                    Call SetDefault(False)
                    Call Input(nFileNum, fRelat_L_Opt)          '轴向拉力
                    Call Input(nFileNum, fRelat_L_Optb)         '连墙件的直径
                    Call Input(nFileNum, fHan_Zh_Ro_RO)         '连墙件的周长
                    Call Input(nFileNum, fHan_Las_Thickn)       '连墙件的厚度
                    Call Input(nFileNum, fHan_Sigma)            '焊缝抗拉强度计算值
                    Call Input(nFileNum, fHan_StrenT_Load)      '对接焊缝的抗拉或抗压强度
                    ' The tension is read in N and shown divided by 1000 as kN. σ = N/(l_w×t). For
                    ' example, 7536/(150.80 × 3.00) = 16.66 N/mm².
                    Call WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" & Format(fRelat_L_Opt / 1000, "###0.000") & "kN；", True, False)
                    ' l_w = 3.1416 × d. For example, a diameter of 48.0 mm gives 150.80 mm.
                    Call WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" & Format(fRelat_L_Optb, "###0.0") & "=" & Format(fHan_Zh_Ro_RO, "###0.00") & "mm；", True, False)
                    Call WriteZWL_U_D("     t为连墙件的厚度，t=" & Format(fHan_Las_Thickn, "###0.00") & "mm；", True, False)
                    ' The weld strength is printed to one decimal, while the thickness,
                    ' circumference and stress use two.
                    Call WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" & Format(fHan_StrenT_Load, "###0.0") & "N/mm#2#；", True, False)
                    ' σ is printed from fHan_Sigma as read. The expression before it is shown, not
                    ' evaluated.
                    Call WriteZWL_U_D("经过计算焊缝抗拉强度σ = " & Format(fRelat_L_Opt, "###0.00") & "/(" & Format(fHan_Zh_Ro_RO, "###0.00") & "×" & Format(fHan_Las_Thickn, "###0.00") & ") = " & Format(fHan_Sigma, "###0.00") & "N/mm#2#。", True, False)
                    ' Only 1 passes. Any other value fails and clears gblnOpt.
                    Call Input(nFileNum, nMark_JieGuo)       '计算的结果
                    If nMark_JieGuo = 1 Then
                        Call WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                    Else
                        Call WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    Call WriteZWL_U_D("", True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    ' Lian_1 is inserted after the verdict as the weld connection diagram.
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_1.BMP", 100, 100, True, False)           '插入BMP图形
                    Call SetDefault(False)
                    Call WriteSpace(16, False)           '空格
                    Call WriteZWL_U_D("连墙件对接焊缝连接示意图", True, False)
                Else
                    ' Codes 3 to 7, and any other code, read the fastener flag and force before
                    ' choosing a diagram. A code outside 3 to 7 prints the check but no diagram.
                    Call Input(nFileNum, nMark_JieGuo)        '计算的结果
                    Call Input(nFileNum, fLoad_WK)
                    ' Only flag 1 leaves gblnOpt unchanged. Flag 0 clears it even though its
                    ' second line says the check passes once double fasteners are set.
                    If nMark_JieGuo = 1 Then
                        Call WriteW("经过计算得到 N&1&=" & Format(fLoad_WK, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        Call WriteW("扣件抗滑力验算满足要求!", True, True, False)
                    Else
                        If nMark_JieGuo = 0 Then
                            Call WriteW("经过计算得到 N&1&=" & Format(fLoad_WK, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                            Call WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                            gblnOpt = False
                        Else
                            Call WriteW("经过计算得到 N&1&=" & Format(fLoad_WK, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                            Call WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                            gblnOpt = False
                        End If
                    End If
                    Call WriteZWL_U_D("", True, False)
                    ' Each code shows the diagram numbered one lower: 3 shows Lian_2, 4 Lian_3, 5
                    ' Lian_4, 6 Lian_5 and 7 Lian_6. Codes 3 and 4 also print a note before their
                    ' diagram.
                    If nLianWall_Opt = 3 Then
                        Call WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                        Call WriteSpace(16, False)           '空格
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_2.BMP", 100, 100, True, False)           '插入BMP图形
                        Call SetDefault(False)
                        Call WriteSpace(16, False)           '空格
                        Call WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)
                    ElseIf nLianWall_Opt = 4 Then
                        Call WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                        Call WriteSpace(16, False)           '空格
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_3.BMP", 100, 100, True, False)           '插入BMP图形
                        Call SetDefault(False)
                        Call WriteSpace(16, False)           '空格
                        Call WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)
                    ElseIf nLianWall_Opt = 5 Then
                        Call WriteSpace(16, False)           '空格
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_4.BMP", 100, 100, True, False)           '插入BMP图形
                        Call SetDefault(False)
                        Call WriteSpace(16, False)           '空格
                        ' These three cases write through InsertString rather than WriteZWL_U_D.
                        .InsertString("连墙件连接示意图", False)
                        .InsertLineString("", False)
                    ElseIf nLianWall_Opt = 6 Then
                        Call WriteSpace(16, False)           '空格
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_5.BMP", 100, 100, True, False)           '插入BMP图形
                        Call SetDefault(False)
                        Call WriteSpace(16, False)           '空格
                        .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                        .InsertLineString("", False)
                    ElseIf nLianWall_Opt = 7 Then
                        Call WriteSpace(16, False)           '空格
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Lian_6.BMP", 100, 100, True, False)           '插入BMP图形
                        Call SetDefault(False)
                        Call WriteSpace(16, False)           '空格
                        .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                        .InsertLineString("", False)
                    End If
                End If
            End If
        End With
    End Sub
    'WriteBaseForce********************************************************************************
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        ' A single Single receives every read. Values still needed after the next read are copied
        ' into the Double locals declared below.
        Dim fValue_A As Single          '读入的数值
        Dim nMark_JieGuo As Integer     '计算的结果
        Dim strValue As String = ""
        ' Foundation section. Unlike the other checks, it computes its pressure from NGk and NQk
        ' instead of reading it.
        Call Input(nFileNum, strValue)    '工程名称
        ' The area is in m², as the A line prints, so pk comes out in kN/m² (kPa) because the
        ' loads are in kN. The label read just before is dropped so that the next Input reaches
        ' the first numeric field.
        Dim fPkA_S_A As Double          '基础底面面积
        Dim fFile_HuoF As Double        '地基承载力设计值
        Dim fPk_Value As Double         '基础底面处的平均压力标准值
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            ' The inequality line is written before any value is read.
            Call WriteZW_U_D("    p&k& ≤ f&g&", True, False)
            ' The two leading values are read only to reach the base area.
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_A)
            Call Input(nFileNum, fValue_A)      '基础底面面积
            ' Copied because fValue_A is reused for the next three reads.
            fPkA_S_A = fValue_A
            ' pk = (NQk + NGk)/A. For example, (4.05 + 6.00)/0.25 = 40.2 kPa. Dividing Doubles by
            ' a zero area gives Infinity, or NaN when both loads are also 0, and either one fails
            ' the ≤ test below.
            fPk_Value = (NQk + NGk) / fPkA_S_A
            ' pk is printed to two decimals from the Double result. NGk and NQk hold whatever
            ' WriteLoad last stored, so WriteLoad must run earlier in the same report for these
            ' figures to belong to this calculation.
            Call WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" & Format(fPk_Value, "###0.00") & " (kPa)", True, False)
            Call WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " & Format(NGk, "###0.00") & "+" & Format(NQk, "###0.00") & "=" & Format(NQk + NGk, "###0.00") & "kN", True, False)
            .InsertString("      A", False)
            .InsertString(" —— 基础底面面积 (m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；A", False)
            .InsertString(" = " & Format(fPkA_S_A, "###0.00"), False)
            .InsertLineString("", False)
            ' Kept as the limit for the comparison below.
            Call Input(nFileNum, fValue_A)      '地基承载力设计值
            .InsertString("     f", False)
            Call WriteDownNote("g", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；f", False)
            Call WriteDownNote("g", False)
            .InsertString(" = " & Format(fValue_A, "###0.00"), False)
            .InsertLineString("", False)
            ' fg is copied before fValue_A is overwritten by kc and fgk. The comparison at the end
            ' uses this copy.
            fFile_HuoF = fValue_A
            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            Call WriteDownNote("g", False)
            .InsertString(" = k", False)
            Call WriteDownNote("c", False)
            .InsertString(" × f", False)
            Call WriteDownNote("gk", False)
            .InsertLineString("", False)
            ' kc and fgk are printed only. fg is not recomputed from them here.
            Call Input(nFileNum, fValue_A)      '地基承载力调整系数
            .InsertString("其中  k", False)
            Call WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            Call WriteDownNote("c", False)
            .InsertString(" = " & Format(fValue_A, "###0.00"), False)
            .InsertLineString("", False)
            ' fgk, like kc, only fills its text line. fg stays the value read earlier.
            Call Input(nFileNum, fValue_A)      '地基承载力特征值
            .InsertString("     f", False)
            Call WriteDownNote("gk", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            Call WriteDownNote("gk", False)
            .InsertString(" = " & Format(fValue_A, "###0.00"), False)
            .InsertLineString("", False)
            ' The writer's own result flag is read so that the file position moves past it, but
            ' the verdict below does not look at it.
            Call Input(nFileNum, nMark_JieGuo)        '计算的结果
            ' The result is decided here by comparing the unrounded pk with fg. The printed pk is
            ' rounded to two decimals, so a pk of 40.004 shows as 40.00 yet fails against 40.00.
            If fPk_Value <= fFile_HuoF Then
                Call WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                ' gblnOpt is cleared only on failure. A pass leaves it as earlier sections set it.
                gblnOpt = False
                Call WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If
            ' SetDefault runs after either verdict line, as in the other sections.
            Call SetDefault(False)
        End With
    End Sub

End Class
