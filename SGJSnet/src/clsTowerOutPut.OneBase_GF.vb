' Builds the calculation report for a tower crane standing on a single pile. It reads crane loads,
' pile and cap geometry, material grades and soil layers through FindValue and getdata. From these
' it computes loads, wind effects, overturning moments, the pile's maximum bending moment by the m
' method, the steel area the circular section needs, and the pile's vertical bearing capacity. All
' of the arithmetic finishes before the first report line is written, so the printing half only
' formats values already held in locals. A failed reinforcement or bearing check sets gblnOpt to
' False, and nothing here sets it back to True.
Partial Public Class clsTowerOutPut
    Inherits ClsBK

    Private Sub OneBase_GF()
        Dim tLast As Double, Zm As Double
        Dim bk As Integer
        Dim Asec As Double, Ap As Double, m2 As Double, r As Double, As1 As Double, As2 As Double, As0 As Double, LB As Double, b0 As Double, g As Double, h As Double
        Dim h9 As Boolean
        Dim bDG As Double, DH As Double, PileLen As Double, MaxLC As Double, PileDepth As Double
        Dim S() As Double
        Dim Qs As Double, sumH As Double, db As Double, bMDSJ As Double, Dv As Double, e0 As Double, ea As Double, Ec As Double, ei As Double, fcc As Double, fcy2 As Double
        Dim Fssg As Double, FCK As Double, Ngk As Double, Gk As Double, Floatation As Double, Mk As Double, bPMC1 As Double, Fvk1 As Double, Fvk2 As Double, qrk As Double, WQk As Double
        Dim fy As Double, fc As Double, c2 As Double, SupportWeight As Double, h0 As Double, Fvmax As Double, GCk As Double, c5 As Double, Cb As Double, GKT As Double, EV As Double
        Dim th As Integer
        Dim Ip As Double, Zeta1 As Double, Zeta2 As Double, Kh As Double, Km As Double
        Dim bFFC As Boolean
        Dim mtb As Integer, iTitle As Integer, mbl As Integer, W1 As Integer
        Dim bMDJD As Double, bMDSX As Double, K As Double, QK2 As Double, QK3 As Double, MB1 As Double, MaxLen As Double, Msk1 As Double, Msk2 As Double, Mmax As Double
        Dim i As Integer
        Dim Nk As Double
        Dim nMGT As Integer, Input As Integer
        Dim LS(30) As Double
        ReDim S(30)
        Dim qs0(30) As Double
        Dim qsk1 As Double, qsk2 As Double, Gamac As Double, Psi As Double, Gamab As Double
        Dim Ra As Object
        Dim bty As String, bFC As String, bKBFX As String, bd As String, data1 As String, data2 As String
        Dim s_pji(0 To 30) As String

        ' Input chooses the load source. With 0, loads come from the crane self-weight, the
        ' lifting load and the computed wind. With 1, the working and non-working moments and
        ' forces read just below replace the derived values, after the wind step has run.
        Input = Int(getdata(FindValue("计算方式", "")))
        '计算方式(0=标准工作;1=塔机)

        MaxLen = c2dbl(getdata(FindValue("工作状态倾覆力矩", "")))
        MB1 = c2dbl(getdata(FindValue("非工作状态倾覆力矩", "")))
        WQk = c2dbl(getdata(FindValue("工作状态竖向力", "")))
        FCK = c2dbl(getdata(FindValue("工作状态水平力", "")))
        qrk = c2dbl(getdata(FindValue("非工作状态竖向力", "")))
        Fssg = c2dbl(getdata(FindValue("非工作状态水平力", "")))
        bd = getdata(FindValue("单桩基础桩钢筋级别s", ""))

        db = c2dbl(getdata(FindValue("单桩基础桩钢筋直径s", "")))
        nMGT = c2dbl(getdata(FindValue("单桩基础桩钢筋根数s", "")))
        Psi = c2dbl(getdata(FindValue("单桩基础桩最小配筋率", ""))) / 100

        bFFC = getdata(FindValue("单桩基础的桩是否承台", ""))
        DH = c2dbl(getdata(FindValue("单桩基础桩直径", ""))) ' 单位m
        LB = c2dbl(getdata(FindValue("单桩基础承台长度或宽度", ""))) ' 单位m
        Cb = c2dbl(getdata(FindValue("单桩基础承台厚度", ""))) ' 单位m
        MaxLC = c2dbl(getdata(FindValue("单桩基础保护层厚度", "")))
        bDG = c2dbl(getdata(FindValue("塔吊作用宽度", ""))) ' 单位m
        EV = c2dbl(getdata(FindValue("塔吊起重高度", "")))
        Ngk = c2dbl(getdata(FindValue("塔吊自重", "")))
        bPMC1 = c2dbl(getdata(FindValue("最大起重荷载", "")))
        bMDJD = c2dbl(getdata(FindValue("单桩基础承台塔身弯矩", "")))
        bMDSX = c2dbl(getdata(FindValue("最大起重力矩", "")))
        bMDSJ = c2dbl(getdata(FindValue("单桩基础基础埋深", "")))
        bty = getdata(FindValue("单桩基础的承台混凝土标号", ""))
        bKBFX = getdata(FindValue("单桩基础钢筋级别s", ""))
        bFC = getdata(FindValue("单桩基础的混凝土标号", ""))
        K = c2dbl(getdata(FindValue("单桩基础水平抗力系数", "")))
        GCk = c2dbl(getdata(FindValue("单桩基础承台顶面标高", "")))
        c5 = c2dbl(getdata(FindValue("单桩基础地下水位标高", "")))

        ' GKT is the part of the cap thickness below groundwater, kept within 0..Cb. Example:
        ' Cb=1.5, cap top at -1.0 and water at -2.0 give 1.5-(-1.0+2.0)=0.5 m. Water above the cap
        ' top gives Cb, and water below the cap bottom gives 0.
        GKT = Max(Cb - (GCk - c5), 0)
        GKT = Min(GKT, Cb)
        ' mbl = 0 selects the circular-pile branches for inertia, computing width, tip area and
        ' perimeter further down; nothing in this routine changes it.
        mbl = 0
        mtb = 0

        i = 1
        h9 = False

        Dim Up As Double, sj As Double, fh As Double, j As Double, Fg As Double, Wgk As Double, Wzk As Double, cy As Double, rp As Double, Alpha1 As Double, ssO0 As Double, Alpha As Double, AlphaT As Double, Eta As Double

        ' When the basic wind pressure key gives -1, fixed wind coefficients and solidity are used
        ' instead of the user's values.
        If FindValue("塔吊规范基本风压", "") = -1 Then
            Fg = 0.3 '建筑结构荷载规范附录D中全国基本风压值Wo为0.3kN/m2 时，取0.3kN/m2。
            h = 1.51
            g = 1.48
            sj = 1.95
            fh = 1.7
            r = 0.4
        Else
            r = c2dbl(getdata(FindValue("塔吊前后片桁架平均充实率", "")))
            Fg = c2dbl(getdata(FindValue("塔吊规范基本风压", "")))
            h = c2dbl(getdata(FindValue("塔吊规范风振系数", "")))
            g = c2dbl(getdata(FindValue("塔吊规范工作状态下风振系数", "")))
            sj = c2dbl(getdata(FindValue("塔吊规范塔吊体形系数", "")))
            fh = c2dbl(getdata(FindValue("塔吊规范高度变化系数", "")))
        End If

        ' m2 scales the wind line load, and j is the 0.2 kN/m² working basic pressure shown in the
        ' report. Gamac=25 and Gamab=17 are the kN/m³ weights that SupportWeight applies to cap
        ' thickness and burial depth.
        m2 = 1.2
        j = 0.2
        Gamac = 25
        Gamab = 17
        ' The non-working basic pressure is never taken below 0.35, so the 0.3 default above also
        ' ends up as 0.35.
        Fg = Max(0.35, Fg)
        fc = Getfy(bKBFX)
        c2 = Getfy(bd)
        ' Kh multiplies every side and tip resistance. Mode 0 keeps the entered values; any other
        ' mode halves them, so an entered 60 counts as 30.
        W1 = Val(getdata(FindValue("单桩基础阻力输入方式", "")))
        If W1 = 0 Then
            Kh = 1
        Else
            Kh = 0.5
        End If
        '//-------桩的基础抗力输入方式，1＝极限侧阻力和极限端阻力；0＝土层承载力特征值-------
        data1 = getdata(FindValue("单桩基础第i层土的厚度", ""))  '//-------桩基在第i层土的厚度-------请输入第i层土的厚度
        ' Each soil list arrives as a comma-separated string and is split into a 1-based array: S
        ' for thickness, qs0 for side resistance, LS for tip resistance and s_pji for names. Index
        ' 0 is never filled, and more than 30 entries would run past the array bounds.
        For th = 1 To getNumStr(data1, ",")
            S(th) = Val(GetSubStr(data1, th, ","))
        Next th
        data1 = getdata(FindValue("单桩基础极限侧阻力", "")) '//-------桩基在第i层土的极限侧阻力-------请输入第i层土的极限侧阻力
        For th = 1 To getNumStr(data1, ",")
            qs0(th) = Val(GetSubStr(data1, th, ","))
        Next th
        data1 = getdata(FindValue("单桩基础极限端阻力", "")) '//-------桩基在第i层土的极限端阻力-------请输入第i层土的极限端阻力
        For th = 1 To getNumStr(data1, ",")
            LS(th) = Val(GetSubStr(data1, th, ","))
        Next th
        data1 = getdata(FindValue("单桩基础土名称", ""))
        For th = 1 To getNumStr(data1, ",")
            s_pji(th) = GetSubStr(data1, th, ",")
        Next th
        '//----------基础的设计计算第二步-----------
        If c2dbl(Right(bty, 2)) <= 50 Then
            ' ssO0 comes from the last two characters of the cap concrete grade, so "C30" gives
            ' 30. Up to 50 it is 1 and from 80 it is 0.94; in between, GetInsertValue is given the
            ' points (50, 1) and (80, 0.94) and the grade.
            ssO0 = 1
        ElseIf c2dbl(Right(bty, 2)) >= 80 Then
            ssO0 = 0.94
        Else
            ssO0 = GetInsertValue(50, 1, 80, 0.94, c2dbl(Right(bty, 2)))
        End If

        ' Pile concrete strength from the pile grade; it becomes fcc in the slenderness and
        ' section-strength formulas.
        fcy2 = GetFc(bFC)
        '-------------基础设计计算第三步------------
        SupportWeight = LB * LB * (Cb * Gamac + bMDSJ * Gamab)
        ' Cap weight with fill is LB²(Cb·25 + burial·17), so LB=2, Cb=1.5 and no burial give
        ' 4×37.5=150 kN. Buoyancy uses water at 10 kN/m³ over GKT, so the same cap with GKT=0.5
        ' loses 4×0.5×10=20 kN.
        Floatation = LB * LB * GKT * 10
        ' Working wind pressure uses the fixed 0.2 basic pressure; with the default coefficients
        ' it is 0.8×1.48×1.95×1.7×0.2≈0.78. The line load multiplies this by m2, solidity r and
        ' crane width bDG. The resultant is the line load times lift height EV, and the base
        ' moment is half the resultant times EV, as for a uniform load.
        Wgk = 0.8 * g * sj * fh * j
        qsk1 = m2 * Wgk * r * bDG
        Fvk1 = qsk1 * EV
        Msk1 = 0.5 * Fvk1 * EV
        ' Non-working pressure uses the clamped local pressure Fg and the other vibration factor
        ' h; with defaults it is 0.8×1.51×1.95×1.7×0.35≈1.40.
        Wzk = 0.8 * h * sj * fh * Fg
        ' The working moment adds the tower-section moment to 0.9 times the sum of lifting moment
        ' and working wind moment. The non-working moment is the absolute tower-section moment
        ' plus the non-working wind moment only.
        QK2 = bMDJD + 0.9 * (bMDSX + Msk1)
        qsk2 = m2 * Wzk * r * bDG
        Fvk2 = qsk2 * EV
        Msk2 = 0.5 * Fvk2 * EV
        QK3 = Abs(bMDJD) + Msk2
        '   第一步：计算作用在基础上的荷载标准值:
        Gk = Ngk + bPMC1
        ' With manual loads, the derived moments and forces are replaced and Ngk takes the
        ' non-working vertical force. bPMC1 still comes from the lifting-load key and is added
        ' into Nk below.
        If Input = 1 Then
            QK2 = MaxLen
            QK3 = MB1
            Gk = WQk
            Fvk1 = FCK
            Ngk = qrk
            Fvk2 = Fssg
        End If

        ' The larger horizontal force here, and the larger absolute moment in Mk below, both feed
        ' the m method. The governing value is therefore picked per quantity, not as one load
        ' state.
        Fvmax = Max(Fvk1, Fvk2)
        ' Ec is the pile concrete modulus times 0.67, the flexural modulus printed as E=0.67Ec.
        Ec = GetEc(bFC) * 0.67
        If mbl = 0 Then
            ' For the round pile, computing width is 0.9(1.5d+0.5) up to d=1 m and 0.9(d+1) above.
            ' For example, d=0.8 gives 1.53 m and d=1.2 gives 1.98 m.
            Ip = 3.14 * DH ^ 4 / 64
            If DH <= 1 Then
                b0 = 0.9 * (1.5 * DH + 0.5)
            Else
                b0 = 0.9 * (DH + 1)
            End If
        Else
            Ip = DH ^ 4 / 12
            If DH <= 1 Then
                b0 = 1.5 * DH + 0.5
            Else
                b0 = DH + 1
            End If
        End If
        ' The horizontal deformation coefficient α is the fifth root of m·b0/(E·I), where K is the
        ' soil's horizontal resistance coefficient m.
        Alpha = (K * b0 / (Ec * Ip)) ^ 0.2
        Mk = Max(Abs(QK3), Abs(QK2))
        ' Dv = Fvmax/(α·Mk) is what GetKm turns into the moment factor Km. Zm is passed too, and
        ' its value after the call is printed as the depth coefficient, giving depth Zm/α. A zero
        ' Mk makes Dv infinite or NaN.
        Dv = Fvmax / (Alpha * Mk)
        Km = GetKm(Dv, Zm)
        Mmax = Mk * Km
        ' This embedded length drives the slenderness terms; the same key is read again as
        ' PileDepth for the layer search.
        PileLen = c2dbl(Trim(getdata(FindValue("单桩基础桩的入土深度", ""))))
        ' Pile-top force is crane weight plus cap and fill weight, minus buoyancy, plus lifting
        ' load. It is the axial force for section design and the demand Qk in the bearing check.
        Nk = Ngk + SupportWeight - Floatation + bPMC1
        fcc = fcy2
        fy = c2
        Asec = 3.14 * DH ^ 2 / 4
        ' The cover MaxLC is in mm and is converted before being taken off the diameter, so h0 is
        ' in metres.
        h0 = (DH * 1000 - MaxLC) / 1000
        e0 = Mmax / Nk
        ' Additional eccentricity is the larger of d/30 and 20 mm, compared in millimetres but
        ' stored in metres. d=0.8 gives 26.7 mm, so ea=0.0267 m; d=0.5 gives 16.7 mm, so ea=0.02
        ' m.
        If DH / 30 * 1000 > 20 Then
            ea = DH / 30
        Else
            ea = 0.02
        End If
        ei = e0 + ea
        ' Zeta1 = 0.5·fc·A/N is capped at 1. Zeta2 is 1 below a length-to-diameter ratio of 15 and
        ' 1.15-0.01·l/d from there, so l/d=20 gives 0.95. Both feed Eta on the next step.
        Zeta1 = 0.5 * fcc * Asec * 1000 / Nk
        If Zeta1 > 1 Then Zeta1 = 1
        If PileLen / DH < 15 Then
            Zeta2 = 1
        Else
            Zeta2 = 1.15 - 0.01 * PileLen / DH
        End If
        Eta = 1 + (PileLen / DH) ^ 2 * Zeta1 * Zeta2 / (1400 * ei / h0)
        ' rp = I/(A·ei), compared with the radius, decides how much of the circle is in
        ' compression. Once rp reaches d/2, the whole section is taken as compressed and Alpha1=1.
        rp = Ip / (Asec * ei)
        If rp >= DH / 2 Then
            Alpha1 = 1
        Else
            cy = rp * 2 / DH
            ' Atan(-x/Sqrt(1-x²)) + 2·Atan(1) is arccos(x), so Alpha1 = (π - arccos(cy))/π. Thus
            ' cy=0 gives 0.5 and cy=0.5 gives 2/3, and this branch keeps cy below 1.
            Alpha1 = (PI - (Math.Atan(-cy / Math.Sqrt(-cy * cy + 1)) + 2 * Math.Atan(1))) / PI
        End If
        ' AlphaT is the tensile-steel share: 1.25-2α below 0.625, otherwise 0. For example, α=0.5
        ' gives 0.25.
        If Alpha1 < 0.625 Then
            AlphaT = 1.25 - 2 * Alpha1
        Else
            AlphaT = 0
        End If
        ' As1 solves the axial balance N = α·fc·A(1 - sin2πα/(2πα)) + (α-αt)·fy·As for As, with
        ' 6.28319 as 2π. Strengths times 1000 are in kN/m², so As1 comes out in m².
        As1 = (Nk - Alpha1 * fcc * 1000 * Asec * (1 - Math.Sin(6.28319 * Alpha1) / (6.28319 * Alpha1))) / ((Alpha1 - AlphaT) * fy * 1000)
        ' As2 solves the moment balance N·ei = (2/3)fc·A·r·sin³(πα)/π + fy·As·rs(sin πα + sin
        ' παt)/π. Here 18.84957 is 6π, so 2d/(6π) equals (2/3)r/π with r=d/2, and rs is the radius
        ' less the cover.
        As2 = (Nk * ei - 2 * fcc * 1000 * Asec * DH * Math.Sin(PI * Alpha1) ^ 3 / 18.84957) / (fy * 1000 * (DH / 2 - MaxLC / 1000) * (Math.Sin(PI * Alpha1) + Math.Sin(PI * AlphaT)) / PI)
        ' Both required areas go from m² to mm² so they can be compared with the bar area As0.
        As1 = As1 * 1000000
        As2 = As2 * 1000000

        data1 = getdata(FindValue("单桩基础第i层土的厚度", ""))
        ' CDbl, unlike the c2dbl used elsewhere, throws on an empty or non-numeric depth string.
        PileDepth = CDbl(getdata(FindValue("单桩基础桩的入土深度", "")))
        sumH = 0
        ' Finds the layer holding the pile tip by adding thicknesses; bk is that layer and tLast
        ' the embedded part of it. Layers 2,3,5 with depth 4 give sums 2 then 5, so bk=2 and
        ' tLast=2. If the layers sum to less than the depth, bk and tLast stay 0.
        For th = 1 To getNumStr(data1, ",")
            sumH += Val(GetSubStr(data1, th, ","))
            If sumH >= PileDepth Then
                bk = th
                tLast = PileDepth - (sumH - Val(GetSubStr(data1, th, ",")))
                Exit For
            End If
        Next th
        If mbl = 0 Then
            Ap = PI * DH ^ 2 / 4
            Up = PI * DH
        Else
            Ap = DH * DH
            Up = 4 * DH
        End If
        Qs = 0
        ' Side resistance adds resistance×Kh×thickness for each layer above bk, and only tLast for
        ' layer bk. Continuing the example with qs0 of 40 and 60 and Kh=1 gives 40×2+60×2=200 per
        ' metre of perimeter.
        For th = 1 To bk
            If th = bk Then
                Qs += qs0(bk) * Kh * tLast
            Else
                Qs += qs0(th) * Kh * S(th)
            End If
        Next th
        ' Ra is tip resistance×Kh×Ap plus the side sum times the perimeter. It is held in an
        ' Object, so the later Format and comparison work on the boxed Double.
        Ra = LS(bk) * Kh * Ap + Qs * Up
        ' Provided steel area in mm²: 12 bars of 20 mm give π·400/4×12≈3770.
        As0 = PI * db * db / 4 * nMGT

        ' Section numbers come from iTitle, raised before each top-level heading, so skipping the
        ' cap section leaves no gap in the numbering.
        WriteT1("塔吊单桩基础的计算书", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("    依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)。", False)
        iTitle = 1
        WriteT2(Change2Num(iTitle) & ". 参数信息", False)
        ' Manual loads are printed as given; derived loads print each wind step with its factors.
        If Input = 1 Then
            InsertLineStringEx("本计算书参考塔吊说明书荷载参数进行验算。", False)
        Else
            InsertLineStringEx("本计算书依据塔吊规范JGJ187进行验算。", False)
        End If
        WriteParamInfo_One()
        InsertLineStringEx("", False)
        iTitle += 1
        WriteT2(Change2Num(iTitle) & ". 荷载计算", False)
        If Input = 1 Then
            WriteT3("1. 塔机基础竖向荷载", False)
            InsertLineStringEx("1) 塔机工作状态竖向荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k&=" & Gk & "kN", True, False)
            InsertLineStringEx("2) 塔机非工作状态竖向荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k&=" & Ngk & "kN", True, False)
            InsertLineStringEx("3) 基础以及覆土自重标准值", False)
            WSpace(3, False)
            ' The fill term is printed only for a non-zero burial depth, matching the weight
            ' formula; the derived-load branch repeats this choice.
            If bMDSJ = 0 Then
                WriteS_U_D("   G&k&=" & LB & "×" & LB & "×" & Format(Cb, "0.00") & "×" & Gamac & "=" & SupportWeight & "kN", True, False)
            Else
                WriteS_U_D("   G&k&=" & LB & "×" & LB & "×(" & Format(Cb, "0.00") & "×" & Gamac & "+" & bMDSJ & "×" & Gamab & ")=" & SupportWeight & "kN", True, False)
            End If
            ' Buoyancy is printed with its formula only for a submerged cap; otherwise the line
            ' shows 0.
            If GKT <> 0 Then
                WriteS_U_D("   承台受浮力：F&lk&=" & LB & "×" & LB & "×" & Format(GKT, "0.00") & "×10=" & Format(Floatation, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If
            WriteT3("2. 塔机基础水平荷载", False)
            WriteZWL_U_D("1) 工作状态下塔机基础水平荷载标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(Fvk1, "0.00") & "kN", True, False)
            WriteZWL_U_D("2) 非工作状态下塔机基础水平荷载标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(Fvk2, "0.00") & "kN", True, False)
        Else
            WriteT3("1. 自重荷载及起重荷载", False)
            WriteZWL_U_D("1) 塔机自重标准值", True, False)
            WriteS_U_D("   F&k1&=" & Ngk & "kN", True, False)
            WriteZWL_U_D("2) 基础以及覆土自重标准值", True, False)
            If bMDSJ = 0 Then
                WriteS_U_D("   G&k&=" & LB & "×" & LB & "×" & Format(Cb, "0.00") & "×" & Gamac & "=" & SupportWeight & "kN", True, False)
            Else
                WriteS_U_D("   G&k&=" & LB & "×" & LB & "×(" & Format(Cb, "0.00") & "×" & Gamac & "+" & bMDSJ & "×" & Gamab & ")=" & SupportWeight & "kN", True, False)
            End If
            If GKT <> 0 Then
                WriteS_U_D("   承台受浮力：F&lk&=" & LB & "×" & LB & "×" & Format(GKT, "0.00") & "×10=" & Format(Floatation, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If
            WriteZWL_U_D("3) 起重荷载标准值", True, False)
            WriteS_U_D("   F&qk&=" & bPMC1 & "kN", True, False)
            WriteZWL_U_D("4) 桩顶竖向力标准值", True, False)
            If GKT <> 0 Then
                WriteZWL_U_D("   N =" & Format(Ngk, "0.00") & "+" & Format(SupportWeight, "0.00") & "-" & Format(Floatation, "0.00") & "+" & Format(bPMC1, "0.00") & "=" & Format(Nk, "0.00") & "kN", True, False)
            Else
                WriteZWL_U_D("   N =" & Format(Ngk, "0.00") & "+" & Format(SupportWeight, "0.00") & "+" & Format(bPMC1, "0.00") & "=" & Format(Nk, "0.00") & "kN", True, False)
            End If
            WriteT3("2. 风荷载计算", False)
            InsertLineStringEx("1) 工作状态下塔机塔身截面对角线方向所受风荷载标准值", False)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (Wo=0.2kN/m#2#) ", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("W&k&", False, False)
            WriteS_U_D("=0.8×" & g & "×" & sj & "×" & fh & "×0.2=" & Format(Wgk, "0.00") & "kN/m#2#", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("q&sk&", False, False)
            InsertLineStringEx("=" & m2 & "×" & Format(Wgk, "0.00") & "×" & Format(r, "0.00") & "×" & bDG & "=" & Format(qsk1, "0.00") & "kN/m", False)
            InsertLineStringEx("b. 塔机所受风荷载水平合力标准值", False)
            InsertStringEx("   ", False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(qsk1, "0.00") & "×" & Format(EV, "0.00") & "=" & Format(Fvk1, "0.00") & "kN", True, False)
            InsertLineStringEx("c. 基础顶面风荷载产生的力矩标准值", False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(Fvk1, "0.00") & "×" & Format(EV, "0.00") & "=" & Format(Msk1, "0.00") & "kN.m", True, False)
            InsertLineStringEx("", False)
            InsertLineStringEx("2) 非工作状态下塔机塔身截面对角线方向所受风荷载标准值", False)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (本地区 Wo=" & Format(Fg, "0.00") & "kN/m#2#) ", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("W&k&", False, False)
            WriteS_U_D("=0.8×" & h & "×" & sj & "×" & fh & "×" & Format(Fg, "0.00") & "=" & Format(Wzk, "0.00") & "kN/m#2#", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("q&sk&", False, False)
            InsertLineStringEx("=" & m2 & "×" & Format(Wzk, "0.00") & "×" & Format(r, "0.00") & "×" & bDG & "=" & Format(qsk2, "0.00") & "kN/m", False)
            InsertLineStringEx("b. 塔机所受风荷载水平合力标准值", False)
            InsertStringEx("   ", False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(qsk2, "0.00") & "×" & Format(EV, "0.00") & "=" & Format(Fvk2, "0.00") & "kN", True, False)
            InsertLineStringEx("c. 基础顶面风荷载产生的力矩标准值", False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(Fvk2, "0.00") & "×" & EV & "=" & Format(Msk2, "0.00") & "kN.m", True, False)
        End If
        WriteT3("3. 塔机的倾覆力矩", False)
        ' Only derived moments are shown with their make-up; manual moments are printed as bare
        ' values.
        If Input = 0 Then
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k&=" & bMDJD & "+0.9×(" & bMDSX & "+" & Format(Msk1, "0.00") & ")=" & Format(QK2, "0.00") & "kN.m", True, False)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k&=" & Abs(bMDJD) & "+" & Format(Msk2, "0.00") & "=" & Format(QK3, "0.00") & "kN.m", True, False)
        Else
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k& = " & Format(QK2, "0.00") & "kN.m", True, False)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k& = " & Format(QK3, "0.00") & "kN.m", True, False)
        End If
        InsertLineStringEx("", False)
        ' A cap (bFFC) adds a section saying only detailing steel is needed, and also chooses
        ' which diagram image goes in below.
        If bFFC Then
            iTitle += 1
            WriteT2(Change2Num(iTitle) & ". 承台计算", False)
            InsertLineStringEx("", False)
            InsertLineStringEx("    承台尺寸:" & LB * 1000 & "mm×" & LB * 1000 & "mm×" & Cb * 1000 & "mm", False)
            InsertLineStringEx("    单桩承台的承台弯矩两个方向都为0(kN.m)，所以承台只需采用构造配筋，不需要进行抗剪和其它的验算！", False)
        End If
        InsertLineStringEx("", False)
        iTitle += 1
        WriteT2(Change2Num(iTitle) & ". 桩身最大弯矩计算", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("计算简图：", False)
        If Not bFFC Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.20c.bmp", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.20d.bmp", 100, 100, True, False)
        End If
        WriteT3("1. 按照m法计算桩身最大弯矩：", False)
        InsertLineStringEx("计算依据《建筑桩基技术规范》(JGJ94-2008)，并参考《桩基础的设计方法与施工技术》。", False)
        InsertStringEx("(1) 计算桩的水平变形系数", False)
        PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteZWL_U_D("(m#-1#):", True, False)
        InsertStringEx("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.1.0.bmp", 100, 100, True, False)
        InsertLineStringEx("其中  m──地基土水平抗力系数；", False)
        InsertStringEx("   b", False)
        WriteDownNote("0", False)
        InsertStringEx("──桩的计算宽度，b", False)
        WriteDownNote("0", False)
        InsertLineStringEx("=" & Format(b0, "####0.00") & "m。", False)
        InsertStringEx("   E──抗弯弹性模量，E=0.67Ec=" & Format(Ec, "####0.00") & "N/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("；", False)
        InsertStringEx("   I──截面惯性矩，I=" & Format(Ip, "####0.00") & "m", False)
        WriteUpNote("4", False)
        InsertLineStringEx("；", False)
        InsertLineStringEx("经计算得到桩的水平变形系数:", False)
        PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteZWL_U_D("=" & Format(Alpha, "####0.00") & "m#-1#", True, False)
        InsertStringEx("(2) 计算 D", False)
        WriteDownNote("v", False)
        InsertLineStringEx(":", False)
        InsertStringEx("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.1.1.bmp", 100, 100, True, False)
        InsertStringEx("   D", False)
        WriteDownNote("v", False)
        InsertLineStringEx("=" & Format(Fvmax, "####0.00") & "/(" & Format(Alpha, "####0.00") & "×" & Format(Mk, "####0.00") & ")=" & Format(Dv, "####0.00"), False)
        InsertStringEx("(3) 由 D", False)
        WriteDownNote("v", False)
        InsertStringEx("查表得：K", False)
        WriteDownNote("m", False)
        InsertLineStringEx("=" & Format(Km, "####0.00"), False)
        InsertStringEx("(4) 计算 M", False)
        WriteDownNote("max", False)
        InsertLineStringEx(":", False)
        InsertStringEx("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.1.2.bmp", 100, 100, True, False)
        InsertLineStringEx("经计算得到桩的最大弯矩值:", False)
        InsertStringEx("   M", False)
        WriteDownNote("max", False)
        InsertLineStringEx("=" & Format(Mk, "####0.00") & "×" & Format(Km, "####0.00") & "=" & Format(Mmax, "####0.00") & "kN.m。", False)
        InsertStringEx("由 D", False)
        WriteDownNote("v", False)
        InsertStringEx("查表得：最大弯矩深度 z=" & Format(Zm, "####0.00") & "/" & Format(Alpha, "####0.00"), False)
        InsertLineStringEx("=" & Format(Zm / Alpha, "0.00") & "m。", False)
        iTitle += 1
        WriteT2(Change2Num(iTitle) & ".桩配筋计算", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("依据《混凝土结构设计规范》(GB50010-2010)第E.0.4条。", False)
        InsertLineStringEx("沿周边均匀配置纵向钢筋的圆形截面钢筋混凝土偏心受压构件，其截面受压承载力计算：", False)
        InsertLineStringEx("偏心受压构件应符合下例规定：", False)
        InsertStringEx("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.1.6.bmp", 100, 100, True, False)
        InsertStringEx("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.1.7_n.bmp", 100, 100, True, False)
        InsertStringEx("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.1.9.bmp", 100, 100, True, False)
        InsertStringEx("式中  A", False)
        WriteDownNote("s", False)
        InsertLineStringEx("──全部纵向钢筋的截面面积；", False)
        InsertStringEx("   ", False)
        InsertLineStringEx("r──圆形截面的半径，取 r=" & Format(DH / 2, "####0.00") & "m；", False)
        InsertStringEx("   ", False)
        InsertStringEx("r", False)
        WriteDownNote("s", False)
        InsertStringEx("──纵向钢筋重心所在圆周的半径，取 r", False)
        WriteDownNote("s", False)
        InsertLineStringEx("=" & Format(DH / 2 - MaxLC / 1000, "####0.00") & "m；", False)
        InsertStringEx("   ", False)
        ' Nk and e0 are joined into one string before Format, so Nk prints unformatted.
        WriteS_U_D("e&0&──轴向压力对截面重心的偏心矩: e&0&=M&max&/N=" & Format(Mmax, "####0.00") & "/" & Format(Nk & "=" & Format(e0, "####0.00"), "") & "m；", True, False)
        InsertStringEx("   ", False)
        InsertStringEx("e", False)
        WriteDownNote("a", False)
        InsertStringEx("──附加偏心矩，应取20mm和偏心方向截面最大尺寸的1/30两者中的较大者，e", False)
        WriteDownNote("a", False)
        InsertLineStringEx("=" & Format(ea * 1000, "####0.00") & "mm；", False)
        InsertStringEx("   ", False)
        PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        InsertStringEx("──对应于受压区混凝土截面面积的圆心角与2", False)
        PowerBmp.InsertLaDing(app.path() & "/", 19, False)
        InsertStringEx("的比值，取 ", False)
        PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        InsertLineStringEx("=" & Format(Alpha1, "####0.00") & "；", False)
        InsertStringEx("   ", False)
        PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteDownNote("t", False)
        InsertStringEx("──纵向受拉钢筋截面面积与全部纵向钢筋截面面积的比值，当", False)
        PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        InsertStringEx(">0.625时，取 ", False)
        PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteDownNote("t", False)
        InsertLineStringEx("=0：", False)
        InsertStringEx("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.1.8.bmp", 100, 100, True, False)
        ' Only when both required areas are negative does the report say detailing steel suffices.
        ' Otherwise the larger of As1 and As2 is the required area and is checked against As0.
        If As2 < 0 And As1 < 0 Then
            InsertStringEx("由一式，经计算解得：A", False)
            WriteDownNote("s", False)
            InsertStringEx("=" & Format(As1, "####0.00") & "mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx(" < 0", False)
            InsertStringEx("由二式，经计算解得：A", False)
            WriteDownNote("s", False)
            InsertStringEx("=" & Format(As2, "####0.00") & "mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx(" < 0", False)
            WriteW("由上两式计算结果：只需构造配筋！", True, True, False)
        Else
            InsertStringEx("由一式，经计算解得：A", False)
            WriteDownNote("s", False)
            InsertStringEx("=" & Format(As1, "####0.00") & "mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("", False)
            InsertStringEx("由二式，经计算解得：A", False)
            WriteDownNote("s", False)
            InsertStringEx("=" & Format(As2, "####0.00") & "mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("", False)
            WriteW("由上两式计算结果：", False, False, False)
            WriteW("桩的计算配筋面积 A&s&=" & Format(Max(As2, As1), "0.00") & "mm#2#。", False, True, True)
            WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(db, "0.0") & "mm，钢筋根数" & Format(nMGT, "0"), True, False)
            WriteS_U_D("桩实际配筋面积为A&s0& = 3.14×" & Format(db, "0") & "#2#/4 × " & Format(nMGT, "0") & "=" & Format(As0, "0") & "mm#2#", True, False)
            ' The provided area must be strictly larger than the required area; otherwise gblnOpt
            ' is set to False.
            If Max(As2, As1) < As0 Then
                WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，应根据计算配筋面积配钢筋!", False, True, True)
                gblnOpt = False
            End If
        End If
        InsertLineStringEx("", False)
        iTitle += 1
        WriteT2(Change2Num(iTitle) & ".桩竖向承载力验算", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.3和6.3.4条", False)
        WriteS_U_D("轴心竖向力作用下，Q&k&=" & Format(Nk, "0.00") & "kN", True, False)
        InsertLineStringEx("桩基竖向承载力必须满足以下两式：", False)
        InsertStringEx("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10e.bmp", 100, 100, True, False)
        InsertStringEx("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10f.bmp", 100, 100, True, False)
        InsertLineStringEx("单桩竖向承载力特征值按下式计算：", False)
        InsertStringEx("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10d.bmp", 100, 100, True, False)
        WriteS_U_D("其中 R&a&──单桩竖向承载力特征值；", True, False)
        InsertStringEx("   ", False)
        WriteS_U_D("q&sik&──第i层岩石的桩侧阻力特征值；按下表取值；", True, False)
        InsertStringEx("   ", False)
        WriteS_U_D("q&pa&──桩端端阻力特征值，按下表取值；", True, False)
        InsertStringEx("   ", False)
        InsertLineStringEx("u──桩身的周长，u=" & Format(Up, "0.00") & "m；", False)
        InsertStringEx("   ", False)
        WriteS_U_D("A&p&──桩端面积,取A&p&=" & Format(Ap, "0.00") & "m#2#；", True, False)
        InsertStringEx("   ", False)
        WriteS_U_D("l&i&──第i层土层的厚度,取值如下表；", True, False)
        InsertStringEx("   ", False)
        InsertLineStringEx("厚度及侧阻力标准值表如下:", False)
        WriteTuTable_One()
        InsertLineStringEx("由于桩的入土深度为" & PileDepth & "m,所以桩端是在第" & bk & "层土层。", False)
        InsertLineStringEx("最大压力验算:", False)
        ' The printed Ra expression takes its layer thickness, side resistance and soil names
        ' from the 单桩基础 keys, the same keys Ra itself was computed from. bk and tLast are kept
        ' from the earlier search, so the printed terms match Ra.
        data2 = getdata(FindValue("单桩基础第i层土的厚度", ""))
        For th = 1 To getNumStr(data2, ",")
            S(th) = Val(GetSubStr(data2, th, ","))
        Next th
        data2 = getdata(FindValue("单桩基础极限侧阻力", ""))
        For th = 1 To getNumStr(data2, ",")
            qs0(th) = Val(GetSubStr(data2, th, ","))
        Next th
        data2 = getdata(FindValue("单桩基础土名称", ""))
        For th = 1 To getNumStr(data2, ",")
            s_pji(th) = GetSubStr(data2, th, ",")
        Next th
        InsertStringEx("   ", False)
        WriteS_U_D("R&a&=" & Format(Up, "0.00") & "×(", False, False)
        ' Prints a thickness×(resistance×Kh) term for each layer before bk, then the tLast term
        ' for layer bk, then the tip term, in the same order Ra was summed.
        For th = 1 To bk
            If th <> bk Then
                InsertStringEx("" & S(th) & "×" & qs0(th) * Kh & "+", False)
            End If
        Next th
        InsertStringEx("" & tLast & "×" & qs0(bk) * Kh, False)
        InsertStringEx(")", False)
        InsertStringEx("+" & Format(LS(bk), "0.00") * Kh & "×" & Format(Ap, "0.00"), False)
        InsertLineStringEx("=" & Format(Ra, "0.00") & "kN", False)
        ' Equality counts as passing; a shortfall sets gblnOpt to False, as the reinforcement
        ' check does.
        If Ra >= Nk Then
            WriteW("由于：Ra = " & Format(Ra, "0.00") & " > Qk = " & Format(Nk, "0.00") & ",所以满足要求!", True, True, False)
        Else
            WriteW("由于：Ra = " & Format(Ra, "0.00") & " < Qk = " & Format(Nk, "0.00") & ",所以不满足要求!", False, True, True)
            gblnOpt = False
        End If
    End Sub
End Class
