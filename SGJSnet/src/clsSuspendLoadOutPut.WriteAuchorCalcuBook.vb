' Writes an anchorage calculation report into the current document and computes each check's
' numbers as it prints them. WriteAuchorCalcuBook first reads every input by its Chinese key. It
' then emits up to three independent sections in a fixed order: horizontal anchor checks,
' horizontal anchor allowable tension, and movable anchor allowable tension. Each section is
' written only when its own flag value is nonzero. Formula images are inserted from strBmpPath by
' file name, and the text lines around each image show the substituted values and the result.
' Nothing is returned, so all output reaches the document as a side effect of the calls.
Imports TXTextControl
Imports System.Math

Imports System.Data.SQLite

Partial Public Class clsSuspendLoadOutPut
    Inherits ClsBK


    ''' <summary>
    ''' Builds the whole report in one pass. The title and reference line come first, then each
    ''' enabled section in turn. Angles are entered in degrees and converted to radians by
    ''' multiplying by 3.14/180, so 30 degrees becomes about 0.5233. Lengths are in metres except
    ''' the timber section sizes B1 and H1, which are in millimetres.
    ''' </summary>
    Private Sub WriteAuchorCalcuBook()
        '锚碇计算'
        Dim Ohm As Double
        ' All inputs are fetched here, before any section flag is tested, so every key is looked
        ' up even for sections that are later skipped.
        Ohm = c2dbl(getdata(FindValue("锚碇计算横木埋置深度")))
        Dim LAuchor As Double
        LAuchor = c2dbl(getdata(FindValue("锚碇计算横木的长度")))
        Dim Scale As Double
        Scale = c2dbl(getdata(FindValue("锚碇计算土的重度")))
        Dim Tension As Double
        Tension = c2dbl(getdata(FindValue("锚碇计算缆风绳所受张力")))
        Dim CitaShow As Double
        CitaShow = c2dbl(getdata(FindValue("锚碇计算土的内摩擦角")))
        Dim Mu As Double
        Mu = getdata(FindValue("锚碇计算摩擦系数"))
        Dim H As Double
        H = c2dbl(getdata(FindValue("锚碇计算锚碇的高度")))
        Dim GamaOne As Double
        GamaOne = getdata(FindValue("锚碇计算锚碇顶面到土重心的垂直距离"))
        Dim KA As Double
        KA = c2dbl(getdata(FindValue("锚碇计算安全系数")))
        Dim Sig0H As Double
        Sig0H = getdata(FindValue("锚碇计算深度H处地的容许压力"))
        Dim b As Double
        b = c2dbl(getdata(FindValue("锚碇计算锚坑的宽度")))
        Dim a As Double
        a = c2dbl(getdata(FindValue("锚碇计算缆风绳与地面的夹角")))
        Dim Kc As Double
        Kc = c2dbl(getdata(FindValue("锚碇计算土挤压不均容许应力降低系数")))
        Dim Fm As Double
        Fm = c2dbl(getdata(FindValue("锚碇计算横木受弯强度设计值")))
        Dim B1 As Double
        B1 = c2dbl(getdata(FindValue("锚碇计算横木的截面宽度")))
        Dim H1 As Double
        H1 = c2dbl(getdata(FindValue("锚碇计算横木的截面高度")))
        Dim BetaShow As Double
        BetaShow = getdata(FindValue("锚碇计算二绳夹角的一半"))
        Dim a1 As Double
        a1 = c2dbl(getdata(FindValue("锚碇计算横梁端点到绳的距离")))
        Dim Fc As Double
        Fc = getdata(FindValue("锚碇计算横木顺纹抗压强度设计值"))
        Dim b0 As Double
        b0 = c2dbl(getdata(FindValue("锚碇计算容许锚坑下口宽度")))
        Dim l0 As Double
        l0 = getdata(FindValue("锚碇计算容许横木长度"))
        Dim Ks As Double
        Ks = c2dbl(getdata(FindValue("锚碇计算容许抗拔安全系数")))
        Dim H0 As Double
        H0 = c2dbl(getdata(FindValue("锚碇计算容许横木中心距地面深度")))
        Dim Sigf As Double
        Sigf = c2dbl(getdata(FindValue("锚碇计算容许土的计算抗拔角")))
        Dim D0 As Double
        D0 = c2dbl(getdata(FindValue("锚碇计算容许横木的直径或高度")))
        Dim CitaShowDJ As Double
        CitaShowDJ = c2dbl(getdata(FindValue("锚碇计算容许土的内摩擦角")))
        Dim YitaDJ As Double
        YitaDJ = c2dbl(getdata(FindValue("锚碇计算容许土的重度")))
        Dim CDJ As Double
        CDJ = c2dbl(getdata(FindValue("锚碇计算容许土的粘聚力")))
        Dim BetaDJ As Double
        BetaDJ = c2dbl(getdata(FindValue("锚碇计算容许锚碇受力方向与地面水平夹角")))
        Dim hGrid As Double
        hGrid = getdata(FindValue("锚碇计算容许横木板栅高度"))
        Dim L1 As Double
        L1 = c2dbl(getdata(FindValue("锚碇计算活动活动锚碇的长度")))
        Dim lCenter As Double
        lCenter = getdata(FindValue("锚碇计算活动活动锚碇的重心至边缘的距离"))
        Dim fH As Double
        fH = c2dbl(getdata(FindValue("锚碇计算活动滑动摩擦系数")))
        Dim BetaHDDJ As Double
        BetaHDDJ = getdata(FindValue("锚碇计算活动活动锚碇受力方向与地面的夹角"))
        Dim GHDDJ As Double
        GHDDJ = c2dbl(getdata(FindValue("锚碇计算活动活动锚碇的重量")))

        ' N1JGD is the number of timbers that share the bending load. It divides the section
        ' stress in every part-three branch except the two-rope round branch. As a Double, a zero
        ' here gives Infinity rather than an exception, and that stress then fails the strength
        ' comparison.
        Dim N1JGD As Double
        N1JGD = c2dbl(getdata(FindValue("锚碇计算横木的根数")))
        ' The heading and the reference line are written unconditionally. If all three section
        ' flags are zero, the report contains only these lines.
        WriteT1("锚碇计算书")
        WriteSpaceEx(8)
        InsertLineStringEx("依据<<建筑施工计算手册>>（第四版）（14.3 锚碇计算)。")

        '水平(卧式)锚碇计算'
        If CDbl(getdata(FindValue("锚碇计算水平锚碇计算"))) <> 0 Then
            ' Section one: horizontal anchor. It runs through three checks in order: uplift
            ' stability, soil bearing under the horizontal component, and timber section stress.
            WriteSpaceEx(4)
            WriteT2("水平(卧式)锚碇计算:")

            '一.在垂直分力作用下锚碇的稳定性，可按下式验算：'
            WriteSpaceEx(4)
            InsertLineStringEx("一.在垂直分力作用下锚碇的稳定性，可按下式验算:", True)
            WriteSpaceEx(25)
            ' Each formula is a bitmap named after its handbook clause and inserted at a fixed 100
            ' by 100 size. The text lines that follow only list the symbols and their chosen
            ' values.
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.0.bmp", 100, 100)

            WriteSpaceEx(8)
            InsertLineStringEx("式中:  K──安全系数,取 K=" + CStr(KA) + "；")
            WriteSpaceEx(14)
            InsertLineStringEx("T──缆风绳所受张力，取 T=" + CStr(Tension) + "(kN)；")
            WriteSpaceEx(14)
            ' The same InsertLaDing call is made before the description and again before the "="
            ' value, so the same symbol heads both halves of the line.
            PowerBmp.InsertLaDing(app.path + "/", 1)
            InsertStringEx("──缆风绳与地面的夹角，取 ")
            PowerBmp.InsertLaDing(app.path + "/", 1)
            InsertLineStringEx("=" + CStr(a) + "(度)；")
            WriteSpaceEx(14)
            InsertLineStringEx("G──地的重力，按以下估算:")
            WriteSpaceEx(25)
            ' The grid flag picks both the soil-weight formula image and the wording for b. The
            ' same key is read again for the G calculation, the soil-pressure image and the Sig
            ' calculation, so all four choices stay consistent.
            If CDbl(getdata(FindValue("锚碇计算锚坑有板栅"))) = 0 Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.1.bmp", 100, 100)
                WriteSpaceEx(8)
                InsertLineStringEx("其中  b──横木宽度,取 b=" + CStr(b) + "m")
            Else
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.2.bmp", 100, 100)
                WriteSpaceEx(8)
                InsertLineStringEx("其中  b──有板栅时锚坑的宽度,取 b=" + CStr(b) + "m")
            End If
            WriteSpaceEx(14)
            PowerBmp.InsertLaDing(app.path + "/", 5)
            InsertStringEx("──地的内摩擦角,取 ")
            PowerBmp.InsertLaDing(app.path + "/", 5)
            InsertLineStringEx("=" + CStr(CitaShow) + "度；")
            WriteSpaceEx(14)
            InsertLineStringEx("H──横木的埋置深度,取 H=" + CStr(Ohm) + "m；")
            WriteSpaceEx(14)
            InsertLineStringEx("l──横木长度,取 l=" + CStr(LAuchor) + "m；")
            WriteSpaceEx(14)
            PowerBmp.InsertLaDing(app.path + "/", 7)
            InsertStringEx("──土的重度,取 ")
            PowerBmp.InsertLaDing(app.path + "/", 7)
            InsertStringEx("=" + CStr(Scale) + "kN/m")
            WriteUpNote("3")
            InsertLineStringEx("；")
            WriteSpaceEx(14)
            PowerBmp.InsertLaDing(app.path + "/", 22)
            InsertStringEx("──摩擦系数,取 ")
            PowerBmp.InsertLaDing(app.path + "/", 22)
            InsertLineStringEx("=" + CStr(Mu) + "。")
            WriteSpaceEx(8)
            InsertLineStringEx("经计算得:")
            WriteSpaceEx(14)

            Dim G As Double
            If CDbl(getdata(FindValue("锚碇计算锚坑有板栅"))) = 0 Then
                ' Without a grid, the soil block is a trapezoid whose top widens by H·tan(φ). For
                ' example, b=1, H=2, φ=30, l=3 and γ=18 give G=(1+1+2×0.5769)×2×3×18/2 ≈ 170.3 kN.
                G = ((b + b + Ohm * Math.Tan(CitaShow * 3.14 / 180)) * Ohm * LAuchor * Scale) / 2
                InsertStringEx("土的重力:  G=[" + Format(b, "0.00") + "+(" + Format(b, "0.00"))
                InsertStringEx("+" + Format(Ohm, "0.00") + "tg" + Format(CitaShow * 3.14 / 180, "0.00") + ")]×" + Format(Ohm, "0.00"))
                InsertStringEx("×" + Format(LAuchor, "0.00") + "×" + Format(Scale, "0.00") + "/2")
                InsertLineStringEx("=" + Format(G, "0.00") + "kN。")
            Else
                ' With a grid, the soil is taken as a plain prism of depth H, width b and length
                ' l. For example, 2×1×3×18 = 108 kN.
                G = Ohm * b * LAuchor * Scale
                InsertStringEx("土的重力:  G=" + Format(Ohm, "0.00") + "×" + Format(b, "0.00"))
                InsertStringEx("×" + Format(LAuchor, "0.00") + "×" + Format(Scale, "0.00"))
                InsertLineStringEx("=" + Format(G, "0.00") + "kN。")
            End If

            WriteSpaceEx(14)
            '计算安全系数'
            Dim K As Double
            ' The vertical resistance is soil weight plus friction from the horizontal rope
            ' component, divided by the vertical rope component. For example, G=170.3, μ=0.5,
            ' T=100 and a=30 give K=(170.3+0.5×100×0.8662)/(100×0.4998) ≈ 4.27. When a=0 the
            ' denominator is zero and the result is Infinity (or NaN), which is not less than KA.
            K = (G + Mu * Tension * Cos(a * 3.14 / 180)) / (Tension * Sin(a * 3.14 / 180))
            InsertStringEx("计算安全系数: K=(" + Format(G, "0.00") + "+" + Format(Mu, "0.00") + "×" + Format(Tension, "0.00") + "×cos" + Format(a * 3.14 / 180, "0.00"))
            InsertStringEx(")/(" + Format(Tension, "0.00") + "sin" + Format(a * 3.14 / 180, "0.00") + ")")
            InsertLineStringEx("=" + Format(K, "0.00") + "。")
            WriteSpaceEx(14)
            ' The comparison is strict, so a computed K exactly equal to KA is reported as
            ' satisfied.
            If K < KA Then
                WriteW("由于计算所得安全系数为" + Format(K, "0.00") + "小于要求安全系数" + Format(KA, "0.00") + "，所以不满足要求!")
            Else
                WriteW("由于计算所得安全系数为" + Format(K, "0.00") + "不小于要求安全系数" + Format(KA, "0.00") + "，所以满足要求!", True)
            End If

            InsertLineStringEx("")

            WriteSpaceEx(4)
            If CDbl(getdata(FindValue("锚碇计算锚坑有板栅"))) = 0 Then
                InsertLineStringEx("二.在水平分力作用下土的压力强度验算，无板栅碇可按下式:", True)
                WriteSpaceEx(25)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.3.bmp", 100, 100)
            Else
                InsertLineStringEx("二.在水平分力作用下土的压力强度验算，有板栅碇可按下式:", True)
                WriteSpaceEx(25)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.4.bmp", 100, 100)
            End If

            WriteSpaceEx(8)
            InsertStringEx("式中:  [")
            PowerBmp.InsertLaDing(app.path + "/", 23)
            InsertStringEx("]──深度为H处土的容许压力,取 [")
            PowerBmp.InsertLaDing(app.path + "/", 23)
            InsertStringEx("]=" + CStr(Sig0H) + "N/mm")
            WriteUpNote("2")
            InsertLineStringEx("；")
            WriteSpaceEx(14)
            InsertLineStringEx(" K──地挤压不均容许应力降低系数，取 K=" + CStr(Kc) + "。")
            WriteSpaceEx(8)


            ' Sig comes out in kN/m² because tension is in kN and H and l are in metres. For
            ' example, T=100, a=30, H=1 and l=3 give 86.62/3 ≈ 28.87 kN/m². Dividing by 1000 gives
            ' 0.029 N/mm², which is the value compared with the allowable pressure.
            Dim Sig As Double
            If CDbl(getdata(FindValue("锚碇计算锚坑有板栅"))) = 0 Then
                Sig = Tension * Cos(a * 3.14 / 180) / (H * LAuchor)
                InsertStringEx("经计算得: ")
                PowerBmp.InsertLaDing(app.path + "/", 23)
                InsertStringEx("=" + CStr(Tension) + "×cos" + Format(a * 3.14 / 180, "0.00"))
                InsertStringEx("/(" + Format(H, "0.00") + "×" + Format(LAuchor, "0.00") + ")")
                InsertStringEx("=" + Format(Sig, "0.00") + "kN/m")
                WriteUpNote("2")
                InsertStringEx("=" + Format(Sig / 1000, "0.00") + "N/mm")
                WriteUpNote("2")
                InsertLineStringEx("。")
            Else
                ' With a grid, the loaded height becomes H plus GamaOne, which lowers the pressure
                ' for the same tension.
                Sig = Tension * Cos(a * 3.14 / 180) / ((H + GamaOne) * LAuchor)
                InsertStringEx("经计算得: ")
                PowerBmp.InsertLaDing(app.path + "/", 23)
                InsertStringEx("=" + CStr(Tension) + "×cos" + Format(a * 3.14 / 180, "0.00"))
                InsertStringEx("/[(" + Format(H, "0.00") + "+" + Format(GamaOne, "0.00") + ")×" + Format(LAuchor, "0.00") + "]")
                InsertStringEx("=" + Format(Sig, "0.00") + "kN/m")
                WriteUpNote("2")
                InsertStringEx("=" + Format(Sig / 1000, "0.00") + "N/mm")
                WriteUpNote("2")
                InsertLineStringEx("。")
            End If

            WriteSpaceEx(4)

            InsertStringEx("土的容许压力为" + CStr(Sig0H) + "N/mm")
            WriteUpNote("2")
            InsertLineStringEx("，应力降低系数取" + CStr(Kc) + ",则")
            WriteSpaceEx(14)
            InsertStringEx("[")
            PowerBmp.InsertLaDing(app.path + "/", 23)
            InsertStringEx("]K=" + Format(Sig0H, "0.00") + "×" + Format(Kc, "0.00"))
            InsertStringEx("=" + Format(Sig0H * Kc, "0.00") + "N/mm")
            WriteUpNote("2")
            ' Sig0H is in N/mm², so the reduced allowable Sig0H×Kc is compared with Sig/1000 and
            ' not with Sig. Equality falls into the failing branch.
            If Sig0H * Kc > Sig / 1000 Then
                InsertStringEx(">" + Format(Sig / 1000, "0.00") + "N/mm")
                WriteUpNote("2")
                InsertStringEx("，")
                WriteW("所以满足要求!", True)
            Else
                InsertStringEx("／１０００<" + Format(Sig / 1000, "0.00") + "N/mm")
                WriteUpNote("2")
                InsertStringEx("，")
                WriteW("所以不满足要求!")
            End If
            InsertLineStringEx("")
            WriteSpaceEx(4)
            InsertLineStringEx("三.锚碇横木截面应力验算:", True)

            ' Two flags choose one of four stress formulas. The first is one rope or two ropes
            ' tied to the timber; the second is a round or rectangular section. Sig is reused
            ' here, and its soil-pressure value from the previous check is overwritten in N/mm².
            If CDbl(getdata(FindValue("锚碇计算二根钢线绳系在横木上"))) = 0 Then
                If CDbl(getdata(FindValue("锚碇计算横木截面类型"))) = 0 Then
                    '一根钢丝绳系在横木上'
                    '圆木'
                    WriteSpaceEx(8)
                    InsertLineStringEx("一根钢丝绳系在横木上，横木为圆形截面，其最大弯矩和应力计算公式:")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.5.bmp", 100, 100)
                    WriteSpaceEx(25)

                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.8.bmp", 100, 100)
                    WriteSpaceEx(8)
                    InsertLineStringEx("式中:  Wn──横木的截面抵抗矩：")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.16.bmp", 100, 100)
                    WriteSpaceEx(8)
                    InsertLineStringEx("其中:  d──横木的截面直径,取 d=" + CStr(B1) + "mm。")
                    WriteSpaceEx(8)
                    Dim Wn As Double
                    ' Section modulus of a round timber, πd³/32, with π taken as 3.14 and d in mm.
                    ' For example, d=200 gives 3.14×8,000,000/32 = 785,000 mm³.
                    Wn = (3.14 * B1 ^ 3) / 32
                    InsertStringEx("经过计算得 Wn=" + CStr(3.14) + "×" + CStr(B1))
                    WriteUpNote("3")
                    InsertStringEx("/32=" + CStr(Wn) + "mm")
                    WriteUpNote("3")
                    InsertLineStringEx("。")

                    WriteSpaceEx(18)
                    Dim M As Double
                    ' For a single rope at midspan, the maximum moment is T·l/8. For example,
                    ' T=100 kN and l=3 m give 37.5 kN·m.
                    M = (Tension * LAuchor) / 8
                    InsertLineStringEx("M=" + CStr(Tension) + "×" + CStr(LAuchor) + "/8=" + Format(M, "0.00") + "kN.m。")
                    WriteSpaceEx(18)
                    ' Multiplying by 1000×1000 turns kN·m into N·mm, so dividing by mm³ gives
                    ' N/mm². For example, 37.5×10⁶/(1×785,000) ≈ 47.77 N/mm², which is then
                    ' compared with Fm.
                    Sig = (M * 1000 * 1000) / (N1JGD * Wn)
                    PowerBmp.InsertLaDing(app.path + "/", 9)
                    InsertStringEx("=" + Format(M, "0.00") + "×10")
                    WriteUpNote("6")
                    InsertStringEx("/(" + CStr(N1JGD) + "×" + Format(Wn, "0.00") + ")=" + Format(Sig, "0.00") + "N/mm")
                    WriteUpNote("2")
                    InsertLineStringEx("。")
                    WriteSpaceEx(8)
                    If Sig > Fm Then
                        WriteW("由于圆木横木应力为" + Format(Sig, "0.00") + "N/mm#2#，大于横木受弯强度设计值" + Format(Fm, "0.00") + "N/mm#2#，所以不满足要求!")
                    Else
                        WriteW("由于圆木横木应力为" + Format(Sig, "0.00") + "N/mm#2#，不大于横木受弯强度设计值" + Format(Fm, "0.00") + "N/mm#2#，所以满足要求!", True)
                    End If
                Else
                    '矩形截面'
                    WriteSpaceEx(8)
                    InsertLineStringEx("一根钢丝绳系在横木上，横木为矩形截面，其最大弯矩和应力计算公式:")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.6.bmp", 100, 100)
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.9.bmp", 100, 100)
                    WriteSpaceEx(8)
                    InsertLineStringEx("式中:  Wnx,Wny──横木的截面抵抗矩：")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.7.bmp", 100, 100)
                    WriteSpaceEx(8)
                    InsertLineStringEx("其中:  b──横木的截面宽度,取 b=" + CStr(B1) + "mm。")
                    WriteSpaceEx(14)
                    InsertLineStringEx("h──横木的截面高度,取 h=" + CStr(H1) + "mm。")
                    WriteSpaceEx(8)
                    Dim WNx As Double
                    Dim WNy As Double
                    ' For a rectangle, WNx uses b² and WNy uses h². For example, h=200 and b=150
                    ' give WNx=200×22,500/6 = 750,000 mm³ and WNy=150×40,000/6 = 1,000,000 mm³.
                    WNx = (H1 * B1 ^ 2) / 6
                    WNy = (B1 * H1 ^ 2) / 6
                    InsertLineStringEx("经过计算得：")
                    WriteSpaceEx(19)
                    InsertStringEx("Wnx=" + CStr(H1) + "×" + CStr(B1))
                    WriteUpNote("2")
                    InsertStringEx("/6=" + Format(WNx, "0.00") + "mm")
                    WriteUpNote("3")
                    InsertLineStringEx("。")
                    WriteSpaceEx(19)
                    InsertStringEx("Wny=" + CStr(B1) + "×" + CStr(H1))
                    WriteUpNote("2")
                    InsertStringEx("/6=" + Format(WNy, "0.00") + "mm")
                    WriteUpNote("3")
                    InsertLineStringEx("。")
                    Dim Mx, My As Double
                    ' The rope force is split into horizontal and vertical parts by the rope
                    ' angle, and each part bends the timber about a different axis with the same
                    ' l/8 factor.
                    Mx = (Tension * Cos(a * 3.14 / 180) * LAuchor) / 8
                    My = (Tension * Sin(a * 3.14 / 180) * LAuchor) / 8
                    WriteSpaceEx(19)
                    InsertStringEx("Mx=" + CStr(Tension) + "×cos" + Format(a * 3.14 / 180, "0.00"))
                    InsertLineStringEx("×" + CStr(LAuchor) + "/8=" + Format(Mx, "0.00") + "kN.m。")
                    WriteSpaceEx(19)
                    InsertStringEx("My=" + CStr(Tension) + "×sin" + Format(a * 3.14 / 180, "0.00"))
                    InsertLineStringEx("×" + CStr(LAuchor) + "/8=" + Format(My, "0.00") + "kN.m。")
                    WriteSpaceEx(19)
                    ' Biaxial bending: the stresses from the two axes are added, and each is
                    ' shared across N1JGD timbers, before the sum is checked against Fm.
                    Sig = (Mx * 1000 * 1000) / (N1JGD * WNx) + (My * 1000 * 1000) / (N1JGD * WNy)
                    PowerBmp.InsertLaDing(app.path + "/", 23)
                    InsertStringEx("=[" + Format(Mx, "0.00") + "×10")
                    WriteUpNote("6")
                    InsertStringEx("/(" + CStr(N1JGD) + "×" + Format(WNx, "0.00"))
                    InsertStringEx(" )]+[" + Format(My, "0.00") + "×10")
                    WriteUpNote("6")
                    InsertStringEx("/(" + CStr(N1JGD) + "×" + Format(WNy, "0.00") + ")]")
                    InsertStringEx("=" + Format(Sig, "0.00") + "N/mm")
                    WriteUpNote("2")
                    InsertLineStringEx("。")
                    WriteSpaceEx(8)
                    If Sig > Fm Then
                        WriteW("由于矩形横木应力为" + Format(Sig, "0.00") + "N/mm#2#，大于横木受弯强度设计值" + Format(Fm, "0.00") + "N/mm#2#，所以不满足要求!")
                    Else
                        WriteW("由于矩形横木应力为" + Format(Sig, "0.00") + "N/mm#2#，不大于横木受弯强度设计值" + Format(Fm, "0.00") + "N/mm#2#，所以满足要求!", True)
                    End If
                End If
            Else
                If CDbl(getdata(FindValue("锚碇计算横木截面类型"))) = 0 Then
                    '两根钢丝绳系在横木上'
                    '圆木'
                    WriteSpaceEx(8)
                    InsertLineStringEx("两根钢丝绳系在横木上，横木为圆形截面，其最大弯矩和应力计算公式:")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.10.bmp", 100, 100)
                    WriteSpaceEx(25)

                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.14.bmp", 100, 100)
                    WriteSpaceEx(8)
                    InsertStringEx("式中:  N")
                    WriteDownNote("0")
                    InsertLineStringEx("──圆形或矩形横木的轴向力：")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.13.bmp", 100, 100)
                    WriteSpaceEx(8)
                    InsertStringEx("其中:  ")
                    PowerBmp.InsertLaDing(app.path + "/", 2)
                    InsertLineStringEx("──二绳夹角的一半，取 β=" + CStr(BetaShow) + "度；")
                    Dim N0 As Double
                    ' Axial force from two ropes spread at half-angle β. For example, T=100 and
                    ' β=30 give N0=100×0.5769/2 ≈ 28.85 kN.
                    N0 = Tension * Tan(BetaShow * 3.14 / 180) / 2
                    WriteSpaceEx(20)
                    InsertStringEx("N")
                    WriteDownNote("0")
                    InsertStringEx("=" + CStr(Tension) + "×tg" + Format(BetaShow * 3.14 / 180, "0.00") + "/2")
                    InsertLineStringEx("=" + Format(N0, "0.00") + "kN。")
                    WriteSpaceEx(14)
                    InsertLineStringEx("a──横梁端点到绳的距离，取 a=" + CStr(a1) + "m；")
                    WriteSpaceEx(14)
                    InsertStringEx("f")
                    WriteDownNote("c")
                    InsertStringEx("──横木顺纹抗压强度设计值，取 f")
                    WriteDownNote("c")
                    InsertStringEx("=" + CStr(Fc) + "N/mm")
                    WriteUpNote("2")
                    InsertLineStringEx("；")
                    WriteSpaceEx(14)
                    InsertStringEx("f")
                    WriteDownNote("m")
                    InsertStringEx("──横木受弯强度设计值，取 f")
                    WriteDownNote("m")
                    InsertStringEx("=" + CStr(Fm) + "N/mm")
                    WriteUpNote("2")
                    InsertLineStringEx("；")
                    WriteSpaceEx(8)

                    InsertLineStringEx("式中:  Wn──横木的截面抵抗矩：")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.16.bmp", 100, 100)
                    WriteSpaceEx(8)
                    InsertLineStringEx("其中:  d──横木的截面直径,取 d=" + CStr(B1) + "mm。")
                    WriteSpaceEx(8)
                    Dim Wn As Double
                    Wn = (3.14 * B1 ^ 3) / 32
                    InsertStringEx("经过计算得 Wn=" + CStr(3.14) + "×" + CStr(B1))
                    WriteUpNote("3")
                    InsertStringEx("/32=" + CStr(Wn) + "mm")
                    WriteUpNote("3")
                    InsertLineStringEx("。")

                    WriteSpaceEx(18)
                    Dim M As Double
                    ' With two ropes tied at distance a from the ends, the moment is T·a²/(2l).
                    ' For example, T=100, a=0.5 and l=3 give 100×0.25/6 ≈ 4.17 kN·m.
                    M = (Tension * a1 ^ 2) / (2 * LAuchor)
                    InsertStringEx("M=" + CStr(Tension) + "×" + CStr(a1))
                    WriteUpNote("2")
                    InsertLineStringEx("/(2×" + CStr(LAuchor) + ")=" + CStr(M) + "kN.m。")


                    WriteSpaceEx(18)
                    ' Combined stress: the bending term is scaled by Fc/Fm so it can be added to
                    ' the axial stress N0/(πd²/4), written as 4·N0/(3.14·d²) with N0 converted to
                    ' N. The total is checked against Fc, not Fm.
                    Sig = (M * 1000 * 1000 * Fc) / (Wn * Fm) + 4 * N0 * 1000 / (3.14 * B1 ^ 2)
                    PowerBmp.InsertLaDing(app.path + "/", 23)
                    InsertStringEx("=" + Format(M, "0.00") + "×10")
                    WriteUpNote("6")
                    InsertStringEx("×" + CStr(Fc) + "/(" + CStr(Wn) + "×" + CStr(Fm) + ")")
                    InsertStringEx("+4×" + Format(N0 * 1000, "0.00") + "/(3.14×" + CStr(B1))
                    WriteUpNote("2")
                    InsertStringEx(")=" + Format(Sig, "0.00") + "N/mm")
                    WriteUpNote("2")
                    InsertLineStringEx("。")
                    WriteSpaceEx(8)
                    ' Both two-rope branches compare against the compressive design value Fc,
                    ' because the bending term has already been scaled into compression units.
                    If Sig > Fc Then
                        WriteW("由于圆木横木应力为" + Format(Sig, "0.00") + "N/mm#2#，大于木材顺纹抗压强度设计值" + Format(Fc, "0.00") + "N/mm#2#，所以不满足要求!")
                    Else
                        WriteW("由于圆木横木应力为" + Format(Sig, "0.00") + "N/mm#2#，不大于木材顺纹抗压强度设计值" + Format(Fc, "0.00") + "N/mm#2#，所以满足要求!", True)
                    End If


                Else
                    '矩形截面'
                    WriteSpaceEx(8)
                    InsertLineStringEx("两根钢丝绳系在横木上，横木为矩形截面，其最大弯矩和应力计算公式:")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.11.bmp", 100, 100)
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.15.bmp", 100, 100)
                    WriteSpaceEx(8)
                    InsertStringEx("式中:  N")
                    WriteDownNote("0")
                    InsertLineStringEx("──圆形或矩形横木的轴向力：")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.13.bmp", 100, 100)
                    WriteSpaceEx(8)
                    InsertStringEx("其中:  ")
                    PowerBmp.InsertLaDing(app.path + "/", 9)
                    InsertLineStringEx("──二绳夹角的一半，取 β=" + CStr(BetaShow) + "度；")
                    Dim N0 As Double
                    N0 = Tension * Tan(BetaShow * 3.14 / 180) / 2
                    WriteSpaceEx(20)
                    InsertStringEx("N")
                    WriteDownNote("0")
                    InsertStringEx("=" + CStr(Tension) + "×tg" + Format(BetaShow * 3.14 / 180, "0.00") + "/2")
                    InsertLineStringEx("=" + Format(N0, "0.00") + "kN。")
                    WriteSpaceEx(14)
                    InsertLineStringEx("a──横梁端点到绳的距离，取 a=" + CStr(a1) + "m；")
                    WriteSpaceEx(14)
                    InsertStringEx("f")
                    WriteDownNote("c")
                    InsertStringEx("──横木顺纹抗压强度设计值，取 f")
                    WriteDownNote("c")
                    InsertStringEx("=" + CStr(Fc) + "N/mm")
                    WriteUpNote("2")
                    InsertLineStringEx("；")
                    WriteSpaceEx(8)

                    Dim WNx As Double
                    Dim WNy As Double
                    WNx = (H1 * B1 ^ 2) / 6
                    WNy = (B1 * H1 ^ 2) / 6
                    InsertLineStringEx("经过计算得：")
                    WriteSpaceEx(19)
                    InsertStringEx("Wnx=" + CStr(H1) + "×" + CStr(B1))
                    WriteUpNote("2")
                    InsertStringEx("/6=" + Format(WNx, "0.00") + "mm")
                    WriteUpNote("3")
                    InsertLineStringEx("。")
                    WriteSpaceEx(19)
                    InsertStringEx("Wny=" + CStr(B1) + "×" + CStr(H1))
                    WriteUpNote("2")
                    InsertStringEx("/6=" + Format(WNy, "0.00") + "mm")
                    WriteUpNote("3")
                    InsertLineStringEx("。")
                    Dim Mx, My As Double
                    ' As in the one-rope rectangular branch, the rope force is split by cos and
                    ' sin of the rope angle. Here each part uses the two-rope moment a²/(2l)
                    ' instead of l/8.
                    Mx = (Tension * Cos(a * 3.14 / 180) * a1 ^ 2) / (2 * LAuchor)
                    My = (Tension * Sin(a * 3.14 / 180) * a1 ^ 2) / (2 * LAuchor)
                    WriteSpaceEx(19)
                    InsertStringEx("Mx=" + CStr(Tension) + "×cos" + Format(a * 3.14 / 180, "0.00"))
                    InsertStringEx("×" + CStr(a1))
                    WriteUpNote("2")
                    InsertLineStringEx("/(2×" + CStr(LAuchor) + ")=" + Format(Mx, "0.00") + "kN.m。")
                    WriteSpaceEx(19)
                    InsertStringEx("My=" + CStr(Tension) + "×sin" + Format(a * 3.14 / 180, "0.00"))
                    InsertStringEx("×" + CStr(a1))
                    WriteUpNote("2")
                    InsertLineStringEx("/(2×" + CStr(LAuchor) + ")=" + Format(My, "0.00") + "kN.m。")
                    WriteSpaceEx(19)
                    ' Adds a third term, the axial stress N0 spread over the b×h area of the N1JGD
                    ' timbers, to the two bending stresses. For example, N0=28.85 kN, n=1 and
                    ' b×h=150×200 add 28,850/30,000 ≈ 0.96 N/mm².
                    Sig = (Mx * 1000 * 1000) / (N1JGD * WNx) + (My * 1000 * 1000) / (N1JGD * WNy) + (N0 * 1000) / (N1JGD * B1 * H1)
                    PowerBmp.InsertLaDing(app.path + "/", 9)
                    InsertStringEx("=" + Format(Mx, "0.00") + "×10")
                    WriteUpNote("6")
                    InsertStringEx("/(" + CStr(N1JGD) + "×" + Format(WNx, "0.00") + ")+" + Format(My, "0.00") + "×10")
                    WriteUpNote("6")
                    InsertStringEx("/(" + CStr(N1JGD) + "×" + Format(WNy, "0.00") + ")+" + Format(N0 * 1000, "0.00"))
                    InsertStringEx("/(" + CStr(N1JGD) + "×" + CStr(B1) + "×" + CStr(H1))
                    InsertStringEx(")=" + Format(Sig, "0.00") + "N/mm")
                    WriteUpNote("2")
                    InsertLineStringEx("。")
                    WriteSpaceEx(8)
                    If Sig > Fc Then
                        WriteW("由于圆木横木应力为" + Format(Sig, "0.00") + "N/mm#2#，大于木材顺纹抗压强度设计值" + Format(Fc, "0.00") + "N/mm#2#，所以不满足要求!")
                    Else
                        WriteW("由于圆木横木应力为" + Format(Sig, "0.00") + "N/mm#2#，不大于木材顺纹抗压强度设计值" + Format(Fc, "0.00") + "N/mm#2#，所以满足要求!", True)
                    End If

                End If
            End If
        End If


        '水平锚碇容许拉力计算'
        If CDbl(getdata(FindValue("锚碇计算水平锚碇容许拉力计算"))) <> 0 Then
            ' Section two: allowable tension of a horizontal anchor. It has its own grid flag and
            ' its own set of inputs, separate from section one.
            WriteSpaceEx(4)
            WriteT2("水平锚碇容许拉力计算")
            WriteSpaceEx(8)
            ' This grid key is read three times: for the heading, for the formula image and for
            ' the h-symbol line. It is read once more to pick D0 or hGrid in the second formula
            ' and again for the matching printed expression.
            If CDbl(getdata(FindValue("锚碇计算容许锚坑有板栅"))) = 0 Then
                InsertLineStringEx("无板栅锚碇容许拉力计算公式如下：")
            Else
                InsertLineStringEx("有板栅锚碇容许拉力计算公式如下：")
            End If
            WriteSpaceEx(25)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.17.bmp", 100, 100)
            WriteSpaceEx(25)
            If CDbl(getdata(FindValue("锚碇计算容许锚坑有板栅"))) = 0 Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.18.bmp", 100, 100)
            Else
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.19.bmp", 100, 100)
            End If

            WriteSpaceEx(8)
            InsertLineStringEx("式中: K──抗拔安全系数,取" + CStr(Ks) + "；")
            WriteSpaceEx(14)
            InsertLineStringEx("b──锚坑下口宽度,取 b=" + CStr(b0) + "m；")
            WriteSpaceEx(14)
            InsertLineStringEx("l──横木长度,取 l=" + CStr(l0) + "m；")
            WriteSpaceEx(14)
            InsertLineStringEx("H──横木中心距地面深度,取 H=" + CStr(H0) + "m；")

            WriteSpaceEx(14)
            If CDbl(getdata(FindValue("锚碇计算容许锚坑有板栅"))) = 0 Then
                InsertLineStringEx("h──横木的直径或高度,取 h=" + CStr(D0) + "m；")
            Else
                InsertStringEx("h")
                WriteDownNote("1")
                InsertStringEx("──横木板栅高度,取 h")
                WriteDownNote("1")
                InsertLineStringEx("=" + CStr(hGrid) + "m；")
            End If
            WriteSpaceEx(14)
            PowerBmp.InsertLaDing(app.path + "/", 4)
            InsertStringEx("──土的计算抗拔角,取 ")
            PowerBmp.InsertLaDing(app.path + "/", 4)
            InsertLineStringEx("=" + CStr(Sigf) + "度；")
            WriteSpaceEx(14)
            PowerBmp.InsertLaDing(app.path + "/", 5)
            InsertStringEx("──土的内摩擦角,取 ")
            PowerBmp.InsertLaDing(app.path + "/", 5)
            InsertLineStringEx("=" + CStr(CitaShowDJ) + "度；")

            WriteSpaceEx(14)
            PowerBmp.InsertLaDing(app.path + "/", 7)
            InsertStringEx("──土的重度,取 ")
            PowerBmp.InsertLaDing(app.path + "/", 7)
            InsertStringEx("=" + CStr(YitaDJ) + "kN/m")
            WriteUpNote("3")
            InsertLineStringEx("；")
            WriteSpaceEx(14)
            InsertStringEx("c──土的粘聚力，取 c=" + CStr(CDJ) + "kN/m")
            WriteUpNote("2")
            InsertLineStringEx("；")

            WriteSpaceEx(14)
            PowerBmp.InsertLaDing(app.path + "/", 1)
            InsertStringEx("──锚碇受力方向与地面的夹角,取 ")
            PowerBmp.InsertLaDing(app.path + "/", 1)
            InsertLineStringEx("=" + CStr(BetaDJ) + "度。")
            WriteSpaceEx(8)

            Dim T1 As Double
            Dim T0 As Double
            ' First limit: the uplift resisted by the soil wedge above the timber, divided by
            ' Ks·sin β. For example, b0=1, l0=2, H0=1.5, φf=30, γ=18, Ks=2 and β=45 give
            ' (3+0.5×2×2.25×0.5769)×18/(2×0.7068) ≈ 54.73 kN.
            T1 = (((b0 * l0 * H0) + 0.5 * l0 * H0 ^ 2 * Tan(Sigf * 3.14 / 180)) * YitaDJ) / (Ks * Sin(BetaDJ * 3.14 / 180))
            ' T0 holds the running minimum. It starts at the first limit and is lowered after the
            ' second limit is computed.
            T0 = T1
            InsertLineStringEx("经过计算得：")
            WriteSpaceEx(18)
            InsertStringEx("[T]=(" + Format(b0, "0.00") + "×" + Format(l0, "0.00") + "×" + Format(H0, "0.00"))

            InsertStringEx("+0.5×" + Format(l0, "0.00") + "×" + Format(H0, "0.00"))
            WriteUpNote("2")
            InsertStringEx("tg" + Format(Sigf * 3.14 / 180, "0.00"))

            InsertStringEx(")×" + Format(YitaDJ, "0.00") + "/(" + CStr(Ks) + "×sin" + Format(BetaDJ * 3.14 / 180, "0.00"))

            InsertLineStringEx(")=" + Format(T1, "0.00") + "kN；")
            WriteSpaceEx(18)

            If CDbl(getdata(FindValue("锚碇计算容许锚坑有板栅"))) = 0 Then
                ' Second limit: passive earth pressure on the timber face, using
                ' tan²(45+φ/2)+2/tan(45+φ/2), divided by cos β. For example, φ=30 gives about
                ' 2.992+1.156=4.148. With h=0.3, l0=2, H0=1.5, γ=18 and β=45, this gives
                ' 8.1×4.148/0.7074 ≈ 47.5 kN.
                T1 = 0.5 * D0 * l0 * H0 * YitaDJ * ((Tan((45 + CitaShowDJ / 2) * 3.14 / 180)) ^ 2 + 2 / Tan((45 + CitaShowDJ / 2) * 3.14 / 180)) / Cos(BetaDJ * 3.14 / 180)
            Else
                T1 = 0.5 * hGrid * l0 * H0 * YitaDJ * ((Tan((45 + CitaShowDJ / 2) * 3.14 / 180)) ^ 2 + 2 / Tan((45 + CitaShowDJ / 2) * 3.14 / 180)) / Cos(BetaDJ * 3.14 / 180)
            End If

            ' The smaller of the two limits governs. In the example, 47.5 is below 54.73, so T0
            ' becomes 47.5 kN.
            If T1 < T0 Then T0 = T1

            If CDbl(getdata(FindValue("锚碇计算容许锚坑有板栅"))) = 0 Then
                InsertStringEx("[T]=0.5×" + Format(D0, "0.00") + "×" + Format(l0, "0.00") + "×" + Format(H0, "0.00") + "×" + Format(YitaDJ, "0.00") + "×(tan")
            Else
                InsertStringEx("[T]=0.5×" + Format(hGrid, "0.00") + "×" + Format(l0, "0.00") + "×" + Format(H0, "0.00") + "×" + Format(YitaDJ, "0.00") + "×(tan")
            End If

            WriteUpNote("2")
            InsertStringEx("" + Format((45 + CitaShowDJ / 2) * 3.14 / 180, "0.00") + "+2ctg" + Format((45 + CitaShowDJ / 2) * 3.14 / 180, "0.00"))
            InsertStringEx(")/cos" + Format(BetaDJ * 3.14 / 180, "0.00"))
            InsertLineStringEx("=" + Format(T1, "0.00") + "kN；")

            WriteSpaceEx(8)

            ' Only T0, the governing minimum, is reported as the allowable tension. The two
            ' intermediate values appear only in the lines above.
            InsertLineStringEx("取二式中的较小值" + Format(T0, "0.00") + "kN，故知该锚碇容许拉力为" + Format(T0, "0.00") + "kN。")

        End If

        '活动锚碇计算'
        If CDbl(getdata(FindValue("锚碇计算活动锚碇计算"))) <> 0 Then
            ' Section three: movable anchor. It uses two limits, one for overturning and one for
            ' sliding, and the smaller one governs.
            WriteSpaceEx(4)
            WriteT2("活动锚碇计算")

            WriteSpaceEx(8)
            InsertLineStringEx("活动锚碇的容许拉力按下列二式计算,并取二式中较小值：")
            WriteSpaceEx(25)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.20.bmp", 100, 100)
            WriteSpaceEx(25)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20.3.21.bmp", 100, 100)
            WriteSpaceEx(8)
            ' K=2 is printed as text and is not read from the inputs. Both formulas below divide
            ' by the literal 2 to match it.
            InsertLineStringEx("式中: K──安全系数,取 K=2；")
            WriteSpaceEx(14)
            InsertLineStringEx("L──活动锚碇的长度,取 L=" + CStr(L1) + "m；")
            WriteSpaceEx(14)
            InsertLineStringEx("l──活动锚碇的重心至边缘的距离,取 l=" + CStr(lCenter) + "m；")
            WriteSpaceEx(14)
            PowerBmp.InsertLaDing(app.path + "/", 1)
            InsertStringEx("──活动锚碇受力方向与地面的夹角,取 ")
            PowerBmp.InsertLaDing(app.path + "/", 1)
            InsertLineStringEx("=" + CStr(BetaHDDJ) + "度；")

            WriteSpaceEx(14)
            InsertLineStringEx("f──滑动摩擦系数,取 f=" + CStr(fH) + "；")
            WriteSpaceEx(14)
            InsertLineStringEx("G──活动锚碇的重量,取 G=" + CStr(GHDDJ) + "kN。")
            WriteSpaceEx(8)
            Dim T1 As Double
            Dim T0 As Double

            ' Overturning limit: G·l/(2·L·sin β). For example, G=50, l=1, L=2 and β=30 give
            ' 50/(4×0.4998) ≈ 25.01 kN. When β is zero, the division by sin 0 gives Infinity, so
            ' the sliding limit then governs.
            T1 = (GHDDJ * lCenter) / (2 * L1 * Sin(BetaHDDJ * 3.14 / 180))
            T0 = T1
            InsertLineStringEx("经过计算得：")
            WriteSpaceEx(18)
            InsertStringEx("[T]=" + Format(GHDDJ, "0.00") + "×" + Format(lCenter, "0.00"))
            InsertStringEx("/(2×" + Format(L1, "0.00") + "×sin" + Format(BetaHDDJ * 3.14 / 180, "0.00"))

            InsertLineStringEx(")=" + Format(T1, "0.00") + "kN；")
            WriteSpaceEx(18)
            ' Sliding limit: G·f/(2·(cos β + f·sin β)). For example, G=50, f=0.4 and β=30 give
            ' 20/(2×(0.8662+0.1999)) ≈ 9.38 kN.
            T1 = (GHDDJ * fH) / (2 * (Cos(BetaHDDJ * 3.14 / 180) + fH * Sin(BetaHDDJ * 3.14 / 180)))
            ' T0 keeps the smaller limit. In the example the sliding value 9.38 kN replaces the
            ' overturning value 25.01 kN.
            If T1 < T0 Then T0 = T1

            InsertStringEx("[T]=" + Format(GHDDJ, "0.00") + "×" + Format(fH, "0.00"))
            InsertStringEx("/[2×(cos" + Format(BetaHDDJ * 3.14 / 180, "0.00") + "+" + Format(fH, "0.00") + "×sin" + Format(BetaHDDJ * 3.14 / 180, "0.00"))
            InsertLineStringEx(")]=" + Format(T1, "0.00") + "kN；")
            WriteSpaceEx(8)

            ' The report states the governing minimum twice, first as the chosen value and then as
            ' the anchor's allowable tension.
            InsertLineStringEx("取二式中的较小值" + Format(T0, "0.00") + "kN，故知该锚碇容许拉力为" + Format(T0, "0.00") + "kN。")

        End If
    End Sub


End Class
