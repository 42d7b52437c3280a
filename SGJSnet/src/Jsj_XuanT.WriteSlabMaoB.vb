' Renders the slab-anchorage, lifting-ring, cantilever-beam stability and weld sections of a
' calculation report into the rich-text control frmTestMyControl.MyRechTxt1, as part of the
' partial class Jsj_XuanT. Every method takes an already-open sequential file number and pulls
' precomputed results from it with Input, one value at a time. Those reads are interleaved with
' explanatory text, superscript and subscript notes, and formula bitmaps loaded from strPath &
' "BMP\". The file position is shared state: each method must consume exactly the values, in
' exactly the order, written for its section, or every later read is shifted. Any failed check
' clears the shared gblnOpt flag, and nothing here sets it back to True.
Imports GarlaVik.PKPMTools
Imports STDProvider

Partial Public Class Jsj_XuanT
    Inherits ClsBK

    '施工设施
    '=====================================================================
    '函数名：WriteSlabMaoB
    '功能：写楼板锚固 
    '日期：15-04-14
    '=====================================================================
    '=============================================================================================================
    '功能：写楼板锚固
    '日期：18-05-20
    '修改记录：(增加了钢筋拉环验算内容-20180520)
    '=============================================================================================================
    Private Sub WriteSlabMaoB(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the anchorage of the cantilever beam to the floor slab. Part 1 is either a
        ' U-shaped rebar ring check or a bolt bond plus local bearing check, and part 2 is the
        ' slab negative-moment reinforcement. The same locals are reused for unrelated quantities
        ' at different read positions; fBolt_Size, for instance, holds an arm length, then an
        ' operand of h0, then αs. Identify a value by where it is read, not by its name.
        Dim fPress_Lg As Single
        Dim fCal_BaoGao As Single
        Dim fBolt_Size As Single
        Dim fConc_PIN As Single
        Dim fPressUP_FStrength As Single
        Dim fPress_Depth As Single
        Dim fConc_JU As Single
        Dim fConc_B As Single
        Dim fConc_FC As Single
        Dim fPress_As As Single
        Dim fPress_Xi As Single
        Dim fXiShu_Gama As Single
        Dim fRebar_lg_K As Single
        Dim fRebar_lg_D As Single
        Dim fPress_UP As Single
        Dim fRebar_GQ As Single
        Dim nRebar_lg_NUM As Integer
        Dim nMark_Lg As Integer
        Dim nMark_1 As Integer
        With frmTestMyControl.MyRechTxt1
            '悬挑式水平支撑梁与楼板连接=1 钢筋拉环   0 螺栓连接
            nMark_Lg = Val(getdata(FindValue("悬挑式水平支撑梁与楼板连接", "")))
            ' The chosen ring diameter comes from the input form via FindValue rather than from
            ' the results file, so reading it does not move the file position.
            fRebar_lg_D = Val(getdata(FindValue("钢筋拉环直径", "")))
            ' Only 1 selects the ring branch; any other value, including one that Val reads as 0,
            ' falls to the bolt branch. Both branches read 14 values from the file (4 + 10 in the
            ' ring branch, 4 + 4 + 5 + 1 in the bolt branch), so part 2 starts at the same
            ' position either way.
            If nMark_Lg = 1 Then
                WriteT3("1.水平钢梁与楼板压点如果采用钢筋拉环，拉环强度计算如下：", False)
                .InsertLineString("", False)
                ' fPress_Lg is in kN in this branch; the diameter formula multiplies it by 1000 to
                ' show newtons.
                Input(nFileNum, fPress_Lg)
                .InsertString("水平钢梁与楼板压点的拉环受力R", False)
                .InsertString("=" & Format(fPress_Lg, "###0.000") & "kN   ", False)
                .InsertLineString("", False)

                .InsertString("水平钢梁与楼板压点的拉环强度计算公式为", False)
                .InsertLineString("", False)
                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_LA.BMP", 100, 100, True, False)
                SetDefault(False)

                .InsertString("其中[f]为拉环钢筋抗拉强度，每个拉环按照两个截面计算，按照《混凝土结构设计规范》9.7.6  [f] = 65N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                Input(nFileNum, nRebar_lg_NUM)
                Input(nFileNum, fRebar_lg_K)
                ' The 0.85 reduction text appears only for two or more rings; with one ring, just
                ' the count is printed.
                If nRebar_lg_NUM > 1 Then
                    .InsertString("压点处采用" & Format(nRebar_lg_NUM, "###0") & "个 U 形钢筋拉环连接，承载能力乘以0.85的折减系数；钢筋拉环抗拉强度为" & Format(fRebar_lg_K, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertLineString("；", False)
                Else
                    .InsertLineString("压点处采用" & Format(nRebar_lg_NUM, "###0") & "个 U 形钢筋拉环连接；", False)
                End If
                SetDefault(False)
                .InsertLineString("", False)
                SetRed_Color(False)

                Input(nFileNum, fCal_BaoGao)
                .InsertString("所需要的水平钢梁与楼板压点的拉环最小直径 D=[", False)
                ' Shows D = sqrt(N×4/(π×f×2)) with N in newtons and two sections per ring.
                ' Example: R = 10 kN and f = 65 N/mm² give 40000/408.41 = 97.9, whose square root
                ' 9.9 prints as 10mm. The printed result is fCal_BaoGao from the file, not
                ' recomputed here.
                .InsertString(Format(fPress_Lg * 1000, "###0") & "×4/(3.1416×" & Format(fRebar_lg_K, "###0.00") & "×2)]", False)
                WriteUpNote("1/2", False)
                SetRed_Color(False)
                .InsertString("=" & Format(fCal_BaoGao, "###0") & "mm", False)
                .InsertLineString("", False)
                SetDefault(False)
                ' The checks run in order, so the 16mm minimum is reported only when the diameter
                ' already meets the computed minimum. Example: with 10mm required, a chosen 14mm
                ' passes the first test and fails the second, while 18mm passes both.
                If fRebar_lg_D < fCal_BaoGao Then
                    WriteW("实际选用直径为" & Format(fRebar_lg_D, "###0") & "mm的拉环，不满足要求!", False, True, True)
                    gblnOpt = False
                ElseIf fRebar_lg_D < 16 Then
                    WriteW("实际选用直径为" & Format(fRebar_lg_D, "###0") & "mm的拉环，规范要求直径不宜小于16mm，不满足要求!", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("实际选用直径为" & Format(fRebar_lg_D, "###0") & "mm的拉环，满足要求!", True, True, False)
                End If
                '增加对规范的要求，根据需求提出 20180803
                .InsertLineString("注：依据JGJ130规范，U形钢筋拉环或锚固螺栓直径不宜小于16mm。", False)



                .InsertString("水平钢梁与楼板压点的拉环一定要压在楼板下层钢筋下面，并要保证两侧30cm以上搭接长度。", False)
                .InsertLineString("", False)
                ' These ten reads are discarded. They consume the bolt-check values held in the
                ' file for this section, in the same order the bolt branch reads them, which keeps
                ' the file aligned for part 2.
                Input(nFileNum, fPress_Lg)
                Input(nFileNum, fPressUP_FStrength)
                Input(nFileNum, fConc_PIN)
                Input(nFileNum, fPress_Depth)
                Input(nFileNum, fPress_Lg)
                Input(nFileNum, fPressUP_FStrength)
                Input(nFileNum, fConc_B)
                Input(nFileNum, fConc_FC)
                Input(nFileNum, fPress_Depth)
                Input(nFileNum, nMark_1)
            Else
                ' Mirror of the ring branch: the four ring values (force, ring count, ring
                ' strength, required diameter) are read and dropped so that the bolt values which
                ' follow line up.
                Input(nFileNum, fPress_Lg)
                Input(nFileNum, nRebar_lg_NUM)
                Input(nFileNum, fRebar_lg_K)
                Input(nFileNum, fCal_BaoGao)
                WriteT3("1.水平钢梁与楼板压点如果采用螺栓，螺栓粘结力锚固强度计算如下：", False)
                .InsertString("锚固深度计算公式", False)
                .InsertLineString("", False)
                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "LuoS_00.BMP", 100, 100, True, False)
                SetDefault(False)
                ' In this branch fPress_Lg is in newtons (shown divided by 1000 as kN), and
                ' fPressUP_FStrength holds the bolt diameter d.
                Input(nFileNum, fPress_Lg)
                Input(nFileNum, fPressUP_FStrength)
                Input(nFileNum, fConc_PIN)
                Input(nFileNum, fPress_Depth)
                .InsertString("其中 N —— 锚固力，即作用于楼板螺栓的轴向拉力，N = ", False)
                .InsertString(Format(fPress_Lg / 1000, "###0.00") & "kN；", False)
                .InsertLineString("", False)
                .InsertString("     d —— 楼板螺栓的直径，d = ", False)
                .InsertString(Format(fPressUP_FStrength, "###0") & "mm；", False)
                .InsertLineString("", False)
                .InsertString("  [f", False)
                WriteDownNote("b", False)
                .InsertString("] —— 楼板螺栓与混凝土的容许粘接强度，计算中取" & Format(fConc_PIN, "###0.0") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                WriteZWL_U_D("   h —— 楼板螺栓在混凝土楼板内的锚固深度。", True, False)
                ' The text shows h > N/(2×3.1416×d×[fb]) using the raw newton value. For example,
                ' N = 20000 N, d = 20 mm and [fb] = 1.5 N/mm² give 20000/188.5 = 106.1mm; the
                ' printed depth is fPress_Depth from the file.
                WriteZWL_U_D("经过计算得到 h 要大于" & Format(fPress_Lg, "###0.00") & "/(2×3.1416×" & Format(fPressUP_FStrength, "###0") & "×" & Format(fConc_PIN, "###0.0") & ")=" & Format(fPress_Depth, "###0.0") & "mm。", True, False)

                WriteT3("水平钢梁与楼板压点如果采用螺栓，混凝土局部承压计算如下：", False)
                .InsertLineString("", False)
                .InsertString("混凝土局部承压的螺栓拉力要满足公式", False)
                .InsertLineString("", False)
                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "LuoS_01.BMP", 100, 100, True, False)
                SetDefault(False)
                ' Force and diameter are read again for the bearing check, followed by fConc_B
                ' (plate side), fConc_FC and fPress_Depth. fPress_Depth now holds the right-hand
                ' side of the bearing formula in kN.
                Input(nFileNum, fPress_Lg)
                Input(nFileNum, fPressUP_FStrength)
                Input(nFileNum, fConc_B)
                Input(nFileNum, fConc_FC)
                Input(nFileNum, fPress_Depth)
                .InsertString("其中 N —— 锚固力，即作用于楼板螺栓的轴向拉力，N = ", False)
                .InsertString(Format(fPress_Lg / 1000, "###0.00") & "kN；", False)
                .InsertLineString("", False)
                .InsertString("     d —— 楼板螺栓的直径，d = ", False)
                .InsertString(Format(fPressUP_FStrength, "###0") & "mm；", False)
                .InsertLineString("", False)
                .InsertString("     b —— 楼板内的螺栓锚板边长，b=5d=", False)
                .InsertString(Format(fConc_B, "###0") & "mm；", False)
                .InsertLineString("", False)
                .InsertString("     f", False)
                WriteDownNote("cc", False)
                .InsertString(" —— 混凝土的局部挤压强度设计值，计算中取0.95f", False)
                WriteDownNote("c", False)
                ' This is the only arithmetic done locally in the bolt branch: 0.95×fc, e.g. fc =
                ' 14.3 gives 13.59 N/mm².
                .InsertString("=" & Format(0.95 * fConc_FC, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("经过计算得到公式右边等于", False)
                .InsertString(Format(fPress_Depth, "###0.0") & "kN", False)
                .InsertLineString("", False)
                ' The bearing pass/fail result is taken from the file: 1 means pass, and any other
                ' value fails and clears gblnOpt.
                Input(nFileNum, nMark_1)
                If nMark_1 = 1 Then
                    WriteW("楼板混凝土局部承压计算满足要求!", True, True, False)
                Else
                    WriteW("楼板混凝土局部承压计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
            End If

            ' Part 2 is common to both branches and begins reading right after the 14 values
            ' consumed above.
            .InsertString("2.水平钢梁与楼板锚固压点部位楼板负弯矩配筋计算如下：", False)
            .InsertLineString("", False)
            Input(nFileNum, fCal_BaoGao)
            Input(nFileNum, fPress_Lg)
            Input(nFileNum, fBolt_Size)
            ' Shows M = force × arm / 2 built from the first three reads, e.g. 10.00 × 1.50 / 2 =
            ' 7.50 kN.m. The printed M is fCal_BaoGao from the file.
            .InsertString("锚固压点处楼板负弯矩数值为 M = " & Format(fPress_Lg, "###0.00") & "×" & Format(fBolt_Size, "###0.00") & "/2 = ", False)
            .InsertString(Format(fCal_BaoGao, "###0.00") & "kN.m", False)
            .InsertLineString("", False)

            .InsertString("根据《混凝土结构设计规范》GB50010-2010第6.2.10条", False)
            .InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "1.7.1.bmp", 100, 100, False, False)
            SetDefault(False)
            .InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "1.7.2.bmp", 100, 100, False, False)
            SetDefault(False)
            .InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "1.7.3.bmp", 100, 100, False, False)
            SetDefault(False)
            .InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "1.7.4.bmp", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            .InsertString("──系数，当混凝土强度不超过C50时，", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            .InsertLineString("取为1.0,当混凝土强度等级为C80时，", False)
            WriteSpace(5)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            .InsertLineString("取为0.94,期间按线性内插法确定；", False)
            WriteSpace(5)
            .InsertString(" f", False)
            WriteDownNote("c", False)
            .InsertLineString("──混凝土抗压强度设计值；", False)
            WriteSpace(5)
            .InsertString(" h", False)
            WriteDownNote("0", False)
            .InsertLineString("──截面有效高度；", False)
            WriteSpace(5)
            .InsertString(" f", False)
            WriteDownNote("y", False)
            .InsertLineString("──钢筋受拉强度设计值。", False)
            .InsertLineString("", False)
            Input(nFileNum, fBolt_Size)
            Input(nFileNum, fPress_UP)
            Input(nFileNum, fRebar_GQ)
            .InsertString("截面有效高度 h", False)
            WriteDownNote("0", False)
            ' fBolt_Size now holds the first operand of h0 and fRebar_GQ the resulting h0, which
            ' is squared in the αs line below and reused in As.
            .InsertString(" = " & Format(fBolt_Size, "###0") & "-" & Format(fPress_UP, "###0"), False)
            .InsertString(" = " & Format(fRebar_GQ, "###0") & "mm；", False)
            .InsertLineString("", False)
            ' All eight values for the αs, ξ, γs and As chain are read up front in this fixed
            ' order, even when the αs check rejects the section, so the file position is the same
            ' on both outcomes. From here, fConc_PIN holds the rebar strength used in As and
            ' fBolt_Size holds αs.
            Input(nFileNum, fPress_Lg)
            Input(nFileNum, fBolt_Size)
            Input(nFileNum, fConc_PIN)
            Input(nFileNum, fPress_Depth)
            Input(nFileNum, fConc_JU)
            Input(nFileNum, fXiShu_Gama)
            Input(nFileNum, fPress_Xi)
            Input(nFileNum, fPress_As)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("s", False)
            ' Displays αs = M×10^6/(fPress_Lg × fPress_Depth × fConc_JU × 1000 × h0²), with every
            ' operand taken from the file.
            .InsertString(" = " & Format(fCal_BaoGao, "0.00") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/(" & Format(fPress_Lg, "0.000"), False)
            .InsertString("×" & Format(fPress_Depth, "0.000"), False)
            .InsertString("×" & Format(fConc_JU, "0.0") & "×1000", False)
            .InsertString("×" & Format(fRebar_GQ, "0.0"), False)
            WriteUpNote("2", False)
            .InsertLineString(")=" & Format(fBolt_Size, "0.0000"), False)
            ' 1−2αs must not be negative for the square root, so an αs above 0.5 has no real
            ' result and the report advises anchoring to a beam or column instead. Example: αs =
            ' 0.1 gives 1−sqrt(0.8) = 0.1056, and then 1−0.1056/2 = 0.9472.
            If fBolt_Size <= 0.5 Then
                PowerBmp.InsertLaDing(strPath, 10, False)
                .InsertString(" = 1-(1-2×" & Format(fBolt_Size, "0.0000") & ")", False)
                WriteUpNote("1/2", False)
                .InsertLineString("=" & Format(fXiShu_Gama, "0.0000"), False)
                PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("s", False)
                .InsertString(" = 1-" & Format(fXiShu_Gama, "0.0000"), False)
                .InsertLineString("/2=" & Format(fPress_Xi, "0.0000"), False)
                .InsertLineString("楼板压点负弯矩配筋为 ", False)
                ' As = M×10^6/(γs×h0×fy). For example, M = 7.5 kN.m, γs = 0.9472, h0 = 100 mm and
                ' fy = 270 N/mm² give 7.5e6/25574 = 293.3 mm2.
                .InsertString("As = " & Format(fCal_BaoGao, "0.00") & "×10^6", False)
                .InsertString(" / (" & Format(fPress_Xi, "0.0000"), False)
                .InsertString("×" & Format(fRebar_GQ, "0.0"), False)
                .InsertString("×" & Format(fConc_PIN, "0.0"), False)
                .InsertString(") = " & Format(fPress_As, "####0.0") & " mm2", False)
                .InsertLineString("", False)

            Else
                WriteW("因架体及悬挑梁参数选择问题，楼板负弯矩过大，无法计算配筋，建议锚固在结构梁或结构柱上。", False, True, True)
                gblnOpt = False
            End If

        End With
    End Sub


    '施工设施
    '=====================================================================
    '函数名：WriteDiaoHuan
    '功能：写吊环 
    '日期：15-04-14
    '=====================================================================
    Private Sub WriteDiaoHuan(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the lifting-ring check for the steel wire rope. It reads just two values: the
        ' maximum rope force in kN and the required ring diameter.
        Dim fPress_Lg As Single
        Dim fCal_BaoGao As Single

        With frmTestMyControl.MyRechTxt1


            Input(nFileNum, fPress_Lg)
            .SelBold = True
            .InsertString("钢丝拉绳的吊环强度计算：", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("钢丝拉绳的轴力R", False)
            WriteDownNote("U", False)
            .InsertString("我们均取最大值进行计算作为吊环的拉力N，为", False)
            .InsertLineString("", False)
            .InsertString("N=R", False)
            WriteDownNote("U", False)
            .InsertString("=" & Format(fPress_Lg, "###0.000") & "kN   ", False)
            .InsertLineString("", False)
            .InsertString("钢丝拉绳的吊环强度计算公式为", False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_LA.BMP", 100, 100, True, False)
            SetDefault(False)
            ' Unlike the slab ring, [f] here is fixed at 65 N/mm², both in this text and in the
            ' formula printed below.
            .InsertString("其中 [f] 为吊环抗拉强度，取[f] = 65N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，每个吊环按照两个截面计算；", False)
            .InsertLineString("", False)
            SetRed_Color(False)
            Input(nFileNum, fCal_BaoGao)
            .InsertString("所需要的钢丝拉绳的吊环最小直径 D=[", False)
            ' Example: N = 15 kN gives 60000/408.41 = 146.9, whose square root 12.1 would appear
            ' as 12mm when the file holds that value.
            .InsertString(Format(fPress_Lg * 1000, "###0") & "×4/(3.1416×65×2)]", False)
            WriteUpNote("1/2", False)
            SetRed_Color(False)
            .InsertString("=" & Format(fCal_BaoGao, "###0") & "mm", False)
            .InsertLineString("", False)
            SetDefault(False)
        End With

    End Sub


    '施工设施
    '=====================================================================
    '函数名：WriteTiaoStablity
    '功能：计算水平钢梁的稳定性
    '日期：15-04-14
    '=====================================================================
    Private Sub WriteTiaoStablity(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the cantilever beam's overall stability check. The number of values read depends
        ' on flags in the file, so the writer and this reader must agree on each branch.
        ' nMark_SheZhang is reused for three different flags, and fSteel_FX holds successive
        ' results.
        Dim strGG As String
        Dim fGangJu_W As Single
        Dim fGangJu_A As Single
        Dim fPress_H0 As Single
        Dim fSlab_t As Single
        Dim fSteel_Fy As Single
        Dim fSteel_FX As Single
        Dim fPress_Lg As Single
        Dim nMark_SheZhang As Integer
        strGG = ""
        With frmTestMyControl.MyRechTxt1
            ' strGG is the section designation, inserted into the text verbatim.
            Input(nFileNum, strGG)
            .InsertString("水平钢梁采用" & strGG & ",计算公式如下", False)
            .InsertLineString("", False)

            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIE8.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, nMark_SheZhang)
            ' Codes below 200 or from 300 upward take the formula path and read six values, while
            ' codes 200 to 299 read only the tabulated φb. For example, 150 and 300 use the
            ' formula and 250 uses the table.
            If nMark_SheZhang < 200 Or nMark_SheZhang >= 300 Then
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，按照下式计算：", False)
                .InsertLineString("", False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIE9.BMP", 100, 100, True, False)
                SetDefault(False)
                Input(nFileNum, fGangJu_W)
                Input(nFileNum, fGangJu_A)
                Input(nFileNum, fPress_H0)
                Input(nFileNum, fSlab_t)
                Input(nFileNum, fSteel_Fy)
                Input(nFileNum, fSteel_FX)
                .InsertString("经过计算得到 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                ' Displays φb = 570×W×A×235/(H0×t×fy) with the six values as read. Example:
                ' 570×80×8×235/(2000×160×235) = 1.14.
                .InsertString("=570×" & Format(fGangJu_W, "###0.0"), False)
                .InsertString("×" & Format(fGangJu_A, "###0.0") & "×235/", False)
                .InsertString("(" & Format(fPress_H0, "###0.0"), False)
                .InsertString("×" & Format(fSlab_t, "###0.0"), False)
                .InsertString("×" & Format(fSteel_Fy, "###0.0") & ")=", False)
                .InsertString(Format(fSteel_FX, "###0.00"), False)
                .InsertLineString("", False)
            Else
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，查表《钢结构设计标准》(GB50017-2017)附录得到：", False)
                .InsertLineString("", False)
                Input(nFileNum, fSteel_FX)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=", False)
                .InsertString(Format(fSteel_FX, "###0.00"), False)
                .InsertLineString("", False)
            End If
            
            ' The second flag: 1 adds the corrected φb' line. Continuing the example, φb = 1.14
            ' gives 1.07 − 0.282/1.14 = 0.823. The corrected value is still read when the flag is
            ' not 1, which keeps the file aligned.
            Input(nFileNum, nMark_SheZhang)
            Input(nFileNum, fSteel_FX)
            If nMark_SheZhang = 1 Then
                WriteZWL_U_D("由于φ&b&大于0.6，按照《钢结构设计标准》(GB50017-2017)附录C", True, False)
                WriteZWL_U_D("其值φ&b&' = 1.07-0.282/φ&b& = " & Format(fSteel_FX, "###0.000"), True, False)
            End If
            Input(nFileNum, fPress_Lg)
            Input(nFileNum, fGangJu_A)
            Input(nFileNum, fSlab_t)
            Input(nFileNum, fSteel_FX)
            .InsertString("经过计算得到强度 ", False)
            ' nMark_GuiFan and gfImp_XiShu are class-level values set outside this method. For
            ' codes 0, 2 and 3 the factor is printed in front of the moment; for any other code,
            ' only the moment is printed. Only the displayed text changes, since the stress itself
            ' comes from the file.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                .InsertString("σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(fPress_Lg, "###0.00"), False)
            Else
                .InsertString("σ=" & Format(fPress_Lg, "###0.00"), False)
            End If

            .InsertString("×10", False)
            WriteUpNote("6", False)
            ' The divisor shows fGangJu_A and fSlab_t from the latest reads, not the values used
            ' in the φb formula above.
            .InsertString("/(" & Format(fGangJu_A, "###0.000"), False)
            .InsertString("×" & Format(fSlab_t, "###0.00"), False)
            .InsertString(")=" & Format(fSteel_FX, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' The third use of the flag: 1 reports the stress within [f], and any other value
            ' fails and clears gblnOpt.
            Input(nFileNum, nMark_SheZhang)
            If nMark_SheZhang = 1 Then
                WriteW("水平钢梁的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("水平钢梁的稳定性计算 σ > [f],不满足要求! 建议重新选择钢梁！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub


    '施工设施
    '=====================================================================
    '函数名：WriteHanFeng
    '功能：写焊缝
    '日期：15-04-14
    '=====================================================================
    Private Sub WriteHanFeng(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the butt-weld check for the diagonal member welded to the wall embedment. It
        ' reads force, weld area, computed stress and design strength, then a pass flag.
        Dim fPress_Lg As Single
        Dim fHan_F As Single
        Dim fHan_L As Single
        Dim fHan_FHF As Single
        Dim nMark_HF As Integer
        With frmTestMyControl.MyRechTxt1
            .SelBold = True
            .InsertString("斜杆的焊缝计算：", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("斜杆采用焊接方式与墙体预埋件连接，对接焊缝强度计算公式如下", False)
            .InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Han_00.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, fPress_Lg)
            Input(nFileNum, fHan_F)
            Input(nFileNum, fHan_L)
            Input(nFileNum, fHan_FHF)
            ' fPress_Lg is in newtons, shown here in kN, while the stress line divides the raw
            ' newtons by the area to give N/mm², e.g. 50000/500 = 100.00.
            .InsertString("其中 N为斜杆的轴向力，N=" & Format(fPress_Lg / 1000, "###0.000") & "kN；", False)
            .InsertLineString("", False)
            .InsertString("     l", False)
            WriteDownNote("w", False)
            .InsertString("t为焊接面积，取", False)
            .InsertString(Format(fHan_F, "###0.00") & "mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertString("     f", False)
            WriteDownNote("t", False)
            .InsertString("或f", False)
            WriteDownNote("c", False)
            .InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(fHan_FHF, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertString("经过计算得到焊缝抗拉强度", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" = " & Format(fPress_Lg, "###0.00"), False)
            .InsertString("/" & Format(fHan_F, "###0.00"), False)
            .InsertString(" = " & Format(fHan_L, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            ' Flag 1 reports a pass; any other value reports a failure and clears gblnOpt. Only
            ' the text and colour differ, since no comparison is made here.
            Input(nFileNum, nMark_HF)
            If nMark_HF = 1 Then
                SetRed_Color(False)
                .InsertString("斜杆对接焊缝的抗拉或抗压强度计算满足要求!", False)
            Else
                SetGreen_Color(False)
                .InsertString("斜杆对接焊缝的抗拉或抗压强度计算不满足要求!", True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub


   
End Class
