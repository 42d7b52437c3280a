' Checks a cross-shaped beam foundation under a tower crane and writes the calculation report for
' it. The routine first reads every input with FindValue/getdata, then derives loads, base
' pressures for the working and non-working states, bending steel and stirrup demand, and only
' after that emits headings, formula images and result strings in a fixed order. intJSFS chooses
' between load values typed in directly and values derived from the wind formulas. Each failed
' check clears the shared flag gblnOpt, and nothing here sets it back to True. Option Strict Off
' is needed because several report lines do arithmetic on strings returned by Format.
Option Strict Off

Partial Public Class clsTowerOutPut
    Inherits ClsBK

    ''' <summary>
    ''' All results are computed before the first Write call, so the report sections only format
    ''' locals that already exist. A calculation moved below its first use in the text would print
    ''' the default 0.
    ''' </summary>
    Private Sub WriteBeamBase()
        '十字梁基础验算
        Dim intJSFS As Integer
        Dim intno As Integer
        Dim strConcrete As String, strSteel As String, strTemp1 As String

        Dim GzZT_M As Double                            '工作状态倾覆力矩
        Dim BGzZT_M As Double                           '非工作状态倾覆力矩
        Dim GZZ_N, BGZZ_N As Double                     '工作状态竖向力与非工作状态竖向力
        Dim GZH_F, BGZH_F As Double                     '工作状态水平力与非工作状态水平力

        ' dblGJ and the later dblgj are one variable, because VB names are case-insensitive. It
        ' holds the buoyancy force from the line marked 扣除浮力, not a bar quantity.
        Dim dblGJ As Double, dblBotGJ As Double, dblGJNum As Double, dblTopGJ As Double, dblTopGJNum As Double
        Dim dblTowerWeight As Double, dblMaxLoad As Double, dblMaxMoment As Double, dblTowerHeight As Double, dblTowerWidth As Double, dblBaseDepth As Double
        Dim ft As Double, Fc As Double, B As Double, Hs As Double, Ls As Double, La As Double, S11 As Double, h1 As Double, sd As Double
        Dim PjcXg As Double, M1 As Double, MGzZT As Double, Fk1 As Double, Fk As Double, GZS As Double, Gk3 As Double
        Dim Rzhd As Double, Gzaw As Double, Aw As Double, Hc As Double
        Dim F6 As Double, C4z As Double, B4z As Double, Gk2 As Double, Uz As Double, Bs2 As Double
        Dim UnitWeight As Double
        Dim intTWeight As Double
        Dim Lh As Double, W0 As Double, Ls3 As Double, La1 As Double, Lb As Double
        Dim PJC1 As Double
        Dim GzZt_Wk As Double, GzZt_qsk As Double, GzZt_Fvk As Double, GzZT_M1 As Double, GzZT_Mk As Double
        Dim BGzZt_Wk As Double, BGzZt_qsk As Double, BGzZt_Fvk As Double, BGzZT_M1 As Double, BGzZT_Mk As Double
        Dim Rz_B_T As Double, Pjf As Double, dbl1a As Double, dblAl As Double, W1 As Double, W_B11 As Double
        Dim GzZt_G1 As Double, GzZt_e As Double, Pjcw As Double, GzZt_G2_2 As Double, GzZt_Gjh As Double, GzZt_Pjcw As Double, PjcX As Double, Q1 As Double
        Dim BGzZt_G1 As Double, BGzZt_e As Double, BPjcw As Double, BGzZt_G2_2 As Double, BGzZt_Gjh As Double, BGzZt_Pjcw As Double, BPjcX As Double, Q2 As Double
        Dim BetaC As Double, Ftbf As Double, dblAs0 As Double, Ys As Double, Ss1 As Double, As1 As Double, Qs1 As Double
        Dim Beta As Double, Qsi1 As Double, As_Bottom As Double, As_Top As Double, Ss As Double

        ' FindValue gives -1 for a missing key, as the test on 塔吊规范基本风压 shows. Int truncates the
        ' stored value. Only 1 switches to the six direct load values read next.
        intJSFS = Int(getdata(FindValue("计算方式", "")))
        ' These six values take effect only in the intJSFS = 1 override further down. In every
        ' other mode they are read and then ignored.
        GzZT_M = c2dbl(getdata(FindValue("工作状态倾覆力矩", "")))
        BGzZT_M = c2dbl(getdata(FindValue("非工作状态倾覆力矩", "")))
        GZZ_N = c2dbl(getdata(FindValue("工作状态竖向力", "")))
        GZH_F = c2dbl(getdata(FindValue("工作状态水平力", "")))
        BGZZ_N = c2dbl(getdata(FindValue("非工作状态竖向力", "")))
        BGZH_F = c2dbl(getdata(FindValue("非工作状态水平力", "")))
        dblBotGJ = c2dbl(getdata(FindValue("十字梁钢筋直径s", "")))
        dblGJNum = c2dbl(getdata(FindValue("十字梁钢筋根数s", "")))
        dblTopGJ = c2dbl(getdata(FindValue("十字梁顶部钢筋直径s", "")))
        dblTopGJNum = c2dbl(getdata(FindValue("十字梁顶部钢筋根数s", "")))
        dblTowerWeight = c2dbl(getdata(FindValue("塔吊自重", "")))
        dblMaxLoad = c2dbl(getdata(FindValue("最大起重荷载", "")))
        dblMaxMoment = c2dbl(getdata(FindValue("最大起重力矩", ""))) * 1.4
        dblTowerHeight = c2dbl(getdata(FindValue("塔吊起重高度", "")))
        dblTowerWidth = c2dbl(getdata(FindValue("塔吊作用宽度", "")))
        dblBaseDepth = c2dbl(getdata(FindValue("十字梁天然基础基础底板深度", "")))

        ' The grade string feeds the ft and Fc table lookups. Its last two characters are also
        ' parsed later to pick BetaC.
        strConcrete = getdata(FindValue("十字梁混凝土标号", ""))
        ft = yTable.GetFt(strConcrete)
        Fc = yTable.GetFc(strConcrete)
        ' The code uses B as the full length of each beam arm (B/2 is the half span, B*B the
        ' bounding square) and Ls as the strip width. W1 = Ls·B²/6 follows these roles.
        B = c2dbl(getdata(FindValue("十字梁宽度", "")))
        Hs = c2dbl(getdata(FindValue("十字梁厚度", "")))
        Ls = c2dbl(getdata(FindValue("十字梁宽度l", "")))
        ' La is the leg of each haunch triangle at the four inner corners. Each haunch adds
        ' 0.5·La² to the plan area.
        La = c2dbl(getdata(FindValue("十字梁腋宽度a", "")))
        S11 = c2dbl(getdata(FindValue("十字梁箍筋间距", "")))
        h1 = c2dbl(getdata(FindValue("十字梁埋深", "")))
        strSteel = getdata(FindValue("十字梁天然地基基础钢筋级别s", ""))
        ' PjcXg is the only bearing value used in the final pass/fail checks.
        PjcXg = c2dbl(getdata(FindValue("十字梁地基承载力设计值", "")))
        M1 = c2dbl(getdata(FindValue("十字梁桩式基础承台塔身弯矩", "")))
        ' These re-read the same keys as dblMaxMoment, dblTowerWeight and dblMaxLoad, but without
        ' the 1.4 factor. These unfactored copies are the ones that enter the moment and load
        ' sums.
        MGzZT = c2dbl(getdata(FindValue("最大起重力矩", "")))
        Fk1 = c2dbl(getdata(FindValue("塔吊自重", "")))
        GZS = c2dbl(getdata(FindValue("最大起重荷载", "")))
        ' Gk3 is the height H used both for the wind resultant and for its lever arm.
        Gk3 = dblTowerHeight
        Rzhd = c2dbl(getdata(FindValue("十字梁顶面标高", "")))
        Gzaw = c2dbl(getdata(FindValue("十字梁水位标高", "")))
        ' Aw is the submerged part of the thickness, clamped to the range 0..Hs. Example: Hs =
        ' 1.5, top level 0 and water level -1 give 1.5 − (0 − (−1)) = 0.5 m. A water level below
        ' the base gives 0.
        Aw = Max(Hs - (Rzhd - Gzaw), 0)
        Aw = Min(Aw, Hs)
        ' If the wind-pressure key is absent, fixed coefficients are used instead of per-project
        ' values. All six are replaced together.
        If FindValue("塔吊规范基本风压", "") = -1 Then
            F6 = 0.3
            C4z = 1.51
            B4z = 1.48
            Gk2 = 1.95
            Uz = 1.7
            Bs2 = 0.4
        Else
            Bs2 = c2dbl(getdata(FindValue("塔吊前后片桁架平均充实率", "")))
            F6 = c2dbl(getdata(FindValue("塔吊规范基本风压", "")))
            C4z = c2dbl(getdata(FindValue("塔吊规范风振系数", "")))
            B4z = c2dbl(getdata(FindValue("塔吊规范工作状态下风振系数", "")))
            Gk2 = c2dbl(getdata(FindValue("塔吊规范塔吊体形系数", "")))
            Uz = c2dbl(getdata(FindValue("塔吊规范高度变化系数", "")))
        End If
        ' Hc is the beam thickness. It serves both as concrete depth for self weight and as the
        ' lever arm of the horizontal force at the base.
        Hc = Hs
        ' These factors are applied per metre of concrete thickness and per metre of soil cover in
        ' PJC1.
        UnitWeight = 25
        intTWeight = 17
        Lh = h1
        ' W0 is the fixed working-state wind pressure; the report prints it as Wo=0.2. Ls3
        ' multiplies q_sk, and La1 (tower width) is the windward width.
        W0 = 0.2
        Ls3 = 1.2
        La1 = dblTowerWidth
        ' Self weight equals cross plan area times load per m². Example: B = 5, Ls = 1.2, La = 0.3
        ' give area 12 − 1.44 + 0.18 = 10.74 m². With Hc = 1.5 and Lh = 0.5 the load per m² is
        ' 37.5 + 8.5 = 46, so PJC1 = 494.04 kN.
        PJC1 = (B * Ls * 2 - Ls * Ls + 0.5 * La * La * 4) * (Hc * UnitWeight + Lh * intTWeight)

        ' 4*(B-Ls)/2*(B-Ls)/2 evaluates left to right to (B−Ls)², so the area is B² minus four
        ' corner squares, with no haunches. Example: 25 − 3.61·4 = 10.56 m². Times Aw = 0.5 and 10
        ' gives 52.8 kN.
        dblgj = (B * B - 4 * (B - Ls) / 2 * (B - Ls) / 2) * Aw * 10 ''扣除浮力（水位以下部分）
        ' The working state uses B4z and W0. The non-working state uses C4z and the project
        ' pressure F6. Both share Gk2, Uz, Bs2 and La1. Example with the default coefficients:
        ' 0.8·1.48·1.95·1.7·0.2 ≈ 0.785.
        GzZt_Wk = 0.8 * B4z * Gk2 * Uz * W0
        ' Line load q = 1.2·Wk·Bs2·La1. The resultant is q·H, and a uniform load over height H
        ' acts at H/2, hence the 0.5·Fvk·H moment. Example: q ≈ 0.603 kN/m and H = 40 give Fvk ≈
        ' 24.1 kN and M ≈ 482 kN·m.
        GzZt_qsk = Ls3 * GzZt_Wk * Bs2 * La1
        GzZt_Fvk = GzZt_qsk * Gk3
        GzZT_M1 = 0.5 * GzZt_Fvk * Gk3
        BGzZt_Wk = 0.8 * C4z * Gk2 * Uz * F6
        ' In the working state the crane and wind moments are combined with a 0.9 factor on top of
        ' M1. The non-working moment uses |M1| plus wind only, so the sign of M1 matters only in
        ' the working state.
        GzZT_Mk = M1 + 0.9 * (MGzZT + GzZT_M1)
        BGzZt_qsk = Ls3 * BGzZt_Wk * Bs2 * La1
        BGzZt_Fvk = BGzZt_qsk * Gk3
        BGzZT_M1 = 0.5 * BGzZt_Fvk * Gk3
        BGzZT_Mk = Abs(M1) + BGzZT_M1
        ' The working vertical load adds the lifted load. The non-working load stays Fk1 alone.
        Fk = Fk1 + GZS
        ' In mode 1 the typed values replace the derived ones, and Fk1 is reused to carry the
        ' non-working vertical force. Every later line labelled Fk1 then shows that value, not the
        ' crane self weight.
        If intJSFS = 1 Then
            GzZT_Mk = GzZT_M
            BGzZT_Mk = BGzZT_M
            Fk = GZZ_N
            GzZt_Fvk = GZH_F
            Fk1 = BGZZ_N
            BGzZt_Fvk = BGZH_F
        End If
        '========================================================================================
        '承载力验算
        sd = yTable.Getfy(strSteel)
        Lb = B
        ' Rz_B_T is the diagonal across the square tower section (√2 ≈ 1.414). Pjf is the
        ' cantilever from the tower leg to the beam end. Example: B = 5 and La1 = 1.6 give 2.262
        ' and Pjf = 2.5 − 1.131 = 1.369 m.
        Rz_B_T = 1.414 * La1
        Pjf = B / 2 - Rz_B_T / 2
        ' dbl1a is the same cross area used in PJC1. dblAl is one full strip plus its two haunch
        ' trapezoids: 6 + 0.5·(1.2 + 1.8)·0.3·2 = 6.9 m² in the running example.
        dbl1a = B * Ls * 2 - Ls * Ls + 0.5 * La * La * 4
        dblAl = B * Ls + 0.5 * (Ls + (Ls + La * 2)) * La * 2
        ' One strip carries the share of the total vertical load given by its area fraction.
        ' Example: (600 + 494.04 − 52.8)·6.9/10.74 ≈ 668.95 kN.
        GzZt_G1 = (Fk + PJC1 - dblgj) * dblAl / dbl1a
        ' The horizontal force adds Fvk·Hc to the base moment. Example: Mk = 500 and Fvk = 30 give
        ' 545/668.95 ≈ 0.815 m, just under B/6 ≈ 0.833.
        GzZt_e = (GzZT_Mk + GzZt_Fvk * Hc) / GzZt_G1
        ' Pjcw is the average pressure over the whole cross. At the end only this working-state
        ' value is compared with PjcXg.
        Pjcw = (Fk + PJC1 - dblgj) / dbl1a
        W1 = Ls * B * B / 6
        ' Above B/6 the base is taken as partly lifting off. The pressure is a triangle of contact
        ' length 3(B/2 − e), and P1 is read off it at distance Pjf from the peak. The formula
        ' needs e < B/2, and the B/4 test in the report does not stop the calculation.
        If GzZt_e > B / 6 Then
            GzZt_G2_2 = 2 * GzZt_G1 / (3 * Ls * (B / 2 - GzZt_e))
            GzZt_Pjcw = GzZt_G2_2 * (3 * (B / 2 - GzZt_e) - Pjf) / (3 * (B / 2 - GzZt_e))
        Else
            ' Below B/6 the pressure is a trapezoid, G1/(B·Ls) ± M/W1. Example: 111.49 ± 109 give
            ' 220.49 and 2.49. P1 at Pjf from the peak is 2.49 + (5 − 1.369)·218/5 ≈ 160.8 kN/m².
            GzZt_G2_2 = GzZt_G1 / (B * Ls) + (GzZT_Mk + GzZt_Fvk * Hc) / W1
            GzZt_Gjh = GzZt_G1 / (B * Ls) - (GzZT_Mk + GzZt_Fvk * Hc) / W1
            GzZt_Pjcw = GzZt_Gjh + (B - Pjf) * (GzZt_G2_2 - GzZt_Gjh) / B
        End If
        ' The net self-weight pressure is subtracted so that only the load carried down from the
        ' crane bends the cantilever. In the example it is (494.04 − 52.8)/10.74 ≈ 41.08.
        W_B11 = (PJC1 - dblgj) / dbl1a
        ' The mean pressure over the cantilever, minus self weight, times width Ls and the 1.35
        ' factor gives the design line load. Example: (190.65 − 41.08)·1.35·1.2 ≈ 242.3 kN/m, so
        ' Q1 = 0.5·242.3·1.369² ≈ 227 kN·m.
        PjcX = 1.35 * ((GzZt_G2_2 + GzZt_Pjcw) / 2 - W_B11) * Ls
        Q1 = 0.5 * PjcX * Pjf * Pjf
        ' The non-working state repeats the working steps with Fk1 and its own moment. It shares
        ' W_B11, Pjf and W1.
        BGzZt_G1 = (Fk1 + PJC1 - dblgj) * dblAl / dbl1a
        BGzZt_e = (BGzZT_Mk + BGzZt_Fvk * Hc) / BGzZt_G1
        BPjcw = (Fk1 + PJC1 - dblgj) / dbl1a
        If BGzZt_e > B / 6 Then
            BGzZt_G2_2 = 2 * BGzZt_G1 / (3 * Ls * (B / 2 - BGzZt_e))
            BGzZt_Pjcw = BGzZt_G2_2 * (3 * (B / 2 - BGzZt_e) - Pjf) / (3 * (B / 2 - BGzZt_e))
        Else
            BGzZt_G2_2 = BGzZt_G1 / (B * Ls) + (BGzZT_Mk + BGzZt_Fvk * Hc) / W1
            BGzZt_Gjh = BGzZt_G1 / (B * Ls) - (BGzZT_Mk + BGzZt_Fvk * Hc) / W1
            BGzZt_Pjcw = BGzZt_Gjh + (B - Pjf) * (BGzZt_G2_2 - BGzZt_Gjh) / B
        End If
        BPjcX = 1.35 * ((BGzZt_G2_2 + BGzZt_Pjcw) / 2 - W_B11) * Ls
        Q2 = 0.5 * BPjcX * Pjf * Pjf

        ' BetaC comes from the two-digit grade, e.g. "C35" → 35 → 1.0. Grades between 50 and 80 go
        ' through GetInsertValue between the points (50, 1) and (80, 0.94). The report text
        ' describes this as linear interpolation, which would give 0.98 for C60.
        If c2dbl(Right(strConcrete, 2)) <= 50 Then
            BetaC = 1
        ElseIf c2dbl(Right(strConcrete, 2)) >= 80 Then
            BetaC = 0.94
        Else
            BetaC = GetInsertValue(50, 1, 80, 0.94, c2dbl(Right(strConcrete, 2)))
        End If

        ' Units are converted to N·mm: the moment ×10⁶, the width ×1000, and h0 = thickness in mm
        ' minus 50. Example: 227 kN·m, Fc = 16.7, Ls = 1.2 and h0 = 1450 give ≈ 0.00539.
        Ftbf = Max(Q1, Q2) * 1000000 / (BetaC * Fc * Ls * 1000 * (Hs * 1000 - 50) ^ 2)
        ' If Ftbf exceeds 0.5 the base is negative, the power returns NaN, and that NaN carries
        ' into Ys and Ss1.
        dblAs0 = 1 - (1 - 2 * Ftbf) ^ 0.5
        Ys = 1 - dblAs0 / 2
        ' The required steel area is in mm². The example gives 227e6/(0.9973·1450·sd); with sd =
        ' 360 that is ≈ 436 mm². The larger moment of the two states always governs.
        Ss1 = Max(Q1, Q2) * 1000000 / (Ys * (Hs * 1000 - 50) * sd)
        ' As1 is h0 in metres, using the same 50 mm offset as the bending formulas.
        As1 = Hs - 0.05
        ' The larger line load of the two states is taken independently of which state governed
        ' the moment.
        Qs1 = Max(PjcX, BPjcX) * Pjf
        ' The height factor drops from 1 at h0 ≤ 800 mm. The constant for h0 ≥ 2000 equals
        ' (800/2000)^0.25, so Beta is continuous at both limits. Example: h0 = 1450 gives
        ' (800/1450)^0.25 ≈ 0.862.
        Select Case (As1 * 1000)
            Case Is <= 800
                Beta = 1
            Case Is >= 2000
                Beta = 0.7952707287670506
            Case Else
                Beta = (800 / (As1 * 1000)) ^ 0.25
        End Select
        ' Stirrup area per spacing S11 is computed in mm² after subtracting the concrete shear
        ' term 0.7·Beta·ft·b·h0. A result of 0 or less means the concrete alone carries the shear.
        Qsi1 = (Qs1 * 1000 - 0.7 * Beta * ft * Ls * 1000 * As1 * 1000) * S11 / (sd * As1 * 1000)
        ' Provided steel areas in mm² come from the bar diameter in mm times the bar count.
        As_Bottom = PI * dblBotGJ * dblBotGJ / 4 * dblGJNum
        As_Top = PI * dblTopGJ * dblTopGJ / 4 * dblTopGJNum

        WriteT1("十字形基础的计算书", False)
        InsertLineStringEx("    依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)。", False)
        ' intno is incremented before each WriteT2, so the top-level headings are numbered in the
        ' order written.
        intno = 1
        WriteT2(Change2Num(intno) & ". 参数信息", False)

        If intJSFS = 1 Then
            InsertLineStringEx("本计算书参考塔吊说明书荷载参数进行验算。", False)
        Else
            InsertLineStringEx("本计算书依据塔吊规范JGJ187进行验算。", False)
        End If
        WriteParamInfo_Beam()
        InsertLineStringEx("计算简图:", False)
        WSpace(3, False)
        ' Formula images hold the left side. The string written after an image starts with "=" and
        ' finishes the equation with numbers.
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.1.bmp", 100, 100, True, False)

        intno = intno + 1
        WriteT2(Change2Num(intno) & ". 荷载计算", False)
        If intJSFS = 1 Then
            WriteT3("1. 塔机基础竖向荷载", False)
            InsertLineStringEx("1) 塔机工作状态竖向荷载标准值", False)
            WSpace(3, False)
            ' In WriteS_U_D strings, text between & marks is written lowered and text between #
            ' marks raised, as in F&k& and m#2#.
            WriteS_U_D("F&k&=" & Fk & "kN", True, False)

            InsertLineStringEx("2) 塔机非工作状态竖向荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k&=" & Fk1 & "kN", True, False)

            InsertLineStringEx("3) 基础以及覆土自重标准值", False)
            WSpace(3, False)
            ' The soil-cover term appears in the printed formula only when the cover depth is
            ' nonzero.
            If Lh = 0 Then
                WriteS_U_D("G&k&=(2×" & B & "×" & Ls & "-" & Ls & "×" & Ls & "-4×0.5×" & La & "×" & La & ")×" & Hc & "×" & UnitWeight & "=" & Format(PJC1, ("0.00")) & "kN", True, False)
            Else
                WriteS_U_D("G&k&=(2×" & B & "×" & Ls & "-" & Ls & "×" & Ls & "-4×0.5×" & La & "×" & La & ")×" & Hc & "×" & UnitWeight & "+" & Lh & "×" & intTWeight & ")=" & PJC1 & "kN", True, False)
            End If
            ' The buoyancy line shows the computed value only when part of the beam is submerged.
            ' Otherwise it prints a zero line.
            If Aw <> 0 Then
                WSpace(3, False)
                WriteS_U_D("承台受浮力：F&lk&=(" & B & "×" & B & "-4×" & (B - Ls) / 2 & "×" & (B - Ls) / 2 & ")×" & Format(Aw, "0.00") & "×10=" & Format(dblgj, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If

            WriteT3("2. 塔机基础水平荷载", False)
            InsertLineStringEx("1) 工作状态下塔机基础水平荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(GzZt_Fvk, "0.00") & "kN", True, False)
            InsertLineStringEx("2) 非工作状态下塔机基础水平荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(BGzZt_Fvk, "0.00") & "kN", True, False)
        Else
            WriteT3("1. 自重荷载及起重荷载", False)
            InsertLineStringEx("1) 塔机自重标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k1&=" & Fk1 & "kN", True, False)

            InsertLineStringEx("2) 基础以及覆土自重标准值", False)
            WSpace(3, False)

            If Lh = 0 Then
                WriteS_U_D("G&k&=(2×" & B & "×" & Ls & "-" & Ls & "×" & Ls & "-4×0.5×" & La & "×" & La & ")×" & Hc & "×" & UnitWeight & "=" & Format(PJC1, ("0.00")) & "kN", True, False)
            Else
                WriteS_U_D("G&k&=(2×" & B & "×" & Ls & "-" & Ls & "×" & Ls & "-4×0.5×" & La & "×" & La & ")×" & Hc & "×" & UnitWeight & "+" & Lh & "×" & intTWeight & ")=" & PJC1 & "kN", True, False)
            End If
            If Aw <> 0 Then
                WSpace(3, False)
                WriteS_U_D("承台受浮力：F&lk&=(" & B & "×" & B & "-4×" & (B - Ls) / 2 & "×" & (B - Ls) / 2 & ")×" & Format(Aw, "0.00") & "×10=" & Format(dblgj, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If
            InsertLineStringEx("3) 起重荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&qk&=" & GZS & "kN", True, False)
            WriteZW("4) 塔机工作状态竖向荷载标准值", True, False)
            WriteS_U_D("    F&k& = F&k1&+F&qk&=" & Fk & "kN", True, False)
            WriteZW("5) 塔机非工作状态竖向荷载标准值", True, False)
            WriteS_U_D("    F&k& = F&k1&=" & Fk1 & "kN", True, False)

            WriteT3("2. 风荷载计算", False)
            InsertLineStringEx("1) 工作状态下塔机塔身截面对角线方向所受风荷载标准值", False)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (Wo=0.2kN/m#2#) ", True, False)
            WSpace(3, False)
            WriteS_U_D("W&k&", False, False)
            WriteS_U_D("=0.8×" & B4z & "×" & Gk2 & "×" & Uz & "×0.2=" & Format(GzZt_Wk, "0.00") & "kN/m#2#", True, False)
            WSpace(3, False)
            WriteS_U_D("q&sk&", False, False)
            InsertLineStringEx("=" & Ls3 & "×" & Format(GzZt_Wk, "0.00") & "×" & Format(Bs2, "0.00") & "×" & La1 & "=" & Format(GzZt_qsk, "0.00") & "kN/m", False)
            InsertLineStringEx("b. 塔机所受风荷载水平合力标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(GzZt_qsk, "0.00") & "×" & Format(Gk3, "0.00") & "=" & Format(GzZt_Fvk, "0.00") & "kN", True, False)
            InsertLineStringEx("c. 基础顶面风荷载产生的力矩标准值", False)
            WSpace(3, False)
            WriteS_U_D("M&sk&=0.5F&vk&" & "×H=0.5×" & Format(GzZt_Fvk, "0.00") & "×" & Format(Gk3, "0.00") & "=" & Format(GzZT_M1, "0.00") & "kN.m", True, False)

            InsertLineStringEx("2) 非工作状态下塔机塔身截面对角线方向所受风荷载标准值", False)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (本地区 Wo=" & Format(F6, "0.00") & "kN/m#2#) ", True, False)
            WSpace(3, False)
            WriteS_U_D("W&k&", False, False)
            WriteS_U_D("=0.8×" & C4z & "×" & Gk2 & "×" & Uz & "×" & Format(F6, "0.00") & "=" & Format(BGzZt_Wk, "0.00") & "kN/m#2#", True, False)

            WSpace(3, False)
            WriteS_U_D("q&sk&", False, False)
            InsertLineStringEx("=" & Ls3 & "×" & Format(BGzZt_Wk, "0.00") & "×" & Format(Bs2, "0.00") & "×" & La1 & "=" & Format(BGzZt_qsk, "0.00") & "kN/m", False)

            InsertLineStringEx("b. 塔机所受风荷载水平合力标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(BGzZt_qsk, "0.00") & "×" & Format(Gk3, "0.00") & "=" & Format(BGzZt_Fvk, "0.00") & "kN", True, False)

            InsertLineStringEx("c. 基础顶面风荷载产生的力矩标准值", False)
            WSpace(3, False)
            WriteS_U_D("M&sk&=0.5F&vk&" & "×H=0.5×" & Format(BGzZt_Fvk, "0.00") & "×" & Format(Gk3, "0.00") & "=" & Format(BGzZT_M1, "0.00") & "kN.m", True, False)
        End If

        WriteT3("3. 塔机的倾覆力矩", False)
        ' This test uses 0, whereas the earlier branches test 1. Only the 0 path prints the 0.9
        ' combination with its terms.
        If intJSFS = 0 Then
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False)
            WriteS_U_D("M&k&=" & M1 & "+0.9×(" & MGzZT & "+" & Format(GzZT_M1, "0.00") & ")=" & Format(GzZT_Mk, "0.00") & "kN.m", True, False)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            WriteS_U_D("M&k&=" & Abs(M1) & "+" & Format(BGzZT_M1, "0.00") & "=" & Format(BGzZT_Mk, "0.00") & "kN.m", True, False)
        Else
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False)
            WriteS_U_D("M&k& = " & Format(GzZT_Mk, "0.00") & "kN.m", True, False)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            WriteS_U_D("M&k& = " & Format(BGzZT_Mk, "0.00") & "kN.m", True, False)
        End If
        intno = intno + 1
        WriteT2(Change2Num(intno) & ". 地基承载力计算", False)

        InsertLineStringEx("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)第4.1.3条承载力计算", False)

        WriteT3("1. 荷载计算", False)


        ' L1 and L2 are the tower diagonal and the cantilever length, printed in mm to match the
        ' sketch.
        WriteS_U_D("梁的计算简图如下：（图中 B=" & Format(B * 1000, ("0")) & "mm，L&1&=" & Format(Rz_B_T, ("0.00")) * 1000 & "mm,L&2&=" & Format(Pjf * 1000, ("0")) & "mm)", True, False)

        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.10.BMP", 100, 100, True, False)
        WriteS_U_D("交叉梁基础底面积：  A=2×" & B & "×" & Ls & "-" & Ls & "×" & Ls & "-4×0.5×" & La & "×" & La & "=" & dbl1a & "m#2#", True, False)
        WriteS_U_D("条基加腋基础底面积：A&0&=" & B & "×" & Ls & "+(" & Ls & "+" & Ls & "+" & La & "×2)×" & La & "×2=" & dblAl & "m#2#", True, False)

        InsertLineStringEx("塔机工作状态下：", False)
        InsertLineStringEx("当轴心荷载作用时：", False)
        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.9.bmp", 100, 100, False, False)
        WriteS_U_D("=(" & Fk & "+" & Format(PJC1 - dblgj, "0.00") & ")/" & dbl1a & "=" & Format(Pjcw, "0.00") & "kN/m#2#", True, False)
        InsertLineStringEx("当偏心荷载作用时：", False)
        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.11.bmp", 100, 100, False, False)
        WriteS_U_D("=(" & Fk & "+" & Format(PJC1 - dblgj, "0.00") & ")×" & dblAl & "/" & dbl1a & "=" & Format(GzZt_G1, "0.00") & "kN", True, False)
        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.12.bmp", 100, 100, False, False)
        WriteS_U_D("=(" & Format(GzZT_Mk, "0.00") & "+" & Format(GzZt_Fvk, "0.00") & "×" & Hc & ")/" & Format(GzZt_G1, "0.00") & "=" & Format(GzZt_e, "0.00") & "m", False, False)
        ' The B/4 limit is a separate pass/fail test. The B/6 test below only selects which
        ' pressure formula was used.
        If GzZt_e <= B / 4 Then
            WriteS_U_D("≤b/4=" & Format(B / 4, "0.00") & "m", False, False)
            WriteW("   满足要求!", True, True, False)
        Else
            WriteS_U_D(">b/4=" & Format(B / 4, "0.00") & "m", False, False)
            WriteW("   不满足要求!", False, True, True)
            gblnOpt = False
        End If
        ' This must use the same condition as the computation branch, or the printed formula will
        ' not match the value it shows.
        If GzZt_e > B / 6 Then
            WriteS_U_D("由于偏心距e>b/6=" & Format(B / 6, "0.00") & "m，所以按大偏心计算：", True, False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.2.bmp", 100, 100, True, False)
            WSpace(8, False)
            WriteS_U_D("=2×" & Format(GzZt_G1, "0.00") & "/[3×" & Ls & "×(" & (B / 2) & "-" & Format(GzZt_e, "0.00") & ")]=" & Format(GzZt_G2_2, "0.00") & "kN/m#2#", True, False)
            WriteS_U_D("由于梁底荷载为三角形荷载，所以按下式计算P&1&：", True, False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.7.bmp", 100, 100, True, False)
            WSpace(6, False)
            WriteS_U_D("=" & Format(GzZt_G2_2, "0.00") & "×[3×(" & (B / 2) & "-" & Format(GzZt_e, "0.00") & ")-" & Pjf & "]/[3×(" & (B / 2) & "-" & Format(GzZt_e, "0.00") & ")]=" & Format(GzZt_Pjcw, "0.00") & "kN/m#2#", True, False)
        Else
            WriteS_U_D("由于偏心距e≤b/6=" & Format(B / 6, "0.00") & "m，所以按小偏心计算：", True, False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.4.bmp", 100, 100, True, False)
            WSpace(8, False)
            WriteS_U_D("=" & Format(GzZt_G1, "0.00") & "/(" & B & "×" & Ls & ")+(" & Format(GzZT_Mk, "0.00") & "+" & Format(GzZt_Fvk, "0.00") & "×" & Hs & ")/" & Format(W1, "0.00") & "=" & Format(GzZt_G2_2, "0.00") & "kN/m#2#", True, False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.5.bmp", 100, 100, True, False)
            WSpace(8, False)
            WriteS_U_D("=" & Format(GzZt_G1, "0.00") & "/(" & B & "×" & Ls & ")-(" & Format(GzZT_Mk, "0.00") & "+" & Format(GzZt_Fvk, "0.00") & "×" & Hs & ")/" & Format(W1, "0.00") & "=" & Format(GzZt_Gjh, "0.00") & "kN/m#2#", True, False)
            WriteS_U_D("由于梁底荷载为梯形荷载，所以按下式计算P&1&：", True, False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.6.bmp", 100, 100, True, False)
            WSpace(6, False)
            WriteS_U_D("=" & Format(GzZt_Gjh, "0.00") & "+(" & B & "-" & Pjf & ")×(" & Format(GzZt_G2_2, "0.00") & "-" & Format(GzZt_Gjh, "0.00") & ")/" & B & "=" & Format(GzZt_Pjcw, "0.00") & "kN/m#2#", True, False)

        End If
        ' The non-working section mirrors the working one step for step, using the B-prefixed
        ' results.
        InsertLineStringEx("塔机非工作状态下：", False)
        InsertLineStringEx("当轴心荷载作用时：", False)
        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.9.bmp", 100, 100, False, False)
        WriteS_U_D("=(" & Fk1 & "+" & Format(PJC1 - dblgj, "0.00") & ")/" & dbl1a & "=" & Format(BPjcw, "0.00") & "kN/m#2#", True, False)
        InsertLineStringEx("当偏心荷载作用时：", False)
        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.11.bmp", 100, 100, False, False)
        WriteS_U_D("=(" & Format(Fk1, "0.00") & "+" & Format(PJC1 - dblgj, "0.00") & ")×" & dblAl & "/" & dbl1a & "=" & Format(BGzZt_G1, "0.00") & "kN", True, False)
        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.12.bmp", 100, 100, False, False)
        WriteS_U_D("=(" & Format(BGzZT_Mk, "0.00") & "+" & Format(BGzZt_Fvk, "0.00") & "×" & Hc & ")/" & Format(BGzZt_G1, "0.00") & "=" & Format(BGzZt_e, "0.00") & "m", False, False)
        If BGzZt_e <= B / 4 Then
            WriteS_U_D("≤b/4=" & Format(B / 4, "0.00") & "m", False, False)
            WriteW("   满足要求!", True, True, False)
        Else
            WriteS_U_D(">b/4=" & Format(B / 4, "0.00") & "m", False, False)
            WriteW("   不满足要求!", False, True, True)
            gblnOpt = False
        End If
        If BGzZt_e > B / 6 Then
            WriteS_U_D("由于偏心距e>b/6=" & Format(B / 6, "0.00") & "m，所以按大偏心计算：", True, False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.2.bmp", 100, 100, True, False)
            WSpace(8, False)
            WriteS_U_D("=2×" & Format(BGzZt_G1, "0.00") & "/(3×" & Ls & "×" & Format(B / 2 - BGzZt_e, "0.00") & ")=" & Format(BGzZt_G2_2, "0.00") & "kN/m#2#", True, False)
            WriteS_U_D("由于梁底荷载为三角形荷载，所以按下式计算P&1&：", True, False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.7.bmp", 100, 100, True, False)
            WSpace(6, False)
            WriteS_U_D("=" & Format(BGzZt_G2_2, "0.00") & "×[3×(" & (B / 2) & "-" & Format(BGzZt_e, "0.00") & ")-" & Format(Pjf, "0.00") & "]/[3×(" & (B / 2) & "-" & Format(BGzZt_e, "0.00") & ")]=" & Format(BGzZt_Pjcw, "0.00") & "kN/m#2#", True, False)
        Else
            WriteS_U_D("由于偏心距e≤b/6=" & Format(B / 6, "0.00") & "m，所以按小偏心计算：", True, False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.4.bmp", 100, 100, True, False)
            WSpace(8, False)
            WriteS_U_D("=" & Format(BGzZt_G1, "0.00") & "/(" & B & "×" & Ls & ")+(" & Format(BGzZT_Mk, "0.00") & "+" & Format(BGzZt_Fvk, "0.00") & "×" & Hs & ")/" & Format(W1, "0.00") & "=" & Format(BGzZt_G2_2, "0.00") & "kN/m#2#", True, False)

            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.5.bmp", 100, 100, True, False)
            WSpace(8, False)
            WriteS_U_D("=" & Format(BGzZt_G1, "0.00") & "/(" & B & "×" & Ls & ")-(" & Format(BGzZT_Mk, "0.00") & "+" & Format(BGzZt_Fvk, "0.00") & "×" & Hs & ")/" & Format(W1, "0.00") & "=" & Format(BGzZt_Gjh, "0.00") & "kN/m#2#", True, False)
            WriteS_U_D("由于梁底荷载为梯形荷载，所以按下式计算P&1&：", True, False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.6.bmp", 100, 100, True, False)
            WSpace(6, False)
            WriteS_U_D("=" & Format(BGzZt_Gjh, "0.00") & "+(" & B & "-" & Pjf & ")×(" & Format(BGzZt_G2_2, "0.00") & "-" & Format(BGzZt_Gjh, "0.00") & ")/" & B & "=" & Format(BGzZt_Pjcw, "0.00") & "kN/m#2#", True, False)

        End If

        intno = intno + 1
        WriteT2(Change2Num(intno) & ". 基础配筋计算", False)
        ' The state with the larger section moment is written out in detail. A tie goes to the
        ' working state.
        If Q2 > Q1 Then
            InsertLineStringEx("    比较上述两种工况的计算，可知本案塔机在非工作状态时，基础截面弯矩最大，故应按非工作状态的荷载组合进行基础设计", False)
            WriteT3("1. 基础弯矩计算: ", False)
            InsertLineStringEx("基础自重在基础底面产生的压力标准值", False)
            WSpace(3, False)
            ' W_B11 is printed unformatted, so it can show many decimals.
            WriteS_U_D("P&kG&=G&k&/A=" & Format(PJC1, "0.00") & "/" & dbl1a & "=" & W_B11 & "kN/m#2#", True, False)
            InsertLineStringEx("基底均布荷载设计值", False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.13.bmp", 100, 100, True, False)
            WSpace(5, False)
            InsertLineStringEx("=1.35×[(" & Format(BGzZt_G2_2, "0.00") & "+" & Format(BGzZt_Pjcw, "0.00") & ")/2-" & Format(W_B11, "0.00") & "]×" & Ls & "=" & Format(BPjcX, "0.00") & " kN/m", False)
            InsertLineStringEx("1-1截面弯矩设计值", False)
            WSpace(3, False)
            WriteS_U_D("M&1&=q&1&×L&2&#2#/2=" & Format(BPjcX, "0.00") & "×" & Format(Pjf, "0.00") & "#2#/2=" & Format(Q2, "0.00") & "kN.m", True, False)

        Else
            InsertLineStringEx("比较上述两种工况的计算，可知本案塔机在工作状态时，基础截面弯矩最大，故应按工作状态的荷载组合进行基础设计", False)
            WriteT3("1. 基础弯矩计算: ", False)
            InsertLineStringEx("基础自重在基础底面产生的压力标准值", False)
            WSpace(3, False)
            WriteS_U_D("P&kG&=G&k&/A=" & Format(PJC1, "0.00") & "/" & dbl1a & "=" & W_B11 & "kN/m#2#", True, False)
            InsertLineStringEx("基底均布荷载设计值", False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.13.bmp", 100, 100, True, False)
            WSpace(5, False)
            InsertLineStringEx("=1.35×[(" & Format(GzZt_G2_2, "0.00") & "+" & Format(GzZt_Pjcw, "0.00") & ")/2-" & Format(W_B11, "0.00") & "]×" & Ls & "=" & Format(PjcX, "0.00") & " kN/m", False)
            InsertLineStringEx("1-1截面弯矩设计值", False)
            WSpace(3, False)
            WriteS_U_D("M&1&=q&1&×L&2&#2#/2=" & Format(PjcX, "0.00") & "×" & Format(Pjf, "0.00") & "#2#/2=" & Format(Q1, "0.00") & "kN.m", True, False)

        End If


        WriteT3("2. 纵向钢筋面积计算 ", False)
        InsertLineStringEx("依据《混凝土结构设计规范》GB 50010-2010", False)
        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.1.bmp", 100, 100, False, False)
        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.2.bmp", 100, 100, False, False)
        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.3.bmp", 100, 100, False, False)
        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.4.bmp", 100, 100, True, False)
        InsertStringEx("式中 ", False)
        Call PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteDownNote("1", False)
        InsertStringEx("──系数，当混凝土强度不超过C50时，", False)
        Call PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteDownNote("1", False)
        InsertLineStringEx("取为1.0,当混凝土强度等级为C80时，", False)
        WSpace(3, False)
        Call PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteDownNote("1", False)
        InsertLineStringEx("取为0.94,期间按线性内插法确定", False)
        WSpace(3, False)
        InsertStringEx(" f", False)
        WriteDownNote("c", False)
        InsertLineStringEx("──混凝土抗压强度设计值", False)
        WSpace(3, False)
        InsertStringEx(" h", False)
        WriteDownNote("0", False)
        InsertLineStringEx("──承台的计算高度", False)
        InsertStringEx("经过计算得 ", False)
        Call PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteDownNote("s", False)
        ' Max(Q1, Q2) is used here, as in the computation, so the printed numbers reproduce Ftbf.
        InsertStringEx("=" & Format(Max(Q1, Q2), "####0.00") & "×10", False)
        WriteUpNote("6", False)
        InsertStringEx("/(" & Format(BetaC, "####0.00"), False)
        InsertStringEx("×" & Format(Fc, "####0.00"), False)
        InsertStringEx("×" & Format(Ls, "####0.00") & "×10", False)
        WriteUpNote("3", False)
        ' Format returns a String. Option Strict Off lets it be multiplied by 1000, and because &
        ' binds looser than arithmetic, h0 is computed before concatenation.
        InsertStringEx("×" & Format(Hs, "####0.00") * 1000 - 50, False)
        WriteUpNote("2", False)
        InsertLineStringEx(")=" & Format(Ftbf, "####0.000000"), False)
        WSpace(3, False)
        Call PowerBmp.InsertLaDing(app.path() & "/", 18, False)
        InsertStringEx("=1-(1-2×" & Format(Ftbf, "####0.000000") & ")", False)
        WriteUpNote("0.5", False)
        InsertLineStringEx("=" & Format(dblAs0, "####0.000000"), False)
        WSpace(3, False)
        Call PowerBmp.InsertLaDing(app.path() & "/", 3, False)
        WriteDownNote("s", False)
        InsertStringEx("=1-" & Format(dblAs0, "####0.000000"), False)
        InsertLineStringEx("/2=" & Format(Ys, "####0.000000"), False)

        WSpace(3, False)
        ' This prints the same terms as the Ss1 calculation, so its inputs must change together
        ' with that line.
        WriteZW_U_D("As=" & Format(Max(Q1, Q2), "####0.00") & "×10#6#", False, False)
        InsertStringEx("/(" & Format(Ys, "####0.000000"), False)
        InsertStringEx("×" & Format(Hs, "####0.00") * 1000 - 50, False)
        InsertStringEx("×" & Format(sd, "####0.00"), False)
        InsertStringEx(")=" & Format(Ss1, "####0.00") & "mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("", False)
        WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(dblBotGJ, "0") & "mm，钢筋根数为" & Format(dblGJNum, "0"), True, False)
        WriteS_U_D("十字梁基础实际配筋面积为A&s0& = 3.14×" & Format(dblBotGJ, "0") & "#2#/4 × " & Format(dblGJNum, "0") & "=" & Format(As_Bottom, "0") & "mm#2#", True, False)

        Ss = As_Bottom
        ' The check is strict, so provided steel exactly equal to the requirement is reported as
        ' failing.
        If Ss1 < Ss Then
            WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
        Else
            WriteW("实际配筋面积小于计算需要配筋面积，应根据计算所需配筋面积重新配筋!", False, True, True)
            gblnOpt = False
        End If

        WriteT3("3. 基础箍筋面积计算 ", False)

        InsertLineStringEx("最大剪力设计值：", False)
        WSpace(3, False)
        ' The shear line prints the larger line load, matching Qs1.
        WriteS_U_D("V&max&=q&1&×L&2&=" & Format(Max(PjcX, BPjcX), "0.00") & "×" & Format(Pjf, "0.00") & "=" & Format(Qs1, "0.00") & "kN", True, False)

        InsertLineStringEx("依据《混凝土结构设计规范》(GB50010-2010)的第6.3.3条。", False)
        InsertLineStringEx("我们考虑承台配置箍筋的情况，斜截面受剪承载力满足下面公式：", False)
        WSpace(3, False)
        Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "31.0.14.bmp", 100, 100, True, False)
        InsertStringEx("式中  ", False)
        Call PowerBmp.InsertLaDing(app.path() & "/", 2, False)
        WriteDownNote("h", False)
        InsertStringEx("──承台受冲切承载力截面高度影响系数；", False)
        Call PowerBmp.InsertLaDing(app.path() & "/", 2, False)
        WriteDownNote("h", False)
        InsertLineStringEx("=" & Format(Beta, "0.000"), False)
        WSpace(3, False)
        InsertLineStringEx("b──承台的计算宽度，b=" & Ls * 1000 & "mm", False)
        WSpace(3, False)
        WriteS_U_D("h&0&──承台计算截面处的计算高度，h&0&=" & As1 * 1000 & "mm", True, False)
        WSpace(3, False)
        WriteS_U_D("f&y&──钢筋受拉强度设计值，f&y&=" & Format(sd, "0") & "N/mm#2#", True, False)
        WSpace(3, False)
        InsertLineStringEx("S──箍筋的间距，S=" & S11 & "mm", False)
        ' A positive stirrup demand prints the derivation. Otherwise only the minimum-detailing
        ' message appears.
        If Qsi1 > 0 Then
            InsertLineStringEx("经过计算得:", False)
            WSpace(3, False)
            InsertStringEx("Asv=(" & Format(Qs1, "0.00") & "×1000-0.7×" & Format(Beta, "####0.00"), False)
            InsertStringEx("×" & ft & "×" & Ls * 1000 & "×" & As1 * 1000, False)
            InsertStringEx(")×" & S11 & "/(" & sd & "×" & As1 * 1000, False)
            InsertStringEx(")=" & Format(Qsi1, "0.000") & "mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("", False)
        Else
            WriteW("经过计算基础已满足抗剪要求，只需构造配箍筋!", True, True, False)

        End If


        intno = intno + 1
        WriteT2(Change2Num(intno) & ". 地基基础承载力验算", False)


        ' The bearing-capacity breakdown appears only when the computed-value key exists. The
        ' comma list under 参数1 is read by position (1, 2, 7, 3, 6, 4, 5 in print order), so its
        ' field order must stay as stored.
        If FindValue("计算地基承载力设计值", "") <> -1 Then

            InsertLineStringEx("地基基础承载力特征值计算依据《建筑地基基础设计规范》GB 50007-2011第5.2.3条。", False)
            InsertLineStringEx("计算公式如下: ", False)
            WSpace(3, False)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.2.bmp", 100, 100, True, False)
            strTemp1 = getdata(FindValue("参数1", ""))
            InsertStringEx("其中 f", False)
            WriteDownNote("a", False)
            InsertStringEx("──修正后的地基承载力特征值(kN/m", False)
            WriteUpNote("2", False)
            InsertLineStringEx(")；", False)
            WSpace(3, False)
            InsertStringEx("f", False)
            WriteDownNote("ak", False)
            InsertStringEx("──地基承载力特征值，取" & Format(Val(GetSubStr(strTemp1, 1, ",")), "####0.00") & "kN/m", False)
            WriteUpNote("2", False)
            InsertLineStringEx("；", False)
            WSpace(3, False)
            Call PowerBmp.InsertLaDing(app.path() & "/", 10, False)
            WriteDownNote("b", False)
            InsertLineStringEx("──基础宽度地基承载力修正系数，取" & Format(Val(GetSubStr(strTemp1, 2, ",")), "####0.00") & "；", False)
            WSpace(3, False)
            Call PowerBmp.InsertLaDing(app.path() & "/", 10, False)
            WriteDownNote("d", False)
            InsertLineStringEx("──基础埋深地基承载力修正系数，取" & Format(Val(GetSubStr(strTemp1, 7, ",")), "####0.00") & "；", False)
            WSpace(3, False)
            Call PowerBmp.InsertLaDing(app.path() & "/", 3, False)
            InsertStringEx("──基础底面以下土的重度，取" & Format(Val(GetSubStr(strTemp1, 3, ",")), "####0.00") & "kN/m", False)
            WriteUpNote("3", False)
            InsertLineStringEx("；", False)
            WSpace(3, False)
            InsertStringEx("γ", False)
            WriteDownNote("m", False)
            InsertStringEx("──基础底面以上土的重度，取" & Format(Val(GetSubStr(strTemp1, 6, ",")), "####0.00") & "kN/m", False)
            WriteUpNote("3", False)
            InsertLineStringEx("；", False)
            WSpace(3, False)
            InsertLineStringEx("b──基础底面宽度，取" & Format(Val(GetSubStr(strTemp1, 4, ",")), "####0.00") & "m；(注：小于3m时按3m取值，大于6m时按6m取值，其他按实际取值。)", False)
            WSpace(3, False)
            InsertLineStringEx("d──基础埋深度,取" & Format(Val(GetSubStr(strTemp1, 5, ",")), "####0.00") & "m。", False)
            WSpace(3, False)
            InsertStringEx("解得修正后的地基承载力特征值  f", False)
            WriteDownNote("a", False)
            ' Two different keys are printed here. Neither is PjcXg's key, which is the value the
            ' checks below use.
            InsertLineStringEx("=" & Format(Val((getdata(FindValue("计算地基承载力设计值", "")))), "####0.00") & "kPa", False)
            WSpace(3, False)
            InsertStringEx("实际计算取的地基承载力特征值为:f", False)
            WriteDownNote("a", False)
            InsertLineStringEx("=" & Format(c2dbl(getdata(FindValue("地基承载力设计值", ""))), "####0.00") & "kPa", False)


        Else
            ' Without the computed-value key, only PjcXg is printed as the bearing value.
            WSpace(3, False)
            InsertStringEx("修正后的地基承载力特征值为:f", False)
            WriteDownNote("a", False)
            InsertLineStringEx("=" & Format(PjcXg, "####0.00") & "kPa", False)
        End If
        ' Only the working-state axial pressure is checked. Equality passes.
        If PjcXg >= Pjcw Then
            WriteW("轴心荷载作用：由于 f&a&≥P&k&=" & Format(Pjcw, "0.00") & "kPa     所以满足要求！", True, True, False)
        Else
            WriteW("轴心荷载作用：由于 f&a&<P&k&=" & Format(Pjcw, "0.00") & "kPa     所以不满足要求！", False, True, True)
            gblnOpt = False
        End If
        ' The larger peak pressure of the two states is compared with 1.2 times the bearing value.
        ' In the large-eccentricity case that peak is the triangular maximum.
        If 1.2 * PjcXg >= Max(GzZt_G2_2, BGzZt_G2_2) Then
            WriteW("偏心荷载作用：由于1.2×f&a&≥P&kmax&=" & Format(Max(GzZt_G2_2, BGzZt_G2_2), "0.00") & "kPa     所以满足要求！", True, True, False)
        Else
            WriteW("偏心荷载作用：由于1.2×f&a&<P&kmax&=" & Format(Max(GzZt_G2_2, BGzZt_G2_2), "0.00") & "kPa     所以不满足要求！", False, True, True)
            gblnOpt = False
        End If


    End Sub
End Class
