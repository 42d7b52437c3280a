' Writes the calculation-report sections for a cantilevered horizontal steel beam into the shared
' rich-text control frmTestMyControl.MyRechTxt1. It covers the beam's tie-down point on the floor
' slab (ring or bolt), the slab's negative-moment reinforcement, the wire-rope lifting ring, the
' beam's overall stability, and the diagonal brace's butt weld. Each method reads results that
' were already computed from an open sequential file with Input, in a fixed order, and prints them
' inside formula text next to formula pictures from the BMP folder under strPath. The caller must
' position the file at the start of each method's block, because every read moves the file
' forward. A failed check clears the shared gblnOpt flag, and a passed check leaves it as it was.
Partial Public Class Jsj_LunKou_XuanT_DB
    Inherits SGJSnet.ClsBK

#Region " --悬挑梁与楼板的连接节点钢筋计算"

    ''' <summary>
    ''' 水平钢梁与楼板压点连接及楼板负弯矩配筋的计算
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteSlabMaoB(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Prints two parts. Part 1 checks the tie-down point, choosing a steel ring or a bolt from
        ' the input data. Part 2 checks the slab's negative-moment reinforcement, whichever option
        ' part 1 used. Both part-1 branches read exactly 14 values from the file, so part 2 starts
        ' at the same file position either way.
        With frmTestMyControl.MyRechTxt1


            Dim A As Single
            Dim B As Single
            Dim D As Single
            Dim T As Single
            Dim F As Single
            Dim E As Single
            Dim Ft As Single
            Dim StructXing As Single
            Dim nLaNum As Integer
            Dim nOptJie As Integer
            Dim M As Single
            Dim C As Single
            Dim H As Single
            Dim cMin As Single
            Dim BB As Single
            Dim nResulet As Integer

            ' An option value of 1 selects the U-shaped ring path. Any other value, including a
            ' missing entry that Val turns into 0, selects the bolt path.
            nOptJie = Val(Data.getdata(Data.FindValue("悬挑式水平支撑梁与楼板连接", "")))

            ' The ring diameter chosen by the user comes from the input data, not from the file.
            ' It is compared below with the required minimum diameter that the file supplies.
            StructXing = Val(Data.getdata(Data.FindValue("钢筋拉环直径", "")))
            If nOptJie = 1 Then
                WriteT3("1.水平钢梁与楼板压点如果采用钢筋拉环，拉环强度计算如下：", False)
                .InsertLineString("", False)
                ' A is the ring force in kN. The printed formula multiplies it by 1000 so that it
                ' appears in N, matching a strength in N/mm².
                Input(nFileNum, A)
                .InsertString("水平钢梁与楼板压点的拉环受力R", False)
                .InsertString("=" + Format(A, "###0.000") + "kN   ", False)
                .InsertLineString("", False)
                .InsertString("水平钢梁与楼板压点的拉环强度计算公式为", False)
                .InsertLineString("", False)
                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_LA.BMP", 100, 100, True, False)
                SetDefault(False)

                .InsertString("其中[f]为拉环钢筋抗拉强度，每个拉环按照两个截面计算，按照《混凝土结构设计规范》9.7.6  [f] = 65N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                Input(nFileNum, nLaNum)
                Input(nFileNum, Ft)
                ' When there is more than one ring, only the text mentions the 0.85 reduction
                ' factor. No value here is scaled; the file values are printed as read.
                If nLaNum > 1 Then
                    .InsertString("压点处采用" & Format(nLaNum, "###0") & "个 U 形钢筋拉环连接，" & "承载能力乘以0.85的折减系数；钢筋拉环抗拉强度为" & Format(Ft, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertLineString("；", False)
                Else
                    .InsertLineString("压点处采用" & Format(nLaNum, "###0") & "个 U 形钢筋拉环连接；", False)
                End If
                SetDefault(False)
                .InsertLineString("", False)
                SetRed_Color(False)
                ' B is the required minimum diameter, computed elsewhere. For A = 10 kN and Ft =
                ' 65, the printed expression [10000×4/(3.1416×65.00×2)]^(1/2) evaluates to about
                ' 9.9 mm.
                Input(nFileNum, B)
                .InsertString("所需要的水平钢梁与楼板压点的拉环最小直径 D=[", False)
                .InsertString(Format(A * 1000, "###0") + "×4/(3.1416×" + Format(Ft, "###0.00") + "×2)]", False)
                WriteUpNote("1/2", False)
                SetRed_Color(False)
                .InsertString("=" + Format(B, "###0") + "mm", False)
                .InsertLineString("", False)
                SetDefault(False)
                ' The checks run in order, and the first failure wins. A chosen diameter of 18
                ' against a required 20 fails the calculated check. A chosen diameter of 14
                ' against a required 10 passes it but fails the 16 mm minimum. Only a diameter of
                ' at least max(B, 16) passes.
                If StructXing < B Then
                    WriteW("实际选用直径为" + Format(StructXing, "###0") + "mm的拉环，不满足要求!", False, True, True)
                    gblnOpt = False
                ElseIf StructXing < 16 Then
                    WriteW("实际选用直径为" + Format(StructXing, "###0") + "mm的拉环，规范要求直径不宜小于16mm，不满足要求!", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("实际选用直径为" + Format(StructXing, "###0") + "mm的拉环，满足要求!", True, True, False)
                End If
                .InsertLineString("注：依据JGJ130规范，U形钢筋拉环或锚固螺栓直径不宜小于16mm。", False)
                .InsertString("水平钢梁与楼板压点的拉环一定要压在楼板下层钢筋下面，并要保证两侧30cm以上搭接长度。", False)
                .InsertLineString("", False)

                ' These ten reads are not printed. They consume the bolt-path values that the file
                ' always contains, so the reading position matches what the bolt branch would
                ' leave.
                Input(nFileNum, A)
                Input(nFileNum, B)
                Input(nFileNum, D)
                Input(nFileNum, BB)
                Input(nFileNum, A)
                Input(nFileNum, B)
                Input(nFileNum, D)
                Input(nFileNum, E)
                Input(nFileNum, BB)
                Input(nFileNum, nResulet)
            Else
                ' The first four values belong to the ring path and are read only to skip them.
                ' This keeps the bolt values that follow in step with the file layout the ring
                ' branch expects.
                Input(nFileNum, A)
                Input(nFileNum, nLaNum)
                Input(nFileNum, Ft)
                Input(nFileNum, B)

                WriteT3("1.水平钢梁与楼板压点如果采用螺栓，螺栓粘结力锚固强度计算如下：", False)
                .InsertString("锚固深度计算公式", False)
                .InsertLineString("", False)
                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LuoS_00.BMP", 100, 100, True, False)
                SetDefault(False)
                ' A is the bolt tension in N and is shown divided by 1000 as kN. BB is the
                ' required depth h > A/(π·d·fb). For example, A = 20000, d = 16 and fb = 1.5 give
                ' 20000/(3.1416×16×1.5) ≈ 265.3 mm.
                Input(nFileNum, A)
                Input(nFileNum, B)
                Input(nFileNum, D)
                Input(nFileNum, BB)
                .InsertString("其中 N —— 锚固力，即作用于楼板螺栓的轴向拉力，N = ", False)
                .InsertString(Format(A / 1000, "###0.00") + "kN；", False)
                .InsertLineString("", False)
                .InsertString("     d —— 楼板螺栓的直径，d = ", False)
                .InsertString(Format(B, "###0") + "mm；", False)
                .InsertLineString("", False)

                .InsertString("  [f", False)
                WriteDownNote("b", False)
                .InsertString("] —— 楼板螺栓与混凝土的容许粘接强度，计算中取" + Format(D, "###0.0") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertLineString("   h —— 楼板螺栓在混凝土楼板内的锚固深度。", False)
                .InsertString("经过计算得到 h 要大于", False)
                .InsertString(Format(A, "###0.00") + "/(3.1416×", False)
                .InsertString(Format(B, "###0") + "×", False)
                .InsertString(Format(D, "###0.0") + ")=", False)
                .InsertString(Format(BB, "###0.0") + "mm。", False)
                .InsertLineString("", False)

                WriteT3("水平钢梁与楼板压点如果采用螺栓，混凝土局部承压计算如下：", False)
                .InsertLineString("", False)
                .InsertString("混凝土局部承压的螺栓拉力要满足公式", False)
                .InsertLineString("", False)
                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LuoS_01.BMP", 100, 100, True, False)
                SetDefault(False)
                ' E is the concrete design strength. The text prints 0.95×E itself, while BB, the
                ' right-hand side in kN, comes from the file. D is the anchor-plate side, printed
                ' as 5d, so a 16 mm bolt shows 80 mm.
                Input(nFileNum, A)
                Input(nFileNum, B)
                Input(nFileNum, D)
                Input(nFileNum, E)
                Input(nFileNum, BB)
                .InsertString("其中 N —— 锚固力，即作用于楼板螺栓的轴向拉力，N = ", False)
                .InsertString(Format(A / 1000, "###0.00") + "kN；", False)
                .InsertLineString("", False)
                .InsertString("     d —— 楼板螺栓的直径，d = ", False)
                .InsertString(Format(B, "###0") + "mm；", False)
                .InsertLineString("", False)

                .InsertString("     b —— 楼板内的螺栓锚板边长，b=5d=", False)
                .InsertString(Format(D, "###0") + "mm；", False)
                .InsertLineString("", False)
                .InsertString("     f", False)
                WriteDownNote("cc", False)
                .InsertString(" —— 混凝土的局部挤压强度设计值，计算中取0.95f", False)
                WriteDownNote("c", False)
                .InsertString("=" + Format(0.95 * E, "###0.00") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("经过计算得到公式右边等于", False)
                .InsertString(Format(BB, "###0.0") + "kN", False)
                .InsertLineString("", False)
                ' A result of 1 means the local bearing check passed. Any other value is treated
                ' as a failure and clears gblnOpt.
                Input(nFileNum, nResulet)
                If nResulet = 1 Then
                    WriteW("楼板混凝土局部承压计算满足要求!", True, True, False)
                Else
                    WriteW("楼板混凝土局部承压计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)

                SetDefault(False)
            End If

            ' Part 2 runs after either branch. Its reads rely on both branches having consumed the
            ' same number of values.
            .InsertString("2.水平钢梁与楼板锚固压点部位楼板负弯矩配筋计算如下：", False)
            .InsertLineString("", False)


            ' M is read before the two factors that the text shows as A×B/2. The printed product
            ' is not recomputed, so M is shown exactly as the file gives it.
            Input(nFileNum, M)
            Input(nFileNum, A)
            Input(nFileNum, B)
            .InsertString("锚固压点处楼板负弯矩数值为 M = " + Format(A, "###0.00") + "×" + Format(B, "###0.00") + "/2 = ", False)
            .InsertString(Format(M, "###0.00") + "kN.m", False)
            .InsertLineString("", False)


            .InsertString("根据《混凝土结构设计规范》GB50010-2010第6.2.10条", False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.1.bmp", 100, 100, False, False)
            SetDefault(False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.2.bmp", 100, 100, False, False)
            SetDefault(False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.3.bmp", 100, 100, False, False)
            SetDefault(False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\1.7.4.bmp", 100, 100, True, False)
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
            ' The effective depth printed is A − B = T. For example, 120 and 20 print as 120-20 =
            ' 100mm. T is reused below as h0.
            Input(nFileNum, A)
            Input(nFileNum, B)
            Input(nFileNum, T)
            .InsertString("截面有效高度 h", False)
            WriteDownNote("0", False)
            .InsertString(" = " + Format(A, "###0") + "-" + Format(B, "###0"), False)
            .InsertString(" = " + Format(T, "###0") + "mm；", False)
            .InsertLineString("", False)
            ' Eight values are read in a fixed order. The printed αs is M×10^6 divided by
            ' A×E×F×1000×T². D is the steel strength used in As, C is ξ, H is γs and cMin is the
            ' area As.
            Input(nFileNum, A)
            Input(nFileNum, B)
            Input(nFileNum, D)
            Input(nFileNum, E)
            Input(nFileNum, F)
            Input(nFileNum, C)
            Input(nFileNum, H)
            Input(nFileNum, cMin)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("s", False)
            .InsertString(" = " + Format(M, "0.00") + "×10", False)
            WriteUpNote("6", False)
            .InsertString("/(" + Format(A, "0.000"), False)
            .InsertString("×" + Format(E, "0.000"), False)
            .InsertString("×" + Format(F, "0.0") + "×1000", False)
            .InsertString("×" + Format(T, "0.0"), False)
            WriteUpNote("2", False)
            .InsertLineString(")=" + Format(B, "0.0000"), False)
            ' ξ = 1 − √(1 − 2αs) is real only when αs ≤ 0.5, so larger values take the failure
            ' branch. For example, αs = 0.1 gives ξ = 1 − √0.8 ≈ 0.1056 and γs = 1 − 0.1056/2 ≈
            ' 0.9472.
            If B <= 0.5 Then
                PowerBmp.InsertLaDing(strPath, 10, False)
                .InsertString(" = 1-(1-2×" + Format(B, "0.0000") + ")", False)
                WriteUpNote("1/2", False)
                .InsertLineString("=" + Format(C, "0.0000"), False)
                PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("s", False)
                .InsertString(" = 1-" + Format(C, "0.0000"), False)
                .InsertLineString("/2=" + Format(H, "0.0000"), False)
                .InsertLineString("楼板压点负弯矩配筋为 ", False)
                ' As = M×10^6/(γs·h0·fy). With M = 10 kN·m, γs = 0.9472, h0 = 100 mm and fy = 360,
                ' this is 10^7/34099.2 ≈ 293.3 mm².
                .InsertString("As = " + Format(M, "0.00") + "×10^6", False)
                .InsertString(" / (" + Format(H, "0.0000"), False)
                .InsertString("×" + Format(T, "0.0"), False)
                .InsertString("×" + Format(D, "0.0"), False)
                .InsertString(") = " + Format(cMin, "####0.0") + " mm2", False)
                .InsertLineString("", False)
            Else
                ' All eight values were already read before this test, so the failure branch
                ' leaves the file at the same position as the success branch.
                WriteW("因架体及悬挑梁参数选择问题，楼板负弯矩过大，无法计算配筋，建议锚固在结构梁或结构柱上。", False, True, True)
                gblnOpt = False
            End If


        End With


    End Sub

    ''' <summary>
    ''' Prints the wire-rope lifting-ring check from two file values: the maximum rope force D in kN
    ''' and the required minimum diameter d1. The printed strength is fixed at 65 N/mm². No pass or
    ''' fail decision is made here, so gblnOpt is never changed.
    ''' </summary>
    Private Sub WriteDiaoHuan(ByVal nFileNum As Integer, ByVal strPath As String)
        With frmTestMyControl.MyRechTxt1

            Dim D As Single
            Dim d1 As Single
            '        3)吊环计算选择
            '钢丝拉绳的拉环
            Input(nFileNum, D)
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
            .InsertString("=" + Format(D, "###0.000") + "kN   ", False)
            .InsertLineString("", False)
            .InsertString("钢丝拉绳的吊环强度计算公式为", False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_LA.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("其中 [f] 为吊环抗拉强度，取[f] = 65N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，每个吊环按照两个截面计算；", False)
            .InsertLineString("", False)
            SetRed_Color(False)
            Input(nFileNum, d1)
            .InsertString("所需要的钢丝拉绳的吊环最小直径 D=[", False)
            ' The printed expression converts the force to N. For D = 10 kN it shows
            ' [10000×4/(3.1416×65×2)]^(1/2); d1 is printed as read, not computed here.
            .InsertString(Format(D * 1000, "###0") + "×4/(3.1416×65×2)]", False)
            WriteUpNote("1/2", False)
            SetRed_Color(False)
            .InsertString("=" + Format(d1, "###0") + "mm", False)
            .InsertLineString("", False)
            SetDefault(False)

        End With
    End Sub

    ''' <summary>
    ''' Prints the horizontal beam's stability check. The number of values read depends on integers
    ''' found in the file, so the file layout must follow the same branches. The possible paths are
    ''' a formula or a table lookup for φb, an optional corrected φb', the stress line, and a final
    ''' pass flag.
    ''' </summary>
    Private Sub WriteTiaoStablity(ByVal nFileNum As Integer, ByVal strPath As String)
        With frmTestMyControl.MyRechTxt1

            Dim strTiaoZhi As String = ""
            Dim A As Single
            Dim B As Single
            Dim H As Single
            Dim Q As Single
            Dim WIT As Single
            Dim Fi As Single
            Dim D As Integer

            ' The beam section name is read as a string and inserted into the heading text as
            ' read.
            Input(nFileNum, strTiaoZhi)

            .InsertString("水平钢梁采用" + strTiaoZhi + ",计算公式如下", False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE8.BMP", 100, 100, True, False)
            SetDefault(False)


            ' An integer code between 200 and 299 selects the table lookup, which reads one value.
            ' Any other code selects the φb formula, which reads six values.
            Input(nFileNum, D)
            If D < 200 Or D >= 300 Then
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，按照下式计算：", False)
                .InsertLineString("", False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XIE9.BMP", 100, 100, True, False)
                SetDefault(False)
                ' The printed formula is φb = 570×A×B×235/(H×Q×WIT), and Fi is its result as
                ' supplied by the file.
                Input(nFileNum, A)
                Input(nFileNum, B)
                Input(nFileNum, H)
                Input(nFileNum, Q)
                Input(nFileNum, WIT)
                Input(nFileNum, Fi)
                .InsertString("经过计算得到 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=570×" + Format(A, "###0.0"), False)
                .InsertString("×" + Format(B, "###0.0") + "×235/", False)
                .InsertString("(" + Format(H, "###0.0"), False)
                .InsertString("×" + Format(Q, "###0.0"), False)
                .InsertString("×" + Format(WIT, "###0.0") + ")=", False)
                .InsertString(Format(Fi, "###0.00"), False)
                .InsertLineString("", False)
            Else
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，查表《钢结构设计标准》(GB50017-2017)附录得到：", False)
                .InsertLineString("", False)

                Input(nFileNum, Fi)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=", False)
                .InsertString(Format(Fi, "###0.00"), False)
                .InsertLineString("", False)
            End If
            ' The flag and the corrected φb' are both read even when the flag is not 1. The file
            ' always holds this pair, and the text appears only when the flag equals 1.
            Input(nFileNum, D)
            Input(nFileNum, Fi)
            If D = 1 Then
                .InsertString("由于", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("大于0.6，按照《钢结构设计标准》(GB50017-2017)附录C其值", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                WriteUpNote("'", False)
                .InsertString("=1.07-0.282/", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=" + Format(Fi, "###0.000"), False)
                .InsertLineString("", False)
            End If
            ' The stress is printed as A×10^6/(B×H) = Fi N/mm². Fi is always the file value, so
            ' only the printed expression differs between codes.
            Input(nFileNum, A)
            Input(nFileNum, B)
            Input(nFileNum, H)
            Input(nFileNum, Fi)
            .InsertString("经过计算得到强度 ", False)
            ' When nMark_GuiFan is 0, 2 or 3, the factor gfImp_XiShu is shown in front of A. Any
            ' other value shows A alone.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                .InsertString("σ=" + Format(gfImp_XiShu, "###0.0") + "×" + Format(A, "###0.00"), False)
            Else
                .InsertString("σ=" + Format(A, "###0.00"), False)
            End If
            .InsertString("×10", False)
            WriteUpNote("6", False)
            .InsertString("/(" + Format(B, "###0.000"), False)
            .InsertString("×" + Format(H, "###0.00"), False)
            .InsertString(")=" + Format(Fi, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' A flag of 1 means σ < [f] and the check passed. Any other value is treated as a
            ' failure and clears gblnOpt.
            Input(nFileNum, D)
            If D = 1 Then
                WriteW("水平钢梁的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("水平钢梁的稳定性计算 σ > [f],不满足要求! 建议重新选择钢梁！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

        End With
    End Sub

    ''' <summary>
    ''' 斜撑杆对接焊缝的强度计算
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteHanFeng(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Prints the butt-weld check for the diagonal brace. It reads four values and then a pass
        ' flag: the axial force, the weld area, the computed stress and the allowed strength.
        With frmTestMyControl.MyRechTxt1
            Dim NSlip As Single
            Dim LwTw As Single
            Dim Fc As Single
            Dim Ft As Single
            Dim D As Integer
            '        4)承重三角支架的焊缝强度计算
            .SelBold = True
            .InsertString("斜撑杆的焊缝计算：", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("斜撑杆采用焊接方式与墙体预埋件连接，对接焊缝强度计算公式如下", False)
            .InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\Han_00.BMP", 100, 100, True, False)
            SetDefault(False)
            ' NSlip is in N and is shown divided by 1000 as kN. LwTw is in mm². Ft is read before
            ' Fc; Ft is the resulting stress and Fc is the allowed strength.
            Input(nFileNum, NSlip)
            Input(nFileNum, LwTw)
            Input(nFileNum, Ft)
            Input(nFileNum, Fc)
            .InsertString("其中 N为斜撑杆的轴向力，N=" + Format(NSlip / 1000, "###0.000") + "kN；", False)
            .InsertLineString("", False)
            .InsertString("     l", False)
            WriteDownNote("w", False)
            .InsertString("t为焊接面积，取", False)
            .InsertString(Format(LwTw, "###0.00") + "mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("     f", False)
            WriteDownNote("t", False)
            .InsertString("或f", False)
            WriteDownNote("c", False)
            .InsertString("为对接焊缝的抗拉或抗压强度，取" + Format(Fc, "###0.0") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("经过计算得到焊缝抗拉强度", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' The printed stress is N/(lw·t). For example, 50000/500.00 = 100.00 N/mm², and Ft is
            ' shown as read from the file.
            .InsertString(" = " + Format(NSlip, "###0.00"), False)
            .InsertString("/" + Format(LwTw, "###0.00"), False)
            .InsertString(" = " + Format(Ft, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' A flag of 1 is a pass. Only the other case clears gblnOpt, so one passing weld check
            ' cannot undo an earlier failure.
            Input(nFileNum, D)
            If D = 1 Then
                SetRed_Color(False)
                .InsertString("斜撑杆对接焊缝的抗拉或抗压强度计算满足要求!", False)
            Else
                SetGreen_Color(False)
                .InsertString("斜撑杆对接焊缝的抗拉或抗压强度计算不满足要求!", True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

#End Region
End Class
