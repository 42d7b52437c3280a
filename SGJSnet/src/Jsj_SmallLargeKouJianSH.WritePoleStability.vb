' Turns a sequential results file into the pole-stability section of a calculation report, writing
' formatted Chinese text, symbol images and diagrams into the rich-text control on
' frmTestMyControl. The single method reads every value with VB Input in a fixed order and prints
' it next to its formula. The order of reads here must therefore match, record for record, the
' order in which the results file was written, because one skipped or extra read shifts every
' later value. Control runs from an optional unloading (hanging-point) section chosen by a type
' code, to a double-pole note, to the stability check without wind, and then to the check with
' wind when a flag asks for it. Every failed check clears the shared gblnOpt flag.
Imports Xceed.Words.NET
Imports Xceed.Document.NET

Partial Public Class Jsj_SmallLargeKouJianSH
    Inherits ClsBK


    ''' <summary>
    ''' Reads the pole-stability results from the already open file number nFileNum and writes them
    ''' into the report. strPath is the folder prefix under which the BMP diagrams and the symbol
    ''' images used by PowerBmp.InsertLaDing are found. No value is computed for the checks here
    ''' except the allowable slenderness. Stresses, stability coefficients and pass/fail flags are
    ''' all taken from the file and only displayed.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        '本程序写入立杆整体稳定计算内容
        Dim AA As Single, BB As Single, DD As Single, EE As Single, FF As Single, GG As Single, HH As Single, II As Single, JJ As Single, KK As Single, LL As Single, MM As Single, AH As Single, LH As Single, US As Single
        ' nRods is read twice, once before each junction check. The second read overwrites the
        ' first, and the wind section tests whichever value was read last.
        Dim nType As Integer, nNums As Integer, nNum2 As Integer, nLad As Integer, nRod As Integer, nRods As Integer, i As Integer, angle As Double
        Dim strTmp As String = ""

        ' The first record is always consumed. Its content only decides whether the general pole
        ' diagram is drawn.
        Input(nFileNum, strTmp)

        ' Every dot-prefixed call below writes into this one control, in the order the calls are
        ' made. Each InsertLineString("") ends the current paragraph.
        With frmTestMyControl.MyRechTxt1

            ' The diagram is inserted only when the token differs from the marker text. Either way
            ' the token has been read, so the reads that follow stay aligned.
            If strTmp <> "Pole_Result:" Then
                Me.WriteSpace(16)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CalLiGan.BMP", 100, 100, True)
                Me.SetDefault()
            End If

            ' nType picks the unloading write-up: 1 for a note only, 2 for elastic supports, 3 for
            ' full unloading. Any other value writes nothing and reads nothing more for this part.
            Input(nFileNum, nType)

            ' nLad, the number of hanging points, is read even when nType is 1 or another value.
            ' It is only used by the type 2 and type 3 branches.
            Input(nFileNum, nLad)

            If nType = 1 Then
                .InsertString("卸荷吊点按照构造考虑，不进行计算。")
                .InsertLineString("")
            ElseIf nType = 2 Then
                .InsertString("0.卸荷计算[规范外内容，供参考]")
                .InsertLineString("")
                .InsertString("卸荷吊点按照处按照弹性支点计算，计算如下图所示。")
                .InsertLineString("")
                .InsertString("在脚手架全高范围内增加" & Format(nLad, "###0") & "吊点；")
                .InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。")
                .InsertLineString("")
                Me.WriteSpace(16)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH1.BMP", 100, 100, True)
                Me.SetDefault()
                .InsertString("经过计算得到")
                .InsertLineString("")
                ' These four values fill the first angle line, shown as arctg[AA/(BB+DD)]=EE. EE
                ' is taken from the file and is not recomputed from the other three.
                Input(nFileNum, AA)
                Input(nFileNum, BB)
                Input(nFileNum, DD)
                Input(nFileNum, EE)
                Call PowerBmp.InsertLaDing(strPath, 1)      'Tanθ
                Me.WriteDownNote("1")
                .InsertString("=arctg[" & Format(AA, "###0.00"))
                .InsertString("/(" & Format(BB, "###0.00"))
                .InsertString("+" & Format(DD, "###0.00"))
                .InsertString(")]=" & Format(EE, "###0.000"))
                .InsertLineString("")
                ' The second angle line uses three values, shown as arctg[AA/BB]=DD.
                Input(nFileNum, AA)
                Input(nFileNum, BB)
                Input(nFileNum, DD)
                Call PowerBmp.InsertLaDing(strPath, 1)      'Tanθ
                Me.WriteDownNote("2")
                .InsertString("=arctg[" & Format(AA, "###0.00"))
                .InsertString("/" & Format(BB, "###0.00"))
                .InsertString("]=" & Format(DD, "###0.000"))
                .InsertLineString("")
                .InsertString("考虑荷载组合，由上到下各吊点位置处内力计算为(kN)")
                .InsertLineString("")
                '读入集中荷载，弹性支点力，钢丝绳拉力和钢丝绳水平分力
                For i = 1 To nLad
                    Input(nFileNum, AA)
                    Input(nFileNum, BB)
                    Input(nFileNum, DD)
                    Input(nFileNum, EE)
                    Input(nFileNum, FF)
                    Input(nFileNum, GG)
                    Input(nFileNum, HH)
                    Input(nFileNum, II)
                    Me.WriteSpace(4)
                    .InsertString("P1=" & Format(AA, "###0.00") & "  ")
                    .InsertString("P2=" & Format(BB, "###0.00") & "  ")
                    .InsertString("Z1=" & Format(DD, "###0.00") & "  ")
                    .InsertString("Z2=" & Format(EE, "###0.00") & "  ")
                    .InsertString("T1=" & Format(FF, "###0.00") & "  ")
                    .InsertString("T2=" & Format(GG, "###0.00") & "  ")
                    .InsertString("N1=" & Format(HH, "###0.00") & "  ")
                    .InsertString("N2=" & Format(II, "###0.00") & "  ")
                    .InsertLineString("")
                Next i

                .InsertString("其中P为集中荷载，Z弹性支点力，T钢丝绳拉力，N钢丝绳水平分力。")
                .InsertLineString("")
                ' Two pairs of bottom-pole axial forces follow, with wind first and then without
                ' wind.
                Input(nFileNum, AA)
                Input(nFileNum, BB)
                .InsertString("最下面的立杆轴向力在考虑风荷载时为")
                .InsertString(Format(AA, "###0.000") & "kN和")
                .InsertString(Format(BB, "###0.000") & "kN。")
                .InsertLineString("")
                Input(nFileNum, AA)
                Input(nFileNum, BB)
                .InsertString("最下面的立杆轴向力在不考虑风荷载时为")
                .InsertString(Format(AA, "###0.000") & "kN和")
                .InsertString(Format(BB, "###0.000") & "kN。")
                .InsertLineString("")
                ' The four values are read in the order AA, BB, DD, EE but shown as DD×AA/EE=BB.
                ' AA is the largest rope tension and BB is the required breaking force. For
                ' example, DD=6, AA=10 and EE=0.85 would be printed with BB beside them (about
                ' 70.588), and BB is not recalculated here.
                Input(nFileNum, AA)
                Input(nFileNum, BB)
                Input(nFileNum, DD)
                Input(nFileNum, EE)
                .InsertString("所有卸荷钢丝绳的最大拉力为")
                .InsertString(Format(AA, "###0.000") & "kN。")
                .InsertLineString("")
                .InsertString("选择卸荷钢丝绳的破断拉力要大于")
                .InsertString(Format(DD, "###0.000") & "×")
                .InsertString(Format(AA, "###0.000") & "/")
                .InsertString(Format(EE, "###0.000") & "=")
                .InsertString(Format(BB, "###0.000") & "kN。")
                .InsertLineString("")
                ' A whole text record is shown in red. The False argument passed to the colour
                ' setters is kept as it stands.
                Input(nFileNum, strTmp)
                Me.SetRed_Color(False)
                .InsertString(strTmp)
                .InsertLineString("")
                Me.SetDefault(False)
                .InsertString("吊环强度计算公式为    ")
                Call PowerBmp.InsertLaDing(strPath, 1)      'Tanθ
                .InsertString(" = N / A < [f]")
                .InsertLineString("")
                .InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm")
                Me.WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                .InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。")
                .InsertLineString("")

                ' The ring-diameter result is written in red until SetDefault restores the normal
                ' style.
                Me.SetRed_Color()
                Input(nFileNum, AA)
                Input(nFileNum, nNums)
                .InsertString("经过计算得到，选择吊环的直径要至少")
                ' The printed expression is (AA×4/3.1416/65/2) raised to 1/2 by the superscript,
                ' which is the diameter of a ring whose two sections share AA at 65 N/mm². For
                ' AA=13000 the inside comes to about 127.3 and its root to about 11.3. The
                ' whole-number diameter nNums is read from the file and is not derived here.
                .InsertString("(" & Format(AA, "###0.000") & "×4/3.1416/65/2)")
                Me.WriteUpNote("1/2")
                .InsertString("=" & Format(nNums, "###0") & "mm。")
                .InsertLineString("")
                Me.SetDefault()
            ElseIf nType = 3 Then
                .InsertString("0.卸荷计算[规范外内容，供参考]")
                .InsertLineString("")
                .InsertString("卸荷吊点按照完全卸荷计算方法。")
                .InsertLineString("")
                .InsertString("在脚手架全高范围内增加" & Format(nLad, "###0") & "吊点；")
                .InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。")
                .InsertLineString("")
                .InsertString("计算中脚手架的竖向荷载按照吊点数平均分配。")
                .InsertLineString("")
                Me.WriteSpace(16)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH2.BMP", 100, 100, True)
                Me.SetDefault()
                .InsertLineString("")
                .InsertString("经过计算得到")
                .InsertLineString("")
                ' Type 3 reads the same two angle lines as type 2, so the first seven reads of
                ' both branches share one layout.
                Input(nFileNum, AA)
                Input(nFileNum, BB)
                Input(nFileNum, DD)
                Input(nFileNum, EE)
                Call PowerBmp.InsertLaDing(strPath, 1)      'Tanθ
                Me.WriteDownNote("1")
                .InsertString("=arctg[" & Format(AA, "###0.00"))
                .InsertString("/(" & Format(BB, "###0.00"))
                .InsertString("+" & Format(DD, "###0.00"))
                .InsertString(")]=" & Format(EE, "###0.000"))
                .InsertLineString("")
                Input(nFileNum, AA)
                Input(nFileNum, BB)
                Input(nFileNum, DD)
                Call PowerBmp.InsertLaDing(strPath, 1)      'Tanθ
                Me.WriteDownNote("2")
                .InsertString("=arctg[" & Format(AA, "###0.00"))
                .InsertString("/" & Format(BB, "###0.00"))
                .InsertString("]=" & Format(DD, "###0.000"))
                .InsertLineString("")

                ' Unlike type 2, the bottom-pole axial forces come before the rope forces here.
                ' The file order differs between the two types in the same way.
                Input(nFileNum, AA)
                Input(nFileNum, BB)
                .InsertString("最下面的立杆轴向力在考虑风荷载时为")
                .InsertString(Format(AA, "###0.000") & "kN和")
                .InsertString(Format(BB, "###0.000") & "kN。")
                .InsertLineString("")
                Input(nFileNum, AA)
                Input(nFileNum, BB)
                .InsertString("最下面的立杆轴向力在不考虑风荷载时为")
                .InsertString(Format(AA, "###0.000") & "kN和")
                .InsertString(Format(BB, "###0.000") & "kN。")
                .InsertLineString("")

                .InsertString("考虑荷载组合，各吊点位置处内力计算为(kN)")
                .InsertLineString("")
                '读入钢丝绳拉力T和钢丝绳水平分力F
                Input(nFileNum, AA)
                Input(nFileNum, BB)
                Input(nFileNum, DD)
                Input(nFileNum, EE)
                .InsertString("T1=" & Format(AA, "###0.00") & "  ")
                .InsertString("T2=" & Format(BB, "###0.00") & "  ")
                .InsertString("F1=" & Format(DD, "###0.00") & "  ")
                .InsertString("F2=" & Format(EE, "###0.00") & "  ")
                .InsertLineString("")
                .InsertString("其中T钢丝绳拉力，F钢丝绳水平分力。")
                .InsertLineString("")

                ' This repeats the breaking-force layout of type 2: the values are read as AA, BB,
                ' DD, EE and shown as DD×AA/EE=BB.
                Input(nFileNum, AA)
                Input(nFileNum, BB)
                Input(nFileNum, DD)
                Input(nFileNum, EE)
                .InsertString("所有卸荷钢丝绳的最大拉力为")
                .InsertString(Format(AA, "###0.000") & "kN。")
                .InsertLineString("")
                .InsertString("选择卸荷钢丝绳的破断拉力要大于")
                .InsertString(Format(DD, "###0.000") & "×")
                .InsertString(Format(AA, "###0.000") & "/")
                .InsertString(Format(EE, "###0.000") & "=")
                .InsertString(Format(BB, "###0.000") & "kN。")
                .InsertLineString("")

                Input(nFileNum, strTmp)
                Me.SetRed_Color(False)
                .InsertString(strTmp)
                .InsertLineString("")
                Me.SetDefault(False)
                .InsertString("吊环强度计算公式为     ")
                Call PowerBmp.InsertLaDing(strPath, 1)      'Tanθ
                .InsertString(" = T / A < [f]")
                .InsertLineString("")
                .InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm")
                Me.WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                .InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。")
                .InsertLineString("")

                Me.SetRed_Color()
                ' AA and the rounded diameter are read and printed exactly as in the type 2 ring
                ' calculation.
                Input(nFileNum, AA)
                Input(nFileNum, nNums)
                .InsertString("经过计算得到，选择吊环的直径要至少")
                .InsertString("(" & Format(AA, "###0.000") & "×4/3.1416/65/2)")
                Me.WriteUpNote("1/2")
                .InsertString("=" & Format(nNums, "###0") & "mm。")
                .InsertLineString("")
                Me.SetDefault()
            End If


            ' nRods 0 means a single pole and writes no note. Values 1 and 2 describe the
            ' double-pole section at twice the single-tube area and modulus, and value 2 also
            ' applies the 0.7 reduction.
            Input(nFileNum, nRods)

            If nRods = 1 Then
                .InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。")
                .InsertLineString("")
                .InsertString("双立杆底部的钢管截面面积和模量按照两倍的单钢管截面考虑。")
                .InsertLineString("")
            ElseIf nRods = 2 Then
                .InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。")
                .InsertLineString("")
                .InsertString("参照施工手册计算方法，双立杆底部的钢管截面面积和模量按照两倍的单钢管截面的0.7折减考虑。")
                .InsertLineString("")
            End If
            WriteT3("1.不考虑风荷载时,立杆的稳定性计算")
            Me.WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True)
            Me.SetDefault()
            '读入立杆的轴心压力设计值N和单钢管交接双钢管位置处的轴心力
            Input(nFileNum, DD)
            Input(nFileNum, EE)
            If nRods = 0 Then
                .InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(DD, "###0.000") & "kN；")
            Else
                .InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" & Format(DD, "###0.000") & "kN，")
                .InsertString("单双立杆交接位置N=" & Format(EE, "###0.000") & "kN；")
            End If
            .InsertLineString("")
            ' JJ is the radius of gyration in cm. It is multiplied by 10 to get mm in the
            ' slenderness lines.
            Input(nFileNum, JJ)
            .InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(JJ, "###0.00") & "cm；")
            .InsertLineString("")
            .InsertString("　　 k —— 计算长度附加系数，取1.155；")
            .InsertLineString("")
            '读入计算长度系数u
            Input(nFileNum, KK)
            .InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(KK, "###0.000") & "；")
            .InsertLineString("")
            '读入立杆步距h、l0
            Input(nFileNum, GG)
            Input(nFileNum, LL)
            .InsertString("　　 l")
            Me.WriteDownNote("0")
            .InsertString(" —— 计算长度 (m),由公式 l")
            Me.WriteDownNote("0")
            .InsertString(" = kuh 确定，l")
            Me.WriteDownNote("0")
            .InsertString("=1.155×" & Format(KK, "###0.000"))
            .InsertString("×" & Format(GG, "###0.000"))
            .InsertString("=" & Format(LL, "###0.000") & "m；")
            .InsertLineString("")
            '读入立杆的净截面面积单A和钢管截面的抵抗矩W
            Input(nFileNum, II)
            .InsertString("　　 A")
            .InsertString(" —— 立杆净截面面积，A")
            .InsertString("=" & Format(II, "###0.000") & "cm")
            Me.WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")
            Input(nFileNum, MM)
            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W")
            .InsertString("=" & Format(MM, "###0.000") & "cm")
            Me.WriteUpNote("3")
            .InsertString("；")
            .InsertLineString("")
            ' AH is the slenderness with k=1.155, taken from the file. The ratio printed before it
            ' is built from LL×1000 (mm) over JJ×10 (mm).
            Input(nFileNum, AH)
            .InsertString("     ")
            Call PowerBmp.InsertLaDing(strPath, 7)
            .InsertString(" —— 长细比，为")
            .InsertString(Format(LL * 1000, "###0") & "/")
            .InsertString(Format(JJ * 10, "###0") & "=")
            .InsertLineString(Format(AH, "###0"))
            ' This is the one value computed here: the slenderness with k taken as 1, found by
            ' dividing l0 by 1.155 again. For example, l0=3.1185 m and i=1.58 cm give 2700/15.8 ≈
            ' 170.9, which passes the 210 limit.
            AA = LL / 1.155 * 1000 / (JJ * 10)
            .InsertString("     ")
            Call PowerBmp.InsertLaDing(strPath, 7)
            Me.WriteDownNote("0")
            .InsertString(" —— 允许长细比(k取1)，为")
            .InsertString(Format(LL / 1.155 * 1000, "###0") & "/")
            .InsertString(Format(JJ * 10, "###0") & "=")
            .InsertString(Format(AA, "###0"))
            ' A value of exactly 210 goes to the failing branch and prints ">210". A failure
            ' clears gblnOpt, and nothing in this method sets it back to True.
            If AA < 210 Then
                .InsertString(" <210")
                Me.WriteW("     长细比验算满足要求!")
            Else
                .InsertString(" >210")
                Me.WriteW("    长细比验算不满足要求，建议调整步距！", False)
                gblnOpt = False
            End If
            '读入立杆的稳定系数φ
            Input(nFileNum, LH)
            .InsertString("     ")
            Call PowerBmp.InsertLaDing(strPath, 5)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
            Me.WriteDownNote("0")
            .InsertString("/i 的结果查表得到")
            .InsertString(Format(LH, "###0.000") & "；")
            .InsertLineString("")
            '读入钢管立杆受压强度计算值
            Input(nFileNum, US)
            ' The computed stress is kept in angle because US is reused for [f] on the next read.
            ' The σ line further down needs that saved stress.
            angle = US
            .InsertString("　　 ")
            Call PowerBmp.InsertLaDing(strPath, 6)
            .InsertString(" —— 钢管立杆受压强度计算值 (N/mm")
            Me.WriteUpNote("2")
            .InsertLineString(")；")
            Me.SetDefault()
            '读入钢管立杆抗压强度设计值f
            Input(nFileNum, US)
            .InsertString("　　[f] —— 钢管立杆抗压强度设计值，")
            .InsertString("[f]=" & Format(US, "###0.00") & "N/mm")
            Me.WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")
            .InsertLineString("经计算得到: ")
            ' This line shows σ = N/(φA) with unit conversions: DD×1000 turns kN into N and II×100
            ' turns cm² into mm². For N=10, φ=0.50 and A=4.89 the line reads 10000/(0.50×489),
            ' while the result printed after it is the stored value.
            .InsertString("    σ=" & Format(DD * 1000, "###0"))
            .InsertString("/(" & Format(LH, "###0.00"))
            .InsertString("×" & Format(II * 100, "###0"))
            .InsertString(")=" & Format(angle, "###0.000") & "N/mm")
            Me.WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")
            ' nNum2 equal to 1 means the check passed, and any other value is a failure. nRods
            ' only chooses whether the message speaks of a single or a double pole.
            Input(nFileNum, nNum2)
            If nRods = 0 Then
                If nNum2 = 1 Then
                    Me.WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!")
                Else
                    Me.WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求! 建议调整立杆间距或步距", False)
                    gblnOpt = False
                End If
            Else
                If nNum2 = 1 Then
                    Me.WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!")
                Else
                    Me.WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求! 建议调整立杆间距或步距", False)
                    gblnOpt = False
                End If
            End If
            Me.SetDefault()
            '读入单钢管圆钢管过度点位置钢管轴向力作用下产生的应力
            Input(nFileNum, nRods)
            Input(nFileNum, US)
            If (nRods = 1 Or nRods = 2) And US > 1 Then
                If nRods = 1 Then
                    ' The junction is checked on the single tube, so the doubled area and modulus
                    ' are divided back. nRods 2 divides by 1.4 (2×0.7), so 6.846 cm² becomes 4.89
                    ' cm². The wind section reads II and MM again, so this scaling does not carry
                    ' over.
                    II = II / 2
                    MM = MM / 2
                ElseIf nRods = 2 Then
                    II = II / 1.4
                    MM = MM / 1.4
                End If
                Input(nFileNum, US)
                .InsertString("　　 经计算得到单双立杆交接位置")
                Call PowerBmp.InsertLaDing(strPath, 6)
                ' EE, the junction force, is shown with the same φ as the bottom section, while
                ' the stress printed after it is the next value read from the file.
                .InsertString("=" & Format(EE * 1000, "###0"))
                .InsertString("/(" & Format(LH, "###0.00"))
                .InsertString("×" & Format(II * 100, "###0"))
                .InsertString(")=" & Format(US, "###0.000") & "N/mm")
                Me.WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                Input(nFileNum, nNum2)
                If nNum2 = 1 Then
                    Me.WriteW("不考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ<[f],满足要求!")
                Else
                    Me.WriteW("不考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ>[f],不满足要求!", False)
                    gblnOpt = False
                End If
            End If
            .InsertLineString("")
            Me.SetDefault()
            ' nRod equal to 1 adds the wind-load check. Any other value ends the method with no
            ' further reads.
            Input(nFileNum, nRod)
            If nRod = 1 Then
                Me.WriteT3("2.考虑风荷载时,立杆的稳定性计算")
                Me.WriteSpace(16)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL1.BMP", 100, 100, True)
                Me.SetDefault()
                '读入立杆的轴心压力设计值N和单钢管交接双钢管位置处的轴心力
                Input(nFileNum, DD)
                Input(nFileNum, EE)
                ' This test uses nRods as last read at the no-wind junction check, not the value
                ' read at the double-pole note.
                If nRods = 0 Then
                    .InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(DD, "###0.000") & "kN；")
                Else
                    .InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" & Format(DD, "###0.000") & "kN，")
                    .InsertString("单双立杆交接位置N=" & Format(EE, "###0.000") & "kN；")
                End If
                .InsertLineString("")
                Input(nFileNum, JJ)
                .InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(JJ, "###0.00") & "cm；")
                .InsertLineString("")
                .InsertString("　　 k —— 计算长度附加系数，取1.155；")
                .InsertLineString("")
                '读入计算长度系数u
                Input(nFileNum, KK)
                .InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(KK, "###0.000") & "；")
                .InsertLineString("")
                '读入立杆步距h、l0
                Input(nFileNum, GG)
                Input(nFileNum, LL)
                .InsertString("　　 l")
                Me.WriteDownNote("0")
                .InsertString(" —— 计算长度 (m),由公式 l")
                Me.WriteDownNote("0")
                .InsertString(" = kuh 确定，l")
                Me.WriteDownNote("0")
                .InsertString("=1.155×" & Format(KK, "###0.000"))
                .InsertString("×" & Format(GG, "###0.000"))
                .InsertString("=" & Format(LL, "###0.000") & "m；")
                .InsertLineString("")
                '读入立杆的净截面面积单A和钢管截面的抵抗矩W
                Input(nFileNum, II)
                .InsertString("　　 A")
                .InsertString(" —— 立杆净截面面积，A")
                .InsertString("=" & Format(II, "###0.000") & "cm")
                Me.WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                Input(nFileNum, MM)
                .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W")
                .InsertString("=" & Format(MM, "###0.000") & "cm")
                Me.WriteUpNote("3")
                .InsertString("；")
                .InsertLineString("")
                Input(nFileNum, AH)
                .InsertString("     ")
                Call PowerBmp.InsertLaDing(strPath, 7)
                .InsertString(" —— 长细比，为")
                .InsertString(Format(LL * 1000, "###0") & "/")
                .InsertString(Format(JJ * 10, "###0") & "=")
                .InsertLineString(Format(AH, "###0"))
                ' Recomputed from the LL and JJ just read. This is the same k=1 slenderness as in
                ' the no-wind part, with the same limit of 210.
                AA = LL / 1.155 * 1000 / (JJ * 10)
                .InsertString("     ")
                Call PowerBmp.InsertLaDing(strPath, 7)
                Me.WriteDownNote("0")
                .InsertString(" —— 允许长细比(k取1)，为")
                .InsertString(Format(LL / 1.155 * 1000, "###0") & "/")
                .InsertString(Format(JJ * 10, "###0") & "=")
                .InsertString(Format(AA, "###0"))
                If AA < 210 Then
                    .InsertString(" <210")
                    Me.WriteW("     长细比验算满足要求!")
                Else
                    .InsertString(" >210")
                    Me.WriteW("    长细比验算不满足要求，建议调整步距！", False)
                    gblnOpt = False
                End If
                '读入立杆的稳定系数φ
                Input(nFileNum, LH)
                .InsertString("     ")
                Call PowerBmp.InsertLaDing(strPath, 5)
                .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
                Me.WriteDownNote("0")
                .InsertString("/i 的结果查表得到")
                .InsertString(Format(LH, "###0.000") & "；")
                .InsertLineString("")
                '读入立杆段由风荷载设计值产生的弯矩
                Input(nFileNum, AA)
                .InsertString("　　 M")
                Me.WriteDownNote("W")
                .InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M")
                Me.WriteDownNote("W")
                .InsertString("=" & Format(AA, "###0.000") & "kN.m；")
                .InsertLineString("")
                '读入钢管立杆受压强度计算值
                Input(nFileNum, US)
                ' As in the no-wind part, angle keeps the combined stress before US is reused for
                ' [f].
                angle = US
                .InsertString("　　 ")
                Call PowerBmp.InsertLaDing(strPath, 6)
                .InsertString(" —— 钢管立杆受压强度计算值 (N/mm")
                Me.WriteUpNote("2")
                .InsertLineString(")；")
                Me.SetDefault()
                '读入钢管立杆抗压强度设计值f
                Input(nFileNum, US)
                ' [f] is written through WriteZWL_U_D as one string carrying the "#2#" marker,
                ' unlike the separate InsertString and WriteUpNote calls used for the same line
                ' without wind.
                Me.WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" & Format(US, "###0.00") & "N/mm#2#；")
                .InsertString("经计算得到 ")
                .InsertString("    σ=" & Format(DD * 1000, "###0"))
                .InsertString("/(" & Format(LH, "###0.00"))
                .InsertString("×" & Format(II * 100, "###0"))
                ' The bending term is Mw/W: AA×10⁶ turns kN·m into N·mm and MM×1000 turns cm³ into
                ' mm³. For example, 0.1 kN·m over 5.08 cm³ shows as 100000/5080, about 19.7 N/mm².
                .InsertString(")+" & Format(AA * 1000 * 1000, "###0"))
                .InsertString("/" & Format(MM * 1000, "###0"))
                .InsertString("=" & Format(angle, "###0.000") & "N/mm")
                Me.WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                Input(nFileNum, nNum2)
                If nRods = 0 Then
                    If nNum2 = 1 Then
                        Me.WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!")
                    Else
                        Me.WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!建议调整立杆间距或步距", False)
                        gblnOpt = False
                    End If
                Else
                    If nNum2 = 1 Then
                        Me.WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!")
                    Else
                        Me.WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!建议调整立杆间距或步距", False)
                        gblnOpt = False
                    End If
                End If
                .InsertLineString("")
                Me.SetDefault()
                '读入单钢管圆钢管过度点位置钢管轴向力作用下产生的应力
                Input(nFileNum, nRods)
                Input(nFileNum, US)
                If (nRods = 1 Or nRods = 2) And US > 1 Then
                    If nRods = 1 Then
                        II = II / 2
                        MM = MM / 2
                    ElseIf nRods = 2 Then
                        II = II / 1.4
                        MM = MM / 1.4
                    End If
                    Input(nFileNum, US)
                    .InsertString("　　 经计算得到单双立杆交接位置")
                    Call PowerBmp.InsertLaDing(strPath, 6)
                    .InsertString("=" & Format(EE * 1000, "###0"))
                    .InsertString("/(" & Format(LH, "###0.00"))
                    .InsertString("×" & Format(II * 100, "###0"))
                    ' This line shows the same bending term as the bottom-pole line, using the
                    ' moment still held in AA, added to the axial term for the junction force EE.
                    .InsertString(")+" & Format(AA * 1000 * 1000, "###0"))
                    .InsertString("/" & Format(MM * 1000, "###0"))
                    .InsertString("=" & Format(US, "###0.000") & "N/mm")
                    Me.WriteUpNote("2")
                    .InsertString("；")
                    .InsertLineString("")
                    ' This is the last record this method reads. A pass is nNum2 equal to 1, and
                    ' anything else clears gblnOpt.
                    Input(nFileNum, nNum2)
                    If nNum2 = 1 Then
                        Me.WriteW("考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ<[f],满足要求!")
                    Else
                        Me.WriteW("考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ>[f],不满足要求!", False)
                        gblnOpt = False
                    End If
                End If
                .InsertLineString("")
                Me.SetDefault()
            End If
        End With
    End Sub


End Class
