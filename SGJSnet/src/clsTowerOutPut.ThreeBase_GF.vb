' Checks a three-pile tower crane foundation and writes its calculation report, all in one private
' method of the shared partial class. Inputs are looked up by key through Data.FindValue and
' Data.getdata. Loads, pile reactions, cap moments, steel areas and pile capacity are all computed
' into locals first, and only then is the report written section by section. A section counter
' numbers the headings in order, and each failed check clears the shared gblnOpt flag, which this
' method only ever sets to False. Optional sections appear only when their conditions hold: corner
' punching, pile reinforcement, uplift and the lattice column.
Imports DevExpress.Utils.Gesture
Imports DevExpress.XtraBars.Docking.Helpers
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports GarlaVik.VD5

Partial Public Class clsTowerOutPut
    Inherits ClsBK


    ''' <summary>
    ''' Takes no arguments. Everything it needs is read from Data by key, and everything it produces
    ''' goes to the report writers or to gblnOpt.
    ''' </summary>
    Private Sub ThreeBase_GF()

        Dim a11 As Double, a12 As Double, asTop As Double, beta11 As Double, beta12 As Double, betaHp As Double, c1 As Double, c2 As Double, endLayerThick As Double, lambda11 As Double, lambda12 As Double
        Dim endLayer As Integer, negMoment As Double, nlWork As Double, nlIdle As Double, capBottom As Double, capTop As Double, alphaSTop As Double, gammaSTop As Double, upliftCoef As Double, xiTop As Double

        Dim pileSpacing As Double, endArea As Double, windCoef As Double, fillRatio As Double, asBottom As Double, asComp As Double, asTension As Double, pileArea As Double, asMin As Double

        Dim reqArea As Double, capSteelArea As Double, pileSteelArea As Double, spareValue As Double, legToPile As Double, legToPile2 As Double, capWidth As Double, shearWidth As Double, betaZWork As Double, betaZ As Double, stripWidth As Double
        Dim unusedFlag As Boolean

        Dim towerWidth As Double
        ' pileDia and hollowDia are in metres, since they are multiplied by 1000 for millimetre
        ' geometry. cover is subtracted from a millimetre thickness when h0 is formed, so it is in
        ' millimetres.
        Dim pileDia As Double, hollowDia As Double, cover As Double, pileDepth As Double
        ' The soil arrays are filled from index 1 by the parsing loops, so element 0 keeps its
        ' default of 0 and each array holds up to 30 layers.
        Dim layerThick(30) As Double
        Dim sideSum As Double, accum As Double, capBarSpacing As Double, capBarDia As Double, pileBarDia As Double, burialDepth As Double, psiC As Double, totalSteel As Double
        Dim capFc As Double
        Dim pileFc As Double, idleHorizInput As Double, workHorizInput As Double, selfWeight As Double, workVertical As Double, buoyancy As Double
        Dim liftLoad As Double, capFt As Double, workHoriz As Double, idleHoriz As Double, idleVerticalInput As Double, workVerticalInput As Double, capFy As Double, pileFy As Double, capWeight As Double, pileWeight As Double
        Dim h0 As Double, capTopLevel As Double, waterLevel As Double, capThick As Double, leverHeight As Double, submergedThick As Double, latticeHeight As Double, craneHeight As Double, idx As Integer
        Dim resistFactor As Double, capLength As Double
        Dim pileRadius As Double, submergedPile As Double
        Dim calcLattice As Integer
        Dim isHollow As Integer
        Dim section As Integer, pileType As Integer, pileShape As Integer, resistMode As Integer
        Dim towerMoment As Double, negMomentDesign As Double, liftMoment As Double, workMoment As Double, idleMoment As Double, idleMomentInput As Double, workMomentInput As Double, posMomentDesign As Double, workWindMoment As Double, idleWindMoment As Double, posMoment As Double
        Dim pileCount As Integer, pileBarCount As Integer, calcMode As Integer

        Dim nkWork As Double, nkIdle As Double, nkMaxWork As Double, nkMaxIdle As Double, nkMinWork As Double, nkMinIdle As Double, qkMax As Double, qkMin As Double
        ' ra is typed Object, so the arithmetic, Format calls and comparisons on it are resolved
        ' at run time on the Double it holds.
        Dim endResist(30) As Double, sideResist(30) As Double, qskWork As Double, qskIdle As Double, concreteWeight As Double, minRatio As Double, soilWeight As Double, ra As Object, stirrupSpacing As Double
        Dim capGrade As String, pileGrade As String, capSteelGrade As String, pileSteelGrade As String, selectedSteel As String, listText As String, listText2 As String
        Dim soilNames(30) As String


        ' A value of 1 makes the directly entered working and idle loads replace the derived ones;
        ' any other value keeps the derived loads.
        calcMode = CInt(Int(Data.getdata(Data.FindValue("计算方式", ""))))

        ' These entered moments and forces, in kN·m and kN, are read in every mode but take effect
        ' only when calcMode is 1.
        workMomentInput = c2dbl(Data.getdata(Data.FindValue("工作状态倾覆力矩", "")))
        idleMomentInput = c2dbl(Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")))
        workVerticalInput = c2dbl(Data.getdata(Data.FindValue("工作状态竖向力", "")))
        workHorizInput = c2dbl(Data.getdata(Data.FindValue("工作状态水平力", "")))
        idleVerticalInput = c2dbl(Data.getdata(Data.FindValue("非工作状态竖向力", "")))
        idleHorizInput = c2dbl(Data.getdata(Data.FindValue("非工作状态水平力", "")))
        ' The chosen bar sizes, counts and spacing feed only the provided-area figures, never the
        ' required areas.
        pileBarDia = c2dbl(Data.getdata(Data.FindValue("三桩基础桩钢筋直径s", "")))
        pileBarCount = CInt(c2dbl(Data.getdata(Data.FindValue("三桩基础桩钢筋根数s", ""))))
        capBarDia = c2dbl(Data.getdata(Data.FindValue("三桩基础承台钢筋直径s", "")))
        capBarSpacing = c2dbl(Data.getdata(Data.FindValue("三桩基础承台钢筋间距s", "")))

        Dim perimeter As Double, shapeCoef As Double, heightCoef As Double, maxNk As Double, shearCapacity As Double, workWindPressure As Double, baseWindPressure As Double, wkWork As Double, wkIdle As Double
        Dim pileSpacingMm As Double

        ' Pile spacing is entered in metres. It is kept in millimetres here for the leg-distance
        ' and punching geometry, and converted back to metres as pileSpacing.
        pileSpacingMm = c2dbl(Data.getdata(Data.FindValue("三桩基础桩间距", ""))) * 1000
        pileDia = c2dbl(Data.getdata(Data.FindValue("三桩基础桩直径", "")))
        hollowDia = c2dbl(Data.getdata(Data.FindValue("三桩基础的空心桩的空心直径", "")))
        ' The cap side length, used as the side of the plan-area formula and in the punching and
        ' strip geometry.
        capWidth = c2dbl(Data.getdata(Data.FindValue("三桩基础承台长度或宽度", "")))

        capThick = c2dbl(Data.getdata(Data.FindValue("三桩基础承台厚度", "")))
        cover = c2dbl(Data.getdata(Data.FindValue("三桩基础保护层厚度", "")))

        towerWidth = c2dbl(Data.getdata(Data.FindValue("塔吊作用宽度", "")))
        craneHeight = c2dbl(Data.getdata(Data.FindValue("塔吊起重高度", "")))

        stirrupSpacing = c2dbl(Data.getdata(Data.FindValue("三桩基础承台箍筋间距", "")))

        selfWeight = c2dbl(Data.getdata(Data.FindValue("塔吊自重", "")))

        liftLoad = c2dbl(Data.getdata(Data.FindValue("最大起重荷载", "")))

        towerMoment = c2dbl(Data.getdata(Data.FindValue("三桩基础承台塔身弯矩", "")))

        liftMoment = c2dbl(Data.getdata(Data.FindValue("最大起重力矩", "")))
        burialDepth = c2dbl(Data.getdata(Data.FindValue("三桩基础基础埋深", "")))

        pileShape = CInt(Val(Data.getdata(Data.FindValue("三桩基础的桩形状", ""))))
        isHollow = CInt(Val(Data.getdata(Data.FindValue("三桩基础的桩是否空心", ""))))

        pileType = CInt(Val(Data.getdata(Data.FindValue("三桩基础桩型与工艺", ""))))
        capGrade = Data.getdata(Data.FindValue("三桩基础的承台混凝土标号", ""))
        capSteelGrade = Data.getdata(Data.FindValue("三桩基础钢筋级别s", ""))
        pileGrade = Data.getdata(Data.FindValue("三桩基础的混凝土标号", ""))
        pileSteelGrade = Data.getdata(Data.FindValue("三桩基础桩钢筋级别s", ""))
        ' The minimum steel ratio is entered as a percentage and stored as a fraction, so 0.65
        ' becomes 0.0065.
        minRatio = c2dbl(Data.getdata(Data.FindValue("三桩基础桩最小配筋率", ""))) / 100

        capTopLevel = c2dbl(Data.getdata(Data.FindValue("三桩基础承台顶面标高", "")))
        waterLevel = c2dbl(Data.getdata(Data.FindValue("三桩基础地下水位标高", "")))
        calcLattice = CInt(Data.getdata(Data.FindValue("三桩基础是否计算格构井架", "")))

        Dim alpha1 As Double, alphaS As Double, betaHs As Double, lambdaShear As Double, gammaS As Double, xi As Double

        ' FindValue returns -1 when a key is absent, so a project without lattice-column data gets
        ' a lattice height of zero.
        If Data.FindValue("格构柱格构柱高", "") <> -1 Then
            latticeHeight = c2dbl(Data.getdata(Data.FindValue("格构柱格构柱高", "")))
        Else
            latticeHeight = 0
        End If

        ' leverHeight is the arm for the horizontal force in the pile-reaction moments. It is the
        ' cap thickness, plus the lattice height when the lattice column is checked; for example,
        ' a 1.4 m cap and a 6 m lattice give 7.4 m.
        leverHeight = capThick
        If calcLattice = 1 Then leverHeight = capThick + latticeHeight

        ' The hollow flag read from input is overwritten here: any positive hollow diameter makes
        ' the pile hollow, and zero or a negative value makes it solid.
        If hollowDia > 0 Then
            isHollow = 1
        Else
            isHollow = 0
        End If

        ' Depth of cap below the water table, clamped to 0..capThick. Cap top at -1.0, water at
        ' -1.5 and a 1.4 m cap give 1.4-0.5 = 0.9 m. Water below the cap bottom gives a negative
        ' value, which becomes 0.
        submergedThick = Max(capThick - (capTopLevel - waterLevel), 0)
        submergedThick = Min(submergedThick, capThick)
        pileSpacing = pileSpacingMm / 1000
        ' pileCount is fixed at 3 and divides every vertical load below.
        pileCount = 3

        unusedFlag = False


        ' Without the wind-code keys a fixed set of coefficients is used. With them, the fill
        ' ratio, base pressure, both vibration factors, shape and height coefficients are all read
        ' from input.
        If Data.FindValue("塔吊规范基本风压", "") = -1 Then

            baseWindPressure = 0.3
            betaZ = 1.51
            betaZWork = 1.48
            shapeCoef = 1.95
            heightCoef = 1.7
            fillRatio = 0.4
        Else

            fillRatio = c2dbl(Data.getdata(Data.FindValue("塔吊前后片桁架平均充实率", "")))

            baseWindPressure = c2dbl(Data.getdata(Data.FindValue("塔吊规范基本风压", "")))

            betaZ = c2dbl(Data.getdata(Data.FindValue("塔吊规范风振系数", "")))

            betaZWork = c2dbl(Data.getdata(Data.FindValue("塔吊规范工作状态下风振系数", "")))

            shapeCoef = c2dbl(Data.getdata(Data.FindValue("塔吊规范塔吊体形系数", "")))
            heightCoef = c2dbl(Data.getdata(Data.FindValue("塔吊规范高度变化系数", "")))
        End If

        ' Horizontal distance in mm from a tower leg line to a pile line: half the spacing less
        ' half the tower width. A 3000 mm spacing and a 1.6 m tower give 1500-800 = 700 mm. This
        ' value is compared with h0 to decide whether corner punching is checked.
        legToPile = pileSpacingMm / 2 - towerWidth * 1000 / 2
        legToPile2 = legToPile
        stripWidth = pileDia * 1000
        windCoef = 1.2
        ' A fill ratio outside (0,1] falls back to 0.35, whether it came from input or from the
        ' defaults.
        If fillRatio <= 0 Or fillRatio > 1 Then fillRatio = 0.35
        ' The working-state wind pressure is fixed at 0.2 kN/m² whatever the input; only the idle
        ' state uses baseWindPressure.
        workWindPressure = 0.2
        concreteWeight = 25
        soilWeight = 17

        capLength = capWidth

        ' The idle base wind pressure is never taken below 0.35, so the 0.3 default is raised to
        ' 0.35.
        baseWindPressure = Max(0.35, baseWindPressure)

        ' Steel design strengths are looked up in yTable by grade string: capFy for the cap bars
        ' and pileFy for the pile bars.
        capFy = yTable.Getfy(capSteelGrade)
        pileFy = yTable.Getfy(pileSteelGrade)
        resistMode = CInt(Val(Data.getdata(Data.FindValue("三桩基础阻力输入方式", ""))))

        ' Mode 0 uses the entered resistances as they are. Any other mode halves them through
        ' resistFactor, which multiplies every side and end resistance in Ra and in the uplift
        ' sum.
        If resistMode = 0 Then
            resistFactor = 1
        Else
            resistFactor = 0.5
        End If

        ' Each comma list is split into 1-based entries. A list with more than 30 entries runs
        ' past the array bounds and raises an index error.
        listText = Data.getdata(Data.FindValue("三桩基础第i层土的厚度", ""))

        For idx = 1 To getNumStr(listText, ",")
            layerThick(idx) = Val(GetSubStr(listText, idx, ","))
        Next
        listText = Data.getdata(Data.FindValue("三桩基础极限侧阻力", ""))
        For idx = 1 To getNumStr(listText, ",")
            sideResist(idx) = Val(GetSubStr(listText, idx, ","))
        Next
        listText = Data.getdata(Data.FindValue("三桩基础极限端阻力", ""))

        For idx = 1 To getNumStr(listText, ",")
            endResist(idx) = Val(GetSubStr(listText, idx, ","))
        Next

        listText = Data.getdata(Data.FindValue("三桩基础土名称", ""))

        For idx = 1 To getNumStr(listText, ",")
            soilNames(idx) = GetSubStr(listText, idx, ",")
        Next

        ' alpha1 depends on the last two characters of the cap grade string, read as a number.
        ' "C30" gives 30 and alpha1 = 1. Grades of 80 and above give 0.94, and grades in between
        ' are passed to GetInsertValue with the points (50,1) and (80,0.94).
        If c2dbl(Microsoft.VisualBasic.Right(capGrade, 2)) <= 50 Then
            alpha1 = 1
        ElseIf c2dbl(Microsoft.VisualBasic.Right(capGrade, 2)) >= 80 Then
            alpha1 = 0.94
        Else
            alpha1 = CDbl(GetInsertValue(50, 1, 80, 0.94, c2dbl(Microsoft.VisualBasic.Right(capGrade, 2))))
        End If

        ' Concrete strengths are looked up by grade: compressive and tensile for the cap, and
        ' compressive only for the piles.
        capFc = yTable.GetFc(capGrade)
        capFt = yTable.GetFt(capGrade)
        pileFc = yTable.GetFc(pileGrade)
        ' Cap plus backfill weight. The factor 0.5×w×w×1.732/2 equals the w²×1.732/4 plan area
        ' printed in the report, and it is multiplied by the concrete and soil load per m². A 5 m
        ' side, a 1.4 m cap and no burial give 10.825×35 ≈ 378.9 kN.
        capWeight = 0.5 * capWidth * capWidth * 1.732 / 2 * (capThick * concreteWeight + burialDepth * soilWeight)
        ' Buoyancy uses the same plan area, the submerged thickness and 10 kN/m³ for water. It
        ' lowers only the minimum pile reactions and the net cap share used for the negative
        ' moment.
        buoyancy = 0.5 * capWidth * capWidth * 1.732 / 2 * submergedThick * 10
        ' Working wind pressure is wk = 0.8×betaZWork×shape×height×0.2. With the defaults this is
        ' 0.8×1.48×1.95×1.7×0.2 ≈ 0.785 kN/m². Then qsk = 1.2×0.785×0.4×tower width, so a 1.6 m
        ' tower gives about 0.603 kN/m.
        wkWork = 0.8 * betaZWork * shapeCoef * heightCoef * workWindPressure
        qskWork = windCoef * wkWork * fillRatio * towerWidth
        ' The wind line load is taken as uniform over craneHeight. The horizontal resultant is
        ' therefore qsk×H, and its moment at the foundation top is half of that times H.
        workHoriz = qskWork * craneHeight
        workWindMoment = 0.5 * workHoriz * craneHeight
        wkIdle = 0.8 * betaZ * shapeCoef * heightCoef * baseWindPressure
        ' The working moment adds 0.9 times the lift and wind moments to the tower moment, keeping
        ' its sign. The idle moment uses the absolute tower moment plus idle wind only.
        workMoment = towerMoment + 0.9 * (liftMoment + workWindMoment)
        qskIdle = windCoef * wkIdle * fillRatio * towerWidth
        idleHoriz = qskIdle * craneHeight
        idleWindMoment = 0.5 * idleHoriz * craneHeight
        idleMoment = CDbl(Abs(towerMoment) + idleWindMoment)
        workVertical = selfWeight + liftLoad
        ' In mode 1 the entered values replace the derived ones. selfWeight then carries the idle
        ' vertical force, which is what the idle reactions and the idle corner force use.
        If calcMode = 1 Then
            workMoment = workMomentInput
            idleMoment = idleMomentInput
            workVertical = workVerticalInput
            workHoriz = workHorizInput
            selfWeight = idleVerticalInput
            idleHoriz = idleHorizInput
        End If
        ' Distance from the pile group centre to each pile: s×1.732/3, the circumradius of the
        ' equilateral pile triangle. Along the moment axis one pile sits at r and two sit at -r/2,
        ' so the sum of squared distances is r²+2(r/2)².
        pileRadius = pileSpacing * 1.732 / 3
        nkIdle = (selfWeight + capWeight) / pileCount
        ' Pile reactions are N = (F+G)/3 ± (M + H×leverHeight)×r/Σx². With s = 3 m, r ≈ 1.732 and
        ' Σx² ≈ 4.5, so each 1000 kN·m adds about 385 kN to the front pile. Buoyancy is subtracted
        ' only in the minimum reactions.
        nkMaxIdle = (selfWeight + capWeight) / pileCount + (idleMoment + idleHoriz * leverHeight) * pileRadius / ((pileRadius ^ 2) + 2 * (pileRadius / 2) ^ 2)
        nkMinIdle = (selfWeight + capWeight - buoyancy) / pileCount - (idleMoment + idleHoriz * leverHeight) * pileRadius / ((pileRadius ^ 2) + 2 * (pileRadius / 2) ^ 2)
        nkWork = (workVertical + capWeight) / pileCount
        nkMaxWork = (workVertical + capWeight) / pileCount + (workMoment + workHoriz * leverHeight) * pileRadius / ((pileRadius ^ 2) + 2 * (pileRadius / 2) ^ 2)
        nkMinWork = (workVertical + capWeight - buoyancy) / pileCount - (workMoment + workHoriz * leverHeight) * pileRadius / ((pileRadius ^ 2) + 2 * (pileRadius / 2) ^ 2)
        ' Strip moment in the cap: (largest reaction less the pile's share of cap weight)×(s −
        ' 1.732×c/4)/3. A 700 kN reaction, a 108.25 kN share, s = 3 m and c = 1.6 m give
        ' 591.75×2.3072/3 ≈ 455.1 kN·m.
        posMoment = (Max(nkMaxIdle, nkMaxWork) - capWeight / pileCount) * (pileSpacing - 1.732 * towerWidth / 4) / 3
        ' A negative moment is formed only when the smallest reaction, net of the cap share after
        ' buoyancy, is below zero. Otherwise negMoment keeps its default of 0, and the top-steel
        ' calculation and its report lines are skipped.
        If Min(nkMinWork, nkMinIdle) - (capWeight - buoyancy) / pileCount < 0 Then
            negMoment = (Min(nkMinIdle, nkMinWork) - (capWeight - buoyancy) / pileCount) * (pileSpacing - 1.732 * towerWidth / 4) / 3
        End If

        ' Effective depth in mm: the cap thickness converted to mm, less cover. A 1.4 m cap with
        ' 50 mm cover gives 1350 mm.
        h0 = capThick * 1000 - cover

        ' Corner-pile punching is computed only when h0 is less than the leg-to-pile distance. The
        ' two distances are equal here, so both tests give the same result.
        If h0 < legToPile Or h0 < legToPile2 Then

            ' Corner-pile design forces apply the 1.35 factor, leave out the cap weight, and take
            ' the horizontal force at capThick rather than at leverHeight.
            nlWork = 1.35 * workVertical / pileCount + 1.35 * (workMoment + workHoriz * capThick) * pileRadius / ((pileRadius ^ 2) + 2 * (pileRadius / 2) ^ 2)
            nlIdle = 1.35 * selfWeight / pileCount + 1.35 * (idleMoment + idleHoriz * capThick) * pileRadius / ((pileRadius ^ 2) + 2 * (pileRadius / 2) ^ 2)
            ' c1 and c2 are the mm distances from the corner pile edges to the cap edge; a11 and
            ' a12 are the punching spans. A 5 m cap, s = 3 m, a 0.6 m pile and a 1.6 m tower give
            ' c1 = 1300, c2 ≈ 1259.8, a11 = 400 and a12 ≈ 547.3 mm.
            c1 = (capWidth * 1000 - pileSpacingMm) / 2 + pileDia * 1000 / 2
            c2 = (capWidth * 1000 - pileSpacingMm) / 2 + pileDia * 1000 / 2 * 1.732 / 2
            a11 = legToPile - pileDia * 1000 / 2
            a12 = (capWidth * 1.732 / 3 - towerWidth / 2) * 1000 * 1.732 / 2 - c2
            ' Span ratios are clamped to 0.25..1 before the coefficient is taken, so beta runs
            ' from 0.56/0.45 ≈ 1.244 down to 0.56/1.2 ≈ 0.467. With a11 = 400 and h0 = 650,
            ' lambda11 ≈ 0.615 and beta11 ≈ 0.687.
            lambda11 = a11 / h0
            lambda12 = a12 / h0
            lambda11 = Max(lambda11, 0.25)
            lambda12 = Max(lambda12, 0.25)
            lambda11 = Min(lambda11, 1)
            lambda12 = Min(lambda12, 1)
            beta11 = 0.56 / (lambda11 + 0.2)
            beta12 = 0.56 / (lambda12 + 0.2)

            ' betaHp is 1 up to 800 mm and (800/t)^0.25 between 800 and 2000 mm. The constant used
            ' from 2000 mm up equals (800/2000)^0.25, so the ranges join without a jump. A 1200 mm
            ' cap gives about 0.904.
            If capThick * 1000 <= 800 Then
                betaHp = 1
            ElseIf capThick * 1000 >= 2000 Then
                betaHp = 0.7952707287670506
            Else
                betaHp = (800 / (capThick * 1000)) ^ 0.25
            End If

            ' Capacities in kN. The products are in N (mm × N/mm² × mm) and are divided by 1000.
            ' Each is later compared with the larger of the working and idle corner forces.
            capBottom = beta11 * (2 * c1 + a11) * 1.732 / 3 * betaHp * capFt * h0 / 1000
            capTop = beta12 * (2 * c2 + a12) * 1.732 / 3 * betaHp * capFt * h0 / 1000
        End If

        maxNk = Max(nkMaxWork, nkMaxIdle)
        spareValue = 0

        ' The shear span ratio is the leg-to-pile clear distance over h0, clamped to 0.25..3. A
        ' 400 mm distance and h0 = 1350 give 0.296, so 1.75/(λ+1) ≈ 1.35.
        lambdaShear = (legToPile - pileDia * 1000 / 2) / h0

        If lambdaShear < 0.25 Then
            lambdaShear = 0.25
        ElseIf lambdaShear > 3 Then
            lambdaShear = 3
        End If
        shearWidth = 3.464 * (capWidth * 1.732 / 3 - towerWidth / 2) / 3 * 1000

        ' betaHs clamps h0 to 800..2000 mm before the fourth root, so it lies between about 0.795
        ' and 1.
        betaHs = ((800 / (Min(Max(800, h0), 2000))) ^ 0.25)

        shearCapacity = betaHs * (1.75 / (lambdaShear + 1)) * capFt * shearWidth * 1000 * h0
        shearCapacity /= 1000
        ' The strip width in the reinforcement formulas is capWidth×1.732/6 m, converted to mm
        ' where used. It replaces the pile-diameter width set earlier.
        stripWidth = capWidth * 1.732 / 6
        ' qkMax and qkMin are the governing reactions across both states. They drive the pile
        ' strength, capacity and uplift checks.
        qkMax = Max(nkMaxWork, nkMaxIdle)
        qkMin = Min(nkMinWork, nkMinIdle)
        posMomentDesign = 1.35 * posMoment
        negMomentDesign = 1.35 * negMoment
        ' Rectangular stress block: alphaS = M/(α1·fc·b·h0²) with M in N·mm, xi = 1−√(1−2αs),
        ' gammaS = 1−xi/2, and As = M/(gammaS·h0·fy). With M = 614.4 kN·m, fc = 14.3, b = 1443, h0
        ' = 1350 and fy = 360, αs ≈ 0.0163 and As ≈ 1275 mm². If alphaS exceeds 0.5, the root is
        ' taken of a negative number and the results become NaN.
        alphaS = posMomentDesign * 1000000 / (alpha1 * capFc * stripWidth * 1000 * h0 ^ 2)
        xi = 1 - ((1 - 2 * alphaS) ^ (0.5))
        gammaS = 1 - xi / 2
        asBottom = posMomentDesign * 1000000 / (gammaS * h0 * capFy)

        ' Top steel uses the magnitude of the negative design moment in the same formulas, and
        ' runs only when a negative moment was found.
        If negMomentDesign < 0 Then
            alphaSTop = -1 * negMomentDesign * 1000000 / (alpha1 * capFc * stripWidth * 1000 * h0 ^ 2)
            xiTop = 1 - ((1 - 2 * alphaSTop) ^ (0.5))
            gammaSTop = 1 - xiTop / 2
            asTop = -1 * negMomentDesign * 1000000 / (gammaSTop * h0 * capFy)
        End If
        ' The pile type index picks the forming factor that scales pileFc, both in the required
        ' area and in the compression steel. An unrecognised index gets 1.
        Select Case pileType
            Case 0 : psiC = 0.85
            Case 1, 2, 4 : psiC = 0.75

            Case 3 : psiC = 0.9

            Case Else : psiC = 1
        End Select
        ' Required section in mm²: 1.35×qkMax converted to N, over psiC×fc. With qkMax = 700 kN,
        ' fc = 14.3 and psiC = 0.85 this gives 945000/12.155 ≈ 77,746 mm², which is compared later
        ' with pileArea.
        reqArea = 1.35 * qkMax * 1000 / (pileFc * psiC)
        ' Section area in mm² from metre dimensions. Shape 0 is a circle and any other shape a
        ' square of side pileDia; a hollow pile loses a circular core either way. A solid 0.6 m
        ' circle gives about 282,743 mm².
        If pileShape = 0 Then
            If isHollow = 1 Then
                pileArea = PI * ((pileDia / 2) ^ 2 - (hollowDia / 2) ^ 2) * 1000000

            Else
                pileArea = PI * (pileDia / 2) ^ 2 * 1000000
            End If
        Else
            If isHollow = 1 Then
                pileArea = (pileDia * pileDia - PI * (hollowDia / 2) ^ 2) * 1000000

            Else
                pileArea = pileDia * pileDia * 1000000
            End If
        End If
        ' Compression steel is the design force in excess of the concrete share, divided by fy. It
        ' is negative when the concrete alone suffices, and the later Max with asMin then governs.
        If pileShape = 0 Then
            asComp = (1.35 * qkMax * 1000 - psiC * pileFc * pileArea) / pileFy

        Else
            asComp = (1.35 * qkMax * 1000 - psiC * pileFc * pileArea) / pileFy
        End If
        ' Tension steel is computed with the force still in kN, so it is multiplied by 1000
        ' wherever it is printed or compared.
        asTension = CDbl(Abs(1.35 * qkMin) / pileFy)
        asMin = minRatio * pileArea
        listText = Data.getdata(Data.FindValue("三桩基础第i层土的厚度", ""))
        pileDepth = CDbl(Data.getdata(Data.FindValue("三桩基础桩的入土深度", "")))
        accum = 0

        ' Walks the layer thicknesses until their running total reaches the embedment depth; that
        ' layer holds the pile tip, and endLayerThick is the depth reached inside it. Layers of 3,
        ' 5 and 4 m with a 10 m depth stop at layer 3 with 10−(12−4) = 2 m. If the layers total
        ' less than the depth, endLayer stays 0.
        For idx = 1 To getNumStr(listText, ",")
            accum += Val(GetSubStr(listText, idx, ","))
            If accum >= pileDepth Then
                endLayer = idx
                endLayerThick = pileDepth - (accum - Val(GetSubStr(listText, idx, ",")))
                Exit For
            End If
        Next
        ' End area and perimeter in metres for Ra: a circle for shape 0, a square otherwise. A
        ' hollow core is not deducted here.
        If pileShape = 0 Then
            endArea = PI * pileDia ^ 2 / 4
            perimeter = PI * pileDia
        Else
            endArea = pileDia * pileDia
            perimeter = 4 * pileDia
        End If

        sideSum = 0
        ' The side sum takes full thicknesses for layers above the tip and only the penetrated
        ' part of the tip layer. With endLayer 0 the loop does not run.
        For idx = 1 To endLayer
            If idx = endLayer Then
                sideSum += sideResist(endLayer) * resistFactor * endLayerThick
            Else
                sideSum += sideResist(idx) * resistFactor * layerThick(idx)
            End If
        Next
        ' Ra is end resistance × area plus perimeter × side sum, with resistFactor already applied
        ' to both.
        ra = endResist(endLayer) * resistFactor * endArea + sideSum * perimeter
        pileSteelArea = PI * pileBarDia * pileBarDia / 4 * pileBarCount
        ' Cap bars across the width: the integer part of the width in mm over the spacing, times
        ' one bar area. A 5000 mm width at 200 mm gives 25 bars; at 20 mm diameter that is about
        ' 7,854 mm².
        capSteelArea = PI * capBarDia * capBarDia / 4 * Int(capWidth * 1000 / capBarSpacing)
        ' From here on only report output follows, apart from the uplift sum and pile weight
        ' computed inside the uplift section.
        WriteTitle("塔吊三桩基础的计算书", False)

        WriteZW("    依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)。", True)
        ' section numbers the level-2 headings and is incremented before each one, so an optional
        ' section shifts the numbers of every section after it.
        section = 1
        WriteT2(Change2Num(section) & ". 参数信息", False)
        If calcMode = 1 Then
            InsertLineStringEx("本计算书参考塔吊说明书荷载参数进行验算。", False)
        Else
            InsertLineStringEx("本计算书依据塔吊规范JGJ187进行验算。", False)

        End If
        WriteParamInfo_Three()

        WriteZW("计算简图如下：", True)
        WriteZW("   ", False)
        ' The sketch file is chosen by pile shape, with shape 0 taking one figure and any other
        ' shape the second.
        If pileShape = 0 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.20.BMP", 100.0#, 100.0#, True)
        Else

            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.20f.BMP", 100, 100, True)
        End If


        section = section + 1
        WriteT2(Change2Num(section) & ". 荷载计算", False)
        ' Mode 1 prints the entered loads directly. Otherwise the self-weight, lift load and both
        ' wind derivations are written out with their coefficients.
        If calcMode = 1 Then '计算方式
            WriteT3("1. 塔机基础竖向荷载", False)
            InsertLineStringEx("1) 塔机工作状态竖向荷载标准值", False)
            WSpace(3)
            WriteS_U_D("F&k&=" & workVertical & "kN", True)
            InsertLineStringEx("2) 塔机非工作状态竖向荷载标准值", False)
            WSpace(3)
            WriteS_U_D("F&k&=" & selfWeight & "kN", True)

            InsertLineStringEx("3) 基础以及覆土自重标准值", False)
            WriteZW("   ", False)
            ' The weight text shows the soil term only when the burial depth is non-zero; the
            ' printed value is capWeight either way.
            If burialDepth = 0 Then
                WriteS_U_D("G&k&=" & capWidth & "×" & capWidth & "×1.732/4×" & Format(capThick, "0.00") & "×" & concreteWeight & "=" & capWeight & "kN", True)
            Else
                WriteS_U_D("G&k&=" & capWidth & "×" & capWidth & "×1.732/4×(" & Format(capThick, "0.00") & "×" & concreteWeight & "+" & burialDepth & "×" & soilWeight & ")=" & capWeight & "kN", True)
            End If

            ' The buoyancy formula is written only when part of the cap is submerged; otherwise
            ' the buoyancy is shown as zero.
            If submergedThick <> 0 Then
                WriteZW("   ", False)
                WriteS_U_D("承台受浮力：F&lk&=" & capWidth & "×" & capWidth & "×1.732/4×" & Format(submergedThick, "0.00") & "×10=" & Format(buoyancy, "0.00") & "kN", True)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True)
            End If
            WriteT3("2. 塔机基础水平荷载", False)
            InsertLineStringEx("1) 工作状态下塔机基础水平荷载标准值", False)
            WSpace(3)
            WriteS_U_D("F&vk& = " & Format(workHoriz, "0.00") & "kN", True)
            InsertLineStringEx("2) 非工作状态下塔机基础水平荷载标准值", False)
            WSpace(3)
            WriteS_U_D("F&vk& = " & Format(idleHoriz, "0.00") & "kN", True)

        Else
            WriteT3("1. 自重荷载及起重荷载", False)
            WriteZW("1) 塔机自重标准值", True)
            WriteS_U_D("   F&k1&=" & selfWeight & "kN", True)
            WriteZW("2) 基础以及覆土自重标准值", True)

            WriteZW("   ", False)

            If burialDepth = 0 Then
                WriteS_U_D("G&k&=" & capWidth & "×" & capWidth & "×1.732/4×" & Format(capThick, "0.00") & "×" & concreteWeight & "=" & capWeight & "kN", True)
            Else
                WriteS_U_D("G&k&=" & capWidth & "×" & capWidth & "×1.732/4×(" & Format(capThick, "0.00") & "×" & concreteWeight & "+" & burialDepth & "×" & soilWeight & ")=" & capWeight & "kN", True)
            End If
            If submergedThick <> 0 Then
                WriteZW("   ", False)

                WriteS_U_D("承台受浮力：F&lk&=" & capWidth & "×" & capWidth & "×1.732/4×" & Format(submergedThick, "0.00") & "×10=" & Format(buoyancy, "0.00") & "kN", True)
            Else

                WriteS_U_D("    承台受浮力：F&lk&=0", True)
            End If
            WriteZW("3) 起重荷载标准值", True)
            WriteZW("   ", False)
            WriteS_U_D("F&qk&=" & liftLoad & "kN", True)
            WriteZW("4) 塔机工作状态竖向荷载标准值", True)

            WriteS_U_D("    F&k& = F&k1&+F&qk&=" & workVertical & "kN", True)
            WriteZW("5) 塔机非工作状态竖向荷载标准值", True)
            WriteS_U_D("    F&k& = F&k1&" & selfWeight & "kN", True)

            WriteT3("2. 风荷载计算", False)
            WriteZW("1) 工作状态下塔机塔身截面对角线方向所受风荷载标准值", True)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (Wo=0.2kN/m#2#) ", True)
            WriteZW("   ", False)
            WriteS_U_D("W&k&", False)

            WriteS_U_D("=0.8×" & betaZWork & "×" & shapeCoef & "×" & heightCoef & "×0.2=" & Format(wkWork, "0.00") & "kN/m#2#", True)
            WriteZW("   ", False)
            WriteS_U_D("q&sk&", False)
            WriteZW("=" & windCoef & "×" & Format(wkWork, "0.00") & "×" & Format(fillRatio, "0.00") & "×" & towerWidth & "=" & Format(qskWork, "0.00") & "kN/m", True)
            WriteZW("b. 塔机所受风荷载水平合力标准值", True)
            WriteZW("   ", False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(qskWork, "0.00") & "×" & Format(craneHeight, "0.00") & "=" & Format(workHoriz, "0.00") & "kN", True)
            WriteZW("c. 基础顶面风荷载产生的力矩标准值", True)
            WriteZW("   ", False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(workHoriz, "0.00") & "×" & Format(craneHeight, "0.00") & "=" & Format(workWindMoment, "0.00") & "kN.m", True)
            WriteZW("2) 非工作状态下塔机塔身截面对角线方向所受风荷载标准值", True)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (本地区 Wo=" & Format(baseWindPressure, "0.00") & "kN/m#2#) ", True)
            WriteZW("   ", False)
            WriteS_U_D("W&k&", False)
            WriteS_U_D("=0.8×" & betaZ & "×" & shapeCoef & "×" & heightCoef & "×" & Format(baseWindPressure, "0.00") & "=" & Format(wkIdle, "0.00") & "kN/m#2#", True)
            WriteZW("   ", False)
            WriteS_U_D("q&sk&", False)
            WriteZW("=" & windCoef & "×" & Format(wkIdle, "0.00") & "×" & Format(fillRatio, "0.00") & "×" & towerWidth & "=" & Format(qskIdle, "0.00") & "kN/m", True)
            WriteZW("b. 塔机所受风荷载水平合力标准值", True)
            WriteZW("   ", False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(qskIdle, "0.00") & "×" & Format(craneHeight, "0.00") & "=" & Format(idleHoriz, "0.00") & "kN", True)
            WriteZW("c. 基础顶面风荷载产生的力矩标准值", True)
            WriteZW("   ", False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(idleHoriz, "0.00") & "×" & Format(craneHeight, "0.00") & "=" & Format(idleWindMoment, "0.00") & "kN.m", True)
        End If


        WriteT3("3. 塔机的倾覆力矩", False)
        ' The moment formulas are printed only for mode 0; other modes print the moment values
        ' alone.
        If calcMode = 0 Then '计算方式

            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k&=" & towerMoment & "+0.9×(" & liftMoment & "+" & Format(workWindMoment, "0.00") & ")=" & Format(workMoment, "0.00") & "kN.m", True)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k&=" & Abs(towerMoment) & "+" & Format(idleWindMoment, "0.00") & "=" & Format(idleMoment, "0.00") & "kN.m", True)

        Else
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True)
            InsertStringEx("   ", False)

            WriteS_U_D("M&k& = " & Format(workMoment, "0.00") & "kN.m", True)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k& = " & Format(idleMoment, "0.00") & "kN.m", True)
        End If
        section = section + 1
        WriteT2(Change2Num(section) & ". 桩竖向力计算", False)
        WriteZW("图中x轴的方向是随机变化的，设计计算时应按照倾覆力矩M最不利方向进行验算", True)
        WriteT3("1. 桩顶竖向力的计算", False)
        WriteZW("依据《建筑桩基技术规范》GJ94-2008的第5.1.1条", True)
        WriteZW("   ", False)

        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.2a.bmp", 100.0#, 100.0#, True)
        WriteS_U_D("其中  F&k&──作用于承台顶面的竖向力；", True)

        WriteZW("   ", False)
        WriteS_U_D("G&k&──桩基承台和承台上土自重标准值；", True)
        WriteZW("   ", False)
        InsertStringEx("M")
        WriteDownNote("xk", False)
        InsertStringEx(",M")
        WriteDownNote("yk")
        WriteZW("──荷载效应标准组合下，作用于承台底面，绕通过桩群形心的 x、y 轴的力矩； ", True)
        WriteZW("   ", False)
        InsertStringEx("x")
        WriteDownNote("i", False)
        InsertStringEx(",y")
        WriteDownNote("i")
        WriteZW("──单桩相对承台中心轴的XY方向距离(m)；", True)
        WriteZW("   ", False)
        InsertStringEx("N")
        WriteDownNote("ik")
        WriteZW("──荷载效应标准组合偏心竖向力作用下，第i基桩或复合基桩的竖向力(kN)。", True)
        WriteZW("经计算得:", True)

        WriteZW("桩顶竖向力最大压力设计值：", True)
        WriteZW("非工作状态下：", True)
        WriteZW("   ", False)
        ' The printed Mxk and reactions reproduce the values computed earlier, with leverHeight as
        ' h. The bracketed denominators spell out r²+2(r/2)² in terms of the spacing.
        WriteS_U_D("M&xk&=M&k&+F&vk&×h=" & Format(idleMoment, "0.00") & "+" & Format(idleHoriz, "0.00") & "×" & Format(leverHeight, "0.00") & "=" & Format(idleMoment + idleHoriz * leverHeight, "0.00") & " kN.m", True)
        WriteZW("   ", False)
        WriteS_U_D("N&k&=(F&k&+G&k&)/n=(" & selfWeight & "+" & Format(capWeight, "0.00") & ")/" & pileCount & "=" & Format(nkIdle, "0.00") & "kN", True)
        WriteZW("   ", False)
        WriteS_U_D("N&kmax&=(" & selfWeight & "+" & Format(capWeight, "0.00") & ")/" & pileCount & "+(" & Format(idleMoment + idleHoriz * leverHeight, "0.00") & "×" & pileSpacing & "×1.732/3)/[(" & pileSpacing & "×1.732/3)#2#+2×(" & pileSpacing & "×1.732/6)#2#]=" & Format(nkMaxIdle, "0.00") & "kN", True)
        WriteZW("   ", False)
        WriteS_U_D("N&kmin&=(" & selfWeight & "+" & Format(capWeight, "0.00") & "-" & buoyancy & ")/" & pileCount & "-(" & Format(idleMoment + idleHoriz * leverHeight, "0.00") & "×" & pileSpacing & "×1.732/3)/[(" & pileSpacing & "×1.732/3)#2#+2×(" & pileSpacing & "×1.732/6)#2#]=" & Format(nkMinIdle, "0.00") & "kN", True)
        WriteZW("工作状态下：", True)
        WriteZW("   ", False)
        WriteS_U_D("M&xk&=M&k&+F&vk&×h=" & Format(workMoment, "0.00") & "+" & Format(workHoriz, "0.00") & "×" & Format(leverHeight, "0.00") & "=" & Format(workMoment + workHoriz * leverHeight, "0.00") & " kN.m", True)
        WriteZW("   ", False)
        WriteS_U_D("N&k&=(F&k&+G&k&)/n=(" & workVertical & "+" & Format(capWeight, "0.00") & ")/" & pileCount & "=" & Format(nkWork, "0.00") & "kN", True)
        WriteZW("   ", False)
        WriteS_U_D("N&kmax&=(" & workVertical & "+" & Format(capWeight, "0.00") & ")/" & pileCount & "+(" & Format(workMoment + workHoriz * leverHeight, "0.00") & "×" & pileSpacing & "×1.732/3)/[(" & pileSpacing & "×1.732/3)#2#+2×(" & pileSpacing & "×1.732/6)#2#]=" & Format(nkMaxWork, "0.00") & "kN", True)
        WriteZW("   ", False)
        WriteS_U_D("N&kmin&=(" & workVertical & "+" & Format(capWeight, "0.00") & "-" & buoyancy & ")/" & pileCount & "-(" & Format(workMoment + workHoriz * leverHeight, "0.00") & "×" & pileSpacing & "×1.732/3)/[(" & pileSpacing & "×1.732/3)#2#+2×(" & pileSpacing & "×1.732/6)#2#]=" & Format(nkMinWork, "0.00") & "kN", True)
        WriteT3("2. 承台弯矩的计算", False)
        WriteZW("依据《建筑桩基技术规范》JGJ94-2008的第5.9.2条", True)
        WriteZW("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.21a.bmp", 100.0#, 100.0#, True)
        WriteZW("其中 M──通过承台形心至各边缘正交截面范围内板带的弯矩设计值(kN.m)；", True)
        WriteZW("   ", False)
        InsertStringEx("N", False)
        WriteDownNote("max", False)
        WriteZW("──不计承台及其上土重，三桩中最大基桩竖向力设计值(kN)； ", True)
        WriteZW("   ", False)
        InsertStringEx("s")
        WriteDownNote("a", False)
        WriteZW("──桩中心矩； ", True)
        WriteZW("   ", False)
        WriteZW("c──塔身宽度。 ", True)

        WriteZW("经过计算得到弯矩设计值：", True)
        ' The printed moments are the design values, 1.35 times the characteristic ones. The
        ' negative line appears under the same condition that set negMoment.
        InsertStringEx("最大正弯矩：M=1.35×(" & Format(Max(nkMaxIdle, nkMaxWork), "####0.00") & "-" & Format(capWeight / pileCount, "0.00"), False)
        WriteZW(")×(" & Format(pileSpacing, "####0.00") & "-1.732×" & Format(towerWidth, "0.00") & "/4)/3=" & Format(posMomentDesign, "####0.00") & "kN.m")
        If Min(nkMinIdle, nkMinWork) - (capWeight - buoyancy) / pileCount < 0 Then
            InsertStringEx("最大负弯矩：M=1.35×(" & Format(Min(nkMinIdle, nkMinWork), "####0.00") & "-" & Format((capWeight - buoyancy) / pileCount, "0.00"), False)
            WriteZW(")×(" & Format(pileSpacing, "####0.00") & "-1.732×" & Format(towerWidth, "0.00") & "/4)/3=" & Format(negMomentDesign, "####0.00") & "kN.m", True)
        End If
        WriteT3("3. 配筋计算", False)
        WriteZW("根据《混凝土结构设计规范》GB50010-2010第6.2.10条", True)
        WriteZW("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.1.bmp", 100.0#, 100.0#, False)
        WriteZW("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.2.bmp", 100.0#, 100.0#, False)
        WriteZW("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.3.bmp", 100.0#, 100.0#, False)
        WriteZW("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.4.bmp", 100.0#, 100.0#, True)
        InsertStringEx("式中 ", False)
        PowerBmp.InsertLaDing(app.path & "/", 1)
        WriteDownNote("1", False)
        InsertStringEx("──系数，当混凝土强度不超过C50时，", False)
        PowerBmp.InsertLaDing(app.path & "/", 1)
        WriteDownNote("1", False)
        WriteZW("取为1.0,当混凝土强度等级为C80时，", True)
        WriteZW("   ", False)
        PowerBmp.InsertLaDing(app.path & "/", 1)
        WriteDownNote("1", False)
        WriteZW("取为0.94,期间按线性内插法确定；", True)
        WriteZW("   ", False)
        InsertStringEx(" f")
        WriteDownNote("c", False)
        WriteZW("──混凝土抗压强度设计值；", True)
        WriteZW("   ", False)
        InsertStringEx(" h")
        WriteDownNote("0", False)
        WriteZW("──承台的计算高度。", True)
        WriteZW("   ", False)
        InsertStringEx(" f")
        WriteDownNote("y", False)
        InsertStringEx("──钢筋受拉强度设计值，f")
        WriteDownNote("y", False)
        InsertStringEx("=" & capFy & "N/mm")
        WriteUpNote("2", False)
        WriteZW("。", True)
        WriteZW("底部配筋计算: ", True)
        WriteZW("   ", False)
        PowerBmp.InsertLaDing(app.path & "/", 1)
        WriteDownNote("s", False)
        InsertStringEx("=" & Format(posMomentDesign, "0.00") & "×10")
        WriteUpNote("6", False)
        InsertStringEx("/(" & Format(alpha1, "0.000"), False)
        InsertStringEx("×" & Format(capFc, "0.000"), False)
        InsertStringEx("×" & Format(stripWidth * 1000, "0"), False)
        InsertStringEx("×" & h0, False)
        WriteUpNote("2", False)
        WriteZW(")=" & Format(alphaS, "0.000000"), True)
        WriteZW("   ", False)
        PowerBmp.InsertLaDing(app.path & "/", 8)
        InsertStringEx("=1-(1-2×" & Format(alphaS, "0.000000") & ")", False)
        WriteUpNote("0.5", False)
        WriteZW("=" & Format(xi, "0.000000"), True)
        WriteZW("   ", False)
        PowerBmp.InsertLaDing(app.path & "/", 3)
        WriteDownNote("s", False)
        InsertStringEx("=1-" & Format(xi, "0.000000"), False)
        WriteZW("/2=" & Format(gammaS, "0.000000"), True)
        WriteZW("", False)
        WriteS_U_D("计算所需配筋面积A&s&=" & Format(posMomentDesign, "0.00") & "×10#6#", False)
        InsertStringEx("/(" & Format(gammaS, "0.000000"), False)
        InsertStringEx("×" & Format(h0, "0.0"), False)
        InsertStringEx("×" & Format(capFy, "0.0"), False)
        WriteS_U_D(")=" & Format(asBottom, "####0.0") & "mm#2#", True)

        ' Passes the chosen cap bar diameter, spacing, cap width, provided area and required
        ' bottom area asBottom to the cap steel writer.
        y_WriteSteel_FangAn(capBarDia, capBarSpacing, capWidth, capSteelArea, asBottom)

        If negMomentDesign < 0 Then
            WriteZW("顶部配筋计算: ", True)
            WriteZW("   ", False)
            PowerBmp.InsertLaDing(app.path & "/", 1)
            WriteDownNote("s", False)
            InsertStringEx("=" & Format(-1 * negMomentDesign, "0.00") & "×10")
            WriteUpNote("6", False)
            InsertStringEx("/(" & Format(alpha1, "0.000"), False)
            InsertStringEx("×" & Format(capFc, "0.000"), False)
            InsertStringEx("×" & Format(stripWidth * 1000, "0"), False)
            InsertStringEx("×" & h0, False)
            WriteUpNote("2", False)
            WriteZW(")=" & Format(alphaSTop, "0.000000"), True)
            WriteZW("   ", False)
            PowerBmp.InsertLaDing(app.path & "/", 18)
            InsertStringEx("=1-(1-2×" & Format(alphaSTop, "0.000000") & ")", False)
            WriteUpNote("0.5", False)
            WriteZW("=" & Format(xiTop, "0.000000"), True)
            WriteZW("   ", False)
            PowerBmp.InsertLaDing(app.path & "/", 3)
            WriteDownNote("s", False)
            InsertStringEx("=1-" & Format(xiTop, "0.000000"), False)
            WriteZW("/2=" & Format(gammaSTop, "0.000000"), True)
            WriteZW("   ", False)
            WriteS_U_D("A&s&=" & Format(-1 * negMomentDesign, "0.00") & "×10#6#", False)
            InsertStringEx("/(" & Format(gammaSTop, "0.000000"), False)
            InsertStringEx("×" & Format(h0, "0.0"), False)
            InsertStringEx("×" & Format(capFy, "0.0"), False)
            WriteS_U_D(")=" & Format(asTop, "####0.0") & "mm#2#", True)
        End If


        section = section + 1
        WriteT2(Change2Num(section) & ". 承台受冲切验算", False)

        ' Uses the same condition as the punching calculation, so capBottom, capTop and the other
        ' punching values are printed only when they were computed.
        If h0 < legToPile Or h0 < legToPile2 Then
            WriteZW("依据塔机规范，塔机立柱对承台的冲切可不验算，本案只计算角桩对承台的冲切！", True)
            WriteZW("承台底部角桩受冲切的承载力可按下式验算：", True)
            WriteZW("   ", False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "33.0.1.bmp", 100.0#, 100.0#, True)
            WriteZW("   ", False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "33.0.2.bmp", 100.0#, 100.0#, True)
            WriteZW("承台顶部角桩受冲切的承载力可按下式验算：", True)
            WriteZW("   ", False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "33.0.3.bmp", 100.0#, 100.0#, True)
            WriteZW("   ", False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "33.0.4.bmp", 100.0#, 100.0#, True)
            WriteS_U_D("式中 N&l&──荷载效应基本组合时，不计承台以及其上土重的角桩桩顶的竖向力设计值；", True)
            WriteZW("   ", False)
            PowerBmp.InsertLaDing(app.path & "/", 2)
            WriteDownNote("11", False)
            InsertStringEx("，", False)
            PowerBmp.InsertLaDing(app.path & "/", 2)
            WriteDownNote("12")
            InsertStringEx("──角桩冲切系数；", False)
            PowerBmp.InsertLaDing(app.path & "/", 2)
            WriteDownNote("11", False)
            WriteZW("=0.56/(" & Format(lambda11, "0.000") & "+0.2)=" & Format(beta11, "0.000"), True)
            WriteZW("   ", False)
            PowerBmp.InsertLaDing(app.path & "/", 2)
            WriteDownNote("12", False)
            WriteZW("=0.56/(" & Format(lambda12, "0.000") & "+0.2)=" & Format(beta12, "0.000"), True)
            WriteZW("   ", False)
            WriteS_U_D("c&1&，c&2&──角桩内边缘至承台外边缘的水平距离；c&1&=" & c1 & "mm,c&2&=" & c2 & "mm", True)
            WriteZW("   ", False)

            WriteS_U_D("a&11&，a&12&──承台底角桩内边缘45度冲切线与承台顶面相交线至桩内边缘的水平距离；", True)
            WriteZW("   ", False)
            WriteS_U_D(" a&11&=" & a11 & "mm,a&12&=" & Format(a12, "0.00") & "mm", True)
            WriteZW("   ", False)
            PowerBmp.InsertLaDing(app.path & "/", 2)
            WriteDownNote("hp", False)
            InsertStringEx("──承台受冲切承载力截面高度影响系数；", False)
            PowerBmp.InsertLaDing(app.path & "/", 2)
            WriteDownNote("hp")
            WriteZW("=" & Format(betaHp, "0.000"), True)
            WriteZW("   ", False)
            WriteS_U_D("f&t&──承台混凝土抗拉强度设计值；f&t&=" & capFt & "N/mm#2#", True)
            WriteZW("   ", False)
            WriteS_U_D("h&0&──承台外边缘的有效高度；h&0&=" & h0 & "mm", True)
            WriteZW("   ", False)
            PowerBmp.InsertLaDing(app.path & "/", 7)
            WriteDownNote("11", False)
            InsertStringEx("，", False)
            PowerBmp.InsertLaDing(app.path & "/", 7)
            WriteDownNote("12", False)
            InsertStringEx("──角桩冲跨比，其值应满足0.25～1.0，取", False)
            PowerBmp.InsertLaDing(app.path & "/", 7)
            WriteDownNote("11", False)
            WriteS_U_D("=a&11&/h&0&=" & Format(lambda11, "0.0"), False)
            WriteZW("   ", False)
            PowerBmp.InsertLaDing(app.path & "/", 7)
            WriteDownNote("12", False)

            WriteS_U_D("=a&12&/h&0&=" & Format(lambda12, "0.0"), True)
            WriteS_U_D("工作状态下：", True)
            WriteZW("   ", False)
            WriteS_U_D("N&l&=1.35×" & workVertical & "/" & pileCount & "+1.35×(" & Format(workMoment + workHoriz * capThick, "0.00") & "×" & pileSpacing & "×1.732/3)/[(" & pileSpacing & "×1.732/3)#2#+2×(" & pileSpacing & "×1.732/6)#2#]=" & Format(nlWork, "0.00") & "kN", True)
            WriteS_U_D("非工作状态下：", True)
            WriteZW("   ", False)
            WriteS_U_D("N&l&=1.35×" & selfWeight & "/" & pileCount & "+1.35×(" & Format(idleMoment + idleHoriz * capThick, "0.00") & "×" & pileSpacing & "×1.732/3)/[(" & pileSpacing & "×1.732/3)#2#+2×(" & pileSpacing & "×1.732/6)#2#]=" & Format(nlIdle, "0.00") & "kN", True)
            WriteZW("底部角桩:", True)
            WriteZW("等式右边 " & Format(beta11, "0.000") & "×(2×" & c1 & "+" & a11 & ")×" & Format(betaHp, "0.000") & "×1.732/3×" & capFt & "×" & h0 & "/1000=" & Format(capBottom, "0.00") & "kN")
            ' Each corner check compares the larger of the working and idle corner forces with its
            ' capacity, and a failure clears gblnOpt.
            If Max(nlWork, nlIdle) <= capBottom Then
                WriteW("比较等式两边，所以", True)
                WriteW("满足要求!", True, True)
            Else
                WriteW("比较等式两边，所以", False)
                WriteW("底部角桩不满足要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZW("顶部角桩:", True)
            WriteZW("等式右边 " & Format(beta12, "0.000") & "×(2×" & c2 & "+" & Format(a12, "0") & ")×" & Format(betaHp, "0.000") & "×1.732/3×" & capFt & "×" & h0 & "/1000=" & Format(capTop, "0.00") & "kN")

            If Max(nlWork, nlIdle) <= capTop Then
                WriteW("比较等式两边，所以", True)
                WriteW("满足要求!", True, True)
            Else
                WriteW("比较等式两边，所以", False)
                WriteW("顶部角桩不满足要求!", False, True, True)
                gblnOpt = False
            End If
        Else
            WriteZW("角桩轴线位于塔机塔身柱的冲切破坏锥体以内，且承台高度符合构造要求，故可不进行承台角桩冲切承载力验算", True)
        End If

        section = section + 1
        WriteT2(Change2Num(section) & ". 桩身承载力验算", False)
        WriteZW("桩身承载力计算依据《建筑桩基技术规范》(JGJ94-2008)的第5.8.2条", True)
        InsertStringEx("根据第二步的计算方案可以得到桩的轴向压力设计值，", False)
        WriteZW("取其中最大值N=1.35×" & Format(qkMax, "0.00") & "=" & Format(1.35 * qkMax, "0.00") & "kN")
        WriteZW("桩顶轴向压力设计值应满足下面的公式：", True)
        WriteZW("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.6a.bmp", 100.0#, 100.0#, True)
        InsertStringEx("其中  ", False)
        PowerBmp.InsertLaDing(app.path & "/", 20)
        WriteS_U_D("&c&──基桩成桩工艺系数，取" & psiC, True)
        WriteZW("   ", False)
        WriteS_U_D("f&c&──混凝土轴心抗压强度设计值，f&c&=" & pileFc & "N/mm#2#；", True)
        WriteZW("   ", False)
        WriteS_U_D("A&ps&──桩身截面面积，A&ps&=" & Format(pileArea, "0.00") & "mm#2#。", True)
        ' When the section area is sufficient, the steel needed is the minimum steel or, if a pile
        ' is in tension, the larger of that and the tension steel. When the area is not
        ' sufficient, the reinforcement section below adds the compression steel.
        If reqArea <= pileArea Then
            If qkMin >= 0 Then
                WriteW("经过计算得到桩顶轴向压力设计值满足要求", True, True)
            End If
            If qkMin < 0 Then
                WriteZW("桩身受拉计算，依据《建筑桩基技术规范》JGJ94-2008 第5.8.7条 ", True)
                WriteZW("   ", False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9b.bmp", 100.0#, 100.0#, True)
                WriteS_U_D("受拉承载力计算，最大拉力 N=1.35×Q&kmin&=" & -Format(1.35 * qkMin, "0.00") & "kN", True)
                WriteS_U_D("经过计算得到受拉钢筋截面面积 A&s&=" & Format(asTension * 1000, "####0.000") & "mm#2#。", True)
                WriteS_U_D("由于桩的最小配筋率为" & Format(minRatio * 100, "0.00") & "%，计算得最小配筋面积为" & Format(asMin, "0") & "mm#2#", True)
                WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(Max(asMin, asTension * 1000), "0") & "mm#2#", True)
                totalSteel = Max(asMin, asTension * 1000)
            Else
                WriteS_U_D("由于桩的最小配筋率为" & Format(minRatio * 100, "0.00") & "%，计算得最小配筋面积为" & Format(asMin, "0") & "mm#2#", True)
                WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(asMin, "0") & "mm#2#", True)
                totalSteel = asMin
            End If
            WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(pileBarDia, "0.0") & "mm，钢筋根数" & Format(pileBarCount, "0"), True)
            WriteS_U_D("桩实际配筋面积为A&s0& = 3.14×" & Format(pileBarDia, "0") & "#2#/4 × " & Format(pileBarCount, "0") & "=" & Format(pileSteelArea, "0") & "mm#2#", True)
            ' Provided steel must strictly exceed the required total; equality is reported as not
            ' meeting the requirement.
            If totalSteel < pileSteelArea Then
                WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，应根据计算配筋面积配钢筋!", False, True, True)
                gblnOpt = False
            End If
            ' gSelectstrGJ is a semicolon list. When it is non-empty, its 7th entry, with the
            ' grade symbol applied by ReplaceGJFH, and its 8th entry are printed as the selected
            ' bars and their area.
            If gSelectstrGJ <> "" Then
                selectedSteel = ReplaceGJFH(GetSubStr(gSelectstrGJ, 7, ";"), pileSteelGrade)
                WriteS_U_D("桩纵向钢筋选择" & selectedSteel & "，实际配筋面积" & GetSubStr(gSelectstrGJ, 8, ";") & "mm#2#", True)
            End If
        Else
            WriteW("经过计算得到桩顶轴向压力设计值不满足要求,需桩配筋计算!", False, True)
            gblnOpt = False
        End If
        ' The reinforcement section appears only when the section area is insufficient, and then
        ' takes the largest of the minimum, compression and tension steel.
        If reqArea > pileArea Then
            section = section + 1
            WriteT2(Change2Num(section) & ". 桩配筋计算", False)
            WriteZW("依据《建筑桩基技术规范》(JGJ94-2008)第5.8.2条受压桩桩正截面受压承载力计算。", True)
            WriteZW("   ", False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9a.bmp", 100.0#, 100.0#, True)
            WriteS_U_D("其中  N──桩轴向压力设计值，N=1.35×Q&kmax&=" & Format(1.35 * qkMax, "0.00") & "kN；", True)
            WriteZW("   ", False)
            WriteS_U_D("f&c&──混凝土轴心抗压强度设计值，f&c&=" & pileFc & "N/mm#2#；", True)
            WriteZW("   ", False)
            WriteS_U_D("A&ps&──桩的截面面积，A&ps&=" & Format(pileArea, "0.00") & "mm#2#；", True)
            WriteZW("   ", False)
            WriteS_U_D("f'&y&──钢筋强度抗压强度设计值，f'&y&=" & pileFy & "N/mm#2#；", True)
            WriteZW("   ", False)
            WriteS_U_D("A'&s&──全部纵向钢筋截面面积。", True)
            ' The wording depends only on whether the working minimum reaction is non-negative;
            ' the value printed is asComp in both cases.
            If nkMinWork >= 0 Then
                WriteS_U_D("经过计算得到全部纵向钢筋截面面积 A'&s&", False)
            Else
                WriteS_U_D("经过计算得到纵向受压钢筋截面面积 A'&s&", False)
            End If
            WriteS_U_D("=" & Format(asComp, "####0.000") & "mm#2#。", True)


            If qkMin < 0 Then
                WriteZW("桩身受拉计算，依据《建筑桩基技术规范》JGJ94-2008 第5.8.7条 ", True)
                WriteZW("   ", False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9b.bmp", 100.0#, 100.0#, True)

                WriteS_U_D("受拉承载力计算，最大拉力 N=1.35×Q&kmin&=" & -Format(1.35 * qkMin, "0.00") & "kN", True)
                WriteS_U_D("经过计算得到受拉钢筋截面面积 A&s&=" & Format(asTension * 1000, "0.0") & "mm#2#", True)
            End If
            WriteS_U_D("由于桩的最小配筋率为" & Format(minRatio * 100, "0.00") & "%，计算得最小配筋面积为" & Format(asMin, "0") & "mm#2#", True)
            WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(Max(Max(asMin, asComp), asTension * 1000), "0") & "mm#2#", True)

            totalSteel = Max(Max(asMin, asComp), asTension * 1000)
            WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(pileBarDia, "0.0") & "mm，钢筋根数" & Format(pileBarCount, "0"), True)
            WriteS_U_D("桩实际配筋面积为A&s0& = 3.14×" & Format(pileBarDia, "0") & "#2#/4 × " & Format(pileBarCount, "0") & "=" & Format(pileSteelArea, "0") & "mm#2#", True)
            If totalSteel < pileSteelArea Then
                WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，应根据计算所需配筋面积配钢筋!", False, True, True)
                gblnOpt = False
            End If
            If gSelectstrGJ <> "" Then
                selectedSteel = ReplaceGJFH(GetSubStr(gSelectstrGJ, 7, ";"), pileSteelGrade)
                WriteS_U_D("桩纵向钢筋选择" & selectedSteel & "，实际配筋面积" & GetSubStr(gSelectstrGJ, 8, ";") & "mm#2#", True)
            End If
        End If

        section = section + 1

        WriteT2(Change2Num(section) & ". 桩竖向承载力计算", False)
        WriteZW("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.3和6.3.4条", True)
        ' The centric check compares Ra with the larger of the two centric reactions; the
        ' eccentric check compares 1.2Ra with qkMax.
        WriteS_U_D("轴心竖向力作用下，Q&k&=" & Format(Max(nkWork, nkIdle), "0.00") & "kN；偏心竖向力作用下，Q&kmax&=" & Format(qkMax, "0.00") & "kN", True)

        WriteZW("桩基竖向承载力必须满足以下两式：", True)
        WriteZW("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10e.bmp", 100.0#, 100.0#, True)
        WriteZW("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10f.bmp", 100.0#, 100.0#, True)
        WriteZW("单桩竖向承载力特征值按下式计算：", True)
        WriteZW("   ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10d.bmp", 100.0#, 100.0#, True)
        WriteS_U_D("其中 R&a&──单桩竖向承载力特征值；", True)
        WriteZW("   ", False)
        WriteS_U_D("q&sik&──第i层岩石的桩侧阻力特征值；按下表取值；", True)
        WriteZW("   ", False)
        WriteS_U_D("q&pa&──桩端端阻力特征值，按下表取值；", True)
        WriteZW("   ", False)
        WriteZW("u──桩身的周长，u=" & Format(perimeter, "0.00") & "m；", True)
        WriteZW("   ", False)
        WriteS_U_D("A&p&──桩端面积,取A&p&=" & Format(endArea, "0.00") & "m#2#；", True)
        WriteZW("   ", False)
        WriteS_U_D("l&i&──第i层土层的厚度,取值如下表；", True)
        WriteZW("厚度及侧阻力标准值表如下:", True)
        WriteTuTable_Three()
        WriteZW("由于桩的入土深度为" & pileDepth & "m,所以桩端是在第" & endLayer & "层土层。", True)

        WriteZW("最大压力验算:")
        ' These reads repeat the three-pile lists read earlier, for the printed Ra terms and the
        ' uplift sum. The end resistance and endLayerThick still come from the
        ' earlier lists.
        listText2 = Data.getdata(Data.FindValue("三桩基础第i层土的厚度", ""))

        For idx = 1 To getNumStr(listText2, ",")
            layerThick(idx) = Val(GetSubStr(listText2, idx, ","))
        Next
        listText2 = Data.getdata(Data.FindValue("三桩基础极限侧阻力", ""))
        For idx = 1 To getNumStr(listText2, ",")
            sideResist(idx) = Val(GetSubStr(listText2, idx, ","))
        Next

        listText2 = Data.getdata(Data.FindValue("三桩基础土名称", ""))

        For idx = 1 To getNumStr(listText2, ",")
            soilNames(idx) = GetSubStr(listText2, idx, ",")
        Next

        WriteZW("   ", False)

        WriteS_U_D("R&a&=" & Format(perimeter, "0.00") & "×(", False)
        ' The printed Ra terms list the full layers above the tip and then the tip layer with its
        ' penetrated thickness, matching how ra was summed.
        For idx = 1 To endLayer
            If idx <> endLayer Then
                InsertStringEx("" & layerThick(idx) & "×" & sideResist(idx) * resistFactor & "+", False)
            End If
        Next
        InsertStringEx("" & endLayerThick & "×" & sideResist(endLayer) * resistFactor, False)
        InsertStringEx(")", False)
        InsertStringEx("+" & Format(endResist(endLayer), "0.00") * resistFactor & "×" & Format(endArea, "0.00"), False)
        WriteZW("=" & Format(ra, "0.00") & "kN", True)
        ' A failure in either capacity check clears gblnOpt; both checks are always run.
        If ra >= Max(nkWork, nkIdle) Then
            WriteW("由于: Ra = " & Format(ra, "0.00") & " > Qk = " & Format(Max(nkWork, nkIdle), "0.00") & ",所以满足要求!", True, True)
        Else
            WriteW("由于: Ra = " & Format(ra, "0.00") & " < Qk = " & Format(Max(nkWork, nkIdle), "0.00") & ",最大压力验算不满足要求!", False, True, True)

            gblnOpt = False
        End If

        If 1.2 * ra >= qkMax Then
            WriteW("由于: 1.2Ra = " & Format(1.2 * ra, "0.00") & " > Qkmax = " & Format(qkMax, "0.00") & ",所以满足要求!", True, True)
        Else
            frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
            WriteW("由于: 1.2Ra = " & Format(1.2 * ra, "0.00") & " < Qkmax = " & Format(qkMax, "0.00") & ",最大压力验算不满足要求!", False, True, True)

            gblnOpt = False
        End If

        ' Uplift is checked only when some pile reaction is negative; otherwise a note states that
        ' all piles are in compression.
        If qkMin < 0 Then
            section = section + 1
            WriteT2(Change2Num(section) & ". 桩的抗拔承载力验算", False)
            WriteZW("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.5条", True)
            WriteS_U_D("偏心竖向力作用下，Q&kmin&=" & Format(qkMin, "0.00") & "kN", True)
            WriteZW("桩基竖向承载力抗拔必须满足以下两式：", True)
            WriteZW("   ", False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10g.bmp", 100.0#, 100.0#, True)
            WriteZW("   ", False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10h.bmp", 100.0#, 100.0#, True)
            InsertStringEx("式中  G")
            WriteDownNote("p", False)
            WriteZW("──桩身的重力标准值，水下部分按浮重度计；", True)
            WriteZW("   ", False)
            PowerBmp.InsertLaDing(app.path & "/", 7)
            WriteDownNote("i", False)
            WriteZW("──抗拔系数；", True)
            WriteZW("   ", False)
            WriteS_U_D("R&a&=" & Format(perimeter, "0.00") & "×(", False)
            accum = 0
            ' The uplift coefficient starts from the depth-to-diameter ratio: below 20 gives 0.5,
            ' otherwise 0.7. It is replaced when the layer's soil name exactly matches one of the
            ' listed names.
            For idx = 1 To endLayer
                If pileDepth / pileDia < 20 Then
                    upliftCoef = 0.5
                Else
                    upliftCoef = 0.7
                End If

                Select Case soilNames(idx)
                    Case "粘性土"
                        If pileDepth / pileDia < 20 Then
                            upliftCoef = 0.7
                        Else
                            upliftCoef = 0.75
                        End If
                    Case "粉土或砂土"
                        If pileDepth / pileDia < 20 Then
                            upliftCoef = 0.7
                        Else
                            upliftCoef = 0.75
                        End If
                    Case "非饱和粘性土"
                        If pileDepth / pileDia < 20 Then
                            upliftCoef = 0.7
                        Else
                            upliftCoef = 0.75
                        End If
                    Case "松散粉土"
                        If pileDepth / pileDia < 20 Then
                            upliftCoef = 0.7
                        Else
                            upliftCoef = 0.75
                        End If
                    Case "砂类土中挤土群桩"
                        If pileDepth / pileDia < 20 Then
                            upliftCoef = 0.5
                        Else
                            upliftCoef = 0.6
                        End If
                    Case "密实粉土"
                        If pileDepth / pileDia < 20 Then
                            upliftCoef = 0.7
                        Else
                            upliftCoef = 0.75
                        End If
                    Case "砂类土中的群桩"
                        If pileDepth / pileDia < 20 Then
                            upliftCoef = 0.5
                        Else
                            upliftCoef = 0.7
                        End If
                End Select
                ' Layers above the tip are summed inside the loop. The tip layer is added after it
                ' with upliftCoef as left by the last pass, which is the tip layer's own
                ' coefficient.
                If idx <> endLayer Then
                    InsertStringEx("" & Format(upliftCoef, "0.000") & "×" & layerThick(idx) & "×" & sideResist(idx) * resistFactor & "+", False)
                    accum = accum + layerThick(idx) * sideResist(idx) * resistFactor * upliftCoef
                End If

            Next
            InsertStringEx("" & Format(upliftCoef, "0.000") & "×" & endLayerThick & "×" & sideResist(endLayer) * resistFactor, False)
            accum = accum + endLayerThick * sideResist(endLayer) * resistFactor * upliftCoef
            ' The coefficient-weighted side sum times the perimeter gives the uplift side
            ' resistance in kN. With 0.7 throughout, 0.7×(3×40+5×50+2×60) = 343, and a 0.6 m round
            ' pile (u ≈ 1.885) gives about 646.5 kN.
            accum = accum * perimeter
            WriteZW(")=" & Format(accum, "####0.000") & "kN", True)
            WriteZW("   ", False)
            ' Submerged pile length is the pile length below the water table, capped at the pile
            ' length and floored at 0. A 1.4 m cap, a 10 m pile and a cap top 0.5 m above water
            ' give min(10.9, 10) = 10 m.
            submergedPile = Min(capThick + pileDepth - (capTopLevel - waterLevel), pileDepth)
            If submergedPile < 0 Then
                submergedPile = 0
            End If
            ' Pile weight uses 25 kN/m³ over its length less 10 kN/m³ over the submerged part,
            ' with pileArea converted from mm² to m².
            pileWeight = pileArea / 1000000 * pileDepth * 25 - pileArea / 1000000 * submergedPile * 10
            InsertStringEx("G")
            WriteDownNote("p", False)
            If submergedPile <> 0 Then
                WriteZW("=" & Format(pileArea / 1000000, "0.000") & "×(" & pileDepth & "×25-" & submergedPile & "×10)=" & Format(pileWeight, "0.000") & "kN", True)
            Else
                WriteZW("=" & Format(pileArea / 1000000, "0.00") & "×" & pileDepth & "×25=" & Format(pileWeight, "0.000") & "kN", True)
            End If
            ' Uplift passes when pile weight plus uplift side resistance reaches the magnitude of
            ' the most negative reaction.
            If pileWeight + accum >= Abs(qkMin) Then
                WriteW("由于:  " & Format(accum, "0.00") & "+" & Format(pileWeight, "0.00") & " >= " & Format(Abs(qkMin), "0.00"), True, False)
                WriteW("   满足要求!", True, True)
            Else
                WriteW("由于:  " & Format(accum, "0.00") & "+" & Format(pileWeight, "0.00") & " < " & Format(Abs(qkMin), "0.00"), False, False, True)

                WriteW("   抗拔承载力不满足要求!", False, True, True)
                gblnOpt = False
            End If

        Else
            section = section + 1

            WriteT2(Change2Num(section) & ". 桩的抗拔承载力验算", False)
            WriteZW("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.5条", True)
            WriteS_U_D("偏心竖向力作用下，Q&kmin&=" & Format(qkMin, "0.00") & "kN ", True)
            WriteS_U_D("由于Q&kmin& > 0，所以所有桩都为受压作用，无需验收桩的抗拔承载力。", True)

        End If

        ' With the lattice column enabled, WriteSection_GG receives the design axial force
        ' 1.35×qkMax and the cap thickness. The reactions above already included the lattice
        ' height through leverHeight.
        If calcLattice = 1 Then '进行格构柱验算
            section = section + 1
            WriteT2(Change2Num(section) & ". 桩式基础格构柱计算", False)
            WriteZW("依据《钢结构设计标准》(GB50017-2017)。", True)
            WriteSection_GG(qkMax * 1.35, capThick)


        End If

    End Sub


End Class
