Partial Public Class clsSuspendLoadOutPut
    Inherits ClsBK


    '吊装工具计算书
    Private Sub WriteSuspendToolBook()
        ' Builds the lifting-tool report from the stored inputs. All inputs are read once,
        ' before anything is written. Four independent sections follow, and each is written
        ' only when its numeric switch is nonzero. Loads are in N, lengths in mm and stresses
        ' in N/mm².
        Dim crossBarArea, diagBarArea, height2, boltNetArea, area2, area3, width2Long, width2Short, width3Long, width3Short, hookInnerDia, boltDia, calcValue, ringSectionDia, centroidDist, hookLoad As Double
        ' None of these locals has an initialiser, so each one starts at 0. A variable that a
        ' disabled section never assigns stays 0. calcValue holds the bolt stress in the hook
        ' section and is later overwritten by each clip count, so every use must assign it first.
        Dim height3, inertia, crossBarSpan, moment1, moment2, momentX, tension1, tension2, ropeLoad, ringLoad, wholeRingLoad As Double
        ' ringAngle keeps the degrees exactly as entered. The whole-ring formulas convert it to
        ' radians with 3.14 in place of π, so 60° becomes 1.0467 rather than 1.0472. The
        ' trigonometric results therefore differ slightly from an exact conversion.
        Dim ringRadius, boltForce, sectionModulus, crossBarModulus, cornerDist, ringAngle, combinedStress, ringStress, crossBarStress, diagBarStress, compStress, allowComp, allowCombined, allowTension, allowRing, allowWholeRing As Double
        ' Each value is looked up by its exact stored name. A name that differs by even one
        ' character reads a different entry.
        hookLoad = c2dbl(getdata(FindValue("吊装工具吊钩所承担的起重力", "")))
        ' boltDia is the shank diameter after the thread is removed, in mm. Its only use is the
        ' net area A1, so it affects nothing but the first hook check.
        boltDia = c2dbl(getdata(FindValue("吊装工具螺杆扣除螺纹后的螺杆直径", "")))
        height2 = c2dbl(getdata(FindValue("吊装工具2截面高度", "")))
        width2Long = c2dbl(getdata(FindValue("吊装工具2截面长边的宽度", "")))
        width2Short = c2dbl(getdata(FindValue("吊装工具2截面短边的宽度", "")))
        height3 = c2dbl(getdata(FindValue("吊装工具3截面高度", "")))
        width3Long = c2dbl(getdata(FindValue("吊装工具3截面长边的宽度", "")))
        width3Short = c2dbl(getdata(FindValue("吊装工具3截面短边的宽度", "")))
        hookInnerDia = c2dbl(getdata(FindValue("吊装工具吊钩的弯曲部分内圆的直径", "")))
        allowTension = c2dbl(getdata(FindValue("吊装工具钢材容许受拉应力", "")))
        ' This read, and several below, call CDbl directly instead of c2dbl. CDbl raises
        ' InvalidCastException for text it cannot convert, so such an entry fails here, before any
        ' heading is written. The c2dbl reads may treat the same text differently.
        allowComp = CDbl(getdata(FindValue("吊装工具钢材容许受压应力", "")))
        allowCombined = c2dbl(getdata(FindValue("吊装工具钢材容许综合应力", "")))
        ' ringLoad, ringRadius, ringSectionDia and allowRing are used only by the round-ring
        ' section. Changing them has no effect on the hook or whole-ring results.
        ringLoad = c2dbl(getdata(FindValue("吊装工具作用于圆形吊环上的荷载", "")))
        ringRadius = c2dbl(getdata(FindValue("吊装工具环的中心圆半径", "")))
        ringSectionDia = CDbl(getdata(FindValue("吊装工具圆环截面圆的直径", "")))
        allowRing = CDbl(getdata(FindValue("吊装工具圆形吊环容许应力", "")))
        ' wholeRingLoad and the reads through allowWholeRing feed only the one-piece ring section.
        ' crossBarModulus, crossBarArea and diagBarArea are divisors there. A zero divisor with a
        ' nonzero numerator gives an infinite stress, which is reported as not met.
        wholeRingLoad = c2dbl(getdata(FindValue("吊装工具作用于整体吊环上的荷截", "")))
        crossBarSpan = c2dbl(getdata(FindValue("吊装工具横杆跨度", "")))
        cornerDist = CDbl(getdata(FindValue("吊装工具转角处至横杆中线的距离", "")))
        ringAngle = CDbl(getdata(FindValue("吊装工具吊环两斜杆间的夹角", "")))
        crossBarArea = c2dbl(getdata(FindValue("吊装工具横杆中点截面面积", "")))
        diagBarArea = c2dbl(getdata(FindValue("吊装工具斜杆中点截面面积", "")))
        crossBarModulus = CDbl(getdata(FindValue("吊装工具横杆中点抗弯截面抵抗矩", "")))
        allowWholeRing = CDbl(getdata(FindValue("吊装工具整体吊环容许应力", "")))
        ' ropeLoad and boltForce feed only the clip-count section. boltForce is a divisor in both
        ' counts.
        ropeLoad = CDbl(getdata(FindValue("吊装工具钢丝绳上所受综合计算荷载", "")))
        boltForce = CDbl(getdata(FindValue("吊装工具栓紧绳卡螺冒时螺栓所受的力", "")))
        ' The title and the handbook reference are written every time the method runs. If every
        ' section switch below is zero, the report holds only this heading and reference.
        WriteTitle("吊装工具计算书", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("依据<<建筑施工计算手册>>（第四版）（14.1.2 吊装工具计算)。", False)

        ' Any nonzero stored value enables the hook section. The three hook checks (bolt
        ' shank, 2-2 and 3-3) are written together or not at all.
        If CDbl(getdata(FindValue("吊装工具吊钩计算", ""))) <> 0 Then
            ' Each section opens with a level-1 heading and then a level-2 heading indented four
            ' spaces. The hook section adds two more level-2 headings later for its horizontal and
            ' vertical checks.
            WriteT1("吊钩螺杆部分截面验算:", False)
            WriteSpaceEx(4, False)
            WriteT2("一.吊钩螺杆部分截面验算:", True)
            WriteSpaceEx(8, False)

            InsertLineStringEx("吊钩螺杆部分可按受拉构件由下式计算:", False)
            WriteSpaceEx(25, False)
            ' Each formula appears as an image named after its handbook item, and the code then
            ' prints its own arithmetic. Any change to a formula in code must keep it in step with
            ' the text of the matching image, because the report shows both.
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.1.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertStringEx("式中: ", False)
            ' Symbol index 9 is inserted from the application folder and followed by a subscript.
            ' This pair labels the stresses throughout this method, and the subscript letter or
            ' digit tells one stress from another.
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("t", False)
            InsertLineStringEx("──吊钩螺杆部分的拉应力；", False)

            WriteSpaceEx(14, False)
            ' F is joined as plain Double text without Format, so it prints with whatever digits
            ' the stored value has. Derived values, by contrast, go through Format "0.00".
            InsertLineStringEx("F──吊钩所承担的起重力，取 F=" & hookLoad & "N；", False)
            WriteSpaceEx(14, False)
            InsertStringEx("A", False)
            WriteDownNote("1", False)
            InsertLineStringEx("──螺杆扣除螺纹后的净截面面积:", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.2.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertStringEx("其中 d", False)
            WriteDownNote("1", False)
            InsertStringEx("──螺杆扣除螺纹后的螺杆直径(mm)，取d", False)
            WriteDownNote("1", False)
            InsertLineStringEx("=" & boltDia & "mm；", False)
            WriteSpaceEx(12, False)
            InsertStringEx("[", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("t", False)
            InsertLineStringEx("]──钢材容许受拉应力。", False)
            WriteSpaceEx(8, False)

            ' With 3.14 for π, d1=20 gives 3.14×400/4 = 314.00 mm². The printed formula also shows
            ' 3.14, so the text and the number agree.
            boltNetArea = 3.14 * boltDia ^ 2 / 4
            InsertStringEx("经计算得： 螺杆扣除螺纹后的净截面面积 A", False)
            WriteDownNote("1", False)
            InsertStringEx("=3.14×" & boltDia, False)
            WriteUpNote("2", False)
            InsertStringEx("/4=" & Format(boltNetArea, "0.00") & "mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("；", False)


            ' A zero bolt diameter makes A1 zero, so the stress becomes infinite as a Double.
            ' An infinite value compares greater than any allowance and is reported as not
            ' met.
            calcValue = hookLoad / boltNetArea
            WriteSpaceEx(18, False)
            InsertStringEx("螺杆部分的拉应力 ", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("t", False)
            ' The printed divisor is A1 rounded to two decimals, while the quotient uses the
            ' unrounded area. Redoing the printed division by hand can therefore differ in the
            ' last digit. For F=10000 and A1=314 the stress is 31.85 N/mm².
            InsertStringEx("=" & hookLoad & "/" & Format(boltNetArea, "0.00"), False)
            InsertStringEx("=" & Format(calcValue, "0.00") & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("。", False)
            WriteSpaceEx(8, False)
            ' Every pass/fail test compares the unrounded value, while the text shows it to
            ' two decimals. A stress of 150.004 against an allowance of 150 prints as 150.00
            ' and is still reported as not met.
            If calcValue > allowTension Then
                ' The second WriteW argument is False on the failing branch and True on the
                ' passing one. Every check in this method keeps that pattern.
                WriteW("由于吊钩螺杆部分的拉应力" & Format(calcValue, "0.00") & "(N/mm#2#),大于容许受拉应力" & allowTension & "(N/mm#2#),所以不满足要求!", False, True, True)
            Else
                ' The passing branch also covers equality. A stress exactly equal to allowTension
                ' is reported as met.
                WriteW("由于吊钩螺杆部分的拉应力" & Format(calcValue, "0.00") & "(N/mm#2#),不大于容许受拉应力" & allowTension & "(N/mm#2#),所以满足要求!", True, True, True)
            End If

            WriteSpaceEx(4, False)
            ' The 2-2 check treats the curved part of the hook as a trapezoid under an eccentric
            ' load. It fills area2, centroidDist, momentX, inertia and sectionModulus in that
            ' order, and each step uses the ones before it.
            WriteT2("二.吊钩水平截面验算:", True)
            WriteSpaceEx(8, False)
            InsertStringEx("水平截面受到偏心荷载的作用，在截面内侧的K点产生最大拉应力", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("c", False)
            InsertLineStringEx(",可按下式计算:", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.3.bmp", 100, 100, True, False)

            WriteSpaceEx(8, False)
            InsertLineStringEx("式中: F──吊钩所承担的起重力，取 F=" & hookLoad & "N；", False)
            WriteSpaceEx(14, False)
            InsertStringEx("A", False)
            WriteDownNote("2", False)
            InsertLineStringEx("──验算2-2截面的截面积，", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.4.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertLineStringEx("其中: h──截面高度，取 h=" & height2 & "mm；", False)
            WriteSpaceEx(14, False)
            InsertStringEx("b", False)
            WriteDownNote("1", False)
            InsertStringEx(",b", False)
            WriteDownNote("2", False)
            InsertStringEx("──分别为截面长边和短边的宽度，取 b", False)
            WriteDownNote("1", False)
            InsertStringEx("=" & width2Long & "mm,b", False)
            WriteDownNote("2", False)
            InsertLineStringEx("=" & width2Short & "mm；", False)


            WriteSpaceEx(14, False)
            InsertStringEx("M", False)
            WriteDownNote("x", False)
            InsertLineStringEx("──在2-2截面所产生的弯矩,", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.6.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertLineStringEx("其中: D──吊钩的弯曲部分内圆的直径(mm)，取 D=" & hookInnerDia & "mm；", False)
            WriteSpaceEx(14, False)
            InsertStringEx("e", False)
            WriteDownNote("1", False)
            InsertLineStringEx("──梯形截面重心到截面内侧长边的距离,", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.5.bmp", 100, 100, True, False)
            WriteSpaceEx(14, False)
            ' Symbol index 7 with subscript x introduces the plastic development factor, which the
            ' report fixes at 1.0. compStress below leaves the factor out, which gives the same
            ' result as dividing by 1.0.
            PowerBmp.InsertLaDing(app.path + "/", 7, False)
            WriteDownNote("x", False)
            InsertStringEx("──截面塑性发展系数,取", False)
            PowerBmp.InsertLaDing(app.path + "/", 7, False)
            WriteDownNote("x", False)

            InsertLineStringEx("=1.0；", False)

            WriteSpaceEx(14, False)
            InsertStringEx("W", False)
            WriteDownNote("x", False)
            InsertLineStringEx("──截面对x-x轴的抵抗矩,", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.7.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertStringEx("其中: I", False)
            WriteDownNote("x", False)
            InsertLineStringEx("──水平梯形截面的惯性矩,", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.8.bmp", 100, 100, True, False)
            WriteSpaceEx(14, False)
            InsertStringEx("[", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            ' allowComp is echoed with its raw text. It is the limit for the 2-2 check only, since
            ' the 3-3 section is judged against allowCombined.
            InsertStringEx("c]──钢材容许受压应力,取 [", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            InsertStringEx("c]=" & allowComp & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("；", False)
            ' An empty line closes the list of terms before the worked numbers begin.
            InsertLineStringEx("", False)

            WriteSpaceEx(8, False)
            ' For h=60, b1=40 and b2=20 this gives 60×60/2 = 1800 mm². area2 is joined without
            ' Format, so a value such as 1812.5 prints with its full digits, unlike the
            ' two-decimal results around it. A zero area2 makes the direct-stress term of
            ' compStress infinite.
            area2 = height2 * (width2Long + width2Short) / 2
            InsertStringEx("2-2截面的截面积 A", False)
            WriteDownNote("2", False)
            InsertStringEx("=" & height2 & "×(" & width2Long & "+" & width2Short & ")/2=" & area2 & "mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("；", False)

            ' This is the distance from the long side to the trapezoid centroid, e1 =
            ' h(b1+2b2)/(3(b1+b2)). For h=60, b1=40 and b2=20, e1 = 60×80/60/3 = 26.67. A zero
            ' b1+b2 gives a division by zero.
            centroidDist = height2 * (width2Long + 2 * width2Short) / (width2Long + width2Short) / 3
            WriteSpaceEx(8, False)
            InsertStringEx("解得:梯形截面重心到截面内侧长边的距离 e", False)
            WriteDownNote("1", False)
            ' Only the printed e1 is rounded. The moment, the modulus and the stress that follow
            ' all use the unrounded centroidDist.
            InsertLineStringEx("=" & Format(centroidDist, "0.00") & "mm；", False)
            WriteSpaceEx(8, False)

            ' The lever arm runs from the hook centre to the section centroid, which is half
            ' the inner diameter plus e1. For F=10000 and D=40: 10000×(20+26.67) = 466700
            ' N·mm.
            momentX = hookLoad * (hookInnerDia / 2 + centroidDist)
            InsertStringEx("在2-2截面所产生的弯矩　M", False)
            WriteDownNote("x", False)
            ' D/2 is written as text and not evaluated in the string. The printed expression shows
            ' the raw D and the rounded e1, while momentX uses both unrounded.
            InsertLineStringEx("=" & hookLoad & "×(" & hookInnerDia & "/2+" & Format(centroidDist, "0.00") & ")=" & Format(momentX, "0.00") & "N.mm；", False)
            ' This is the trapezoid moment of inertia about its centroid, I =
            ' h³((b1+b2)²+2b1b2)/(36(b1+b2)). For h=60, b1=40 and b2=20: 216000×5200/60/36 =
            ' 520000 mm⁴.
            inertia = height2 ^ 3 * ((width2Long + width2Short) ^ 2 + 2 * width2Long * width2Short) / (width2Long + width2Short) / 36
            WriteSpaceEx(8, False)
            InsertStringEx("解得:水平梯形截面的惯性矩 I", False)
            WriteDownNote("x", False)
            ' inertia is formatted to two decimals for display only. The next step divides the
            ' unrounded value by the unrounded centroidDist.
            InsertStringEx("=" & Format(inertia, "0.00") & "mm", False)
            WriteUpNote("4", False)
            InsertLineStringEx("；", False)

            WriteSpaceEx(8, False)
            ' W is taken to the long (inner) side using e1. With the numbers above, W =
            ' 520000/26.67 ≈ 19500 mm³.
            sectionModulus = inertia / centroidDist
            InsertStringEx("截面对x-x轴的抵抗矩 W", False)
            WriteDownNote("x", False)
            ' A zero centroidDist, which happens when b2 is 0 and b1 is nonzero, is not possible
            ' with this formula unless h is 0. If h is 0, inertia and centroidDist are both 0 and
            ' their quotient is NaN.
            InsertStringEx("=" & Format(inertia, "0.00") & "/" & Format(centroidDist, "0.00") & "=" & Format(sectionModulus, "0.00") & "mm", False)
            WriteUpNote("3", False)
            InsertLineStringEx("；", False)


            WriteSpaceEx(8, False)
            ' The direct stress and the bending stress are added at the inner edge. With the
            ' numbers above: 10000/1800 + 466700/19500 ≈ 5.56 + 23.93 = 29.49.
            compStress = hookLoad / area2 + momentX / sectionModulus
            InsertStringEx("经过计算得　", False)

            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            InsertStringEx("c=" & hookLoad & "/" & Format(area2, "0.00") & "+" & Format(momentX, "0.00") & "/" & Format(sectionModulus, "0.00") & "=" & Format(compStress, "0.00") & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("。", False)
            WriteSpaceEx(8, False)
            ' The same strict greater-than rule as the bolt check applies. With the example stress
            ' of 29.49 against an allowance of 30, the passing message is written.
            If compStress > allowComp Then
                WriteW("由于吊钩2－2截面部分的压应力" & Format(compStress, "0.00") & "(N/mm#2#),大于容许受压应力" & allowComp & "(N/mm#2#),所以不满足要求!", False, True, True)
            Else
                WriteW("由于吊钩2－2截面部分的压应力" & Format(compStress, "0.00") & "(N/mm#2#),不大于容许受压应力" & allowComp & "(N/mm#2#),所以满足要求!", True, True, True)
            End If
            WriteSpaceEx(4, False)
            WriteT2("三.吊钩垂直截面验算:", True)
            WriteSpaceEx(8, False)
            ' Section 3-3 reuses the trapezoid method with its own h, b1 and b2, but keeps the
            ' same F and D. Only its dimensions are printed before the worked steps.
            InsertLineStringEx("垂直截面的应力计算与水平截面验算相同：", False)
            WriteSpaceEx(8, False)
            InsertLineStringEx(" h──截面高度，取 h=" & height3 & "mm；", False)

            WriteSpaceEx(8, False)
            InsertStringEx("b", False)
            WriteDownNote("1", False)
            InsertStringEx(",b", False)
            WriteDownNote("2", False)
            InsertStringEx("──分别为截面长边和短边的宽度，取 b", False)
            WriteDownNote("1", False)
            InsertStringEx("=" & width3Long & "mm,b", False)
            WriteDownNote("2", False)
            InsertLineStringEx("=" & width3Short & "mm；", False)

            InsertLineStringEx("", False)

            WriteSpaceEx(8, False)
            ' The same trapezoid formulas are applied to the 3-3 dimensions. The printed lines
            ' that follow repeat the 2-2 labels.
            area3 = height3 * (width3Long + width3Short) / 2
            InsertStringEx("3-3截面的截面积 A", False)
            WriteDownNote("3", False)
            ' area3 is printed without Format, as area2 is. It is also the base of the shear
            ' stress further down, so a zero here makes both the direct stress and τ infinite.
            InsertStringEx("=" & height3 & "×(" & width3Long & "+" & width3Short & ")/2=" & area3 & "mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("；", False)

            ' centroidDist, momentX, inertia, sectionModulus and compStress are reused for
            ' section 3-3, which overwrites the 2-2 values. Anything placed after this point
            ' sees only 3-3 results.
            centroidDist = height3 * (width3Long + 2 * width3Short) / (width3Long + width3Short) / 3
            WriteSpaceEx(8, False)
            InsertStringEx("解得:梯形截面重心到截面内侧长边的距离 e", False)
            WriteDownNote("1", False)
            InsertLineStringEx("=" & Format(centroidDist, "0.00") & "mm；", False)
            WriteSpaceEx(8, False)
            ' The 3-3 moment keeps the same load F and hook diameter D. Only e1, computed from the
            ' 3-3 dimensions, changes between the two sections.
            momentX = hookLoad * (hookInnerDia / 2 + centroidDist)
            InsertStringEx("在2-2截面所产生的弯矩　M", False)
            WriteDownNote("x", False)
            InsertLineStringEx("=" & hookLoad & "×(" & hookInnerDia & "/2+" & Format(centroidDist, "0.00") & ")=" & Format(momentX, "0.00") & "N.mm；", False)
            inertia = height3 ^ 3 * ((width3Long + width3Short) ^ 2 + 2 * width3Long * width3Short) / (width3Long + width3Short) / 36
            WriteSpaceEx(8, False)
            InsertStringEx("解得:水平梯形截面的惯性矩 I", False)
            WriteDownNote("x", False)
            InsertStringEx("=" & Format(inertia, "0.00") & "mm", False)
            WriteUpNote("4", False)
            InsertLineStringEx("；", False)

            WriteSpaceEx(8, False)
            ' This overwrites the 2-2 modulus. The 3-3 compressive stress on the next lines
            ' divides momentX by this new value.
            sectionModulus = inertia / centroidDist
            InsertStringEx("截面对x-x轴的抵抗矩 W", False)
            WriteDownNote("x", False)
            InsertStringEx("=" & Format(inertia, "0.00") & "/" & Format(centroidDist, "0.00") & "=" & Format(sectionModulus, "0.00") & "mm", False)
            WriteUpNote("3", False)
            InsertLineStringEx("；", False)


            WriteSpaceEx(8, False)
            ' For dimensions equal to the 2-2 example, this repeats 29.49 N/mm². That value then
            ' enters the combined stress below rather than being checked against allowComp.
            compStress = hookLoad / area3 + momentX / sectionModulus
            InsertStringEx("经过计算得　", False)

            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            InsertStringEx("c=" & hookLoad & "/" & Format(area3, "0.00") & "+" & Format(momentX, "0.00") & "/" & Format(sectionModulus, "0.00") & "=" & Format(compStress, "0.00") & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("。", False)
            WriteSpaceEx(8, False)
            InsertLineStringEx("垂直截面的剪应力τ按下式计算：", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.9.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertLineStringEx("式中: F──吊钩所承担的起重力，取 F=" & hookLoad & "N；", False)
            WriteSpaceEx(14, False)
            InsertStringEx("A", False)
            WriteDownNote("3", False)
            InsertStringEx("──3-3截面的竖截面面积，取 A", False)
            WriteDownNote("3", False)
            ' A3 is echoed with its raw digits to match the area line printed earlier, so the two
            ' appearances of A3 read the same.
            InsertStringEx("=" & area3 & "mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("。", False)

            WriteSpaceEx(8, False)
            ' The load is spread over twice the 3-3 area. For F=10000 and A3=1800, τ =
            ' 10000/3600 ≈ 2.78 N/mm².
            Dim shearStress As Double = hookLoad / (2 * area3)
            InsertStringEx("经过计算得　", False)
            ' Symbol index 16 labels the shear result that the line above names.
            PowerBmp.InsertLaDing(app.path + "/", 16, False)

            InsertStringEx("=" & hookLoad & "/(2×" & area3 & ")=" & Format(shearStress, "0.00") & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("。", False)

            WriteSpaceEx(8, False)
            InsertLineStringEx("根据强度强度理论公式按下式验算：", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.10.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            ' This combines the two stresses as the square root of the sum of their squares. With
            ' compStress 29.49 and shearStress 2.78, the result is √(869.66+7.73) ≈ 29.62 N/mm².
            ' Because the shear term only adds, the combined stress is never below the compressive
            ' stress.
            combinedStress = (compStress ^ 2 + shearStress ^ 2) ^ 0.5
            InsertStringEx("经过计算得" & " ", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            ' The printed operands are the two-decimal values, but the result comes from the
            ' unrounded ones, so the echoed expression can differ from the shown result in the
            ' last digit.
            InsertStringEx("=(" & Format(compStress, "0.00"), False)
            WriteUpNote("2", False)
            InsertStringEx("+" & Format(shearStress, "0.00"), False)
            WriteUpNote("2", False)
            InsertStringEx(")", False)
            WriteUpNote("0.5", False)
            InsertStringEx("=" & Format(combinedStress, "0.00") & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("。", False)
            WriteSpaceEx(8, False)
            ' The 3-3 section is judged only on the combined stress. Its compressive value
            ' alone is printed but not tested.
            If combinedStress > allowCombined Then
                WriteW("由于吊钩3－3截面部分的综合应力" & Format(combinedStress, "0.00") & "(N/mm#2#),大于容许综合应力" & allowCombined & "(N/mm#2#),所以不满足要求!", False, True, True)
            Else
                WriteW("由于吊钩3－3截面部分的综合应力" & Format(combinedStress, "0.00") & "(N/mm#2#),不大于容许综合应力" & allowCombined & "(N/mm#2#),所以满足要求!", True, True, True)
            End If
        End If

        ' The round-ring section is independent of the hook section and uses only the ring
        ' inputs read above.
        If CDbl(getdata(FindValue("吊装工具圆形吊环计算", ""))) <> 0 Then
            ' The round-ring check has a single formula and a single comparison against allowRing.
            WriteT1("圆形吊环计算:", False)
            WriteSpaceEx(4, False)
            WriteT2("圆形吊环计算:", True)
            WriteSpaceEx(8, False)
            InsertStringEx("圆环的弯曲应力", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("0", False)
            InsertLineStringEx("按下式验算:", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.13.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertLineStringEx("式中: P──作用于圆环上的荷截，取 P=" & ringLoad & "N；", False)
            WriteSpaceEx(14, False)
            InsertStringEx("R", False)
            WriteDownNote("0", False)
            InsertStringEx("──环的中心圆半径，取 R", False)
            WriteDownNote("0", False)
            InsertLineStringEx("=" & ringRadius & "mm；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("d──圆环截面圆的直径，取 d=" & ringSectionDia & "mm；", False)
            WriteSpaceEx(14, False)
            InsertStringEx("[", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("0", False)
            InsertStringEx("]──圆环容许应力，取 [", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("0", False)
            InsertStringEx("]=" & allowRing & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("。", False)
            WriteSpaceEx(8, False)
            ' The stress grows with the cube of 1/d. For P=10000, R0=50 and d=20 it is
            ' 3.24×10000×50/8000 = 202.5 N/mm², while halving d to 10 gives 1620. A zero d makes
            ' the stress infinite, so the check fails.
            ringStress = 3.24 * ringLoad * ringRadius / ringSectionDia ^ 3
            InsertStringEx("经过计算得　", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("0", False)
            InsertStringEx("=3.24×" & ringLoad & "×" & ringRadius & "/" & ringSectionDia, False)
            WriteUpNote("3", False)
            ' ringStress is joined here without Format, while the verdict line formats it. The
            ' same stress can therefore appear as 202.5 on this line and 202.50 in the verdict.
            InsertStringEx("=" & ringStress & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("。", False)
            WriteSpaceEx(8, False)
            ' The comparison uses the unrounded ringStress against allowRing, with equality
            ' counted as passing.
            If ringStress > allowRing Then
                WriteW("由于圆环的弯曲应力" & Format(ringStress, "0.00") & "(N/mm#2#),大于圆环容许应力" & allowRing & "(N/mm#2#),所以不满足要求!", False, True, True)
            Else
                WriteW("由于圆环的弯曲应力" & Format(ringStress, "0.00") & "(N/mm#2#,不大于圆环容许应力" & allowRing & "(N/mm#2#),所以满足要求!", True, True, True)
            End If
        End If

        ' The one-piece ring section uses its own load, allowWholeRing and the bar properties.
        ' It shares no values with the other sections.
        If CDbl(getdata(FindValue("吊装工具整体吊环计算", ""))) <> 0 Then
            ' The whole-ring section computes P1, M1, M2 and P2 in turn. It then checks two
            ' stresses, the cross-bar midpoint and the diagonal bar, against the single allowance
            ' allowWholeRing.
            WriteT1("整体吊环计算:", False)
            WriteSpaceEx(4, False)
            WriteT2("整体吊环计算:", True)
            WriteSpaceEx(8, False)
            InsertStringEx("1.在横杆中点截面的弯矩M", False)
            WriteDownNote("1", False)
            InsertStringEx("和拉力P", False)
            WriteDownNote("1", False)
            InsertLineStringEx("按下式验算:", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.15.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertLineStringEx("其中:", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.16.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertLineStringEx("式中: P──作用于整体吊环上的荷截 P=" & wholeRingLoad & "N；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("l──横杆跨度，取 l=" & crossBarSpan & "mm；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("x──转角处到横杆中线的距离，取 x=" & cornerDist & "mm；", False)
            WriteSpaceEx(14, False)
            PowerBmp.InsertLaDing(app.path + "/", 1, False)
            InsertStringEx("──吊环两斜杆间的夹角,取 ", False)
            PowerBmp.InsertLaDing(app.path + "/", 1, False)
            InsertLineStringEx("=" & ringAngle & "度；", False)

            WriteSpaceEx(8, False)
            ' P1 is half the load times the tangent of half the included angle. For P=10000 and
            ' 60° this is 10000×tan(0.5233)/2 ≈ 2885 N. An angle of 0 gives P1=0, and M1 then
            ' reduces to Pl/6.
            tension1 = wholeRingLoad * Math.Tan(ringAngle * 3.14 / 180 / 2) / 2
            InsertStringEx("经过计算得 P", False)
            WriteDownNote("1", False)
            ' The angle is echoed in radians to two decimals, for example 1.05 for 60°, while the
            ' input line above shows degrees. The division by 2 is then written as text.
            InsertLineStringEx("=" & wholeRingLoad & "×tg(" & Format(ringAngle * 3.14 / 180, "0.00") & "/2)/2=" & Format(tension1, "0.00") & "N；", False)

            WriteSpaceEx(18, False)
            ' M1 combines the span term with the P1 eccentricity term. For P=10000, l=100 and
            ' x=20: 166666.67 + 2884.5×20 ≈ 224356.7 N·mm.
            moment1 = wholeRingLoad * crossBarSpan / 6 + tension1 * cornerDist
            ' M1 uses the unrounded P1, while the printed expression shows P1 to two decimals.
            InsertStringEx("M", False)
            WriteDownNote("1", False)
            InsertLineStringEx("=" & wholeRingLoad & "×" & crossBarSpan & "/6+" & Format(tension1, "0.00") & "×" & cornerDist & "=" & Format(moment1, "0.00") & "N.mm。", False)

            WriteSpaceEx(8, False)
            InsertStringEx("2.在吊环转角处截面中(A点)的弯矩M", False)
            WriteDownNote("2", False)
            InsertLineStringEx("按下式计算：", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.17.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            ' M2 is written to the report only. The checks below use M1, P1 and P2. For
            ' P=10000 and l=100, M2 = 76923.08 N·mm.
            moment2 = wholeRingLoad * crossBarSpan / 13
            ' M2 has no effect on any verdict, so an error in it changes only the printed figure.
            InsertStringEx("经过计算得 M", False)
            WriteDownNote("2", False)
            InsertLineStringEx("=" & wholeRingLoad & "×" & crossBarSpan & "/13=" & Format(moment2, "0.00") & "N.mm。", False)

            WriteSpaceEx(8, False)
            InsertStringEx("3.在斜杆中的拉力 P", False)
            WriteDownNote("2", False)
            InsertLineStringEx("按下式计算:", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.18.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            ' For 60° and P=10000, P2 = 10000/(2×0.8662) ≈ 5772. As the angle nears 180° the
            ' cosine nears zero and P2 grows without bound.
            tension2 = wholeRingLoad / (2 * Math.Cos(ringAngle * 3.14 / 180 / 2))
            InsertStringEx("经过计算得 P", False)
            WriteDownNote("2", False)
            ' As with P1, the angle is shown in radians before halving. At 180° the cosine is near
            ' zero and the printed P2 becomes a very large number.
            InsertLineStringEx("=" & wholeRingLoad & "/(2×cos(" & Format(ringAngle * 3.14 / 180, "0.00") & "/2))=" & Format(tension2, "0.00") & "N；", False)

            WriteSpaceEx(8, False)
            InsertStringEx("4.横杆中点截面的最大拉应力", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("1", False)
            InsertLineStringEx("按下式计算:", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.19.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertStringEx("式中: F", False)
            WriteDownNote("1", False)
            InsertStringEx("──横杆中点截面面积 F", False)
            WriteDownNote("1", False)
            InsertLineStringEx("=" & crossBarArea & "N；", False)
            WriteSpaceEx(14, False)
            ' W is echoed raw and is the divisor of the bending term. A zero W with a nonzero M1
            ' gives an infinite stress, which fails the check.
            InsertStringEx("W──横杆中点抗弯截面抵抗矩 W=" & crossBarModulus & "mm", False)
            WriteUpNote("3", False)
            InsertLineStringEx("；", False)

            WriteSpaceEx(8, False)
            ' Bending and axial stress at the cross-bar midpoint are summed. Both this check
            ' and the diagonal check use the same allowable value, allowWholeRing.
            crossBarStress = moment1 / crossBarModulus + tension1 / crossBarArea
            InsertStringEx("经过计算得到 ", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("1", False)
            ' The operands M1 and P1 are printed rounded, and F1 and W are printed raw. The stress
            ' itself uses every value unrounded.
            InsertStringEx("=" & Format(moment1, "0.00") & "/" & crossBarModulus & "+" & Format(tension1, "0.00") & "/" & crossBarArea & "=" & Format(crossBarStress, "0.00") & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("；", False)
            WriteSpaceEx(8, False)
            ' Passing requires the summed stress not to exceed allowWholeRing, with equality
            ' counted as passing.
            If crossBarStress > allowWholeRing Then
                WriteW("由于横杆中点截面的最大拉应力" & Format(crossBarStress, "0.00") & "(N/mm#2#),大于容许应拉力" & allowWholeRing & "(N/mm#2#),所以不满足要求!", False, True, True)
            Else
                WriteW("由于横杆中点截面的最大拉应力" & Format(crossBarStress, "0.00") & "(N/mm#2#),不大于容许应拉力" & allowWholeRing & "(N/mm#2#),所以满足要求!", True, True, True)
            End If

            WriteSpaceEx(8, False)
            InsertStringEx("5.斜杆中点截面的拉应力", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("2", False)

            InsertLineStringEx("按下式计算：", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.20.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertStringEx("式中: F", False)
            WriteDownNote("2", False)
            InsertStringEx("──横杆中点截面面积 F", False)
            WriteDownNote("2", False)
            InsertLineStringEx("=" & diagBarArea & "N；", False)
            WriteSpaceEx(8, False)
            ' The diagonal stress is axial only. For P2 ≈ 5772 N and a diagonal area of 100, it is
            ' 57.72 N/mm².
            diagBarStress = tension2 / diagBarArea
            InsertStringEx("经过计算得到 ", False)
            PowerBmp.InsertLaDing(app.path + "/", 9, False)
            WriteDownNote("2", False)
            InsertStringEx("=" & Format(tension2, "0.00") & "/" & diagBarArea & "=" & Format(diagBarStress, "0.00") & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("。", False)
            WriteSpaceEx(8, False)
            ' The diagonal bar is judged against the same allowWholeRing as the cross bar. The two
            ' verdicts are independent, so one can pass while the other fails.
            If diagBarStress > allowWholeRing Then
                WriteW("由于斜杆中点截面的拉应力" & Format(diagBarStress, "0.00") + "(N/mm#2#),大于容许应拉力" & allowWholeRing & "(N/mm#2#),所以不满足要求!", False, True, True)
            Else
                WriteW("由于斜杆中点截面的拉应力" & Format(diagBarStress, "0.00") + "(N/mm#2#),不大于容许应拉力" & allowWholeRing & "(N/mm#2#),所以满足要求!", True, True, True)
            End If

        End If

        ' The clip counts have no pass/fail test. Only the required numbers are printed.
        If CDbl(getdata(FindValue("吊装工具绳卡计算", ""))) <> 0 Then
            ' The clip section prints two required counts, one for each clip type, from the same P
            ' and T.
            WriteT1("绳卡计算:", False)
            WriteT2("绳卡计算:", True)
            WriteSpaceEx(8, False)
            InsertLineStringEx("1.马鞍式，抱合式绳卡数量可按下式计算:", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.21.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertStringEx("其中: n", False)
            WriteDownNote("1", False)
            InsertLineStringEx("──马鞍式，抱合式绳卡需用数量(个)；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("P──钢丝绳上所受综合计算荷载，取 P=" & ropeLoad & "(N)；", False)
            WriteSpaceEx(14, False)
            InsertLineStringEx("T──栓紧绳卡螺帽时，螺栓所受的力，取 T=" & boltForce & "(N)。", False)
            ' The printed count is n rounded up to the next whole number. With P=50000 and
            ' T=10000, n=4.1675, and 5 is printed. An n of 5.5 would print 6.
            calcValue = 1.667 * ropeLoad / (2 * boltForce)
            WriteSpaceEx(8, False)
            InsertStringEx("经计算得 n", False)
            WriteDownNote("1", False)
            ' Only the rounded-up count is printed, not the raw n. A zero T with a nonzero P gives
            ' an infinite n, and 0/0 gives NaN. CInt raises OverflowException in both cases, as it
            ' does for any n beyond the Int32 range.
            InsertLineStringEx("=1.667×" & ropeLoad & "/(2×" & boltForce & ")=" & CInt(Math.Ceiling(calcValue)) & "个；", False)

            WriteSpaceEx(8, False)
            InsertLineStringEx("2.骑马式绳卡数量可按下式计算:", False)
            WriteSpaceEx(25, False)
            PowerBmp.pow_InsertBmpFile(strBmpPath + "20.1.22.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertStringEx("其中: n", False)
            WriteDownNote("2", False)
            InsertLineStringEx("──骑马式绳卡需用数量(个)；", False)

            ' n is rounded up. With P=50000 and T=10000, n=12.5, and 13 is printed. An exact
            ' 15 prints 15. A zero T makes n infinite, and CInt
            ' then throws OverflowException.
            calcValue = 2.5 * ropeLoad / boltForce
            WriteSpaceEx(8, False)
            InsertStringEx("经计算得 n", True)
            WriteDownNote("2", True)
            ' The printed expression shows the raw P and T before the rounded count. For P=50000
            ' and T=10000 it reads 2.5×50000/10000=13.
            InsertLineStringEx("=2.5×" & ropeLoad & "/" & boltForce & "=" & CInt(Math.Ceiling(calcValue)) & "个。", True)

        End If
    End Sub

End Class
