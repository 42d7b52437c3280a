' Writes the calculation report for a guyed gantry frame with lattice steel columns: it reads
' every design input from Data, computes forces and stresses for each cable level, then writes
' titled sections with text, formula images and pass/fail verdicts. Results are first built as
' comma-separated strings, one entry per cable level in descending cable index, and the report
' sections later read them back by position, so all computation must finish before any writing
' starts. Inside the calculations forces are in N and lengths in mm, divided by 1000 only where
' values are printed in kN or m. Section properties and stability factors come from yTable, and
' any failed check sets gblnOpt to False.
Partial Public Class clsSuspendLoadOutPut
    Inherits ClsBK

    ''' <summary>
    ''' Everything is done in one pass. All inputs are read and every per-level result is stored
    ''' before the first heading is written, because the writing code depends on the result strings
    ''' already holding every level.
    ''' </summary>
    Private Sub WriteLongMenJS()
        Dim stressValue As Double
        Dim limbArea, lacingArea, totalLacingArea, totalArea, loadUnevenFactor, sideLength, stepDistance, tempValue, lacingLegWidth, lacingThickness, limbLegWidth, limbThickness, designStrength, pulleyFactor, ropeForce, allowableRopeForce, steelStrength, basketLoad, frameWeight, frameHeight As Double
        Dim cableIndex As Integer
        Dim inertiaX, inertiaY, lacingRadiusX, lacingRadiusY, limbInertiaX, limbInertiaY, limbRadiusX, limbRadiusY As Double
        Dim innerIndex As Integer
        Dim dynamicFactor, ropeSafetyFactor, basketLength, basketWidth As Double
        Dim lacingScheme, limbSectionType, sectionNo, columnSectionForm, steelGrade, lacingSectionType As Integer
        Dim bendingMoment, bendingMomentY, lacingForce, eulerForce As Double
        Dim cableCount As Integer
        Dim basketWeight, windLoad, maxLiftLoad, ropeTension As Double
        ' Each of these strings holds one comma-separated value per cable level, appended in
        ' descending cable index. Position p therefore belongs to height index cableCount − p + 1;
        ' with three cables, index 3 is position 1.
        Dim cableHeights, limbModel, axialForces, horizontalLacingForces, diagonalLacingForces, cableDesignForces, cableSelfWeights, crossShears, lacingModel, strengthStresses, horizontalLacingStresses, limbStresses, stabilityStresses As String
        Dim diagonalLacingStresses As String = ""
        cableSelfWeights = ""
        axialForces = ""
        horizontalLacingForces = ""
        diagonalLacingForces = ""
        crossShears = ""
        strengthStresses = ""
        horizontalLacingStresses = ""
        stabilityStresses = ""
        horizontalLacingStresses = ""
        limbStresses = ""
        ' Weights and the frame height are multiplied by 1000, turning kN into N and m into mm;
        ' step and side length also become mm. The basket dimensions, pulley factor and wind load
        ' keep their entered units.
        frameWeight = c2dbl(Data.getdata(Data.FindValue("龙门架龙门架自重", ""))) * 1000
        maxLiftLoad = c2dbl(Data.getdata(Data.FindValue("龙门架最大起重荷载", ""))) * 1000
        basketWeight = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮自重", ""))) * 1000
        frameHeight = c2dbl(Data.getdata(Data.FindValue("龙门架架设高度", ""))) * 1000
        stepDistance = c2dbl(Data.getdata(Data.FindValue("龙门架龙门架步距", ""))) * 1000
        sideLength = c2dbl(Data.getdata(Data.FindValue("龙门架三角形边长", ""))) * 1000
        basketLength = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮尺寸长", "")))
        basketWidth = c2dbl(Data.getdata(Data.FindValue("龙门架吊篮尺寸宽", "")))
        pulleyFactor = c2dbl(Data.getdata(Data.FindValue("龙门架滑轮组引出绳拉力系数", "")))
        windLoad = c2dbl(Data.getdata(Data.FindValue("龙门架风荷载", "")))
        Dim actualShear, calculatedShear, windPressure, sectionModulus, netModulusX, netModulusY, limbCentroid As Double
        Dim cableAngle As Double = c2dbl(Data.getdata(Data.FindValue("龙门架揽风绳与井架夹角", "")))
        loadUnevenFactor = c2dbl(Data.getdata(Data.FindValue("龙门架缆风绳之间的荷载不均匀系数", "")))
        ' The cable count is truncated to a whole number. Every per-level loop runs from this
        ' count down to 1, so a count of zero leaves all result strings empty.
        cableCount = CInt(Int(Val(Data.getdata(Data.FindValue("龙门架缆风绳道数", ""))))) '缆风绳道数
        ropeSafetyFactor = c2dbl(Data.getdata(Data.FindValue("龙门架缆风绳试用安全系数", "")))
        ' A comma-separated list of heights in metres, read item by item with GetSubStr using
        ' indexes 1 to cableCount.
        cableHeights = Data.getdata(Data.FindValue("龙门架缆风绳的高度", ""))
        limbSectionType = CInt(Val(Data.getdata(Data.FindValue("龙门架立杆截面特征", ""))))
        limbModel = Data.getdata(Data.FindValue("龙门架立杆工字钢型号", ""))
        lacingScheme = CInt(Val(Data.getdata(Data.FindValue("龙门架缀条方案", ""))))
        lacingSectionType = CInt(Val(Data.getdata(Data.FindValue("龙门架缀条截面特征", ""))))
        lacingModel = Data.getdata(Data.FindValue("龙门架缀条工字钢型号", ""))
        ' One is added to the selected steel grade before it is passed to yTable.GetSteelφ for
        ' every stability-factor lookup.
        steelGrade = CInt(Int(Val(Data.getdata(Data.FindValue("龙门架钢材", "")))) + 1)
        columnSectionForm = CInt(Int(Val(Data.getdata(Data.FindValue("格构柱截面形式", ""))))) '格构柱截面形式
        Dim equivalentSlenderness, slenderness, stabilityFactor As Double
        ' For section types other than 3, the limb properties come from the steel table by model
        ' name; type 3 instead parses the model text.
        If limbSectionType <> 3 Then
            limbArea = yTable.GetModelSteelA(limbModel)
            limbRadiusX = yTable.GetModelSteelHuiZhuan(limbModel)
            limbRadiusY = yTable.GetModelSteelHuiZhuanY(limbModel)
            limbInertiaX = yTable.GetModelSteelGuanXinJu(limbModel)
            limbInertiaY = yTable.GetModelSteelGuanXinJuY(limbModel)
            limbCentroid = yTable.GetModelSteelZhongXin(limbModel)
        Else
            ' 角钢
            limbLegWidth = c2dbl(GetSubStr(limbModel, 1, "×"))
            ' The first "×"-separated number read above and this second one feed the formulas
            ' below as outer size D and wall thickness t.
            limbThickness = c2dbl(GetSubStr(limbModel, 2, "×"))
            ' These are the formulas of a hollow circular section with d = D − 2t: area π(D² −
            ' d²)/4, inertia π(D⁴ − d⁴)/64 and radius of gyration √(D² + d²)/4. Example 48×3.5: d
            ' = 41, area ≈ 489.3 mm², radius ≈ 15.78 mm.
            limbArea = (PI * limbLegWidth ^ 2 / 4) - (PI * (limbLegWidth - 2 * limbThickness) ^ 2 / 4)
            limbInertiaY = (limbLegWidth ^ 4 - (limbLegWidth - 2 * limbThickness) ^ 4) * PI / 64
            ' The round section has equal properties about both axes, so X copies Y here and the
            ' radius below serves both axes.
            limbInertiaX = limbInertiaY
            limbRadiusX = Math.Sqrt((limbLegWidth * limbLegWidth) + ((limbLegWidth - 2 * limbThickness) * (limbLegWidth - 2 * limbThickness))) / 4
            limbRadiusY = limbRadiusX
            ' The centroid distance is half the outer size; the four-limb parallel-axis term uses
            ' it.
            limbCentroid = limbLegWidth / 2
        End If

        ' Lacing members follow the same rule: table lookup unless the section type is 3, in which
        ' case the hollow-circle formulas give area and radius. No inertia is computed for lacing.
        If lacingSectionType <> 3 Then
            lacingArea = yTable.GetModelSteelA(lacingModel)
            lacingRadiusX = yTable.GetModelSteelHuiZhuan(lacingModel)
            lacingRadiusY = yTable.GetModelSteelHuiZhuanY(lacingModel)
        Else
            ' 角钢
            lacingLegWidth = c2dbl(GetSubStr(lacingModel, 1, "×"))
            lacingThickness = c2dbl(GetSubStr(lacingModel, 2, "×"))
            lacingArea = (PI * lacingLegWidth ^ 2 / 4) - (PI * (lacingLegWidth - 2 * lacingThickness) ^ 2 / 4)
            lacingRadiusX = Math.Sqrt(lacingLegWidth * lacingLegWidth + (lacingLegWidth - 2 * lacingThickness) * (lacingLegWidth - 2 * lacingThickness)) / 4
            lacingRadiusY = lacingRadiusX
        End If

        ' Form 0 is treated as four limbs and any other value as three. Lacing scheme 0 counts one
        ' lacing member per face, otherwise two per face. totalArea is limbs plus lacing, so
        ' totalArea − totalLacingArea is the limb area used later. Example: limbs 489.3 mm²,
        ' lacing 300 mm², form 0, scheme 1 give 4357.2 and 2400 mm².
        If columnSectionForm = 0 Then
            If lacingScheme = 0 Then
                totalArea = 4 * limbArea + lacingArea * 4
                totalLacingArea = lacingArea * 4
            Else
                totalArea = 4 * limbArea + lacingArea * 2 * 4
                totalLacingArea = lacingArea * 4 * 2
            End If

        Else
            If lacingScheme = 0 Then
                totalArea = 3 * limbArea + lacingArea * 3
                totalLacingArea = lacingArea * 3
            Else
                totalArea = 3 * limbArea + lacingArea * 2 * 3
                totalLacingArea = lacingArea * 3 * 2
            End If
        End If

        ' Fixed bending moments about the two axes. Both enter the strength stresses, and
        ' bendingMoment also enters the stability stress of every level.
        bendingMoment = 10 ^ 6
        bendingMomentY = 0.12
        If columnSectionForm = 0 Then
            ' Square four-limb section: each limb adds its larger own inertia plus the
            ' parallel-axis term A·(a/2 − c)², where a is the side length and c the limb centroid.
            ' The net modulus divides by the half-side distance to the outer fibre.
            inertiaX = 4 * (Max(limbInertiaX, limbInertiaY) + limbArea * (sideLength / 2 - limbCentroid) ^ 2)
            inertiaY = inertiaX
            netModulusX = 2 * inertiaX / sideLength
            netModulusY = netModulusX
        Else
            ' Triangular section: a√3/6 is the distance from an equilateral triangle's centroid to
            ' a side. The Y inertia uses two limbs at a/2, and its modulus divides by a√3/3, the
            ' centroid-to-vertex distance.
            inertiaX = 3 * limbInertiaX + 6 * limbArea * (sideLength * Math.Sqrt(3) / 6) ^ 2
            inertiaY = 3 * limbInertiaY + 2 * limbArea * (sideLength / 2) ^ 2
            netModulusX = 2 * inertiaX / sideLength
            netModulusY = inertiaY / (Math.Sqrt(3) * sideLength / 3)
        End If

        ' Both the design strength and the value inside √(f/235) are 205 N/mm². Every pass/fail
        ' check below compares a stress with designStrength using a strict "<".
        designStrength = 205
        steelStrength = 205 'fcd   设计强度
        windPressure = windLoad
        ' A comma-separated list of values in kN, read only by the guy-rope section at the end.
        cableDesignForces = "10,15"
        dynamicFactor = 1.2
        ' Basket load is the dynamic factor 1.2 times basket self-weight plus maximum lift, in N;
        ' the rope tension is the pulley factor times that load.
        basketLoad = dynamicFactor * (basketWeight + maxLiftLoad)
        ropeTension = pulleyFactor * basketLoad
        ' Calculated shear uses the limb area only (total minus lacing): V = f·A·√(f/235)/85. With
        ' f = 205 and A = 1957.2 mm², √(205/235) ≈ 0.934 and V ≈ 4408.7 N.
        calculatedShear = designStrength * (totalArea - totalLacingArea) * Math.Sqrt(steelStrength / 235) / 85
        ' Wind shear is the load in kN/m² times side and height in mm, divided by 1000 to get N
        ' and by 2 for half. Example: 0.5 × 1000 × 20000 / 2000 = 5000 N. The larger of the two
        ' shears drives all lacing forces.
        actualShear = windPressure * sideLength * frameHeight / 2000

        ' First pass over levels. For each cable it stores the self-weight tension, the cumulative
        ' column axial force and the two lacing forces.
        For cableIndex = cableCount To 1 Step -1
            ' Tension from sag is T = q·l²/(8w), with l = H/cosθ and w = l/300, which reduces to
            ' q·H·300/(8·cosθ). Here q = 0.008 kN/m, and the factor 1000 gives newtons. H = 10 m
            ' at 45° gives 0.008×10×1000×300/(0.7071×8) ≈ 4242.6 N.
            tempValue = 0.008 * Val(GetSubStr(cableHeights, cableIndex, ",")) * 1000 * 300 / (Math.Cos(cableAngle * PI / 180) * 8)
            If cableSelfWeights = "" Then
                ' The first entry is rounded to two decimals, while later entries below are
                ' appended unrounded.
                cableSelfWeights = Format(tempValue, "0.00")
            Else
                cableSelfWeights = cableSelfWeights & "," & tempValue
            End If

            ' Sums the self-weights stored at positions 1 through the current one, that is, this
            ' cable and every cable handled before it. It must run after the append above so that
            ' the current cable is included.
            tempValue = 0
            For innerIndex = cableCount To cableIndex Step -1
                tempValue = tempValue + c2dbl(GetSubStr(cableSelfWeights, cableCount - innerIndex + 1, ","))
            Next

            ' Adds half of basket load, rope tension and the frame weight above this height, where
            ' that weight is weight per mm times (frame height − H in mm). Example: a 20 kN frame
            ' over 20000 mm with a cable at 10 m gives 1 N/mm × 10000 mm = 10000 N before halving.
            tempValue = tempValue + (basketLoad + ropeTension + frameWeight / frameHeight * (frameHeight - Val(GetSubStr(cableHeights, cableIndex, ",")) * 1000)) / 2

            If axialForces = "" Then
                axialForces = Format(tempValue, "0.00")
            Else
                axialForces = axialForces & "," & tempValue
            End If
            ' The diagonal angle is α = atan(step/side). Scheme 0 divides the shear by 2·sinα,
            ' crossed lacing by 4·sinα. Step 1500 and side 1000 give sinα ≈ 0.832, so V = 5000 N
            ' yields about 3004.8 N or 1502.4 N. The shear does not vary by level, so every level
            ' gets the same value.
            If lacingScheme = 0 Then
                '斜缀条
                lacingForce = Max(actualShear, calculatedShear) / (2 * Math.Sin(Math.Atan(stepDistance / sideLength)))
            Else
                '交叉斜缀条
                lacingForce = Max(actualShear, calculatedShear) / (4 * Math.Sin(Math.Atan(stepDistance / sideLength)))
            End If
            If diagonalLacingForces = "" Then
                diagonalLacingForces = Format(lacingForce, "0.00")
            Else
                diagonalLacingForces = diagonalLacingForces & "," & Format(lacingForce, "0.00")
            End If

            ' 横缀条
            lacingForce = Max(actualShear, calculatedShear) / 2
            ' Horizontal lacing force is half the governing shear, stored without formatting.
            If horizontalLacingForces = "" Then
                horizontalLacingForces = CStr(lacingForce)
            Else
                horizontalLacingForces = horizontalLacingForces & "," & lacingForce
            End If
        Next

        ' The column radius of gyration is approximated as 0.43·a for the square form and a/√6 for
        ' the triangle (the exponent binds before the division). Slenderness is the full frame
        ' height over it: a = 1000 mm and H = 20000 mm give r = 430 mm and λ ≈ 46.5.
        If columnSectionForm = 0 Then
            tempValue = 0.43 * sideLength
        Else
            tempValue = sideLength / 6 ^ 0.5
        End If
        slenderness = frameHeight / tempValue
        If columnSectionForm = 0 Then
            ' Equivalent slenderness is √(λ² + 40·A/A1), with A1 taken as half the total lacing
            ' area. Example: λ = 46.5, A = 4357.2 and A1 = 1200 give √(2162.3 + 145.2) ≈ 48.04.
            equivalentSlenderness = (Math.Pow(slenderness, 2) + 40 * totalArea / (totalLacingArea / 2)) ^ 0.5
            sectionModulus = inertiaX / (sideLength / 2)
        Else
            ' In the triangular form the angle term is cos²30° = 0.75, so the factor is 1.5 − 0.75
            ' = 0.75 and the added term equals 56·A/A1. Here sectionModulus is total area times
            ' side length.
            equivalentSlenderness = (Math.Pow(slenderness, 2) + 42 * totalArea / (totalLacingArea * (1.5 - (Math.Cos(PI / 180 * (90 - 60))) ^ 2))) ^ 0.5
            sectionModulus = totalArea * sideLength
        End If

        ' One stability factor, taken from the equivalent slenderness, serves every level. The
        ' Euler force uses E = 2.1×10⁵ N/mm² and is in N: A = 4357.2 and λox = 48.04 give about
        ' 3.91×10⁶ N.
        stabilityFactor = yTable.GetSteelφ(steelGrade, equivalentSlenderness)
        eulerForce = PI ^ 2 * 2.1 * 10 ^ 5 * totalArea / (equivalentSlenderness * equivalentSlenderness)

        ' Second pass. It reads axial forces back by position cableCount − cableIndex + 1, the
        ' same order they were written in, so the index and the position refer to one level.
        For cableIndex = cableCount To 1 Step -1
            stressValue = Val(GetSubStr(axialForces, cableCount - cableIndex + 1, ",")) / totalArea + bendingMoment / netModulusX + bendingMomentY / netModulusY
            If strengthStresses = "" Then
                strengthStresses = CStr(stressValue)
            Else
                strengthStresses = strengthStresses & "," & stressValue
            End If
            ' Stability stress is N/(φ·A) + Mx/(W1x·(1 − φ·N/NEx)). When φ·N reaches NEx, the
            ' bracket becomes zero or negative.
            stressValue = Val(GetSubStr(axialForces, cableCount - cableIndex + 1, ",")) / (stabilityFactor * totalArea) + bendingMoment / (sectionModulus * (1 - stabilityFactor * Val(GetSubStr(axialForces, cableCount - cableIndex + 1, ",")) / eulerForce))
            If stabilityStresses = "" Then
                stabilityStresses = CStr(stressValue)
            Else
                stabilityStresses = stabilityStresses & "," & stressValue
            End If
        Next

        ' Third pass. Each member's slenderness is its length over the smaller radius of gyration,
        ' and φ is looked up per member. Diagonal length is √(step² + side²), horizontal length is
        ' the side, and a single limb's length is the step; the limb stress divides by the limb
        ' area only.
        For cableIndex = cableCount To 1 Step -1
            stressValue = Val(GetSubStr(diagonalLacingForces, cableCount - cableIndex + 1, ",")) / (yTable.GetSteelφ(steelGrade, (stepDistance ^ 2 + sideLength ^ 2) ^ 0.5 / Min(lacingRadiusX, lacingRadiusY)) * lacingArea)
            If diagonalLacingStresses = "" Then
                diagonalLacingStresses = CStr(stressValue)
            Else
                diagonalLacingStresses = diagonalLacingStresses & "," & stressValue
            End If
            stressValue = Val(GetSubStr(horizontalLacingForces, cableCount - cableIndex + 1, ",")) / (yTable.GetSteelφ(steelGrade, sideLength / Min(lacingRadiusX, lacingRadiusY)) * lacingArea)
            If horizontalLacingStresses = "" Then
                horizontalLacingStresses = CStr(stressValue)
            Else
                horizontalLacingStresses = horizontalLacingStresses & "," & stressValue
            End If
            stressValue = Val(GetSubStr(axialForces, cableCount - cableIndex + 1, ",")) / (yTable.GetSteelφ(steelGrade, stepDistance / Min(limbRadiusX, limbRadiusY)) * (totalArea - totalLacingArea))
            If limbStresses = "" Then
                limbStresses = CStr(stressValue)
            Else
                limbStresses = limbStresses & "," & stressValue
            End If
        Next

        ' 大标题
        WriteT1("龙门式型钢架计算书", False)

        ' Section numbers go up by one before each heading and are converted by Change2Num for the
        ' title text.
        sectionNo = 0
        ' 数字
        sectionNo = sectionNo + 1
        ' 标题
        WriteT2(Change2Num(sectionNo) & "、荷载计算", False)


        ' Weights are divided by 1000 so that the printed values are in kN, matching the unit
        ' written after them.
        WriteZWL_U_D("1.吊篮或吊盘自重力", True, False)
        WriteZWL_U_D("  G=k(Q+q)=" & dynamicFactor & "×(" & basketWeight / 1000 & "+" & maxLiftLoad / 1000 & ")=" & basketLoad / 1000 & "kN", True, False)
        WriteZWL_U_D("2.提重物时滑轮组引起的钢丝绳拉力", True, False)
        WriteZWL_U_D("  S=f&0&×G=" & pulleyFactor & "×" & basketLoad / 1000 & "=" & ropeTension / 1000 & "kN", True, False)
        WriteZWL_U_D("3.龙门架自重 G&0&=" & frameWeight / 1000 & "kN", True, False)
        WriteZWL_U_D("4.风荷载为 Qw=" & windLoad & "kN/m#2#", True, False)

        WriteZWL_U_D("5.每根揽风绳的自重力", True, False)
        ' Formula images are loaded from the bmp folder in the application's directory, always
        ' with the arguments 100, 100.
        PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\GEGOU_3.bmp", 100, 100, True, False)

        WriteZWL_U_D("其中 Ts ── 每根缆风绳自重力产生的张力(kN)；", True, False)
        WriteZWL_U_D("        q ── 缆风绳单位长度自重力，取0.008kN/m；", True, False)
        WriteZWL_U_D("        l ── 每根缆风绳长度，H/cosθ确定(m)；", True, False)
        WriteZWL_U_D("        H ── 缆风绳所在位置的相对地面高度(m)；", True, False)
        WriteZWL_U_D("        θ── 缆风绳与井架的夹角；", True, False)
        WriteZWL_U_D("        w ── 缆风绳自重产生的挠度(m)，取w=l/300。", True, False)

        WriteZWL_U_D("经过计算得到由上到下各道缆风绳中单根绳的自重力分别为", True, False)
        ' Prints each level's height and Ts in kN. The height is taken by cableIndex and the
        ' weight by position, which is the same level.
        For cableIndex = cableCount To 1 Step -1
            WriteZW_U_D("  H" & Format(cableCount - cableIndex + 1, "###0") & "=" & GetSubStr(cableHeights, cableIndex, ",") & "m —— ", False, False)
            WriteZWL_U_D("Ts" & Format(cableCount - cableIndex + 1, "###0") & "=" & Format(Val(GetSubStr(cableSelfWeights, cableCount - cableIndex + 1, ",")) / 1000, "0.00") & "kN；", True, False)
        Next
        WriteZWL_U_D("", True, False)

        ' 数字
        sectionNo = sectionNo + 1

        ' 标题
        WriteT2(Change2Num(sectionNo) & "、龙门架内力计算", False)

        WriteZWL_U_D("龙门架的内力计算主要是立柱的计算", True, False)
        WriteZWL_U_D("1. 揽风绳与龙门架连接点的截面轴向力计算", True, False)
        WriteZWL_U_D("经过计算由上至下揽风绳与龙门架各截面连接点的轴向力分别为", True, False)

        For cableIndex = cableCount To 1 Step -1
            WriteZWL_U_D("第" & Format(cableCount - cableIndex + 1, "###0") & "道 H" & Format(cableCount - cableIndex + 1, "###0") & "=" & GetSubStr(cableHeights, cableIndex, ",") & "m ", True, False)

            WriteZW_U_D("N" & Format(cableCount - cableIndex + 1, "###0"), False, False)

            ' The cumulative self-weight is not stored separately, so it is summed again here
            ' exactly as in the first pass, to print the first term of N.
            tempValue = 0
            For innerIndex = cableCount To cableIndex Step -1
                tempValue = tempValue + c2dbl(GetSubStr(cableSelfWeights, cableCount - innerIndex + 1, ","))
            Next
            ' frameWeight/frameHeight is printed directly, because N per mm is numerically kN per
            ' m, matching the metre heights beside it.
            WriteZWL_U_D("=" & Format(tempValue / 1000, "0.00") & "+[" & Format(basketLoad / 1000, "0.00") & "+" & Format(ropeTension / 1000, "0.00") & "+" & Format(frameWeight / frameHeight, "0.00") & "×(" & Format(frameHeight / 1000, "0.00") & "-" & GetSubStr(cableHeights, cableIndex, ",") & ")]/2=" & Format(Val(GetSubStr(axialForces, cableCount - cableIndex + 1, ",")) / 1000, "0.00") & "kN", True, False)
        Next

        WriteZWL_U_D("2. 缀条的内力计算", True, False)

        If lacingScheme = 0 Then
            WriteZWL_U_D("斜缀条的内力按下式计算", True, False)
            ' 插入公式
            PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\z1.1.1.bmp", 100, 100, True, False)
        Else
            WriteZWL_U_D("交叉斜缀条的内力按下式计算", True, False)
            ' 插入公式
            PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.8.bmp", 100, 100, True, False)
        End If

        WriteZWL_U_D("水平缀条的内力按下式计算", True, False)
        ' 插入公式
        PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.9.bmp", 100, 100, True, False)

        WriteZWL_U_D("式中  V──截面总剪力,取计算剪力与实际剪力中的较大者,计算剪力由下式计算:", True, False)
        ' 插入公式
        PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.0.bmp", 100, 100, True, False)

        WriteZWL_U_D("     A──全部柱肢的毛截面面积(mm#2#)", True, False)

        WriteZWL_U_D("缀条:", True, False)

        ' The calculated shear is printed both in N and in kN; the square root appears in the text
        ' as an exponent of 0.5.
        WriteZWL_U_D("  计算剪力 V=" & Format(designStrength, "0.00") & "×" & Format(totalArea - totalLacingArea, "0.00") & "×(" & Format(steelStrength, "0.00") & "/235)#0.5#/85=" & Format(calculatedShear, "0.00") & "N=" & Format(calculatedShear / 1000, "0.00") & "kN", True, False)

        ' The divisor shown as 2×1000 is the same /2000 used when computing the wind shear.
        WriteZWL_U_D("  实际剪力 V=" & Format(windPressure, "0.00") & "×" & Format(sideLength, "0.00") & "×" & Format(frameHeight, "0.00") & "/(2×1000) = " & Format(actualShear / 1000, "0.00") & "kN", True, False)

        WriteZWL_U_D("由上至下揽风绳与龙门架各截面连接处,缀条实际剪力以及轴力:", True, False)
        For cableIndex = cableCount To 1 Step -1
            WriteZWL_U_D("第" & Format(cableCount - cableIndex + 1, "###0") & "道 H" & Format(cableCount - cableIndex + 1, "###0") & "=" & GetSubStr(cableHeights, cableIndex, ",") & "m ", True, False)
            If lacingScheme = 0 Then
                ' The angle is printed in degrees by converting atan(step/side) from radians.
                WriteZW_U_D("斜缀条 N" & Format(cableCount - cableIndex + 1, "###0") & "=" & Format(Max(actualShear, calculatedShear) / 1000, "0.00") & "/(2×sin" & Format(Math.Atan(stepDistance / sideLength) * 180 / PI, "0.00") & "°)", False, False)
            Else
                WriteZW_U_D("交叉斜缀条 N" & Format(cableCount - cableIndex + 1, "###0") & "=" & Format(Max(actualShear, calculatedShear) / 1000, "0.00") & "/(4×sin" & Format(Math.Atan(stepDistance / sideLength) * 180 / PI, "0.00") & "°)", False, False)
            End If
            WriteZWL_U_D("=" & Format(Val(GetSubStr(diagonalLacingForces, cableCount - cableIndex + 1, ",")) / 1000, "0.00") & "kN", True, False)
            WriteZW_U_D("横缀条 N" & Format(cableCount - cableIndex + 1, "###0") & "=" & Format(Max(actualShear, calculatedShear) / 1000, "0.00") & "/2", False, False)
            WriteZWL_U_D("=" & Format(Val(GetSubStr(horizontalLacingForces, cableCount - cableIndex + 1, ",")) / 1000, "0.00") & "kN", True, False)
        Next
        WriteZWL_U_D("", True, False)

        ' 数字
        sectionNo = sectionNo + 1


        ' 标题
        WriteT2(Change2Num(sectionNo) & "、龙门架截面验算", False)

        WriteZWL_U_D("1. 格构式构件强度按下式验算", True, False)
        ' 插入公式
        PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.7.bmp", 100, 100, True, False)

        ' Strength check per level. A value at or above 205 prints the failing message and clears
        ' gblnOpt, and this method never sets gblnOpt back to True.
        For cableIndex = cableCount To 1 Step -1
            WriteZWL_U_D("第" & Format(cableCount - cableIndex + 1, "###0") & "道 H" & Format(cableCount - cableIndex + 1, "###0") & "=" & GetSubStr(cableHeights, cableIndex, ",") & "m ", True, False)
            ' These values are printed in raw N, mm² and N·mm, unlike the kN used in earlier
            ' sections.
            WriteZW_U_D("σ" & Format(cableCount - cableIndex + 1, "###0") & "=" & Format(Val(GetSubStr(axialForces, cableCount - cableIndex + 1, ",")), "0.00") & "/" & Format(totalArea, "0.00") & "+" & Format(bendingMoment, "0.00") & "/" & Format(netModulusX, "0.00") & "+" & Format(bendingMomentY, "0.00") & "/" & Format(netModulusY, "0.00"), False, False)
            WriteZWL_U_D("=" & Format(Val(GetSubStr(strengthStresses, cableCount - cableIndex + 1, ",")), "0.00") & "N/mm#2#", True, False)
            If c2dbl(GetSubStr(strengthStresses, cableCount - cableIndex + 1, ",")) < designStrength Then
                WriteW("    计算强度小于205N/mm2，满足要求！", True, True, False)
            Else
                WriteW("    计算强度大于205N/mm2，不满足要求！", False, True, True)
                gblnOpt = False
            End If
        Next

        WriteZWL_U_D("", True, False)

        WriteZWL_U_D("2. 格构式构件整体稳定性验算", True, False)

        WriteZWL_U_D("先根据立柱截面特征按下式计算几何特征:", True, False)
        PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.4.bmp", 100, 100, True, False)
        PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.5.bmp", 100, 100, True, False)

        WriteZWL_U_D("经过计算,立柱的折算长细比 λ&ox& = " & Format(equivalentSlenderness, "0.00"), True, False)
        WriteZWL_U_D("构件稳定系数由折算长细比,由λ&ox&查表得：φ&x& = " & Format(stabilityFactor, "0.0000"), True, False)

        WriteZWL_U_D("根据下式验算构件整体稳定性:", True, False)
        ' 插入公式
        PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.0.6.bmp", 100, 100, True, False)
        WriteZWL_U_D("式中  N──所计算段范围内的轴心压力(N)；", True, False)
        WriteZWL_U_D("     φ&x&──弯矩作用平面内的轴心受压构件稳定系数,由换算长度比确定；", True, False)
        WriteZWL_U_D("     M&x&──所计算构件段范围内的最大弯矩(N.mm)；", True, False)
        WriteZWL_U_D("     W&1x&──弯矩作用平面内较大受压纤维的毛截面抵抗矩,计算得: W&1x&=" & Format(sectionModulus, "0.00") & "mm#3#；", True, False)
        ' π² is printed rounded, while the stored Euler force keeps full precision, so the shown
        ' product can differ slightly from the result.
        WriteZWL_U_D("     N&Ex&──欧拉临界力  N&Ex& = " & Format(PI ^ 2, "0.00") & "×2.1×10#5#×" & Format(totalArea, "0.00") & "/" & Format(equivalentSlenderness, "0.00") & "#2# = " & Format(eulerForce / 1000, "0.00") & "kN", True, False)

        WriteZWL_U_D("     E──钢材弹性模量,取 2.1×10#5# N/mm#2#。", True, False)

        WriteZWL_U_D("经过计算由上至下揽风绳与龙门架各截面连接处强度分别为", True, False)
        For cableIndex = cableCount To 1 Step -1
            WriteZWL_U_D("第" & Format(cableCount - cableIndex + 1, "###0") & "道 H" & Format(cableCount - cableIndex + 1, "###0") & "=" & GetSubStr(cableHeights, cableIndex, ",") & "m ", True, False)
            ' The same φ is used for every level and is printed to two decimals, although the
            ' stress was computed with the unrounded value.
            WriteZW_U_D("σ" & Format(cableCount - cableIndex + 1, "###0") & "=" & Format(Val(GetSubStr(axialForces, cableCount - cableIndex + 1, ",")), "0.00") & "/(" & Format(stabilityFactor, "0.00") & "×" & Format(totalArea, "0.00") & ")+" & Format(bendingMoment, "0.00") & "/[" & Format(sectionModulus, "0.00") & "×(1-" & Format(stabilityFactor, "0.00") & "×" & Format(Val(GetSubStr(axialForces, cableCount - cableIndex + 1, ",")), "0.00") & "/" & Format(eulerForce, "0.00") & ")]", False, False)
            WriteZWL_U_D("=" & Format(Val(GetSubStr(stabilityStresses, cableCount - cableIndex + 1, ",")), "0.00") & "N/mm#2#", True, False)
            If c2dbl(GetSubStr(stabilityStresses, cableCount - cableIndex + 1, ",")) < designStrength Then
                WriteW("    计算强度小于205N/mm2，满足要求！", True, True, False)
            Else
                WriteW("    计算强度大于205N/mm2，不满足要求！", False, True, True)
                gblnOpt = False
            End If
        Next


        WriteZWL_U_D("", True, False)

        WriteZWL_U_D("3. 缀条的稳定性和刚度按下式验算", True, False)
        ' 插入公式
        PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 100, 100, True, False)

        WriteZWL_U_D("经过计算由上至下揽风绳与龙门架各截面连接处", True, False)
        ' For each level, both lacing types get a stress check against 205 and a stiffness check
        ' that requires slenderness not above 150.
        For cableIndex = cableCount To 1 Step -1
            WriteZWL_U_D("第" & Format(cableCount - cableIndex + 1, "###0") & "道 H" & Format(cableCount - cableIndex + 1, "###0") & "=" & GetSubStr(cableHeights, cableIndex, ",") & "m ", True, False)
            WriteZWL_U_D("", True, False)

            If lacingScheme = 0 Then
                WriteZW_U_D("斜缀条： σ", False, False)
            Else
                WriteZW_U_D("交叉缀条：σ", False, False)
            End If
            ' φ is looked up again with the same slenderness as in the third pass, so the printed
            ' factor matches the one behind the stored stress.
            WriteZW_U_D(Format(cableCount - cableIndex + 1, "###0") & "=" & Format(Val(GetSubStr(diagonalLacingForces, cableCount - cableIndex + 1, ",")), "0.00") & "/(" & Format(yTable.GetSteelφ(steelGrade, (stepDistance ^ 2 + sideLength ^ 2) ^ 0.5 / Min(lacingRadiusX, lacingRadiusY)), "0.00") & "×" & Format(lacingArea, "0.00"), False, False)

            WriteZWL_U_D(")=" & Format(Val(GetSubStr(diagonalLacingStresses, cableCount - cableIndex + 1, ",")), "0.00") & "N/mm#2#", True, False)
            If c2dbl(GetSubStr(diagonalLacingStresses, cableCount - cableIndex + 1, ",")) < designStrength Then
                WriteW("    计算强度小于205N/mm2，满足要求！", True, True, False)
            Else
                WriteW("    计算强度大于205N/mm2，不满足要求！", False, True, True)
                gblnOpt = False
            End If
            ' Example: step 1500 and side 1000 give a diagonal length of about 1802.8 mm; with a
            ' minimum radius of 15.78 mm the slenderness is about 114.2, within the 150 limit.
            If (stepDistance ^ 2 + sideLength ^ 2) ^ 0.5 / Min(lacingRadiusX, lacingRadiusY) <= 150 Then
                WriteW("    λ=" & Format((stepDistance ^ 2 + sideLength ^ 2) ^ 0.5 / Min(lacingRadiusX, lacingRadiusY), "0.00") & "不大于允许长细比150,满足刚度要求！", True, True, False)
            Else
                WriteW("    λ=" & Format((stepDistance ^ 2 + sideLength ^ 2) ^ 0.5 / Min(lacingRadiusX, lacingRadiusY), "0.00") & "大于允许长细比150,不满足刚度要求！", False, True, True)
                gblnOpt = False
            End If


            WriteZWL_U_D("", True, False)
            WriteZW_U_D("横缀条： σ" & Format(cableCount - cableIndex + 1, "###0") & "=" & Format(Val(GetSubStr(horizontalLacingForces, cableCount - cableIndex + 1, ",")), "0.00") & "/(" & Format(yTable.GetSteelφ(steelGrade, sideLength / Min(lacingRadiusX, lacingRadiusY)), "0.00") & "×" & Format(lacingArea, "0.00"), False, False)
            WriteZWL_U_D(")=" & Format(Val(GetSubStr(horizontalLacingStresses, cableCount - cableIndex + 1, ",")), "0.00") & "N/mm#2#", True, False)
            If c2dbl(GetSubStr(horizontalLacingStresses, cableCount - cableIndex + 1, ",")) < designStrength Then
                WriteW("    计算强度小于205N/mm2，满足要求！", True, True, False)
            Else
                WriteW("    计算强度大于205N/mm2，不满足要求！", False, True, True)
                gblnOpt = False
            End If
            ' Horizontal lacing uses the side length alone as its length.
            If sideLength / Min(lacingRadiusX, lacingRadiusY) <= 150 Then
                WriteW("    λ=" & Format(sideLength / Min(lacingRadiusX, lacingRadiusY), "0.00") & "不大于允许长细比150,满足刚度要求！", True, True, False)
            Else
                WriteW("    λ=" & Format(sideLength / Min(lacingRadiusX, lacingRadiusY), "0.00") & "大于允许长细比150,不满足刚度要求！", False, True, True)
                gblnOpt = False
            End If
        Next


        WriteZWL_U_D("", True, False)

        WriteZWL_U_D("4. 立柱中单根立杆的稳定性和刚度按下式验算", True, False)
        ' 插入公式
        PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\Z1.1.2.bmp", 100, 100, True, False)
        WriteZWL_U_D("经过计算由上至下揽风绳与龙门架各截面连接处", True, False)
        For cableIndex = cableCount To 1 Step -1
            WriteZWL_U_D("第" & Format(cableCount - cableIndex + 1, "###0") & "道 H" & Format(cableCount - cableIndex + 1, "###0") & "=" & GetSubStr(cableHeights, cableIndex, ",") & "m ", True, False)
            ' The single-limb check divides by the combined limb area, with slenderness taken as
            ' step over the limb's smaller radius.
            WriteZW_U_D("σ" & Format(cableCount - cableIndex + 1, "###0") & "=" & Format(Val(GetSubStr(axialForces, cableCount - cableIndex + 1, ",")), "0.00") & "/(" & Format(yTable.GetSteelφ(steelGrade, stepDistance / Min(limbRadiusX, limbRadiusY)), "0.00") & "×" & Format(totalArea - totalLacingArea, "0.00"), False, False)
            WriteZWL_U_D(")=" & Format(Val(GetSubStr(limbStresses, cableCount - cableIndex + 1, ",")), "0.00") & "N/mm#2#", True, False)
            If c2dbl(GetSubStr(limbStresses, cableCount - cableIndex + 1, ",")) < designStrength Then
                WriteW("    计算强度小于205N/mm2，满足要求！", True, True, False)
            Else
                WriteW("    计算强度大于205N/mm2，不满足要求！", False, True, True)
                gblnOpt = False
            End If
            ' Example: step 1500 over a radius of 15.78 gives λ ≈ 95.1, within 150.
            If stepDistance / Min(limbRadiusX, limbRadiusY) <= 150 Then
                WriteW("    λ=" & Format(stepDistance / Min(limbRadiusX, limbRadiusY), "0.00") & "不大于允许长细比150,满足刚度要求！", True, True, False)
            Else
                WriteW("    λ=" & Format(stepDistance / Min(limbRadiusX, limbRadiusY), "0.00") & "大于允许长细比150,不满足刚度要求！", False, True, True)
                gblnOpt = False
            End If
        Next
        WriteZWL_U_D("", True, False)

        sectionNo = sectionNo + 1
        ' 标题
        WriteT2(Change2Num(sectionNo) & "、缆风绳受力计算", False)
        WriteZWL_U_D("缆风绳拉力设计值选取各支点力水平分力最大值作为设计依据,绳拉力最大设计值为", True, False)

        ' tempValue starts at 0 and keeps the greatest of entries 1 to cableCount in
        ' cableDesignForces, so entries that are all zero or negative leave it at 0.
        tempValue = 0

        For cableIndex = 1 To cableCount
            If tempValue < c2dbl(GetSubStr(cableDesignForces, cableIndex, ",")) Then tempValue = c2dbl(GetSubStr(cableDesignForces, cableIndex, ","))
        Next
        ' Rope force Fg divides that value by sinθ: 15 kN at 45° gives about 21.21 kN. The
        ' allowable force multiplies by α and divides by K; with α = 0.85 and K = 3.5 that is
        ' about 5.15 kN.
        ropeForce = tempValue / Math.Sin(cableAngle * PI / 180)
        allowableRopeForce = ropeForce * loadUnevenFactor / ropeSafetyFactor

        WriteZWL_U_D("    Fg=" & Format(tempValue, "0.00") & "/sin" & Format(cableAngle, "0.00") & "°=" & Format(ropeForce, "0.00") & "kN", True, False)
        WriteZWL_U_D("缆风绳的允许应力按下式计算", True, False)
        PowerBmp.Pow_InsertBmpFile(My.Application.Info.DirectoryPath & "\bmp\CAL_SENG.BMP", 100, 100, True, False)
        WriteZWL_U_D("其中 [Fg]──缆风绳的容许拉力(kN)；", True, False)
        WriteZWL_U_D("     Fg──缆风绳的钢丝破断拉力总和(kN)；", True, False)
        WriteZWL_U_D("      计算中可以近似计算Fg=0.5d#2#，d为缆风绳直径(mm)；", True, False)
        WriteZWL_U_D("     α──缆风绳之间的荷载不均匀系数,取" & Format(loadUnevenFactor, "0.00"), True, False)
        WriteZWL_U_D("     K──缆风绳使用安全系数,取" & Format(ropeSafetyFactor, "0.00"), True, False)
        ' Both Fg and [Fg] are printed without a /1000, since the design values they come from are
        ' already in kN.
        WriteZWL_U_D("经过计算: [Fg]=" & Format(allowableRopeForce, "0.00") & "kN", True, False)

        ' Inverts Fg = 0.5·d² for the breaking force K·Fg/α, so d = √(2·K·Fg/α). Example: a
        ' breaking force of 8 kN gives 4 mm.
        WriteZWL_U_D("缆风绳的最小直径必须大于" & Format((ropeForce * ropeSafetyFactor / loadUnevenFactor * 2) ^ 0.5, "0.00") & "mm,才能满足要求。", True, False)

        WriteZWL_U_D("", True, False)
    End Sub
End Class
