' Builds a winch traction and anchoring-ballast calculation report. All inputs are read from Data
' by key, then a title is written, followed by up to four sections in fixed order, each printed
' only when its own flag in Data is nonzero. Each section inserts formula images from strBmpPath,
' lists the symbols with the values taken, and computes and prints the result in the same
' statements. Output goes through the inherited writer helpers in call order, so statement order
' is page order. The local F is reused as scratch across every section, holding a list product or
' a result, and each section sets it before reading it.
Imports UniteText

Imports UniteTextPadDll


Partial Public Class clsSuspendLoadOutPut : Inherits ClsBK
#Region "卷扬机钢丝绳的拉力"
    '卷扬机钢丝绳的拉力
    Private Sub WriteWindLassBook()
        'R --钢丝绳的拉力
        'r_ --鼓筒的半径
        'a1--推力作用点至中心轴的距离,
        'K --阻力系数
        'F --推动绞磨杆需要的力
        Dim R, r_, a1, K, F As Double
        'P --电动机的功率
        Dim P As Double
        'n --卷筒转数(r/s),n0.为电动机转数
        Dim n0, n As Double
        'D -- 卷筒直径
        'Dc --缠有钢丝绳的卷筒的计算直径
        'dw --钢丝绳的直径
        'm --钢丝绳在卷筒上的缠绕层数
        'mi --所有主动齿轮的乘积
        'mm --所有被动齿轮的乘积
        'i --传动比
        'eta --传动机构总效率
        'V --钢丝绳速度
        Dim D, Dc, dw, m, i, mi, mm, eta, V As Double
        ' Index for the three comma-list loops; each loop starts at 2 because the first entry is
        ' printed and taken before its loop runs.
        Dim j As Integer
        '卷筒容绳: Z --每层圈数, mL --层数, DL --卷筒直径, dwL --钢丝绳直径
        Dim Z, mL, DL, dwL As Double
        '地锚
        'G --卷扬机自重力(kN);
        'findex --重物与土的摩擦系数
        'T --卷扬机拉力(kN);
        'A --A点与水平拉力作用线的距离(m);
        'a_ --A点到卷扬机重心线的距离(m);
        'b --A点到压重物重心线的距离(m);
        'flc --卷扬机与土的摩擦系数;
        'K_ --安全系数;
        'esy --卷扬机拉力与地面夹角(度);
        'D2 --B到Q2作用线的距离(m);
        'D1--B到卷扬机重力线的距离(m);
        'D_ --B到Q1作用线的距离(m);
        'D3 --B到拉力的垂直分力作用线的距离(m);
        Dim G, findex, T, A, a_, b, flc, K_, esy, D1, D2, D3, D_ As Double
        'Q12 --防止绕A点倾覆的后压重力(kN); Q11 --防止绕B点倾覆的前压重力(kN);
        Dim alpha, H, Q11, Q12 As Double
        ' Every input is read up front, whether or not its section is enabled, by looking up its
        ' key in Data and passing the value through c2dbl.
        R = c2dbl(Data.getdata(Data.FindValue("卷扬机钢丝绳的拉力", "")))
        r_ = c2dbl(Data.getdata(Data.FindValue("卷扬机鼓筒的半径", "")))
        a1 = c2dbl(Data.getdata(Data.FindValue("卷扬机推力作用点至中心轴的距离", "")))
        K = c2dbl(Data.getdata(Data.FindValue("卷扬机阻力系数", "")))
        P = c2dbl(Data.getdata(Data.FindValue("卷扬机电动机的功率", "")))
        ' The efficiencies and both sets of tooth counts stay as comma-separated strings; the
        ' electric section splits them and multiplies the entries together.
        Dim eta_ As String = Data.getdata(Data.FindValue("卷扬机各传动机构效率分别为", ""))
        n0 = c2dbl(Data.getdata(Data.FindValue("卷扬机电动机转数", "")))
        Dim z_ As String = Data.getdata(Data.FindValue("卷扬机主动齿轮齿数分别为", ""))
        D = c2dbl(Data.getdata(Data.FindValue("卷扬机卷筒的直径", "")))
        Dim z_2 As String = Data.getdata(Data.FindValue("卷扬机被动齿轮齿数分别为", ""))
        dw = c2dbl(Data.getdata(Data.FindValue("卷扬机钢丝绳的直径", "")))
        m = c2dbl(Data.getdata(Data.FindValue("卷扬机钢丝绳在卷筒上的缠绕层数", "")))
        Z = c2dbl(Data.getdata(Data.FindValue("卷扬机卷筒容绳卷筒每层能缠绕钢丝绳的圈数", "")))

        mL = c2dbl(Data.getdata(Data.FindValue("卷扬机卷筒容绳卷扬机卷筒上缠绕钢丝绳的层数", "")))
        DL = c2dbl(Data.getdata(Data.FindValue("卷扬机卷筒容绳卷筒的直径", "")))
        dwL = c2dbl(Data.getdata(Data.FindValue("卷扬机卷筒容绳钢丝绳的直径", "")))

        ' T, G and findex are assigned straight from getdata without c2dbl, so they rely on the
        ' language's implicit conversion to Double.
        T = Data.getdata(Data.FindValue("卷扬机压重钢丝绳的拉力", ""))
        A = c2dbl(Data.getdata(Data.FindValue("卷扬机A点与水平拉力作用线的距离", "")))
        G = Data.getdata(Data.FindValue("卷扬机卷扬机自重力", ""))
        a_ = c2dbl(Data.getdata(Data.FindValue("卷扬机A点到卷扬机重心线的距离", "")))

        findex = Data.getdata(Data.FindValue("卷扬机重物与土的摩擦系数", ""))
        b = c2dbl(Data.getdata(Data.FindValue("卷扬机A点到压重物重心线的距离", "")))

        K_ = c2dbl(Data.getdata(Data.FindValue("卷扬机安全系数", "")))
        flc = c2dbl(Data.getdata(Data.FindValue("卷扬机卷扬机底座与土间的摩擦系数", "")))

        esy = c2dbl(Data.getdata(Data.FindValue("卷扬机拉力方向与地面夹角", "")))
        D2 = c2dbl(Data.getdata(Data.FindValue("卷扬机B点到Q2作用线的距离", "")))

        D1 = c2dbl(Data.getdata(Data.FindValue("卷扬机B点到卷扬机重力线的距离", "")))
        D_ = c2dbl(Data.getdata(Data.FindValue("卷扬机B点到Q1作用线的距离", "")))
        D3 = c2dbl(Data.getdata(Data.FindValue("卷扬机B点到拉力的垂直分力作用线的距离", "")))

        ' The title and the line citing the source handbook always print, even when every section
        ' flag is zero.
        WriteTitle("卷扬机牵引力及锚固压重计算书", False) : WriteSpaceEx(8, False) : InsertLineStringEx("依据<<建筑施工计算手册>>（第四版）（14.2 卷扬机牵引力及锚固压重计算)。", False)


        ' Each section below has its own flag, compared with zero. The sections are independent,
        ' so any mix of them can appear, always in this order.
        If Data.getdata(Data.FindValue("卷扬机手动卷扬机推力计算", "")) <> 0 Then

            WriteSpaceEx(4, False) : WriteT2("卷扬机手动卷扬机推力计算:", True)

            WriteSpaceEx(8, False) : InsertLineStringEx("作用在绞磨推杆上需要的力,可按下式计算:", False)

            ' Formulas exist only as images loaded from strBmpPath by file name; the text lines
            ' around them supply the symbols and the values taken.
            WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.3.bmp", 100, 100, True, False)

            WriteSpaceEx(8, False) : InsertLineStringEx("其中:  F──推动绞磨杆需要的推力(N)；", False)
            WriteSpaceEx(14, False) : InsertLineStringEx("R──钢丝绳的拉力(N)，取 R=" & CStr(R) & "(N)；", False)
            WriteSpaceEx(14, False) : InsertLineStringEx("r──鼓筒的半径(mm)，取 r=" & CStr(r_) & "(mm)；", False)
            WriteSpaceEx(14, False) : InsertLineStringEx("K──阻力系数，取 K=" & CStr(K) & "。", False)

            ' F = R·r·K/a1; for example, R=1000, r=100, K=1.2 and a1=400 give 120000/400 = 300.00.
            ' An a1 of zero divides by zero, which for Double yields infinity rather than an
            ' error.
            WriteSpaceEx(8, False) : F = R * r_ * K / a1

            InsertLineStringEx("经计算得  F=" & CStr(R) & "×" & CStr(r_) & "×" & CStr(K) & "/" & CStr(a1) & "=" & Format(F, "0.00") & "(N)。", True)

        End If

        If Data.getdata(Data.FindValue("卷扬机电动卷扬机牵引力计算", "")) <> 0 Then

            WriteSpaceEx(4, False) : WriteT2("电动卷扬机牵引力计算:", True)

            WriteSpaceEx(8, False) : InsertLineStringEx("电动卷扬机牵引力,可按下式计算:", False)
            WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.4.bmp", 100, 100, True, False)

            WriteSpaceEx(8, False) : InsertLineStringEx("其中: S──作用于卷筒上钢丝绳的牵引力(N)；", False)
            ' The subscript comes from a separate WriteDownNote call placed between InsertStringEx
            ' pieces; every subscripted symbol below uses this pattern.
            WriteSpaceEx(14, False) : InsertStringEx("P", False) : WriteDownNote("H", False) : InsertStringEx("──电动机的功率(kW)，取 P", False) : WriteDownNote("H", False) : InsertLineStringEx("=" & CStr(P) & "(kW)；", False)
            WriteSpaceEx(14, False) : PowerBmp.InsertLaDing(app.path() & "/", 8, False) : InsertLineStringEx("──卷扬机传动机构总效率,按下式计算：", False)

            WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.7.bmp", 100, 100, True, False)

            ' The first efficiency entry is printed as its raw text, and the loop then appends the
            ' remaining entries, each prefixed with ×.
            WriteSpaceEx(18, False) : InsertStringEx("解得　", False) : PowerBmp.InsertLaDing(app.path() & "/", 8, False) : InsertStringEx("=" & GetSubStr(eta_, 1, ","), False)

            ' F is reused here as the running product. A blank entry, such as one after a trailing
            ' comma, is skipped; the others go through c2dbl like the first entry. With a single
            ' entry the loop does not run and that entry is the total. For example,
            ' "0.95,0.9,0.98" gives 0.8379, printed as 0.84.
            F = c2dbl(GetSubStr(eta_, 1, ","))
            For j = 2 To getNumStr(eta_, ",") Step 1
                If Trim(GetSubStr(eta_, j, ",")) <> "" Then InsertStringEx("×" & GetSubStr(eta_, j, ","), False) : F = F * c2dbl(GetSubStr(eta_, j, ","))
            Next

            ' The full product is kept in eta for the traction formula; only the printed copy is
            ' rounded to two places.
            eta = F : InsertLineStringEx("=" & Format(F, "0.00") & "；", False)

            WriteSpaceEx(14, False) : InsertLineStringEx("V──钢丝绳速度(m/s)，由下式计算：", False)
            WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.5.bmp", 100, 100, True, False)

            WriteSpaceEx(14, False) : InsertLineStringEx("D'──缠有钢丝绳的卷筒的计算直径(m)：", False)
            WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.9.bmp", 100, 100, True, False)

            WriteSpaceEx(14, False) : InsertLineStringEx("D──卷筒直径，取 D=" & Format(D, "0.00") & "(m)；", False)
            WriteSpaceEx(14, False) : InsertLineStringEx("d──钢丝绳的直径，取 d=" & Format(dw, "0.000") & "(m)；", False)
            WriteSpaceEx(14, False) : InsertLineStringEx("m──钢丝绳在卷筒上的缠绕层数，取 m=" & CStr(m) & "；", False)

            ' This is the calculation diameter of the wound drum, D + (2m − 1)·d. With D=0.4, m=2
            ' and d=0.02 it is 0.4 + 3×0.02 = 0.46.
            WriteSpaceEx(18, False) : Dc = D + (2 * m - 1) * dw : InsertLineStringEx("解得  D'=" & CStr(D) & "+(2×" & CStr(m) & "-1)×" & CStr(dw) & "=" & Format(Dc, "0.00"), False)

            WriteSpaceEx(14, False) : InsertStringEx("n", False) : WriteDownNote("n", False) : InsertLineStringEx("──卷筒转数(r/s)：", False)
            WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.6.bmp", 100, 100, True, False)
            WriteSpaceEx(14, False) : InsertStringEx("n", False) : WriteDownNote("h", False) : InsertStringEx("──电动机转数(r/min),取 n", False) : WriteDownNote("h", False) : InsertLineStringEx("=" & CStr(n0) & "(r/min)；", False)

            WriteSpaceEx(14, False) : InsertLineStringEx("i──传动比:", False)

            WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.8.bmp", 100, 100, True, False)

            WriteSpaceEx(14, False) : InsertStringEx("T", False) : WriteDownNote("e", False) : InsertLineStringEx("──所有主动齿轮的乘积:", False)
            WriteSpaceEx(18, False) : InsertStringEx("    　T", False) : WriteDownNote("e", False) : InsertStringEx("=" & GetSubStr(z_, 1, ","), False)

            ' This uses the same product loop as the efficiencies, here over the driving-gear
            ' teeth. F can be overwritten because eta already holds the efficiency.
            F = c2dbl(GetSubStr(z_, 1, ","))
            For j = 2 To getNumStr(z_, ",") Step 1
                If Trim(GetSubStr(z_, j, ",")) <> "" Then InsertStringEx("×" & GetSubStr(z_, j, ","), False) : F = F * c2dbl(GetSubStr(z_, j, ","))
            Next

            mi = F : InsertLineStringEx("=" & Format(F, "0.00") & "；", False)

            WriteSpaceEx(14, False) : InsertStringEx("T", False) : WriteDownNote("p", False) : InsertLineStringEx("──所有被动齿轮的乘积:", False)
            WriteSpaceEx(18, False) : InsertStringEx("    　T", False) : WriteDownNote("p", False) : InsertStringEx("=" & GetSubStr(z_2, 1, ","), False)

            ' The driven-gear product is built the same way; it becomes the divisor of the ratio.
            F = c2dbl(GetSubStr(z_2, 1, ","))
            For j = 2 To getNumStr(z_2, ",") Step 1
                If Trim(GetSubStr(z_2, j, ",")) <> "" Then InsertStringEx("×" & GetSubStr(z_2, j, ","), False) : F = F * c2dbl(GetSubStr(z_2, j, ","))
            Next

            mm = F : InsertLineStringEx("=" & Format(F, "0.00") & "；", False)

            ' The ratio is the driving product over the driven product. Teeth 20,25 against 80,100
            ' give 500/8000 = 0.0625, printed as 0.063. A driven product of zero divides by zero.
            WriteSpaceEx(18, False) : i = mi / mm : InsertLineStringEx("解得　i=" & CStr(mi) & "/" & CStr(mm) & "=" & Format(i, "0.000") & "；", False)
            ' Dividing by 60 turns motor r/min into drum r/s, so 1450 r/min with i=0.0625 gives
            ' 1.51 r/s. n uses the unrounded i, so the printed factors (0.06 here) may not
            ' reproduce the printed result by hand.
            WriteSpaceEx(18, False) : n = n0 * i / 60 : InsertStringEx("    　n", False) : WriteDownNote("n", False) : InsertLineStringEx("=" & Format(n0, "0.00") & "×" & Format(i, "0.00") & "/60=" & Format(n, "0.00") & "；", False)
            ' Rope speed uses 3.14 for pi: Dc=0.46 and n=1.51 give about 2.18 m/s.
            WriteSpaceEx(18, False) : V = 3.14 * Dc * n : InsertLineStringEx("    　V=3.14×" & Format(Dc, "0.00") & "×" & Format(n, "0.00") & "=" & Format(V, "0.00") & "(m/s)；", False)

            ' Pull S = 1020·P·eta/V, using unrounded values; P=7.5, eta=0.84 and V=0.5 give
            ' 6426/0.5 = 12852.00. A zero V, from zero motor speed or a zero driving-gear product,
            ' divides by zero.
            WriteSpaceEx(8, False) : F = 1020 * P * eta / V : InsertLineStringEx("经计算得  S=1020×" & Format(P, "0.00") & "×" & Format(eta, "0.00") & "/" & Format(V, "0.00") & "=" & Format(F, "0.00") & "。", True)

        End If

        If Data.getdata(Data.FindValue("卷扬机卷扬机卷扬机卷筒容绳量计算", "")) <> 0 Then
            WriteSpaceEx(4, False) : WriteT2("卷扬机卷筒容绳量计算:", True)
            WriteSpaceEx(8, False) : InsertLineStringEx("卷扬机卷筒容绳量,可按下式计算:", False)

            WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.10.bmp", 100, 100, True, False)

            WriteSpaceEx(8, False) : InsertLineStringEx("其中:  L──卷筒容绳量(m)；", False)
            WriteSpaceEx(14, False) : InsertLineStringEx("Z──卷筒每层能缠绕钢丝绳的圈数，取 Z=" & CStr(Z) & "；", False)
            WriteSpaceEx(14, False) : InsertLineStringEx("m──卷筒上缠绕钢丝绳的层数，取 m=" & CStr(mL) & "；", False)
            WriteSpaceEx(14, False) : InsertLineStringEx("D──卷筒直径，取 D=" & CStr(DL) & "(m)；", False)
            WriteSpaceEx(14, False) : InsertLineStringEx("d──钢丝绳直径，取 d=" & CStr(dwL) & "(m)。", False)

            ' L = Z·m·3.14·(D + d·m), using mL, DL and dwL from their own keys rather than m, D
            ' and dw from the electric section. Z=30, m=3, D=0.4 and d=0.02 give 90×3.14×0.46 =
            ' 130.00.
            WriteSpaceEx(8, False) : F = Z * mL * 3.14 * (DL + dwL * mL) : InsertLineStringEx("经计算得  L=" & CStr(Z) & "×" & CStr(mL) & "×3.14×(" & CStr(DL) & "+" & CStr(dwL) & "×" & CStr(mL) & ")=" & Format(F, "0.00") & "。", True)
        End If

        If Data.getdata(Data.FindValue("卷扬机底座固定压重计算", "")) <> 0 Then

            WriteSpaceEx(4, False)

            ' A zero flag selects the horizontal-pull case; any other value selects the
            ' inclined-pull case.
            If Data.getdata(Data.FindValue("卷扬机拉力为斜拉力", "")) = 0 Then

                WriteT2("卷扬机底座固定压重计算:", True)

                WriteSpaceEx(8, False) : InsertLineStringEx("卷扬机仅受水平拉力作用，为防止绕A点倾覆,需满足下式:", False)
                WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.11.bmp", 100, 100, True, False)
                WriteSpaceEx(8, False) : InsertLineStringEx("卷扬机仅受水平拉力作用，为防止水平滑动,需满足下式:", False)

                WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.12.bmp", 100, 100, True, False)

                WriteSpaceEx(8, False) : InsertStringEx("其中:  Q", False) : WriteDownNote("1", False) : InsertLineStringEx("──防倾覆或滑移在卷扬机后压重力(kN)；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("K──安全系数，取 K=" & CStr(K_) & "；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("S──钢丝绳的水平拉力，取 S=" & CStr(T) & "(kN)；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("G──卷扬机自重力，取 G=" & CStr(G) & "(kN)；", False)
                WriteSpaceEx(14, False) : PowerBmp.InsertLaDing(app.path() & "/", 15, False) : WriteDownNote("1", False) : InsertStringEx("──重物与土的摩擦系数，取 ", False) : PowerBmp.InsertLaDing(app.path() & "/", 15, False) : WriteDownNote("1", False) : InsertLineStringEx("=" & CStr(findex) & "；", False)
                WriteSpaceEx(14, False) : PowerBmp.InsertLaDing(app.path() & "/", 15, False) : WriteDownNote("2", False) : InsertStringEx("──卷扬机与土的摩擦系数，取 ", False) : PowerBmp.InsertLaDing(app.path() & "/", 15, False) : WriteDownNote("2", False) : InsertLineStringEx("=" & CStr(flc) & "；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("h──A点与水平拉力作用线的距离，取 h=" & CStr(A) & "(m)；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("a──A点到卷扬机重心线的距离，取 a=" & CStr(a_) & "(m)；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("b──A点到压重物重心线的距离，取 b=" & CStr(b) & "(m)。", False)
                WriteSpaceEx(8, False) : InsertLineStringEx("", False)

                ' Overturning about A: Q1 = K·(S·h − G·a)/b. K=2, S=30, h=0.5, G=10, a=0.6 and b=2
                ' give 2×(15 − 6)/2 = 9.00. When G·a exceeds S·h the result is negative and is
                ' printed as is.
                WriteSpaceEx(8, False) : F = K_ * (T * A - G * a_) / b : InsertStringEx("由抗倾覆需要的压重力,计算得  Q", True) : WriteDownNote("1", True) : InsertLineStringEx("=" & CStr(K_) & "×(" & CStr(T) & "×" & CStr(A) & "-" & CStr(G) & "×" & CStr(a_) & ")/" & CStr(b) & "=" & Format(F, "0.00") & "(kN)；", True)

                ' Sliding: Q1 = (S − G·flc)/findex, with flc for the winch on soil and findex for
                ' the ballast on soil. With the numbers above and both coefficients at 0.5, (30 −
                ' 5)/0.5 = 50.00. Both results are printed, and neither is chosen over the other.
                WriteSpaceEx(8, False) : F = (T - G * flc) / findex : InsertStringEx("由水平滑动需要的压重力,计算得  Q", True) : WriteDownNote("1", True) : InsertLineStringEx("=(" & CStr(T) & "-" & CStr(G) & "×" & CStr(flc) & ")/" & CStr(findex) & "=" & Format(F, "0.00") & "(kN)。", True)

            Else
                WriteT2("卷扬机底座固定压重计算:", True)

                WriteSpaceEx(8, False) : InsertStringEx("卷扬机受斜拉力作用，先设不考虑在底座前加重物Q", False) : WriteDownNote("2", False) : InsertStringEx("，仅在后面压重物Q", False) : WriteDownNote("1", False) : InsertLineStringEx("，为防止绕A点倾覆,需满足下式:", False)
                WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.13.bmp", 100, 100, True, False)
                WriteSpaceEx(8, False) : InsertStringEx("如上式条件得不到满足，则需要在底座前面压上重物Q", False) : WriteDownNote("2", False) : InsertLineStringEx(",此时防止绕B点倾覆,需满足下式:", False)
                WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.14.bmp", 100, 100, True, False)
                WriteSpaceEx(8, False) : InsertLineStringEx("卷扬机底座抗水平滑移应满足下列条件:", False)
                WriteSpaceEx(25, False) : PowerBmp.Pow_InsertBmpFile(strBmpPath + "20.2.15.bmp", 100, 100, True, False)

                WriteSpaceEx(8, False) : InsertStringEx("其中:  Q", False) : WriteDownNote("1", False) : InsertLineStringEx("──卷扬机后压重力(kN)；", False)
                WriteSpaceEx(14, False) : InsertStringEx("Q", False) : WriteDownNote("2", False) : InsertLineStringEx("──卷扬机前压重力(kN)；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("K──安全系数，取 K=" & CStr(K_) & "；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("S──钢丝绳的拉力，取 S=" & CStr(T) & "(kN)；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("G──卷扬机自重力，取 G=" & CStr(G) & "(kN)；", False)
                WriteSpaceEx(14, False) : PowerBmp.InsertLaDing(app.path() & "/", 22, False) : WriteDownNote("1", False) : InsertStringEx("──重物与土的摩擦系数，取 ", False) : PowerBmp.InsertLaDing(app.path() & "/", 22, False) : WriteDownNote("1", False) : InsertLineStringEx("=" & CStr(findex) & "；", False)
                WriteSpaceEx(14, False) : PowerBmp.InsertLaDing(app.path() & "/", 22, False) : WriteDownNote("2", False) : InsertStringEx("──卷扬机与土的摩擦系数，取 ", False) : PowerBmp.InsertLaDing(app.path() & "/", 22, False) : WriteDownNote("2", False) : InsertLineStringEx("=" & CStr(flc) & "；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("h──A点与水平拉力作用线的距离，取 h=" & CStr(A) & "(m)；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("a──A点到卷扬机重心线的距离，取 a=" & CStr(a_) & "(m)；", False)
                WriteSpaceEx(14, False) : InsertLineStringEx("b──A点到压重物重心线的距离，取 b=" & CStr(b) & "(m)。", False)
                WriteSpaceEx(14, False) : InsertStringEx("e", False) : WriteDownNote("1", False) : InsertStringEx("──B点到拉力的垂直分力作用线的距离，取 e", False) : WriteDownNote("1", False) : InsertLineStringEx("=" & CStr(D3) & "(m)。", False)
                WriteSpaceEx(14, False) : InsertStringEx("d", False) : WriteDownNote("1", False) : InsertStringEx("──B点到Q", False) : WriteDownNote("2", False) : InsertStringEx("作用线的距离d1，取 d", False) : WriteDownNote("1", False) : InsertLineStringEx("=" & CStr(D2) & "(m)。", False)
                WriteSpaceEx(14, False) : InsertStringEx("a", False) : WriteDownNote("1", False) : InsertStringEx("──B点到卷扬机重力线的距离，取 a", False) : WriteDownNote("1", False) : InsertLineStringEx("=" & CStr(D1) & "(m)。", False)
                WriteSpaceEx(14, False) : InsertStringEx("b", False) : WriteDownNote("1", False) : InsertStringEx("──B点到Q", False) : WriteDownNote("1", False) : InsertStringEx("作用线的距离b", False) : WriteDownNote("1", False) : InsertStringEx("，取 b", False) : WriteDownNote("1", False) : InsertLineStringEx("=" & CStr(D_) & "(m)。", False)

                ' The degree input becomes radians using 3.14 for pi, so 30 gives 0.5233. H = b +
                ' b1 − e1 multiplies the vertical pull component in the moment about A. Q12 is the
                ' rear ballast against overturning about A; at an angle of 0, Q12 reduces to the
                ' horizontal formula K·(S·h − G·a)/b.
                WriteSpaceEx(8, False) : InsertLineStringEx("", False) : WriteSpaceEx(8, False) : alpha = esy * 3.14 / 180 : H = b + D_ - D3 : Q12 = K_ * (T * Math.Cos(alpha) * A + T * Math.Sin(alpha) * H - G * a_) / b
                ' The printed cos and sin arguments are alpha in radians, not the degree value
                ' entered.
                InsertStringEx("防止绕A点倾覆,计算得  Q", True) : WriteDownNote("1", True) : InsertLineStringEx("=" & CStr(K_) & "×(" & CStr(T) & "×cos" & CStr(alpha) & "×" & CStr(A) & "+" & CStr(T) & "×sin" & CStr(alpha) & "×" & CStr(H) & "-" & CStr(G) & "×" & CStr(a_) & ")/" & CStr(b) & "=" & Format(Q12, "0.00") & "kN。", True)

                WriteSpaceEx(8, False)
                ' The front ballast against overturning about B subtracts the moment of Q12, so it
                ' must be computed after Q12. At an angle of 0, only negative terms remain, so the
                ' result is negative for positive inputs.
                Q11 = K_ * ((T * Math.Sin(alpha)) * D3 - (T * Math.Cos(alpha)) * A - G * D1 - Q12 * D_) / D2
                InsertStringEx("防止绕B点倾覆,计算得  Q", True) : WriteDownNote("2", True) : InsertLineStringEx("=" & CStr(K_) & "×(" & CStr(T) & "×sin" & CStr(alpha) & "×" & CStr(D3) & "-" & CStr(T) & "×cos" & CStr(alpha) & "×" & CStr(A) & "-" & CStr(G) & "×" & CStr(D1) & "-" & Format(Q12, "0.00") & "×" & CStr(D_) & ")/" & CStr(D2) & "=" & Format(Q11, "0.00") & "kN。", True)


                ' Sliding gives the combined rear and front ballast: the horizontal component,
                ' less friction from the winch weight reduced by the vertical component, divided
                ' by findex. At an angle of 0 it equals the horizontal-case sliding formula, and a
                ' findex of zero divides by zero.
                WriteSpaceEx(8, False) : F = (T * Math.Cos(alpha) - (G - (T * Math.Sin(alpha))) * flc) / findex : InsertStringEx("由水平滑动需要的压重,计算得  Q", True) : WriteDownNote("1", True) : InsertStringEx("+Q", True) : WriteDownNote("2", True)
                InsertLineStringEx("=(" & CStr(T) & "×Cos" & CStr(alpha) & "-(" & CStr(G) & "-" & CStr(T) & "×sin" & CStr(alpha) & ")×" & CStr(flc) & ")/" & CStr(findex) & "=" & Format(F, "0.00") & "(kN)。", True)


            End If

        End If

    End Sub
#End Region

End Class
