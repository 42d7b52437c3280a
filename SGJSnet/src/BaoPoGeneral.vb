''' <summary>
''' Produces blasting calculation sheets in the rich text control frmTestMyControl.MyRechTxt1, one
''' section per selected method: shallow-hole, deep-hole, pot-hole and cat-hole blasting.
''' WriteBaoPoGeneral is the entry point. It sets the application folder as the image root, reads
''' four method flags, and for each flag equal to "1" writes a heading, calls the matching private
''' writer, then closes the section with a rule and SetDefault. Each writer reads its inputs under
''' keys ending in its method digit (0 to 3) and computes its charges before writing anything. It
''' then writes description text, bitmaps from the bmp subfolder, and the formula with the numbers
''' filled in. Dynamite and Pou_Rate turn selection codes into the explosive factor and slope values
''' that the writers use.
''' </summary>
Public Class BaoPoGeneral
    Inherits ClsBK
    ''' <summary>
    ''' Every image path handed to PowerBmp is built from strPath, so the bitmaps must sit in a bmp
    ''' subfolder of the application directory.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' strPath is ByRef and overwritten with the application directory, so the caller's value is
    ''' ignored and the caller gets the folder back. The four sections are independent: any
    ''' combination may be written, always in the order shallow, deep, pot, cat, and nothing at all
    ''' is written if no flag equals "1".
    ''' </summary>
    Public Sub WriteBaoPoGeneral(ByRef strPath As String, ByRef strWork As String)
        Dim nFileNum As Integer
        Dim cc(4) As String
        strPath = My.Application.Info.DirectoryPath
        ' The writers append "bmp\..." directly to strPath, so a trailing backslash is added when
        ' missing; otherwise the folder name and "bmp" would run together.
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath & "\"
        End If

        ' cc(0) is not used; slots 1 to 4 hold the flags for method digits 0 to 3. The test is a
        ' string comparison with "1", so the stored flag must convert to exactly that text.
        cc(1) = c2dbl(getdata(FindValue("爆破形式0", "")))
        cc(2) = c2dbl(getdata(FindValue("爆破形式1", "")))
        cc(3) = c2dbl(getdata(FindValue("爆破形式2", "")))
        cc(4) = c2dbl(getdata(FindValue("爆破形式3", "")))

        If cc(1) = "1" Then
            WriteTitle("浅孔爆破计算书")
            InsertLineStringEx("")
            WriteSpace(4)
            InsertStringEx("依据《路桥施工计算手册》(周永兴等编著)")
            InsertLineStringEx(":爆破工程")
            WriteBaoPoQiankong(nFileNum, strWork, strPath)
            ' Every section ends with the same two-part rule followed by SetDefault before the
            ' next flag is checked.
            InsertStringEx("——————————————————————————————————")
            InsertLineStringEx("————————————")
            SetDefault()
        End If

        If cc(2) = "1" Then
            WriteTitle("深孔爆破计算书")
            InsertLineStringEx("")
            WriteSpace(4)
            InsertStringEx("依据《路桥施工计算手册》(周永兴等编著)")
            InsertLineStringEx(":爆破工程")
            WriteBaoPoShenkong(nFileNum, strWork, strPath)
            InsertStringEx("——————————————————————————————————")
            InsertLineStringEx("————————————")
            SetDefault()
        End If

        If cc(3) = "1" Then
            WriteTitle("药壶爆破计算书")
            InsertLineStringEx("")
            WriteSpace(4)
            InsertStringEx("依据《路桥施工计算手册》(周永兴等编著)")
            InsertLineStringEx(":爆破工程")
            WriteBaoPoYaohu(nFileNum, strWork, strPath)
            InsertStringEx("——————————————————————————————————")
            InsertLineStringEx("————————————")
            SetDefault()
        End If

        If cc(4) = "1" Then
            WriteTitle("猫洞爆破计算书")
            InsertLineStringEx("")
            WriteSpace(4)
            InsertStringEx("依据《路桥施工计算手册》(周永兴等编著)")
            InsertLineStringEx(":爆破工程")
            WriteBaoPoMaodong(nFileNum, strWork, strPath)
            InsertStringEx("——————————————————————————————————")
            InsertLineStringEx("————————————")
            SetDefault()
        End If

    End Sub


    ''' <summary>
    ''' Shallow-hole charge per hole is Q = e·q·a·b·h, scaled by 0.33 for loosening. For example,
    ''' e=1.00, q=0.40, a=1.20, b=1.00, h=2.00 gives Q=0.96 kg for throw blasting and 0.33×0.96≈0.32
    ''' kg for loosening.
    ''' </summary>
    Private Sub WriteBaoPoQiankong(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim e As Single
        Dim a As Single
        Dim b As Single
        Dim hStair As Single
        Dim h2 As Single
        Dim sQ As Single
        Dim sq2 As Single
        Dim str0 As String = "", str2 As String = "", A2 As Single
        ' The explosive code becomes its conversion factor through Dynamite. A code outside 0 to 8
        ' yields 0, and the charge then prints as 0.00.
        str0 = c2dbl(getdata(FindValue("炸药种类0", "")))
        e = Dynamite(str0)
        a = CSng(c2dbl(getdata(FindValue("炮孔间距0", ""))))
        b = CSng(c2dbl(getdata(FindValue("排距0", ""))))
        A2 = CSng(c2dbl(getdata(FindValue("最小抵抗线0", ""))))
        hStair = CSng(c2dbl(getdata(FindValue("阶梯高度0", ""))))
        h2 = CSng(c2dbl(getdata(FindValue("钻孔深度0", ""))))
        sq2 = CSng(c2dbl(getdata(FindValue("炸药单位消耗量0", ""))))
        str2 = c2dbl(getdata(FindValue("爆破类型0", "")))
        ' Blast type "0" is throw and "1" is loosening. For any other value sQ stays at its
        ' default 0 and no caption line is written, but the "Q ＝" product line is still printed
        ' with a result of 0.00.
        If str2 = "0" Then
            sQ = e * sq2 * a * b * h2
        ElseIf str2 = "1" Then
            sQ = 0.33 * e * sq2 * a * b * h2
        End If
        With frmTestMyControl.MyRechTxt1
            WriteSpace(4)
            ' The diagram is inserted first, and the caption below it is indented with 16 spaces.
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Qiankong.bmp", 100, 100, True, False)
            SetDefault()
            WriteSpace(16)
            .InsertString("浅孔爆破示意图")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("浅孔爆破是指直径为25～75mm，孔深在5m以下，利用延长药包")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("进行爆破的方法。多用于建筑物、构筑物基坑及碎石骨料场开挖，")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("多采用台阶式布置。")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("浅孔爆破多排布置炮孔时，每个炮孔爆破药量，按下式计算：")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(12)
            ' Both formulas are always listed; only the one chosen by str2 is evaluated further
            ' down.
            .InsertString("抛掷爆破： Q = e·q·a·b·h")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("松动爆破： Q = 0.33·e·q·a·b·h")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("其中 Q —— 每个炮孔爆破用药量kg；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 e —— 炸药换算系数，这里取" & Format(e, "###0.00") & "；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 q —— 炸药单位消耗量，这里取" & Format(sq2, "###0.00") & "kg/m3；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 a —— 炮孔间距，这里取" & Format(a, "###0.00") & "m；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 b —— 炮孔排距，这里取" & Format(b, "###0.00") & "m；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 h —— 炮孔深度，这里取" & Format(h2, "###0.00") & "m；")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("由上式可求得")
            If str2 = "0" Then
                .InsertLineString("每一炮孔抛掷爆破所需用药量：", True)
            ElseIf str2 = "1" Then
                .InsertLineString("每一炮孔松动爆破所需用药量：", True)
            End If
            WriteSpace(12)
            .InsertString("Q ＝ ", True)
            ' The 0.33 prefix is printed only for loosening, so the printed product agrees with
            ' the branch that produced sQ.
            If str2 = "1" Then
                .InsertString("0.33×", True)
            End If
            .InsertLineString(Format(e, "###0.00") & "×" & Format(sq2, "###0.00") & "×" & Format(a, "###0.00") & "×" & Format(b, "###0.00") & "×" & Format(h2, "###0.00") & "＝" & Format(sQ, "###0.00") & "kg.", True)
        End With
    End Sub


    ''' <summary>
    ''' Deep-hole sheet. It solves the minimum burden W (held in l) first, then uses W in the
    ''' per-hole charge. Hole depth is H plus sub-drilling, and the sub-drilling is itself O2·W, so
    ''' W cannot be read straight off the printed formula.
    ''' </summary>
    Private Sub WriteBaoPoShenkong(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim e As Single
        Dim a As Single
        Dim b As Single
        Dim dD As Single
        Dim H As Single
        Dim H1 As Single
        Dim H2 As Single
        Dim O2 As Single
        Dim lo As Single
        Dim m As Single
        Dim l As Single
        Dim dq As Single
        Dim qAll As Single
        Dim str0 As String = "", str2 As String = "", aq As Single
        str0 = c2dbl(getdata(FindValue("炸药种类1", "")))
        e = Dynamite(str0)
        m = CSng(c2dbl(getdata(FindValue("炮孔密度系数1", ""))))
        H = CSng(c2dbl(getdata(FindValue("阶梯高度1", ""))))
        dD = CSng(c2dbl(getdata(FindValue("炮孔直径1", ""))))
        lo = CSng(c2dbl(getdata(FindValue("装药长度系数1", ""))))
        a = CSng(c2dbl(getdata(FindValue("炮孔间距1", ""))))
        O2 = CSng(c2dbl(getdata(FindValue("钻根长度1", ""))))
        dq = CSng(c2dbl(getdata(FindValue("炸药单位消耗量1", ""))))
        str2 = c2dbl(getdata(FindValue("爆破类型1", "")))
        ' aq gathers every constant of the burden formula: e·q·m·H divided by D²·0.785·900·lo,
        ' where 900 is the charge density printed later. Squaring W =
        ' D·(0.785·900·(H+O2·W)·lo/(e·q·m·H))^½ gives aq·W² = H + O2·W.
        aq = e * dq * m * H / (dD * dD * 0.785 * 900 * lo)
        ' Positive root of aq·W² − O2·W − H = 0. For example, e=1, q=0.5, m=1, H=10, D=0.1, lo=0.7
        ' give aq≈1.011. With O2=0.1 the root is W=(0.1+√(0.01+40.44))/2.022≈3.195 m.
        l = (O2 + (O2 * O2 + 4 * aq * H) ^ 0.5) / (2 * aq)

        ' H1 is the sub-drilling O2·W and H2=H+H1 is the hole depth (10.32 m in the example
        ' above). b is the entered spacing multiplied by W, and it is the value printed as "a" in
        ' the charge section.
        H1 = O2 * l
        H2 = H + H1
        b = a * l
        ' Charge per hole is e·q·b·H·W, times 0.33 for loosening. If the type is neither "0" nor
        ' "1", qAll stays 0.
        If str2 = "0" Then
            qAll = e * dq * b * H * l
        ElseIf str2 = "1" Then
            qAll = 0.33 * e * dq * b * H * l
        End If
        With frmTestMyControl.MyRechTxt1
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Shenkong.bmp", 100, 100, True, False)
            SetDefault()
            WriteSpace(16)
            .InsertString("深孔爆破示意图")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("深孔爆破是指炮眼孔径大于75mm，炮眼深度大于5m以上(一般深")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("度为8～12m)，使用延长药包爆破，多用于深基坑、料场的松爆、场")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("地平整以及高阶梯爆破各种岩石，依炮孔位置不同，分垂直深孔、倾")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("斜深孔和水平深孔。")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("深孔爆破最小抵抗线长度 W，一般按下式计算：")
            .InsertLineString("")
            WriteSpace(4)
            ' The W formula is an image. The numbers printed below it use H2, which already
            ' contains W, so the substituted expression reproduces l. In the example:
            ' 0.100×(0.785×900×10.32×0.70/(1×0.5×1×10))^½ ≈ 3.19 m.
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_ShenkongW.bmp", 100, 100, True, False)
            SetDefault()
            WriteSpace(12)
            ' Diameter is in metres, so it gets three decimals; for example, 100 mm prints as
            ' 0.100.
            .InsertString("其中 D —— 炮孔直径，这里取" & Format(dD, "###0.000") & "m；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 △—— 装药密度，一般取 900 kg/m")
            WriteUpNote("3")
            .InsertString("；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 e —— 炸药换算系数，这里取" & Format(e, "###0.00") & "；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 q —— 炸药单位消耗量，这里取" & Format(dq, "###0.00") & "kg/m")
            WriteUpNote("3")
            .InsertString("；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 H —— 阶梯高度，这里取" & Format(H, "###0.00") & "m；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 m —— 炮孔密度系数，这里取" & Format(m, "###0.00") & "；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 l —— 预计炮孔深度，这里取" & Format(H2, "###0.00") & "m.")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("由此可求得深孔爆破最小抵抗线长度 W 为：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("W ＝ ")
            ' The density is printed from the same literal 900 used in aq, so the text and the
            ' calculation agree.
            .InsertString(Format(dD, "###0.000") & "×(0.785×" & Format(900, "###0.00") & "×" & Format(H2, "###0.00") & "×", False)
            .InsertString(Format(lo, "###0.00") & "/(" & Format(e, "###0.00") & "×" & Format(dq, "###0.00"), False)
            .InsertString("×" & Format(m, "###0.00") & "×" & Format(H, "###0.00") & "))", False)
            ' The ½ exponent is written as a superscript after the closing parenthesis, so it
            ' applies to the whole bracket.
            WriteUpNote("1/2")
            .InsertString(" ＝ ")
            .InsertString(Format(l, "###0.00") & " m.")
            .InsertLineString("")
            .InsertLineString("")

            WriteSpace(8)
            .InsertString("深孔爆破用药量计算时，每个炮孔的爆破药量按下式计算：")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("抛掷爆破： Q = e·q·a·H·W")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("松动爆破： Q = 0.33·e·q·a·H·W")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("其中 Q —— 每个炮孔爆破用药量kg；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 e —— 炸药换算系数，这里取" & Format(e, "###0.00") & "；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 q —— 炸药单位消耗量，这里取" & Format(dq, "###0.00") & "kg/m3；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 a —— 炮孔间距，这里取" & Format(b, "###0.00") & "m；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 H —— 阶梯高度，这里取" & Format(H, "###0.00") & "m；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 W —— 最小抵抗线长度，这里取" & Format(l, "###0.00") & "m.")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("由上式可求得")
            If str2 = "0" Then
                .InsertLineString("每一炮孔抛掷爆破所需用药量：", True)
            ElseIf str2 = "1" Then
                .InsertLineString("每一炮孔松动爆破所需用药量：", True)
            End If
            WriteSpace(12)
            .InsertString("Q ＝ ", True)
            If str2 = "1" Then
                .InsertString("0.33×", True)
            End If
            ' The third factor printed is b (entered spacing × W), which matches how qAll was
            ' computed.
            .InsertString(Format(e, "###0.00") & "×" & Format(dq, "###0.00") & "×" & Format(b, "###0.00") & "×", True)
            .InsertString(Format(H, "###0.00") & "×" & Format(l, "###0.00") & " ＝ ", True)
            .InsertLineString(Format(qAll, "###0.00") & "kg.", True)

        End With
    End Sub
    ''' <summary>
    ''' Pot-hole sheet. It computes the hole distance to the bench edge, the charge Q, and the pot
    ''' charge Qk = e·Q. Here e is the pot charge coefficient, while b0 holds the explosive factor
    ''' that the text labels e.
    ''' </summary>
    Private Sub WriteBaoPoYaohu(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim r As Single
        Dim str0 As String = ""
        Dim b0 As Single
        Dim e As Single
        Dim d As Single
        Dim R1 As Single
        Dim R2 As Single
        Dim R3 As Single
        Dim h As Single
        Dim d2 As Single
        Dim sqy As Single
        Dim sqy2 As Single
        Dim str3 As String
        Dim S As Single


        str0 = c2dbl(getdata(FindValue("炸药种类2", "")))
        b0 = Dynamite(str0)

        e = CSng(c2dbl(getdata(FindValue("炸药壶用药系数2", ""))))
        Dim str1 As String = c2dbl(getdata(FindValue("坡比2", "")))
        ' Pou_Rate fills r (slope ratio) and S (slope coefficient) from the slope code. If the
        ' code matches none of 0 to 8, both keep their default 0.
        Pou_Rate(str1, r, S)
        ' Slope angle in degrees from the ratio: r=1 gives 45°, r=2 gives 63.43°, r=2.5 gives
        ' 68.20°, r=10/3 gives 73.30° and r=5 gives 78.69°. Of the table codes, only "7" and "8"
        ' reach 70°.
        d = 180 / 3.14159 * Math.Atan(r)
        R1 = CSng(c2dbl(getdata(FindValue("最小抵抗线2", ""))))
        R2 = CSng(c2dbl(getdata(FindValue("阶梯高度2", ""))))
        h = CSng(c2dbl(getdata(FindValue("炮孔垂直深度2", ""))))
        d2 = CSng(c2dbl(getdata(FindValue("炸药单位消耗量2", ""))))
        str3 = c2dbl(getdata(FindValue("爆破类型2", "")))
        ' d is a divisor in the 26/d charge term, so zero values are replaced by 0.00001 before
        ' any formula uses them.
        If r = 0 Then r = 0.00001
        If d = 0 Then d = 0.00001
        ' Distance to the bench edge is W/S − h·r. With code "5" (r=2, S=0.89), W=3 and h=1 it is
        ' 3/0.89 − 2 ≈ 1.37 m. The result is printed as computed, even when negative.
        R3 = R1 / S - h * r
        ' Throw blasting on slopes of 70° or more uses 0.28·q·W³, with no explosive factor. Every
        ' other case uses b0·q·W³·26/α. With q=0.4 and W=3: code "8" with type "0" gives 3.02 kg,
        ' and code "5" with b0=1 gives 0.4×27×26/63.43≈4.43 kg.
        If str3 = "0" And d >= 70 Then
            sqy = 0.28 * d2 * R1 * R1 * R1
        Else
            sqy = b0 * d2 * R1 * R1 * R1 * 26 / d
        End If
        ' The pot charge is the hole charge scaled by the pot coefficient; for example,
        ' 1.2×4.43≈5.32 kg.
        sqy2 = e * sqy
        With frmTestMyControl.MyRechTxt1
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Yaohu.bmp", 100, 100, True, False)
            SetDefault()
            WriteSpace(16)
            .InsertString("药壶爆破示意图")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("药壶爆破是在爆孔底部放入少量炸药，经过一次或多次爆破扩大")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("成圆球的形状，将炸药集中装入药壶中而进行爆破的一种方法。多")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("用于硬土及软石爆破，爆破层高度不大于10～12m，孔深不小于")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("2.5～3.0m，炮孔可采用直孔、平孔和斜孔形式。")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("1. 药壶爆破炮孔至台阶边缘距离d计算式：")
            .InsertLineString("")
            WriteSpace(12)
            ' The edge-distance formula is an image; the variable list and the substituted numbers
            ' follow it as text.
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Yao_01.bmp", 100, 100, True, False)
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("其中 d —— 炮孔至台阶边缘距离(m)；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 W —— 最小抵抗线(m)，这里取" & Format(R1, "###0.00") & "m；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 S")
            WriteDownNote("c")
            .InsertString("—— 坡比系数，这里取" & Format(S, "###0.00") & "；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 h —— 炮孔垂直深度(m)，这里取" & Format(h, "###0.00") & "m；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 S")
            WriteDownNote("p")
            .InsertString("—— 坡比，这里取" & Format(r, "###0.00") & "。")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("d ＝ " & Format(R1, "###0.00") & "/" & Format(S, "###0.00"), False)
            .InsertString(" － " & Format(h, "###0.00") & "×" & Format(r, "###0.00"), False)
            .InsertString(" ＝ " & Format(R3, "###0.00"), False)
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("2. 药壶爆破用药量 Q 计算式：")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Yao_02.bmp", 100, 100, True, False)
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("其中 q —— 炸药单位消耗量(kg/m", False)
            WriteUpNote("3", False)
            .InsertString("),这里取" & Format(d2, "###0.00") & "kg/m", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 e —— 炸药换算系数，这里取" & Format(b0, "###0.00") & "；", False)
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString(" —— 自然地面坡度(°)，这里取" & Format(d, "###0.00") & "。", False)
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(12)
            ' This uses the same condition as the calculation above, so the printed formula always
            ' matches how sqy was obtained.
            If d >= 70 And str3 = "0" Then
                .InsertString("Q ＝ 0.28×" & Format(d2, "###0.00"), False)
                .InsertString("×" & Format(R1, "###0.00"), False)
                WriteUpNote("3", False)
                .InsertString(" ＝ " & Format(sqy, "###0.00") & "kg。", False)
            Else
                .InsertString("Q ＝ " & Format(b0, "###0.00") & "×" & Format(d2, "###0.00"), False)
                .InsertString("×" & Format(R1, "###0.00"), False)
                WriteUpNote("3", False)
                .InsertString("×26/" & Format(d, "###0.00"), False)
                .InsertString(" ＝ " & Format(sqy, "###0.00") & "kg。", False)
            End If
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("3. 炸药壶用药量计算式：")
            .InsertLineString("")
            WriteSpace(12)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Yao_03.bmp", 100, 100, True, False)
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("其中 Q", False)
            WriteDownNote("k", False)
            .InsertString("—— 炸药壶所需药量(kg)。", False)
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(12)
            ' "{0:f}" is .NET fixed-point formatting with the culture's default number of
            ' decimals. The string is handed whole to WriteZW_U_D instead of being built from
            ' separate InsertString calls.
            WriteZW_U_D(String.Format("炸药壶用药量Q&k&={0:f}×{1:f}={2:f}kg。", e, sqy, sqy2), True, True)
        End With
    End Sub
    ''' <summary>
    ''' Maps slope code k (0 to 8) to the ratio Sp = 1/(1 − 0.1·k), that is 1, 10/9, 1.25 … 10/3, 5,
    ''' and to a coefficient Sc that rises from 0.71 to 0.98. Both outputs are ByRef, and any other
    ''' code leaves the caller's variables unchanged.
    ''' </summary>
    Private Sub Pou_Rate(ByRef str_Renamed As String, ByRef Rate_Sp As Single, ByRef Rate_Sc As Single)
        If str_Renamed = "0" Then
            Rate_Sp = 1
            Rate_Sc = 0.71
        ElseIf str_Renamed = "1" Then
            Rate_Sp = 10 / 9
            Rate_Sc = 0.75
        ElseIf str_Renamed = "2" Then
            Rate_Sp = 1.25
            Rate_Sc = 0.78
        ElseIf str_Renamed = "3" Then
            Rate_Sp = 10 / 7
            Rate_Sc = 0.82
        ElseIf str_Renamed = "4" Then
            Rate_Sp = 5 / 3
            Rate_Sc = 0.86
        ElseIf str_Renamed = "5" Then
            Rate_Sp = 2
            Rate_Sc = 0.89
        ElseIf str_Renamed = "6" Then
            Rate_Sp = 2.5
            Rate_Sc = 0.93
        ElseIf str_Renamed = "7" Then
            Rate_Sp = 10 / 3
            Rate_Sc = 0.96
        ElseIf str_Renamed = "8" Then
            Rate_Sp = 5
            Rate_Sc = 0.98
        End If
    End Sub

    ''' <summary>
    ''' Cat-hole sheet. d holds the explosive factor (printed as e) and a holds the blocking
    ''' coefficient (printed as d). A1 is the ground slope in degrees, as entered.
    ''' </summary>
    Private Sub WriteBaoPoMaodong(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim A1 As Single
        Dim a As Single
        Dim d As Single
        Dim d0 As Single
        Dim R0 As Single
        Dim h0 As Single
        Dim q As Single
        Dim sq0 As Single
        Dim str0 As String = "", str2 As String = ""
        str0 = c2dbl(getdata(FindValue("炸药种类3", "")))
        d = Dynamite(str0)
        A1 = CSng(c2dbl(getdata(FindValue("地面坡度3", ""))))
        R0 = CSng(c2dbl(getdata(FindValue("最小抵抗线3", ""))))
        d0 = CSng(c2dbl(getdata(FindValue("阶梯高度3", ""))))
        h0 = CSng(c2dbl(getdata(FindValue("炮孔深度3", ""))))
        sq0 = CSng(c2dbl(getdata(FindValue("炸药单位消耗量3", ""))))
        str2 = c2dbl(getdata(FindValue("爆破类型3", "")))
        ' Holes shallower than 3 m get a blocking coefficient of 3/h0 (h0=2 gives 1.50, h0=1.5
        ' gives 2.00); holes 3 m or deeper use 1.
        If h0 < 3 Then
            a = 3 / h0
        Else : a = 1
        End If

        ' Throw-collapse blasting divides by the slope angle: with d=1, a=1, q=0.4, W=2 and α=60°,
        ' Q = 0.4×8×26/60 ≈ 1.39 kg. Loosening drops the slope term and gives 0.33×0.4×8 ≈ 1.06
        ' kg. Any other type leaves q at 0.
        If str2 = "0" Then
            q = d * a * sq0 * R0 * R0 * R0 * 26 / A1
        ElseIf str2 = "1" Then
            q = 0.33 * d * a * sq0 * R0 * R0 * R0
        End If

        With frmTestMyControl.MyRechTxt1
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\baopo_maodong.bmp", 100, 100, True, False)
            SetDefault()
            WriteSpace(16)
            .InsertString("猫洞爆破示意图")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("猫洞爆破是指炮眼直径20～50cm，深度2～6m，炮眼成水平或略")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("有倾斜，采用集中药包进行爆破的方法。最佳使用条件为软石或次")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("坚石，阶梯高度H大于两倍炮眼深度，自然地面坡度为70度左右，猫")
            .InsertLineString("")
            WriteSpace(4)
            .InsertString("洞炮梯段高度一般应大于4m，小于12m。")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("猫洞爆破每个炮孔爆破药量，按下式计算：")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("抛坍爆破(被爆松岩块能坍出路基时)：")
            .InsertLineString("")
            WriteSpace(16)
            ' Each formula image is followed by the slope range it applies to. The calculation
            ' itself picks the formula from the blast type only, not from A1.
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Mao_01.bmp", 100, 100, True, False)
            WriteSpace(12)
            .InsertString("适用于50°< α <70°.")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("松动爆破(被爆松岩体不能坍滑出路基时)：")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BaoPo_Mao_02.bmp", 100, 100, True, False)
            WriteSpace(12)
            .InsertString("适用于α > 70°.")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("其中 Q —— 爆破用药量kg；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 e —— 炸药换算系数，这里取" & Format(d, "###0.00") & "；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 q —— 炸药单位消耗量，这里取" & Format(sq0, "###0.00") & "kg/m3；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 d —— 堵塞系数，这里取" & Format(a, "###0.00") & "；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 W —— 最小抵抗线，这里取" & Format(R0, "###0.00") & "m；")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("　　 ")
            .InsertString("α —— 地面坡度，这里取" & Format(A1, "###0.00") & "°；")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(8)
            .InsertString("由上式可求得")
            If str2 = "0" Then
                .InsertLineString("每一炮孔抛坍爆破所需用药量：", True)
            ElseIf str2 = "1" Then
                .InsertLineString("每一炮孔松动爆破所需用药量：", True)
            End If
            WriteSpace(12)
            .InsertString("Q ＝ ", True)
            If str2 = "1" Then
                .InsertString("0.33×", True)
            End If
            .InsertString(Format(d, "###0.00") & "×" & Format(a, "###0.00") & "×" & Format(sq0, "###0.00") & "×", True)
            .InsertString(Format(R0, "###0.00"), True)
            WriteUpNote("3", True)
            ' The 26/α factor is printed only for type "0", matching the branch that computed q.
            If str2 = "0" Then
                .InsertString("×26/(" & Format(A1, "###0.00") & ")", True)
            End If
            .InsertString(" ＝ ", True)
            .InsertLineString(Format(q, "###0.00") & "kg.", True)

        End With
    End Sub

    '炸药换算系数
    Private Function Dynamite(ByRef str_Renamed As String) As Single
        ' Codes "0" to "8" map to factors between 0.89 and 1.28, and codes "1" and "5" both give
        ' 1. Any other code falls through the Select, so the function returns the Single default
        ' 0, and every charge that uses it becomes 0.
        Select Case str_Renamed

            Case "0"
                Dynamite = 0.9
            Case "1"
                Dynamite = 1
            Case "2"
                Dynamite = 1.14
            Case "3"
                Dynamite = 0.89
            Case "4"
                Dynamite = 1.06
            Case "5"
                Dynamite = 1
            Case "6"
                Dynamite = 1.1
            Case "7"
                Dynamite = 1.25
            Case "8"
                Dynamite = 1.28
        End Select

    End Function
End Class
