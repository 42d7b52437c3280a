' Turns a sequential data file of precomputed results into a formatted report on scaffold
' unloading hangers and pole stability, written into the rich-text control of frmTestMyControl.
' Values are pulled one field at a time with Input, so the order of reads must match the order in
' which the file was written, field for field. A style code picks one of three hanger sections.
' Then comes the stability check without wind, and then the wind check if the file's flag asks for
' it. Failed checks clear the shared gblnOpt flag, which this code never sets back to True.
Imports UniteText
Partial Public Class Jsj_XuanT_More
    Inherits ClsBK

    '编制于2010.4.2
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reused as scratch text: it first takes the file's opening field, and later the verdict
        ' lines written in red in hanger styles 2 and 3.
        Dim strTemp As String = ""
        '吊点数
        Dim tmpInput4 As Integer
        ' Axial design force N in kN, read once per stability section; it is multiplied by 1000
        ' only when shown.
        Dim sngN As Single
        Dim sngl0 As Single
        Dim sngI As Single
        ' Computed length l0 in metres, read from the file rather than worked out here; the
        ' slenderness check derives its value from it.
        Dim sngRength As Single
        Dim sngW As Single
        Dim sngF1 As Single
        Dim sngA1 As Single
        Dim sngA2 As Single
        Dim sngA3 As Single
        Dim sngA4 As Single
        Dim sngA5 As Single
        Dim sngA6 As Single
        Dim sngA7 As Single
        Dim sngA8 As Single
        ' Allowed slenderness with k taken as 1. It is the only check value this method works out
        ' for itself; the stress and wind verdicts come from flags in the file.
        Dim sngNumB1 As Single
        Dim myTxtCtrl As MyRechTxt2
        Dim nLoop As Integer

        '存储式样号
        Dim intStyle As Integer
        '吊环直径
        Dim intLoop As Integer
        '临时参数
        Dim sngNum4 As Single
        ' Holds the σ value read from the file, so that sngNum4 can be reused for [f] before σ is
        ' printed.
        Dim sngNum1 As Double
        '稳定系数
        Dim sngPhi As Single
        '立杆的稳定性计算
        Dim intCalPolOpt As Integer
        ' Has two jobs. It is first the flag for whether the wind section exists, and inside that
        ' section it is overwritten with the wind check verdict.
        Dim intCalPolStabilityOpt As Integer
        ' Wind bending moment Mw in kN·m; shown in N·mm by multiplying by 1000×1000.
        Dim sngNumA As Single

        strTemp = ""
        ' The opening field is read only to move the file position forward. Its value is not used
        ' before strTemp is read again.
        Input(nFileNum, strTemp)
        ' Every InsertString/InsertLineString call below writes into this control, so all report
        ' text goes into the same document in call order.
        myTxtCtrl = frmTestMyControl.MyRechTxt1

        ' The style code picks the hanger section. With a value other than 1, 2 or 3 no hanger
        ' text is written and nothing more is read before the pole section. This holds only if the
        ' file carries no hanger fields in that case.
        Input(nFileNum, intStyle)

        ' The hanger count is read for every style, so the file must carry it even for style 1. In
        ' style 2 it sets how many eight-value rows are read; with 0 or less the loop body is
        ' skipped.
        Input(nFileNum, tmpInput4)
        If intStyle = 1 Then
            ' Style 1 reads nothing more here, so the next field read must be the first stability
            ' value N.
            myTxtCtrl.InsertString("卸荷吊点按照构造考虑，不进行计算。", False)
            myTxtCtrl.InsertLineString("", False)
        ElseIf intStyle = 2 Then
            ' Style 2 treats each hanger as an elastic support and reports per-hanger forces.
            myTxtCtrl.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("卸荷吊点按照处按照弹性支点计算，计算如下图所示。", False)
            myTxtCtrl.InsertLineString("", False)
            ' "###0" shows the count as a whole number with no thousands separator.
            myTxtCtrl.InsertString("在脚手架全高范围内增加" & Format(tmpInput4, "###0") & "吊点；", False)
            myTxtCtrl.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            myTxtCtrl.InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH1.BMP", 100, 100, True, False)
            SetDefault(False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("经过计算得到", False)
            myTxtCtrl.InsertLineString("", False)
            ' The four values fill the angle expression arctg[a/(b+c)]=d in read order. The last
            ' one is the finished angle, shown to three decimals; this code does not compute it.
            Input(nFileNum, sngA1)
            '水平分力之和
            Input(nFileNum, sngA2)
            '钢丝绳两端的轴向力
            Input(nFileNum, sngA3)
            'Z1
            Input(nFileNum, sngA4)
            'Z2
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            myTxtCtrl.InsertString("=arctg[" & Format(sngA1, "###0.00"), False)
            myTxtCtrl.InsertString("/(" & Format(sngA2, "###0.00"), False)
            myTxtCtrl.InsertString("+" & Format(sngA3, "###0.00"), False)
            myTxtCtrl.InsertString(")]=" & Format(sngA4, "###0.000"), False)
            myTxtCtrl.InsertLineString("", False)
            ' Second angle line uses only three fields: arctg[a/b]=c, with c again taken as given.
            Input(nFileNum, sngA1)
            '水平分力之和
            Input(nFileNum, sngA2)
            '钢丝绳两端的轴向力
            Input(nFileNum, sngA3)
            'Z1
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            myTxtCtrl.InsertString("=arctg[" & Format(sngA1, "###0.00"), False)
            myTxtCtrl.InsertString("/" & Format(sngA2, "###0.00"), False)
            myTxtCtrl.InsertString("]=" & Format(sngA3, "###0.000"), False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("考虑荷载组合，由上到下各吊点位置处内力计算为(kN)", False)
            myTxtCtrl.InsertLineString("", False)
            ' One row per hanger, eight fields each, in the fixed order P1, P2, Z1, Z2, T1, T2,
            ' N1, N2. A shorter file shifts every later read.
            For nLoop = 1 To tmpInput4 '吊点数
                Input(nFileNum, sngA1)
                Input(nFileNum, sngA2)
                Input(nFileNum, sngA3)
                Input(nFileNum, sngA4)
                Input(nFileNum, sngA5)
                Input(nFileNum, sngA6)
                Input(nFileNum, sngA7)
                Input(nFileNum, sngA8)
                WriteSpace(4)
                myTxtCtrl.InsertString("P1=" & Format(sngA1, "###0.00") & "  ", False)
                myTxtCtrl.InsertString("P2=" & Format(sngA2, "###0.00") & "  ", False)
                myTxtCtrl.InsertString("Z1=" & Format(sngA3, "###0.00") & "  ", False)
                myTxtCtrl.InsertString("Z2=" & Format(sngA4, "###0.00") & "  ", False)
                myTxtCtrl.InsertString("T1=" & Format(sngA5, "###0.00") & "  ", False)
                myTxtCtrl.InsertString("T2=" & Format(sngA6, "###0.00") & "  ", False)
                myTxtCtrl.InsertString("N1=" & Format(sngA7, "###0.00") & "  ", False)
                myTxtCtrl.InsertString("N2=" & Format(sngA8, "###0.00") & "  ", False)
                myTxtCtrl.InsertLineString("", False)
            Next
            myTxtCtrl.InsertString("其中P为集中荷载，Z弹性支点力，T钢丝绳拉力，N钢丝绳水平分力。", False)
            myTxtCtrl.InsertLineString("", False)
            ' Two bottom-pole axial forces with wind, then two without wind; each pair is shown to
            ' three decimals in kN.
            Input(nFileNum, sngA1)
            Input(nFileNum, sngA2)
            myTxtCtrl.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            myTxtCtrl.InsertString(Format(sngA1, "###0.000") & "kN和", False)
            myTxtCtrl.InsertString(Format(sngA2, "###0.000") & "kN。", False)
            myTxtCtrl.InsertLineString("", False)
            Input(nFileNum, sngA1)
            Input(nFileNum, sngA2)
            myTxtCtrl.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            myTxtCtrl.InsertString(Format(sngA1, "###0.000") & "kN和", False)
            myTxtCtrl.InsertString(Format(sngA2, "###0.000") & "kN。", False)
            myTxtCtrl.InsertLineString("", False)
            ' The fields are read as max tension, result, factor, divisor, but shown as factor ×
            ' max / divisor = result. For example, if the reads were 10, 20, 4, 2, the line would
            ' read 4.000×10.000/2.000=20.000kN.
            Input(nFileNum, sngA1)
            Input(nFileNum, sngA2)
            Input(nFileNum, sngA3)
            Input(nFileNum, sngA4)
            myTxtCtrl.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            myTxtCtrl.InsertString(Format(sngA1, "###0.000") & "kN。", False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            myTxtCtrl.InsertString(Format(sngA3, "###0.000") & "×", False)
            myTxtCtrl.InsertString(Format(sngA1, "###0.000") & "/", False)
            myTxtCtrl.InsertString(Format(sngA4, "###0.000") & "=", False)
            myTxtCtrl.InsertString(Format(sngA2, "###0.000") & "kN。", False)
            myTxtCtrl.InsertLineString("", False)
            ' The verdict sentence comes ready-made from the file. It is set in red and then reset
            ' by SetDefault, so only this line takes the colour.
            Input(nFileNum, strTemp)
            SetRed_Color(False)
            myTxtCtrl.InsertString(strTemp, False)
            myTxtCtrl.InsertLineString("", False)
            SetDefault(False)
            'F1=2kN/cm2                      设计值小于 65N/mm2    ,则：不合格
            myTxtCtrl.InsertString("吊环强度计算公式为    ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            myTxtCtrl.InsertString(" = N / A < [f]", False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            WriteUpNote("2", False)
            myTxtCtrl.InsertString("；", False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            myTxtCtrl.InsertLineString("", False)
            SetRed_Color(False)
            ' The required ring size and the chosen diameter in mm are both read from the file.
            ' The diameter is read as an Integer and printed with no decimals.
            Input(nFileNum, sngA1)
            Input(nFileNum, intLoop) '直径 mm
            myTxtCtrl.InsertString("经过计算得到，选择吊环的直径要至少", False)
            ' Shows the diameter as the square root of force×4/π/65/2, with the exponent 1/2
            ' written after the bracket. For example, a force of 10000 gives 10000×4/3.1416/65/2 ≈
            ' 97.9, and its root ≈ 9.9, shown against the whole-number diameter from the file.
            myTxtCtrl.InsertString("(" & Format(sngA1, "###0.000") & "×4/3.1416/65/2)", False)
            WriteUpNote("1/2", False)
            myTxtCtrl.InsertString("=" & Format(intLoop, "###0") & "mm。", False)
            myTxtCtrl.InsertLineString("", False)
            SetDefault(False)
        ElseIf intStyle = 3 Then
            ' Style 3 is the full-unloading method, with vertical load split evenly over the
            ' hangers. Its fields come in a different order from style 2: the bottom-pole forces
            ' come before a single set of rope forces, and there is no per-hanger loop.
            myTxtCtrl.InsertString("0.卸荷计算[规范外内容，供参考]", False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("卸荷吊点按照完全卸荷计算方法。", False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("在脚手架全高范围内增加" & Format(tmpInput4, "###0") & "吊点；", False)
            myTxtCtrl.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("计算中脚手架的竖向荷载按照吊点数平均分配。", False)
            myTxtCtrl.InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_XiH2.BMP", 100, 100, True, False)
            SetDefault(False)

            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("经过计算得到", False)
            myTxtCtrl.InsertLineString("", False)
            ' Same two angle lines as style 2, with four fields and then three.
            Input(nFileNum, sngA1)
            '水平分力之和
            Input(nFileNum, sngA2)
            '钢丝绳两端的轴向力
            Input(nFileNum, sngA3)
            'Z1
            Input(nFileNum, sngA4)
            'Z2
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("1", False)
            myTxtCtrl.InsertString("=arctg[" & Format(sngA1, "###0.00"), False)
            myTxtCtrl.InsertString("/(" & Format(sngA2, "###0.00"), False)
            myTxtCtrl.InsertString("+" & Format(sngA3, "###0.00"), False)
            myTxtCtrl.InsertString(")]=" & Format(sngA4, "###0.000"), False)
            myTxtCtrl.InsertLineString("", False)
            Input(nFileNum, sngA1)
            '水平分力之和
            Input(nFileNum, sngA2)
            '钢丝绳两端的轴向力
            Input(nFileNum, sngA3)
            'Z1
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("2", False)
            myTxtCtrl.InsertString("=arctg[" & Format(sngA1, "###0.00"), False)
            myTxtCtrl.InsertString("/" & Format(sngA2, "###0.00"), False)
            myTxtCtrl.InsertString("]=" & Format(sngA3, "###0.000"), False)
            myTxtCtrl.InsertLineString("", False)

            ' Extra blank line that separates the angle lines from the pole-force lines in this
            ' style only.
            myTxtCtrl.InsertLineString("", False)

            ' Bottom-pole forces with wind and then without wind, two fields each, read here
            ' before the rope forces, unlike style 2.
            Input(nFileNum, sngA1)
            Input(nFileNum, sngA2)
            myTxtCtrl.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
            myTxtCtrl.InsertString(Format(sngA1, "###0.000") & "kN和", False)
            myTxtCtrl.InsertString(Format(sngA2, "###0.000") & "kN。", False)
            myTxtCtrl.InsertLineString("", False)
            Input(nFileNum, sngA1)
            Input(nFileNum, sngA2)
            myTxtCtrl.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
            myTxtCtrl.InsertString(Format(sngA1, "###0.000") & "kN和", False)
            myTxtCtrl.InsertString(Format(sngA2, "###0.000") & "kN。", False)
            myTxtCtrl.InsertLineString("", False)

            myTxtCtrl.InsertString("考虑荷载组合，各吊点位置处内力计算为(kN)", False)
            myTxtCtrl.InsertLineString("", False)
            ' One set of four values, T1, T2, F1, F2, stands for all hangers, because the load is
            ' shared evenly.
            Input(nFileNum, sngA1)
            Input(nFileNum, sngA2)
            Input(nFileNum, sngA3)
            Input(nFileNum, sngA4)
            myTxtCtrl.InsertString("T1=" & Format(sngA1, "###0.00") & "  ", False)
            myTxtCtrl.InsertString("T2=" & Format(sngA2, "###0.00") & "  ", False)
            myTxtCtrl.InsertString("F1=" & Format(sngA3, "###0.00") & "  ", False)
            myTxtCtrl.InsertString("F2=" & Format(sngA4, "###0.00") & "  ", False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("其中T钢丝绳拉力，F钢丝绳水平分力。", False)
            myTxtCtrl.InsertLineString("", False)

            ' Same read/display order as the style 2 breaking-force line: the factor and divisor
            ' are the third and fourth fields, and the result is the second.
            Input(nFileNum, sngA1)
            Input(nFileNum, sngA2)
            Input(nFileNum, sngA3)
            Input(nFileNum, sngA4)
            myTxtCtrl.InsertString("所有卸荷钢丝绳的最大拉力为", False)
            myTxtCtrl.InsertString(Format(sngA1, "###0.000") & "kN。", False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
            myTxtCtrl.InsertString(Format(sngA3, "###0.000") & "×", False)
            myTxtCtrl.InsertString(Format(sngA1, "###0.000") & "/", False)
            myTxtCtrl.InsertString(Format(sngA4, "###0.000") & "=", False)
            myTxtCtrl.InsertString(Format(sngA2, "###0.000") & "kN。", False)
            myTxtCtrl.InsertLineString("", False)


            ' File-supplied verdict in red, then styling is restored before the ring formula.
            Input(nFileNum, strTemp)
            SetRed_Color(False)
            myTxtCtrl.InsertString(strTemp, False)
            myTxtCtrl.InsertLineString("", False)
            SetDefault(False)
            'F1=2kN/cm2                      设计值小于 65N/mm2    ,则：不合格
            myTxtCtrl.InsertString("吊环强度计算公式为     ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            ' In this style the ring stress uses the rope tension T rather than N.
            myTxtCtrl.InsertString(" = T / A < [f]", False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
            WriteUpNote("2", False)
            myTxtCtrl.InsertString("；", False)
            myTxtCtrl.InsertLineString("", False)
            myTxtCtrl.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
            myTxtCtrl.InsertLineString("", False)
            SetRed_Color(False)
            ' Ring force then integer diameter, read and shown in the same way as in style 2.
            Input(nFileNum, sngA1)
            Input(nFileNum, intLoop) '直径 mm
            myTxtCtrl.InsertString("经过计算得到，选择吊环的直径要至少", False)
            myTxtCtrl.InsertString("(" & Format(sngA1, "###0.000") & "×4/3.1416/65/2)", False)
            WriteUpNote("1/2", False)
            myTxtCtrl.InsertString("=" & Format(intLoop, "###0") & "mm。", False)
            myTxtCtrl.InsertLineString("", False)
            SetDefault(False)
        End If

        'step 1 ,，校核计算如下：
        WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)
        WriteSpace(4)
        '设计计算公式
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        SetDefault(False)
        'N —— 立杆的轴心压力设计值，N=
        Input(nFileNum, sngN)
        myTxtCtrl.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(sngN, "###0.000") & "kN；", False)
        myTxtCtrl.InsertLineString("", False)
        'i —— 计算立杆的截面回转半径，i=1.59cm；
        Input(nFileNum, sngI)
        myTxtCtrl.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(sngI, "###0.00") & "cm；", False)
        myTxtCtrl.InsertLineString("", False)
        'k —— 计算长度附加系数，取1.155；
        myTxtCtrl.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
        myTxtCtrl.InsertLineString("", False)

        'u —— 计算长度系数，由脚手架的构造参数确定，u=1.5；
        Input(nFileNum, sngl0)
        myTxtCtrl.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(sngl0, "###0.000") & "；", False)
        myTxtCtrl.InsertLineString("", False)

        'l0 —— 计算长度 (m),由公式 l0 = kuh 确定，l0=1.8768m；
        Input(nFileNum, sngA1)
        Input(nFileNum, sngRength)
        myTxtCtrl.InsertString("　　 l", False)
        WriteDownNote("0", False)
        myTxtCtrl.InsertString(" —— 计算长度 (m),由公式 l", False)
        WriteDownNote("0", False)
        myTxtCtrl.InsertString(" = kuh 确定，l", False)
        WriteDownNote("0", False)
        myTxtCtrl.InsertString("=1.155×" & Format(sngl0, "###0.000"), False)
        myTxtCtrl.InsertString("×" & Format(sngA1, "###0.000"), False)
        myTxtCtrl.InsertString("=" & Format(sngRength, "###0.000") & "m；", False)
        myTxtCtrl.InsertLineString("", False)

        'A —— 立杆截面积，A=4.89cm2
        Input(nFileNum, sngA2)
        myTxtCtrl.InsertString("　　 A", False)
        myTxtCtrl.InsertString(" —— 立杆净截面面积，A", False)
        myTxtCtrl.InsertString("=" & Format(sngA2, "###0.000") & "cm", False)
        WriteUpNote("2", False)
        myTxtCtrl.InsertString("；", False)
        myTxtCtrl.InsertLineString("", False)

        ' W —— 立杆截面抵抗矩,W=4.49cm3.
        Input(nFileNum, sngF1)
        myTxtCtrl.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        myTxtCtrl.InsertString("=" & Format(sngF1, "###0.000") & "cm", False)
        WriteUpNote("3", False)
        myTxtCtrl.InsertString("；", False)
        myTxtCtrl.InsertLineString("", False)

        'step 2 长细比计算公式
        Input(nFileNum, sngW)
        myTxtCtrl.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        myTxtCtrl.InsertString(" —— 长细比，为", False)
        ' l0 in metres ×1000 gives mm, and i in cm ×10 gives mm, so the ratio has no unit.
        myTxtCtrl.InsertString(Format(sngRength * 1000, "###0") & "/", False)
        myTxtCtrl.InsertString(Format(sngI * 10, "###0") & "=", False)
        myTxtCtrl.InsertLineString(Format(sngW, "###0"), False)

        ' Dividing out 1.155 gives the slenderness with k=1. For example, l0=1.8768 m and i=1.59
        ' cm give 1876.8/1.155 ≈ 1624.9 mm, divided by 15.9 mm ≈ 102, which is under 210 and
        ' passes.
        sngNumB1 = sngRength / 1.155 * 1000 / (sngI * 10)
        myTxtCtrl.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        WriteDownNote("0", False)
        myTxtCtrl.InsertString(" —— 允许长细比(k取1)，为", False)
        myTxtCtrl.InsertString(Format(sngRength / 1.155 * 1000, "###0") & "/", False)
        myTxtCtrl.InsertString(Format(sngI * 10, "###0") & "=", False)
        myTxtCtrl.InsertString(Format(sngNumB1, "###0"), False)
        ' A value of exactly 210 falls into the failing branch and is printed with ">210".
        If sngNumB1 < 210 Then
            myTxtCtrl.InsertString(" <210", False)
            WriteW("     长细比验算满足要求!", True, True, False)
        Else
            myTxtCtrl.InsertString(" >210", False)
            WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
            ' Failing slenderness clears the shared result flag. Nothing here resets it, so a
            ' single failure anywhere keeps it False.
            gblnOpt = False
        End If

        ' The stability factor φ is read from the file, not looked up here.
        Input(nFileNum, sngPhi) '稳定系数
        myTxtCtrl.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        myTxtCtrl.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        myTxtCtrl.InsertString("/i 的结果查表得到", False)
        myTxtCtrl.InsertString(Format(sngPhi, "###0.000") & "；", False)
        myTxtCtrl.InsertLineString("", False)

        ' The first of two fields is σ. It is kept in sngNum1 before sngNum4 is overwritten with
        ' [f], so swapping these reads would print the wrong values.
        Input(nFileNum, sngNum4)
        sngNum1 = sngNum4
        myTxtCtrl.InsertString("     σ—— 钢管立杆受压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        myTxtCtrl.InsertLineString(")； ", False)
        '[f] —— 钢管立杆抗压强度设计值， [f]=205N/mm2；
        SetDefault(False)
        ' Design strength [f] in N/mm², shown to two decimals.
        Input(nFileNum, sngNum4)
        myTxtCtrl.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
        myTxtCtrl.InsertString("[f]=" & Format(sngNum4, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myTxtCtrl.InsertString("；", False)
        myTxtCtrl.InsertLineString("", False)

        myTxtCtrl.InsertLineString("经计算得: ", False)
        ' The line shows N×1000/(φ×A×100), in N over mm², but the result after "=" is the σ read
        ' from the file. For example, N=10, φ=0.50 and A=4.89 show 10000/(0.50×489).
        myTxtCtrl.InsertString("    σ=" & Format(sngN * 1000, "###0"), False)
        myTxtCtrl.InsertString("/(" & Format(sngPhi, "###0.00"), False)
        myTxtCtrl.InsertString("×" & Format(sngA2 * 100, "###0"), False)
        myTxtCtrl.InsertString(")=" & Format(sngNum1, "###0.000") & "N/mm", False)
        WriteUpNote("2", False)
        myTxtCtrl.InsertString("；", False)
        myTxtCtrl.InsertLineString("", False)


        ' The pass/fail verdict is a flag from the file (1 means pass), not a comparison of σ with
        ' [f] made here.
        Input(nFileNum, intCalPolOpt)
        '立杆的稳定性计算
        If intCalPolOpt = 1 Then
            WriteW("不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求! ", True, True, False)
        Else
            WriteW("不考虑风荷载时，立杆的稳定性计算 σ > [f],不满足要求!建议调整立杆间距或步距 ", False, True, True)
            gblnOpt = False
        End If
        myTxtCtrl.InsertLineString("", False)
        SetDefault(False)

        ' A flag of 1 means the file goes on with the wind section's fields; any other value ends
        ' the report after the no-wind check.
        Input(nFileNum, intCalPolStabilityOpt)
        If intCalPolStabilityOpt = 1 Then
            WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
            WriteSpace(16)
            '设计计算公式
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL1.BMP", 100, 100, True, False)
            SetDefault(False)

            'N —— 立杆的轴心压力设计值，N=
            Input(nFileNum, sngN)
            myTxtCtrl.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(sngN, "###0.000") & "kN；", False)
            myTxtCtrl.InsertLineString("", False)
            'i —— 计算立杆的截面回转半径，i=1.59cm；
            Input(nFileNum, sngI)
            myTxtCtrl.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(sngI, "###0.00") & "cm；", False)
            myTxtCtrl.InsertLineString("", False)
            'k —— 计算长度附加系数，取1.155；
            myTxtCtrl.InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
            myTxtCtrl.InsertLineString("", False)

            'u —— 计算长度系数，由脚手架的构造参数确定，u=1.5；
            Input(nFileNum, sngl0)
            myTxtCtrl.InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" & Format(sngl0, "###0.000") & "；", False)
            myTxtCtrl.InsertLineString("", False)

            'l0 —— 计算长度 (m),由公式 l0 = kuh 确定，l0=1.8768m；
            Input(nFileNum, sngA1)
            Input(nFileNum, sngRength)
            myTxtCtrl.InsertString("　　 l", False)
            WriteDownNote("0", False)
            myTxtCtrl.InsertString(" —— 计算长度 (m),由公式 l", False)
            WriteDownNote("0", False)
            myTxtCtrl.InsertString(" = kuh 确定，l", False)
            WriteDownNote("0", False)
            myTxtCtrl.InsertString("=1.155×" & Format(sngl0, "###0.000"), False)
            myTxtCtrl.InsertString("×" & Format(sngA1, "###0.000"), False)
            myTxtCtrl.InsertString("=" & Format(sngRength, "###0.000") & "m；", False)
            myTxtCtrl.InsertLineString("", False)

            'A —— 立杆截面积，A=4.89cm2
            Input(nFileNum, sngA2)
            myTxtCtrl.InsertString("　　 A", False)
            myTxtCtrl.InsertString(" —— 立杆净截面面积，A", False)
            myTxtCtrl.InsertString("=" & Format(sngA2, "###0.000") & "cm", False)
            WriteUpNote("2", False)
            myTxtCtrl.InsertString("；", False)
            myTxtCtrl.InsertLineString("", False)

            ' W —— 立杆截面抵抗矩,W=4.49cm3.
            Input(nFileNum, sngF1)
            myTxtCtrl.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            myTxtCtrl.InsertString("=" & Format(sngF1, "###0.000") & "cm", False)
            WriteUpNote("3", False)
            myTxtCtrl.InsertString("；", False)
            myTxtCtrl.InsertLineString("", False)

            'step 2 长细比计算公式
            Input(nFileNum, sngW)
            myTxtCtrl.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            myTxtCtrl.InsertString(" —— 长细比，为", False)
            myTxtCtrl.InsertString(Format(sngRength * 1000, "###0") & "/", False)
            myTxtCtrl.InsertString(Format(sngI * 10, "###0") & "=", False)
            myTxtCtrl.InsertLineString(Format(sngW, "###0"), False)

            ' Same allowed-slenderness derivation and 210 limit as the no-wind section, worked on
            ' the newly read l0 and i.
            sngNumB1 = sngRength / 1.155 * 1000 / (sngI * 10)
            myTxtCtrl.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteDownNote("0", False)
            myTxtCtrl.InsertString(" —— 允许长细比(k取1)，为", False)
            myTxtCtrl.InsertString(Format(sngRength / 1.155 * 1000, "###0") & "/", False)
            myTxtCtrl.InsertString(Format(sngI * 10, "###0") & "=", False)
            myTxtCtrl.InsertString(Format(sngNumB1, "###0"), False)
            If sngNumB1 < 210 Then
                myTxtCtrl.InsertString(" <210", False)
                WriteW("     长细比验算满足要求!", True, True, False)
            Else
                myTxtCtrl.InsertString(" >210", False)
                WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If

            Input(nFileNum, sngPhi) '稳定系数
            myTxtCtrl.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            myTxtCtrl.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            myTxtCtrl.InsertString("/i 的结果查表得到", False)
            myTxtCtrl.InsertString(Format(sngPhi, "###0.000") & "；", False)
            myTxtCtrl.InsertLineString("", False)

            'Mw —— 计算立杆段由风荷载设计值产生的弯矩， Mw=0.924kN.m；
            Input(nFileNum, sngNumA)
            myTxtCtrl.InsertString("　　 M", False)
            WriteDownNote("W", False)
            myTxtCtrl.InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False)
            WriteDownNote("W", False)
            myTxtCtrl.InsertString("=" & Format(sngNumA, "###0.000") & "kN.m；", False)
            myTxtCtrl.InsertLineString("", False)

            ' As before, the first field is σ and is saved before sngNum4 is reused for [f].
            Input(nFileNum, sngNum4)
            sngNum1 = sngNum4
            myTxtCtrl.InsertString("     σ—— 钢管立杆受压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            myTxtCtrl.InsertLineString(")；", False)
            '[f] —— 钢管立杆抗压强度设计值， [f]=205N/mm2；
            SetDefault(False)
            Input(nFileNum, sngNum4)
            myTxtCtrl.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
            myTxtCtrl.InsertString("[f]=" & Format(sngNum4, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            myTxtCtrl.InsertString("；", False)
            myTxtCtrl.InsertLineString("", False)

            myTxtCtrl.InsertLineString("经计算得到 ", False)
            ' The wind stress line adds the bending term to the axial term: Mw in kN·m ×10⁶ gives
            ' N·mm, and W in cm³ ×1000 gives mm³. The result printed is still the σ from the file.
            myTxtCtrl.InsertString("    σ=" & Format(sngN * 1000, "###0"), False)
            myTxtCtrl.InsertString("/(" & Format(sngPhi, "###0.00"), False)
            myTxtCtrl.InsertString("×" & Format(sngA2 * 100, "###0"), False)
            myTxtCtrl.InsertString(")+" & Format(sngNumA * 1000 * 1000, "###0"), False)
            myTxtCtrl.InsertString("/" & Format(sngF1 * 1000, "###0"), False)
            myTxtCtrl.InsertString("=" & Format(sngNum1, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            myTxtCtrl.InsertString("；", False)
            myTxtCtrl.InsertLineString("", False)

            ' The section flag is overwritten here with the wind verdict (1 means pass), so after
            ' this read it no longer says whether the section ran.
            Input(nFileNum, intCalPolStabilityOpt)
            '立杆的稳定性计算
            If intCalPolStabilityOpt = 1 Then
                WriteW("考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时，立杆的稳定性计算 σ > [f],不满足要求!建议调整立杆间距或步距", False, True, True)
                gblnOpt = False
            End If
            myTxtCtrl.InsertLineString("", False)
            SetDefault(False)
        End If
        ' Only the local reference is cleared; the control itself stays on the form.
        myTxtCtrl = Nothing
    End Sub

End Class
