' Builds a controlled-blasting calculation sheet in the rich text box frmTestMyControl.MyRechTxt1.
' WriteBaoPoControl writes the heading and then calls three section writers in a fixed order:
' charge per hole and per blast, a parameter table, then blast-hole count and charge per cycle.
' Each section reads its inputs by key through FindValue, getdata and c2dbl, and computes its
' results in Single arithmetic. It then writes explanatory text, formula bitmaps from the "bmp"
' folder beside the executable, and the input values substituted into each formula. All sections
' share the folder path that the entry method builds in strPath.
Imports System.Math
Public Class BaoPoControl
    Inherits ClsBK
    ''' <summary>
    ''' Supplies every formula picture and symbol image that the three sections insert.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    Private ComMB_Fun As New AppSlabJH

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''     
    '控制爆破
    Public Sub WriteBaoPoControl(ByRef strPath As String, ByRef strWork As String)
        ' strPath is ByRef, so the caller's value is replaced with the application folder. A
        ' trailing backslash is added because every section appends "bmp\..." directly to this
        ' path.
        strPath = My.Application.Info.DirectoryPath
        If Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath + "\"
        End If
        WriteTitle("控制爆破计算书", False)
        InsertLineStringEx("", False)
        WriteSpace(4, False)
        InsertStringEx("依据路桥施工计算手册(周水兴、何兆益、邹毅松等编著)", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("", False)
        WriteT2("控制爆破计算:", True)
        Dim nFileNum As Integer
        ' The sections run in document order, so the order of these calls is the order of the
        ' report.
        WriteBaoPoCon_1(nFileNum, strWork, strPath)
        InsertLineStringEx("", False)
        SetDefault(False)
        WriteT2("控制爆破常用参数列表:", False)
        WriteBaoPoCon_2(nFileNum, strWork, strPath)
        InsertLineStringEx("", False)
        WriteT2("控制爆破炮眼计算", True)
        WriteBaoPoCon_3(nFileNum, strWork, strPath)
        InsertLineStringEx("", False)
    End Sub
    ''' <summary>
    ''' Reads hole depth, blasting coefficient, free-face coefficient, distance, safe vibration
    ''' velocity and medium coefficient. It computes the single-hole charge Q = K1·P·L and the
    ''' one-blast control charge a = Rs³·(v/K3)^(3/r1), then writes both derivations. Q is labelled
    ''' in grams and a in kilograms.
    ''' </summary>
    Private Sub WriteBaoPoCon_1(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim r1, Rs, K1, L, P, W, v, K2, K3, Q, q1, a As Single
        L = c2dbl(getdata(FindValue("炮孔深度C", "")))
        W = c2dbl(getdata(FindValue("最小抵抗线C", "")))
        P = c2dbl(getdata(FindValue("爆破系数C", "")))
        K1 = c2dbl(getdata(FindValue("临空系数C", "")))
        Rs = c2dbl(getdata(FindValue("爆源距C", "")))
        v = c2dbl(getdata(FindValue("质点振动速度的安全值C", "")))
        K3 = c2dbl(getdata(FindValue("传播爆炸地质波的介质性质C", "")))
        ' The attenuation choice is converted to a number and then held as text. A value of 0
        ' selects exponent 2 and a value of 1 selects 1.5.
        Dim K4 As String = c2dbl(getdata(FindValue("衰减系数C", "")))
        If K4 = "0" Then
            r1 = 2
        End If
        If K4 = "1" Then
            r1 = 1.5
        End If
        ' Example: K1 = 1.2, P = 100 and L = 0.5 give Q = 1.2 × 100 × 0.5 = 60 g.
        Q = K1 * P * L
        ' Example: with r1 = 1.5 the exponent is 3/1.5 = 2, so v/K3 = 0.5 gives q1 = 0.25.
        q1 = (v / K3) ^ (3 / r1)
        ' Continuing the example, Rs = 10 gives a = 1000 × 0.25 = 250 kg.
        a = (Rs ^ 3) * q1
        With frmTestMyControl.MyRechTxt1
            .InsertString("控制爆破是指通过一定的技术措施，合理地确定炮孔位置、距", False)
            .InsertString("离，严格控制爆炸能量和爆炸规模，使爆炸的声响、振动、破坏区", False)
            .InsertString("域以及破碎物的散落范围、倾倒方向，控制在规定限度内。", False)
            .InsertLineString("", False)
            .InsertString("爆破混凝土结构时，单个炮孔装药量 q", False)
            WriteDownNote("1", False)
            .InsertString("(g) 按下式计算：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            ' The path only resolves because strPath was given a trailing backslash in
            ' WriteBaoPoControl.
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\BaoPo_Control_01.bmp", 100, 100, True, False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("其中 L —— 炮孔深度，这里取" + Format(L, "###0.00") + "m；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("    P —— 爆破系数，与最小抵抗线W、材质有关，这里取" + Format(P, "###0.00") + "；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("    K —— 临空系数，这里取" + Format(K1, "###0.00") + ".", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("由上式可求得单个炮孔的装药量为:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" ＝ ", False)
            ' The factors are echoed in the same order as the product in Q, each rounded to two
            ' decimals by "###0.00".
            .InsertString(Format(K1, "###0.00") + " × " + Format(P, "###0.00") + " × " + Format(L, "###0.00"), False)
            .InsertString(" ＝ " + Format(Q, "###0.00") + "g.", False)
            .InsertLineString("", False)
            .InsertString("控制爆破除控制单个炮孔的装药量外，还要控制一次爆破的规", False)
            .InsertString("模，以保证由于爆破产生的质点振动速度，不致引起周围建筑物等", False)
            .InsertString("产生破坏。一次爆破的控制炸药量 Q(kg) 可按下式计算:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\BaoPo_Control_02.bmp", 100, 100, True, False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("其中 v —— 质点振动速度的安全值，这里取" + Format(v, "###0.00") + "m/s；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("    R —— 自爆源中心至被保护物的距离，这里取" + Format(Rs, "###0.00") + "m；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("   ", False)
            ' Index 1 inserts the symbol image used for the attenuation coefficient. Section 3
            ' passes the same index for the fill coefficient.
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString(" —— 衰减系数，与传播距离有关，这里取" + Format(r1, "###0.00") + "；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("    K", False)
            WriteDownNote("1", False)
            .InsertString("—— 介质系数，取决于传播爆炸地质波的介质性质，这里取" + Format(K3, "###0.00") + ".", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(8, False)
            .InsertString("可求得控制炸药量为:", True)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("Q ＝ ", True)
            .InsertString(Format(Rs, "###0.00"), False)
            ' This note after the distance carries the cube exponent of Rs in the formula.
            WriteUpNote("3", False)
            .InsertString(" × (" + Format(v, "###0.00") + "/" + Format(K3, "###0.00") + ")", False)
            ' The exponent is written as 3/r1 using the r1 chosen from the attenuation setting.
            WriteUpNote("3/" + Format(r1, "###0.00"), False)
            .InsertString(" ＝ ", False)
            .InsertLineString(Format(a, "###0.00") + "kg.", True)
        End With
    End Sub
    ''' <summary>
    ''' Reads no inputs and only places the table of common parameters as a single bitmap.
    ''' </summary>
    Private Sub WriteBaoPoCon_2(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        With frmTestMyControl.MyRechTxt1
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\BP_Control.bmp", 100, 100, True, False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Reads tunnel section area, rock firmness, full-face coefficient, unit explosive consumption,
    ''' fill coefficient, explosive weight per metre and rock volume. It computes the hole count for
    ''' full-face excavation (N1) and for bench or partial excavation (N2), plus the charge per
    ''' cycle (m), then writes the formulas and the results.
    ''' </summary>
    Private Sub WriteBaoPoCon_3(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim s, K, f, q, a, r, V, m As Single
        Dim N1, N2 As Short
        s = c2dbl(getdata(FindValue("坑道断面积C", "")))
        f = c2dbl(getdata(FindValue("岩石坚固系数C", "")))
        K = c2dbl(getdata(FindValue("全断面开挖系数C", "")))
        q = c2dbl(getdata(FindValue("单位炸药消耗量C", "")))
        a = c2dbl(getdata(FindValue("炮眼装填系数C", "")))
        r = c2dbl(getdata(FindValue("炸药每米长度的重量C", "")))
        V = c2dbl(getdata(FindValue("岩石体积C", "")))
        ' N1 = K·√(f·s), rounded by CShort to the nearest whole number, with halves going to the
        ' even neighbour. Example: K = 2.7, f = 8, s = 20 gives 2.7 × √160 ≈ 34.15, so N1 = 34. A
        ' result outside the Short range raises OverflowException.
        N1 = CShort(K * ((f * s) ^ 0.5))
        ' N2 = q·s/(a·r). Example: q = 1.5, s = 20, a = 0.6, r = 0.75 gives 30 / 0.6 / 0.75 ≈
        ' 66.67, so N2 = 67. If a or r is zero the Single division gives infinity, and CShort then
        ' raises OverflowException.
        N2 = CShort(q * s / a / r)
        ' Charge per excavation cycle is unit consumption times rock volume. Example: q = 1.5, V =
        ' 40 gives m = 60 kg.
        m = q * V
        With frmTestMyControl.MyRechTxt1
            .InsertString("1.   炮眼数量计算：炮眼数量根据岩石强度、地质构造、自由面", False)
            .InsertString("数、坑道断面尺寸、炸药性质、炮眼布置、炮眼直径、炮眼长度等", False)
            .InsertString("因素确定。可按下式计算：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("a.全断面开挖时：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' Full-face formula picture; the bench formula picture follows it, and both share the
            ' symbol list written below.
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\BaoPo_Control_03.bmp", 100, 100, True, False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("b.台阶或分部开挖时：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\BaoPo_Control_04.bmp", 100, 100, True, False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("其中 k —— 爆破系数，这里取" + Format(K, "###0.00") + "；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("    f —— 岩石坚固系数，这里取" + Format(f, "###0.00") + "；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("    s —— 坑道断面积，这里取" + Format(s, "###0.00") + "m", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            ' The superscript 3 after "kg/m" marks the unit as kilograms per cubic metre.
            .InsertString("    q —— 单位炸药消耗量，这里取" + Format(q, "###0.00") + "kg/m", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("   ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString(" —— 炮眼装填系数，这里取" + Format(a, "###0.00") + "；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("   ", False)
            ' Index 3 inserts the symbol image for explosive weight per metre.
            PowerBmp.InsertLaDing(strPath, 3, False)
            .InsertString(" —— 炸药每米长度的重量，这里取" + Format(r, "###0.00") + "kg/m.", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(8, False)
            .InsertString("可求得炮眼数量为:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("全断面开挖时炮眼数量N ＝ ", True)
            .InsertString(Format(K, "###0.00") + " × (" + Format(f, "###0.00"), False)
            .InsertString(" × " + Format(s, "###0.00") + ")", False)
            ' The 1/2 exponent marks the square root used when computing N1.
            WriteUpNote("1/2", False)
            .InsertString(" ＝ ", False)
            ' Hole counts are printed with "###0", with no decimals, matching the whole-number
            ' values from CShort.
            .InsertLineString(Format(N1, "###0") + ".", True)
            WriteSpace(12, False)
            .InsertString("台阶或分部开挖时炮眼数量 N ＝ ", True)
            .InsertString(Format(q, "###0.00") + " × " + Format(s, "###0.00"), False)
            ' The denominator is shown as the product a×r, which equals the two successive
            ' divisions in N2.
            .InsertString(" / (" + Format(a, "###0.00") + "×" + Format(r, "###0.00") + ") ＝ ", False)
            .InsertLineString(Format(N2, "###0") + ".", True)
            WriteSpace(2, False)
            .InsertString("2.   每一循环计算爆破装药量 Q 可按下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "bmp\BaoPo_Control_05.bmp", 100, 100, True, False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("其中 V —— 岩石体积，这里取" + Format(V, "###0.00") + "m", False)
            WriteUpNote("3", False)
            .InsertString(".", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(8, False)
            .InsertString("可得爆破装药量为:", True)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            ' The label reuses Q, but the value printed is the per-cycle charge m, not the
            ' single-hole charge from the first section.
            .InsertString("Q ＝ ", True)
            .InsertString(Format(q, "###0.00"), False)
            .InsertString(" × " + Format(V, "###0.00") + " ＝ ", False)
            .InsertString(Format(m, "###0.00") + "kg.", True)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub
End Class
