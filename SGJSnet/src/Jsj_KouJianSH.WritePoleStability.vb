' Reads a fixed sequence of precomputed results from an open text file. It writes them as Chinese
' calculation text, with pictures, into the rich-text control at frmTestMyControl.MyRechTxt1.
' WritePoleStability consumes the file strictly in order with Input, so each branch must read
' exactly the values the file holds at that point; one missing or extra read shifts every later
' field. It prints an optional unloading section chosen by a mode flag, then the pole stability
' check without wind, then the same check with wind when a flag is set. Pass/fail flags read from
' the file choose the messages, and each failure clears gblnOpt.
Partial Public Class Jsj_KouJianSH
    Inherits ClsBK

    ''' <summary>
    ''' nFileNum must already be open and positioned at this section's first token. strPath is used
    ''' as a plain prefix in strPath &amp; "BMP\", so it needs its trailing separator for the
    ''' picture paths to resolve.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The Single slots are reused for different quantities as reading goes on. A few carry
        ' meaning across blocks: ff8 and ff16 hold the printed area and modulus, ff10 the
        ' stability factor, ff12 and ff13 the bottom and junction axial forces, and ff1 the wind
        ' moment in the wind block.
        Dim ff1 As Single
        Dim ff2 As Single
        Dim ff3 As Single
        Dim ff4 As Single
        Dim ff5 As Single
        Dim ff6 As Single
        Dim ff7 As Single
        Dim ff8 As Single
        Dim ff9 As Single
        Dim ff10 As Single
        Dim ff11 As Single
        Dim ff12 As Single
        Dim ff13 As Single
        Dim ff14 As Single
        Dim ff15 As Single
        Dim ff16 As Single
        Dim ff17 As Single
        Dim i1 As Integer
        Dim ii11 As Integer
        Dim ii12 As Integer
        Dim ii2 As Integer
        Dim ii22 As Integer
        Dim sss As String = ""

        Dim MYRECH5 As MyRechTxt2
        ' Holds the pole stress σ, because ff17 is overwritten by the very next Input, which reads
        ' [f].
        Dim ff3_1 As Double

        ' The first token is always consumed, whether or not it is the marker. The mode flags are
        ' then read from the next position in either case.
        Input(nFileNum, sss)

        MYRECH5 = frmTestMyControl.MyRechTxt1

        ' The CalLiGan picture is inserted only when the token differs from "Pole_Result:". With
        ' the marker present, the text goes straight to the unloading mode.
        If sss <> "Pole_Result:" Then
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CalLiGan.BMP", 100, 100, True, False)
            SetDefault(False)
        End If


        ' ii12 selects the unloading layout and ii2 is the hang-point count. Both are always read,
        ' even for mode 1 or an unknown mode, where ii2 is then unused.
        Input(nFileNum, ii12)
        Input(nFileNum, ii2)

        ' Mode 1 only prints a note and reads nothing more. Any value other than 1, 2 or 3 prints
        ' nothing and also reads nothing here.
        If ii12 = 1 Then
            MYRECH5.InsertString("卸荷吊点按照构造考虑，不进行计算。", False)
            MYRECH5.InsertLineString("", False)
        ElseIf ii12 = 2 Then
            ' Mode 2, the elastic-support layout, reads 4 + 3 + 8×ii2 + 2 + 2 + 4 values, then one
            ' text line, then one number and one integer, in exactly that order.
            MYRECH5.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            MYRECH5.InsertLineString("", False)
            MYRECH5.InsertString("卸荷吊点按照处按照弹性支点计算，计算如下图所示。", False)
            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("在脚手架全高范围内增加" & Format(ii2, "###0") & "吊点；", False)
            MYRECH5.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            MYRECH5.InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XiH1.BMP", 100, 100, True, False)
            SetDefault(False)

            MYRECH5.InsertString("经过计算得到", False)
            MYRECH5.InsertLineString("", False)

            ' Four values are printed as arctg[a/(b+c)]=d. The angle d comes from the file and is
            ' not computed here, so the printed equation is only as consistent as the file.
            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)
            Input(nFileNum, ff4)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            MYRECH5.InsertString("=arctg[" & Format(ff1, "###0.00"), False)
            MYRECH5.InsertString("/(" & Format(ff2, "###0.00"), False)
            MYRECH5.InsertString("+" & Format(ff3, "###0.00"), False)
            MYRECH5.InsertString(")]=" & Format(ff4, "###0.000"), False)
            MYRECH5.InsertLineString("", False)

            ' The second angle uses three values, printed as arctg[a/b]=c.
            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            MYRECH5.InsertString("=arctg[" & Format(ff1, "###0.00"), False)
            MYRECH5.InsertString("/" & Format(ff2, "###0.00"), False)
            MYRECH5.InsertString("]=" & Format(ff3, "###0.000"), False)
            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("考虑荷载组合，由上到下各吊点位置处内力计算为(kN)", False)
            MYRECH5.InsertLineString("", False)


            ' Each hang point consumes eight values, printed as one row from top to bottom. For
            ' example, ii2 = 3 reads 24 values. A count of 0 or less skips the loop and reads
            ' none.
            For i1 = 1 To ii2

                Input(nFileNum, ff1)
                Input(nFileNum, ff2)
                Input(nFileNum, ff3)
                Input(nFileNum, ff4)
                Input(nFileNum, ff5)
                Input(nFileNum, ff6)
                Input(nFileNum, ff7)
                Input(nFileNum, ff8)

                WriteSpace(4, False)

                MYRECH5.InsertString("P1=" & Format(ff1, "###0.00") & "  ", False)
                MYRECH5.InsertString("P2=" & Format(ff2, "###0.00") & "  ", False)
                MYRECH5.InsertString("Z1=" & Format(ff3, "###0.00") & "  ", False)
                MYRECH5.InsertString("Z2=" & Format(ff4, "###0.00") & "  ", False)
                MYRECH5.InsertString("T1=" & Format(ff5, "###0.00") & "  ", False)
                MYRECH5.InsertString("T2=" & Format(ff6, "###0.00") & "  ", False)
                MYRECH5.InsertString("N1=" & Format(ff7, "###0.00") & "  ", False)
                MYRECH5.InsertString("N2=" & Format(ff8, "###0.00") & "  ", False)
                MYRECH5.InsertLineString("", False)

            Next i1

            MYRECH5.InsertString("其中P为集中荷载，Z弹性支点力，T钢丝绳拉力，N钢丝绳水平分力。", False)
            MYRECH5.InsertLineString("", False)


            ' Two bottom-pole axial forces with wind, then two without. Each pair is printed as "a
            ' kN和b kN".
            Input(nFileNum, ff1)
            Input(nFileNum, ff2)

            MYRECH5.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            MYRECH5.InsertString(Format(ff1, "###0.000") & "kN和", False)
            MYRECH5.InsertString(Format(ff2, "###0.000") & "kN。", False)
            MYRECH5.InsertLineString("", False)


            Input(nFileNum, ff1)
            Input(nFileNum, ff2)

            MYRECH5.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            MYRECH5.InsertString(Format(ff1, "###0.000") & "kN和", False)
            MYRECH5.InsertString(Format(ff2, "###0.000") & "kN。", False)
            MYRECH5.InsertLineString("", False)

            ' ff1 is the maximum rope tension, and ff3, ff4 and ff2 form the printed check
            ' ff3×ff1/ff4=ff2. For example, 3.000×10.000/0.850 would be printed with ff2 = 35.294,
            ' but ff2 is taken from the file, not recomputed.
            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)
            Input(nFileNum, ff4)

            MYRECH5.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            MYRECH5.InsertString(Format(ff1, "###0.000") & "kN。", False)
            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            MYRECH5.InsertString(Format(ff3, "###0.000") & "×", False)
            MYRECH5.InsertString(Format(ff1, "###0.000") & "/", False)
            MYRECH5.InsertString(Format(ff4, "###0.000") & "=", False)
            MYRECH5.InsertString(Format(ff2, "###0.000") & "kN。", False)
            MYRECH5.InsertLineString("", False)

            ' A whole line of text from the file is printed highlighted. SetDefault after it
            ' returns later text to the default style.
            Input(nFileNum, sss)
            SetRed_Color(False)
            MYRECH5.InsertString(sss, False)
            MYRECH5.InsertLineString("", False)

            SetDefault(False)
            MYRECH5.InsertString("吊环强度计算公式为    ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            MYRECH5.InsertString(" = N / A < [f]", False)
            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            WriteUpNote("2", False)
            MYRECH5.InsertString("；", False)
            MYRECH5.InsertLineString("", False)
            MYRECH5.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            MYRECH5.InsertLineString("", False)
            SetRed_Color(False)
            ' ff1 is the force and ii11 the ring diameter in mm. The bracket "ff1×4/3.1416/65/2"
            ' followed by the "1/2" note is display only. For example, 13000×4/3.1416/65/2 ≈
            ' 127.3, whose square root ≈ 11.3, but the printed result is ii11 as read.
            Input(nFileNum, ff1)
            Input(nFileNum, ii11)
            MYRECH5.InsertString("经过计算得到，选择吊环的直径要至少", False)
            MYRECH5.InsertString("(" & Format(ff1, "###0.000") & "×4/3.1416/65/2)", False)
            WriteUpNote("1/2", False)
            MYRECH5.InsertString("=" & Format(ii11, "###0") & "mm。", False)
            MYRECH5.InsertLineString("", False)
            SetDefault(False)

        ElseIf ii12 = 3 Then
            ' Mode 3, the full-unloading layout, reads 4 + 3 + 2 + 2 + 4 + 4 values, then one text
            ' line, then one number and one integer. Unlike mode 2, it has no per-hang-point loop.
            MYRECH5.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("卸荷吊点按照完全卸荷计算方法。", False)
            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("在脚手架全高范围内增加" & Format(ii2, "###0") & "吊点；", False)
            MYRECH5.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            MYRECH5.InsertLineString("", False)

            ' The text states that vertical load is shared equally among hang points. ii2 is only
            ' printed here, and no count of values depends on it in this mode.
            MYRECH5.InsertString("计算中脚手架的竖向荷载按照吊点数平均分配。", False)
            MYRECH5.InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XiH2.BMP", 100, 100, True, False)
            SetDefault(False)

            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("经过计算得到", False)
            MYRECH5.InsertLineString("", False)

            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)
            Input(nFileNum, ff4)

            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            MYRECH5.InsertString("=arctg[" & Format(ff1, "###0.00"), False)
            MYRECH5.InsertString("/(" & Format(ff2, "###0.00"), False)
            MYRECH5.InsertString("+" & Format(ff3, "###0.00"), False)
            MYRECH5.InsertString(")]=" & Format(ff4, "###0.000"), False)
            MYRECH5.InsertLineString("", False)

            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)

            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            MYRECH5.InsertString("=arctg[" & Format(ff1, "###0.00"), False)
            MYRECH5.InsertString("/" & Format(ff2, "###0.00"), False)
            MYRECH5.InsertString("]=" & Format(ff3, "###0.000"), False)
            MYRECH5.InsertLineString("", False)


            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            MYRECH5.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            MYRECH5.InsertString(Format(ff1, "###0.000") & "kN和", False)
            MYRECH5.InsertString(Format(ff2, "###0.000") & "kN。", False)
            MYRECH5.InsertLineString("", False)

            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            MYRECH5.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            MYRECH5.InsertString(Format(ff1, "###0.000") & "kN和", False)
            MYRECH5.InsertString(Format(ff2, "###0.000") & "kN。", False)
            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("考虑荷载组合，各吊点位置处内力计算为(kN)", False)
            MYRECH5.InsertLineString("", False)

            ' Only a single row of T1, T2, F1 and F2 is read, whatever ii2 is.
            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)
            Input(nFileNum, ff4)

            MYRECH5.InsertString("T1=" & Format(ff1, "###0.00") & "  ", False)
            MYRECH5.InsertString("T2=" & Format(ff2, "###0.00") & "  ", False)
            MYRECH5.InsertString("F1=" & Format(ff3, "###0.00") & "  ", False)
            MYRECH5.InsertString("F2=" & Format(ff4, "###0.00") & "  ", False)
            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("其中T钢丝绳拉力，F钢丝绳水平分力。", False)
            MYRECH5.InsertLineString("", False)

            ' The layout and order match mode 2's rope check: max tension, result, factor,
            ' divisor.
            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)
            Input(nFileNum, ff4)

            MYRECH5.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            MYRECH5.InsertString(Format(ff1, "###0.000") & "kN。", False)
            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            MYRECH5.InsertString(Format(ff3, "###0.000") & "×", False)
            MYRECH5.InsertString(Format(ff1, "###0.000") & "/", False)
            MYRECH5.InsertString(Format(ff4, "###0.000") & "=", False)
            MYRECH5.InsertString(Format(ff2, "###0.000") & "kN。", False)
            MYRECH5.InsertLineString("", False)

            Input(nFileNum, sss)
            SetRed_Color(False)
            MYRECH5.InsertString(sss, False)
            MYRECH5.InsertLineString("", False)

            SetDefault(False)
            MYRECH5.InsertString("吊环强度计算公式为     ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            MYRECH5.InsertString(" = T / A < [f]", False)
            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            WriteUpNote("2", False)
            MYRECH5.InsertString("；", False)
            MYRECH5.InsertLineString("", False)
            MYRECH5.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            MYRECH5.InsertLineString("", False)

            SetRed_Color(False)
            ' Same reads as mode 2 (force then integer diameter), with the formula printed as T /
            ' A instead of N / A.
            Input(nFileNum, ff1)
            Input(nFileNum, ii11)
            MYRECH5.InsertString("经过计算得到，选择吊环的直径要至少", False)
            MYRECH5.InsertString("(" & Format(ff1, "###0.000") & "×4/3.1416/65/2)", False)
            WriteUpNote("1/2", False)
            MYRECH5.InsertString("=" & Format(ii11, "###0") & "mm。", False)
            MYRECH5.InsertLineString("", False)
            SetDefault(False)

        End If

        '立杆的稳定性计算
        Input(nFileNum, ii22)

        If ii22 = 1 Then
            MYRECH5.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
            MYRECH5.InsertLineString("", False)
            MYRECH5.InsertString("双立杆底部的钢管截面面积和模量按照两倍的单钢管截面考虑。", False)
            MYRECH5.InsertLineString("", False)
        ElseIf ii22 = 2 Then
            MYRECH5.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
            MYRECH5.InsertLineString("", False)
            MYRECH5.InsertString("参照施工手册计算方法，双立杆底部的钢管截面面积和模量按照两倍的单钢管截面的0.7折减考虑。", False)
            MYRECH5.InsertLineString("", False)
        End If

        WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_POL2.BMP", 100, 100, True, False)
        SetDefault(False)

        ' Both the bottom force ff12 and the junction force ff13 are read even when ii22 = 0,
        ' where ff13 is not printed. This keeps the file layout the same for every arrangement.
        Input(nFileNum, ff12)
        Input(nFileNum, ff13)

        If ii22 = 0 Then
            MYRECH5.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(ff12, "###0.000") & "kN；", False)

        Else
            MYRECH5.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" & Format(ff12, "###0.000") & "kN，", False)
            MYRECH5.InsertString("单双立杆交接位置N=" & Format(ff13, "###0.000") & "kN；", False)

        End If
        MYRECH5.InsertLineString("", False)

        ' ff9 is the radius of gyration in cm. The slenderness lines multiply it by 10 to get mm.
        Input(nFileNum, ff9)
        MYRECH5.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(ff9, "###0.00") & "cm；", False)
        MYRECH5.InsertLineString("", False)

        MYRECH5.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
        MYRECH5.InsertLineString("", False)

        ' ff17 holds u only until the reads for σ. The printed l0 = 1.155×u×h uses this u, but the
        ' product ff11 is read from the file.
        Input(nFileNum, ff17)
        MYRECH5.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(ff17, "###0.000") & "；", False)
        MYRECH5.InsertLineString("", False)

        ' ff7 is the step h and ff11 the effective length l0, both in metres.
        Input(nFileNum, ff7)
        Input(nFileNum, ff11)

        MYRECH5.InsertString("　　 l", False)
        WriteDownNote("0", False)
        MYRECH5.InsertString(" —— 计算长度 (m),由公式 l", False)
        WriteDownNote("0", False)
        MYRECH5.InsertString(" = kuh 确定，l", False)
        WriteDownNote("0", False)
        MYRECH5.InsertString("=1.155×" & Format(ff17, "###0.000"), False)
        MYRECH5.InsertString("×" & Format(ff7, "###0.000"), False)
        MYRECH5.InsertString("=" & Format(ff11, "###0.000") & "m；", False)
        MYRECH5.InsertLineString("", False)
        ' ff8 is the net area in cm². The σ line multiplies it by 100 to get mm².
        Input(nFileNum, ff8)

        MYRECH5.InsertString("　　 A", False)
        MYRECH5.InsertString(" —— 立杆净截面面积，A", False)
        MYRECH5.InsertString("=" & Format(ff8, "###0.000") & "cm", False)
        WriteUpNote("2", False)
        MYRECH5.InsertString("；", False)
        MYRECH5.InsertLineString("", False)

        Input(nFileNum, ff16)

        MYRECH5.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        MYRECH5.InsertString("=" & Format(ff16, "###0.000") & "cm", False)
        WriteUpNote("3", False)
        MYRECH5.InsertString("；", False)
        MYRECH5.InsertLineString("", False)
        ' ff14 is the slenderness printed after "ff11×1000 / ff9×10". Only the limit check below
        ' computes its own value.
        Input(nFileNum, ff14)

        MYRECH5.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        MYRECH5.InsertString(" —— 长细比，为", False)
        MYRECH5.InsertString(Format(ff11 * 1000, "###0") & "/", False)

        MYRECH5.InsertString(Format(ff9 * 10, "###0") & "=", False)
        MYRECH5.InsertLineString(Format(ff14, "###0"), False)


        ' Removes k from the effective length and converts units to get the k = 1 slenderness. For
        ' example, ff11 = 3.118 m and ff9 = 1.58 cm give 3.118/1.155×1000 ≈ 2700 mm, and 2700/15.8
        ' ≈ 171. This value overwrites ff1.
        ff1 = ff11 / 1.155 * 1000 / (ff9 * 10)
        MYRECH5.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        WriteDownNote("0", False)
        MYRECH5.InsertString(" —— 允许长细比(k取1)，为", False)
        MYRECH5.InsertString(Format((ff11 / 1.155 * 1000), "###0") & "/", False)
        MYRECH5.InsertString(Format((ff9 * 10), "###0") & "=", False)
        MYRECH5.InsertString(Format((ff1), "###0"), False)
        ' The limit is strict: a computed ratio of exactly 210 takes the failing branch and prints
        ' ">210". A failure clears gblnOpt, but nothing here sets it back to True.
        If ff1 < 210 Then
            MYRECH5.InsertString(" <210", False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            MYRECH5.InsertString(" >210", False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            gblnOpt = False
        End If

        ' ff10 is the stability factor φ. It is kept and reused in the junction check below.
        Input(nFileNum, ff10)
        MYRECH5.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        MYRECH5.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        MYRECH5.InsertString("/i 的结果查表得到", False)
        MYRECH5.InsertString(Format(ff10, "###0.000") & "；", False)
        MYRECH5.InsertLineString("", False)

        ' σ is saved into ff3_1 before ff17 is reused for [f].
        Input(nFileNum, ff17)
        ff3_1 = ff17

        MYRECH5.InsertString("　　 ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        MYRECH5.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        MYRECH5.InsertLineString(")；", False)

        SetDefault(False)
        Input(nFileNum, ff17)
        MYRECH5.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
        MYRECH5.InsertString("[f]=" & Format(ff17, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        MYRECH5.InsertString("；", False)
        MYRECH5.InsertLineString("", False)

        MYRECH5.InsertLineString("经计算得到: ", False)
        ' The printed σ line converts kN to N and cm² to mm². For example, N = 10 kN, φ = 0.188
        ' and A = 4.89 print as 10000/(0.19×489). The result shown is ff3_1 from the file, about
        ' 108.8.
        MYRECH5.InsertString("    σ=" & Format(ff12 * 1000, "###0"), False)
        MYRECH5.InsertString("/(" & Format(ff10, "###0.00"), False)
        MYRECH5.InsertString("×" & Format(ff8 * 100, "###0"), False)
        MYRECH5.InsertString(")=" & Format((ff3_1), "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        MYRECH5.InsertString("；", False)
        MYRECH5.InsertLineString("", False)

        ' ii12 now serves as a pass flag. Only 1 counts as passing, and any other value prints the
        ' failure text and clears gblnOpt.
        Input(nFileNum, ii12)

        ' The wording switches to "双立杆" for any ii22 other than 0.
        If ii22 = 0 Then
            If ii12 = 1 Then
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求! 建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
        Else
            If ii12 = 1 Then
                WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求! 建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
        End If

        SetDefault(False)

        ' ii22 is read again here, so the junction check follows the file's value at this point
        ' rather than the earlier note.
        Input(nFileNum, ii22)

        ' The junction block runs only when ii22 is 1 or 2 and this number exceeds 1. When it is
        ' skipped, no junction values are read, so the file must hold none at this position.
        Input(nFileNum, ff17)

        If (ii22 = 1 Or ii22 = 2) And ff17 > 1 Then
            If ii22 = 1 Then
                ' Turns the printed double-pole section back into one tube for the junction
                ' stress. With ii22 = 1, 9.78 cm² / 2 = 4.89. With ii22 = 2, the
                ' doubled-and-reduced 6.846 cm² / 1.4 (2 × 0.7) = 4.89. ff16 is scaled the same
                ' way.
                ff8 = ff8 / 2
                ff16 = ff16 / 2
            ElseIf ii22 = 2 Then
                ff8 = ff8 / 1.4
                ff16 = ff16 / 1.4
            End If

            ' The junction stress comes from the file. It reuses ff13, the junction force, and the
            ' φ still held in ff10.
            Input(nFileNum, ff17)
            MYRECH5.InsertString("　　 经计算得到单双立杆交接位置", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            MYRECH5.InsertString("=" & Format(ff13 * 1000, "###0"), False)
            MYRECH5.InsertString("/(" & Format(ff10, "###0.00"), False)
            MYRECH5.InsertString("×" & Format(ff8 * 100, "###0"), False)
            MYRECH5.InsertString(")=" & Format(ff17, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            MYRECH5.InsertString("；", False)
            MYRECH5.InsertLineString("", False)

            ' This pass flag follows the same rule as before: 1 passes, and anything else fails
            ' and clears gblnOpt.
            Input(nFileNum, ii12)
            If ii12 = 1 Then
                WriteW("不考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ<[f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ>[f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If
        MYRECH5.InsertLineString("", False)
        SetDefault(False)


        ' ii2 is reused as the wind flag. Only 1 prints the wind block, and any other value ends
        ' the method without reading further.
        Input(nFileNum, ii2)
        If ii2 = 1 Then
            WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_POL1.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Every input is re-read for the wind case, so the halving or reduction applied to ff8
            ' and ff16 above does not carry over into this block.
            Input(nFileNum, ff12)
            Input(nFileNum, ff13)

            If ii22 = 0 Then
                MYRECH5.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(ff12, "###0.000") & "kN；", False)
            Else
                MYRECH5.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" & Format(ff12, "###0.000") & "kN，", False)
                MYRECH5.InsertString("单双立杆交接位置N=" & Format(ff13, "###0.000") & "kN；", False)

            End If
            MYRECH5.InsertLineString("", False)

            Input(nFileNum, ff9)
            MYRECH5.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(ff9, "###0.00") & "cm；", False)
            MYRECH5.InsertLineString("", False)

            MYRECH5.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
            MYRECH5.InsertLineString("", False)

            Input(nFileNum, ff17)
            MYRECH5.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(ff17, "###0.000") & "；", False)
            MYRECH5.InsertLineString("", False)

            Input(nFileNum, ff7)
            Input(nFileNum, ff11)
            MYRECH5.InsertString("　　 l", False)
            WriteDownNote("0", False)
            MYRECH5.InsertString(" —— 计算长度 (m),由公式 l", False)
            WriteDownNote("0", False)
            MYRECH5.InsertString(" = kuh 确定，l", False)
            WriteDownNote("0", False)
            MYRECH5.InsertString("=1.155×" & Format(ff17, "###0.000"), False)
            MYRECH5.InsertString("×" & Format(ff7, "###0.000"), False)
            MYRECH5.InsertString("=" & Format(ff11, "###0.000") & "m；", False)
            MYRECH5.InsertLineString("", False)
            Input(nFileNum, ff8)

            MYRECH5.InsertString("　　 A", False)
            MYRECH5.InsertString(" —— 立杆净截面面积，A", False)
            MYRECH5.InsertString("=" & Format(ff8, "###0.000") & "cm", False)
            WriteUpNote("2", False)
            MYRECH5.InsertString("；", False)
            MYRECH5.InsertLineString("", False)

            Input(nFileNum, ff16)
            MYRECH5.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            MYRECH5.InsertString("=" & Format(ff16, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            MYRECH5.InsertString("；", False)
            MYRECH5.InsertLineString("", False)

            Input(nFileNum, ff14)

            MYRECH5.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            MYRECH5.InsertString(" —— 长细比，为", False)
            MYRECH5.InsertString(Format(ff11 * 1000, "###0") & "/", False)

            MYRECH5.InsertString(Format(ff9 * 10, "###0") & "=", False)
            MYRECH5.InsertLineString(Format(ff14, "###0"), False)


            ' This is the same k = 1 slenderness check as the no-wind case. It overwrites ff1,
            ' which is then overwritten again by the moment read below.
            ff1 = ff11 / 1.155 * 1000 / (ff9 * 10)
            MYRECH5.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteDownNote("0", False)
            MYRECH5.InsertString(" —— 允许长细比(k取1)，为", False)
            MYRECH5.InsertString(Format((ff11 / 1.155 * 1000), "###0") & "/", False)
            MYRECH5.InsertString(Format((ff9 * 10), "###0") & "=", False)
            MYRECH5.InsertString(Format((ff1), "###0"), False)
            If ff1 < 210 Then
                MYRECH5.InsertString(" <210", False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                MYRECH5.InsertString(" >210", False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False

            End If

            Input(nFileNum, ff10)
            MYRECH5.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            MYRECH5.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            MYRECH5.InsertString("/i 的结果查表得到", False)
            MYRECH5.InsertString(Format(ff10, "###0.000") & "；", False)
            MYRECH5.InsertLineString("", False)

            ' ff1 becomes the wind moment M in kN·m. It must keep this value until the junction
            ' line further down, which prints it again.
            Input(nFileNum, ff1)
            MYRECH5.InsertString("　　 M", False)
            WriteDownNote("W", False)
            MYRECH5.InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False)
            WriteDownNote("W", False)
            MYRECH5.InsertString("=" & Format(ff1, "###0.000") & "kN.m；", False)
            MYRECH5.InsertLineString("", False)

            ' The σ including wind is saved in ff3_1 before ff17 is reused for [f].
            Input(nFileNum, ff17)
            ff3_1 = ff17


            MYRECH5.InsertString("　　 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            MYRECH5.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            MYRECH5.InsertLineString(")；", False)
            SetDefault(False)

            Input(nFileNum, ff17)
            WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(ff17, "###0.00") & "N/mm#2#；", True, False)
            MYRECH5.InsertString("经计算得到 ", False)
            MYRECH5.InsertString("    σ=" & Format(ff12 * 1000, "###0"), False)
            MYRECH5.InsertString("/(" & Format(ff10, "###0.00"), False)
            MYRECH5.InsertString("×" & Format(ff8 * 100, "###0"), False)
            ' Converts the moment from kN·m to N·mm (×10^6) and W from cm³ to mm³ (×1000). For
            ' example, M = 0.2 and W = 5.08 print as 200000/5080 ≈ 39.4 N/mm² for the bending
            ' part.
            MYRECH5.InsertString(")+" & Format((ff1) * 1000 * 1000, "###0"), False)
            MYRECH5.InsertString("/" & Format(ff16 * 1000, "###0"), False)
            MYRECH5.InsertString("=" & Format((ff3_1), "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            MYRECH5.InsertString("；", False)
            MYRECH5.InsertLineString("", False)


            ' This is the pass flag for the wind case, with the same 1-only rule.
            Input(nFileNum, ii12)
            If ii22 = 0 Then


                If ii12 = 1 Then
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
            Else
                If ii12 = 1 Then
                    WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If

            End If
            MYRECH5.InsertLineString("", False)
            SetDefault(False)

            ' ii22 and the following number are re-read under the same condition and layout as the
            ' no-wind junction block.
            Input(nFileNum, ii22)

            Input(nFileNum, ff17)

            If (ii22 = 1 Or ii22 = 2) And ff17 > 1 Then
                If ii22 = 1 Then
                    ' The reduction is the same as without wind. ff8 and ff16 were re-read above,
                    ' so each is scaled only once here.
                    ff8 = ff8 / 2
                    ff16 = ff16 / 2
                ElseIf ii22 = 2 Then
                    ff8 = ff8 / 1.4
                    ff16 = ff16 / 1.4
                End If

                ' The junction stress with wind is printed as N/(φA) + M/W. It uses the bottom
                ' block's φ and moment and the reduced single-tube section.
                Input(nFileNum, ff17)
                MYRECH5.InsertString("　　 经计算得到单双立杆交接位置", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                MYRECH5.InsertString("=" & Format(ff13 * 1000, "###0"), False)
                MYRECH5.InsertString("/(" & Format(ff10, "###0.00"), False)
                MYRECH5.InsertString("×" & Format(ff8 * 100, "###0"), False)
                MYRECH5.InsertString(")+" & Format((ff1) * 1000 * 1000, "###0"), False)
                MYRECH5.InsertString("/" & Format(ff16 * 1000, "###0"), False)
                MYRECH5.InsertString("=" & Format(ff17, "###0.000") & "N/mm", False)
                WriteUpNote("2", False)
                MYRECH5.InsertString("；", False)
                MYRECH5.InsertLineString("", False)

                Input(nFileNum, ii12)
                If ii12 = 1 Then
                    WriteW("考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ<[f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ>[f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            End If
            MYRECH5.InsertLineString("", False)
            SetDefault(False)
        End If

        ' This releases only the local reference. The control itself stays on frmTestMyControl
        ' with all the inserted text.
        MYRECH5 = Nothing


    End Sub

End Class
