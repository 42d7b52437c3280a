' Generates a climbing-platform scaffold calculation report from the project's stored inputs. It
' reads the inputs by key and works out loads, forces, stresses and check ratios in memory. It
' then opens two result files from the work folder, which hold the truss member results. The
' report sections are written in a fixed order, and the file reads are interleaved with the
' writing, so each read must match the order of values in its file. On success the files are
' closed and six work files are deleted. When the input flag is set, a platform section is added,
' and a closing section of fixed drawings ends the report.
Imports SGJSnet.PowerBmp
Imports SGJSnet.mdlPublic
Partial Public Class Jsj_Cling_YN
    Inherits ClsBK
#Region "钢管式爬架----模拟计算书--2014"
    ''' <summary>
    ''' Writes the whole report in one pass. strWork is prefixed to the two result-file names and to
    ''' the truss diagram images. Fixed drawings come from strBmpPath. Section headings are numbered
    ''' by incrementing secNo before each one, so inserting or removing a section renumbers
    ''' everything after it.
    ''' </summary>
    Private Sub WriteClingJSJ_YN(ByVal strWork As String)
        ' Loads below are in kN, lengths in m, and section sizes and areas in mm. Stresses are
        ' formed as kN × 1000 / mm², which gives N/mm² and matches the 205, 170, 140, 120, 118,
        ' 167, 210 and 330 limits used in the checks.
        Dim cellStrength As Double, cellPhi As Double
        Dim areaRail As Single, areaBar As Single, areaPole As Single
        Dim cellLambda As Double
        Dim cellElem As Short
        Dim barDia As Integer
        Dim cellForce As Double
        Dim plateArea As Single
        Dim plateWidth As Integer
        Dim hubArea As Single, keyArea As Single, toothArea As Single, lugArea As Single
        Dim frameWidth As Single, railWidth As Single, trussWidth As Single, smallTrussWidth As Single, platWidth As Single
        Dim rodSafety As Single, secSpacingPar As Single, secSpacingPerp As Single, rodNodeDist As Single
        Dim plateTensile As Single, toothStress As Single, plateCompress As Single, hubStress As Single, weldPerp As Single
        Dim fallForce As Single, seatShear As Single, seatTension As Single
        Dim plateSPhi As Double
        Dim keyForce As Single, keyForce2 As Single, hubShear As Single, keyShear As Single, toothShear As Single
        Dim frameSelfWt As Single, platPanelWt As Single, railSelfWt As Single, frameWt As Single, poleUnitWt As Single, platRailWt As Single, railWt As Single
        Dim stepHeight As Single, bldHeight As Single, storyHeight As Single
        Dim lugWeldHe As Single, lugWeldLen As Single, ringWeldHe As Single, ringWeldLen As Single
        Dim barWeldLen As Single, barWeldArea As Single, barWeldShear As Single
        Dim frameHeight As Single, plateRadius As Single, maxSpan As Single, railSpan As Single
        Dim plateLambda As Double
        Dim railLength As Single, poleLength As Single, platLength As Single
        Dim hubMoment As Single, toothMoment As Single, innerRodGap As Single
        Dim backMmax As Single, barMmax As Single, barFallMmax As Single
        Dim sideN1 As Single, sideN2 As Single
        Dim boltNbt As Single, boltNbv As Single, seatBoltRatio As Single, hangBoltRatio As Single
        Dim seatBoltNt As Single, hangBoltNt As Single, seatBoltNv As Single, hangBoltNv As Single
        Dim impactLoad As Single, platPointLoad As Single, platUniformLoad As Single, reactionRA As Single, calcArea As Single
        Dim seatBoltF As Single, seatBoltFv As Single
        Dim stressInnerL As Single, stressOuterL As Single, stressN As Single
        Dim backStress As Single, ringStress As Single, lugStress As Single, rodStrength As Single, barStress As Single
        Dim railBoltT As Single, lowerBoltT As Single
        Dim weldPar As Single, weldComb As Single, ringWeldFv As Single, lugWeldFv As Single
        Dim barShear As Single, barFallStress As Single
        Dim backW As Single, windForce As Single, barW As Single, hubW As Single, toothW As Single
        Dim deadLoad As Single, layerHeight As Single
        Dim row As Integer, hasPlat As Integer, calcWind As Integer
        Dim lenAB As Integer, lenAD As Integer, lenBC As Integer, lenBH As Integer, lenCD As Integer, lenDE As Integer, lenFB As Integer, lenFG As Integer
        Dim secNo As Short, tabNo As Short
        Dim fileNo1 As Integer, fileNo2 As Integer
        Dim platMainType As Integer, platSecType As Integer, platSmallType As Integer
        Dim railSect As Integer, trussSect As Integer, smallTrussSect As Integer, poleSect As Integer, rodType As Integer, barSect As Integer
        Dim workLayers As Short
        Dim platMainDir As Integer, platSecDir As Integer, platSmallDir As Integer
        Dim p1 As Single, p2 As Single, p2LInner As Single, p2LOuter As Single, p2N As Single
        Dim liveUse As Single, liveLift As Single, liveStd As Single, liveLiftStd As Single
        Dim nodeLoad As Single, nodeUse As Single, nodeLift As Single
        Dim railMax As Single, railUse As Single, railLift As Single, railFall As Single
        Dim trussUse As Single, trussLift As Single
        Dim datFile As String, specRail As String, specBar As String, specPole As String
        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim str3 As String = ""
        specPole = ""
        specRail = ""
        specBar = ""
        ' Each input is looked up by its key string and converted with CSng, CInt or CShort. A
        ' stored value that is not numeric raises a cast error here, before either result file is
        ' opened.
        storyHeight = CSng(Data.getdata(Data.FindValue("平台式建筑物层高", "")))
        bldHeight = CSng(Data.getdata(Data.FindValue("平台式建筑物高度", "")))
        hasPlat = CInt(Data.getdata(Data.FindValue("平台式是否卸料平台", "")))
        frameHeight = CSng(Data.getdata(Data.FindValue("平台式架体总高度", "")))
        frameWidth = CSng(Data.getdata(Data.FindValue("平台式架体宽度", "")))
        stepHeight = CSng(Data.getdata(Data.FindValue("平台式架体步距", "")))
        maxSpan = CSng(Data.getdata(Data.FindValue("平台式架体最大提升跨距", "")))
        layerHeight = storyHeight
        frameSelfWt = CSng(Data.getdata(Data.FindValue("平台式架体自重", "")))
        railSelfWt = CSng(Data.getdata(Data.FindValue("平台式导轨自重", "")))
        liveStd = CSng(Data.getdata(Data.FindValue("平台式均布荷载标准值", "")))
        liveLiftStd = CSng(Data.getdata(Data.FindValue("平台式升降工况荷载", "")))
        workLayers = CShort(Data.getdata(Data.FindValue("平台式同时施工层数", "")))
        calcWind = CInt(Data.getdata(Data.FindValue("平台式是否计算风载", "")))
        Dim plateThick As Integer
        Dim us As Single, uz As Single
        Dim w0 As Single = CSng(Data.getdata(Data.FindValue("平台式基本风压", "")))
        us = CSng(Data.getdata(Data.FindValue("平台式风荷载体型系数", "")))
        uz = CSng(Data.getdata(Data.FindValue("平台式风荷载高度变化系数", "")))
        railLength = CSng(Data.getdata(Data.FindValue("平台式标准导轨长度", "")))
        railWidth = CSng(Data.getdata(Data.FindValue("平台式导轨框架宽度", "")))
        railSpan = CSng(Data.getdata(Data.FindValue("平台式导轨框架跨度", "")))
        innerRodGap = CSng(Data.getdata(Data.FindValue("导轨双内杆之间距离", "")))
        poleLength = CSng(Data.getdata(Data.FindValue("平台式立杆长度", "")))
        poleSect = CInt(Data.getdata(Data.FindValue("平台式立杆截面属性", "")))
        railSect = CInt(Data.getdata(Data.FindValue("平台式导轨杆截面属性", "")))
        barSect = CInt(Data.getdata(Data.FindValue("平台式导轨小横杆截面属性", "")))
        poleUnitWt = CSng(Data.getdata(Data.FindValue("平台式立杆单位长度自重", "")))
        trussWidth = CSng(Data.getdata(Data.FindValue("平台式桁架宽度", "")))
        trussSect = CInt(Data.getdata(Data.FindValue("平台式桁架截面属性", "")))
        smallTrussWidth = CSng(Data.getdata(Data.FindValue("平台式小桁架宽度", "")))
        smallTrussSect = CInt(Data.getdata(Data.FindValue("平台式小桁架截面属性", "")))
        lenAB = CInt(Data.getdata(Data.FindValue("平台式AB杆长", "")))
        lenBC = CInt(Data.getdata(Data.FindValue("平台式BC杆长", "")))
        lenAD = CInt(Data.getdata(Data.FindValue("平台式AD杆长", "")))
        lenCD = CInt(Data.getdata(Data.FindValue("平台式CD杆长", "")))
        lenDE = CInt(Data.getdata(Data.FindValue("平台式DE杆长", "")))
        lenFB = CInt(Data.getdata(Data.FindValue("平台式FB杆长", "")))
        lenFG = CInt(Data.getdata(Data.FindValue("平台式FG杆长", "")))
        lenBH = CInt(Data.getdata(Data.FindValue("平台式BH杆长", "")))
        plateWidth = CInt(Data.getdata(Data.FindValue("平台式附墙截面宽度", "")))
        plateThick = CInt(Data.getdata(Data.FindValue("平台式附墙截面厚度", "")))
        platLength = CSng(Data.getdata(Data.FindValue("平台式平台长度", "")))
        platWidth = CSng(Data.getdata(Data.FindValue("平台式平台宽度", "")))
        platMainType = CInt(Data.getdata(Data.FindValue("平台式平台主梁槽钢型号", "")))
        platSecType = CInt(Data.getdata(Data.FindValue("平台式平台次梁槽钢型号", "")))
        platSmallType = CInt(Data.getdata(Data.FindValue("平台式平台小梁槽钢型号", "")))
        platMainDir = CInt(Data.getdata(Data.FindValue("平台式平台主梁槽钢槽口朝向", "")))
        platSecDir = CInt(Data.getdata(Data.FindValue("平台式平台次梁槽钢槽口朝向", "")))
        platSmallDir = CInt(Data.getdata(Data.FindValue("平台式平台小梁槽钢槽口朝向", "")))
        secSpacingPar = CSng(Data.getdata(Data.FindValue("平台式平台次梁型钢平行架体间距", "")))
        secSpacingPerp = CSng(Data.getdata(Data.FindValue("平台式平台次梁型钢垂直架体间距", "")))
        rodType = CInt(Data.getdata(Data.FindValue("平台式平台拉杆规格型号", "")))
        rodStrength = CSng(Data.getdata(Data.FindValue("平台式平台拉杆公称抗拉强度", "")))
        rodSafety = CSng(Data.getdata(Data.FindValue("平台式平台拉杆安全系数", "")))
        rodNodeDist = CSng(Data.getdata(Data.FindValue("平台式平台拉杆节点与架体节点距离", "")))
        platPanelWt = CSng(Data.getdata(Data.FindValue("平台式平台面板自重标准值", "")))
        platRailWt = CSng(Data.getdata(Data.FindValue("平台式平台栏杆挡脚手板自重标准值", "")))
        platUniformLoad = CSng(Data.getdata(Data.FindValue("平台式平台容许承载力均布荷载", "")))
        platPointLoad = CSng(Data.getdata(Data.FindValue("平台式平台堆放集中荷载", "")))
        ' This is the span × height product that the first section compares against the 110 m²
        ' limit. For example, a 5.6 m span and a 14 m height give 78.4 m².
        calcArea = maxSpan * frameHeight
        railWt = railSelfWt
        ' Frame self-weight is entered per metre of span and scaled by the lifting span. The
        ' guide-rail weight is taken as a single value, so the dead load is rail plus frame. For
        ' example, 0.5 kN/m × 6 m = 3 kN, and with a 1.2 kN rail the dead load is 4.2 kN.
        frameWt = frameSelfWt * maxSpan
        deadLoad = railWt + frameWt
        ' Live load is span × frame width × simultaneous working layers × the per-area standard
        ' value. The in-use and lifting cases differ only in that per-area value. For example, 6 ×
        ' 0.9 × 2 × 3 = 32.4 kN.
        liveUse = maxSpan * frameWidth * workLayers * liveStd
        liveLift = maxSpan * frameWidth * workLayers * liveLiftStd
        ' wk is the characteristic wind pressure, the product of the shape coefficient, the height
        ' coefficient and the basic pressure. The wind flag read above does not gate this value,
        ' so wind always enters the in-use combinations.
        Dim wk As Single = us * uz * w0
        ' The wind pressure on the span × height face is shared by three guide seats. For example,
        ' 0.3 kN/m² × 6 m × 14 m / 3 = 8.4 kN.
        windForce = wk * maxSpan * frameHeight / 3
        Dim windDesign As Single = 1.26 * wk * 0.9
        ' The factor 1.26 is the product 0.9 × 1.4 that the report prints for this combination.
        ' The lifting case uses 1.4 on the lifting live load and carries no wind term.
        trussUse = 1.2 * frameWt + 1.26 * (liveUse + windForce)
        trussLift = 1.2 * frameWt + 1.4 * liveLift
        ' The truss load is spread over six support points, with an uneven factor of 1.3 in use
        ' and 2.0 when lifting. For example, trussUse = 12 kN gives 1.3 × 12 / 6 = 2.6 kN per
        ' node.
        nodeUse = 1.3 * trussUse / 3 / 2
        nodeLift = 2.0 * trussLift / 3 / 2
        nodeLoad = Max(nodeUse, nodeLift)
        ' Both node loads are passed as two-decimal strings. The second argument selects the main
        ' truss (0) or the small truss (1). These calls come before the result files are opened
        ' further down.
        CalSPFrame(String.Format("{0:f}", nodeUse), String.Format("{0:f}", nodeLift), 0)
        CalSPFrame(String.Format("{0:f}", nodeUse), String.Format("{0:f}", nodeLift), 1)
        ' The specification text and areas printed later are filled by these three calls, so they
        ' must run before any report text. barDia is passed to all three calls, and whatever it
        ' holds after the third call is the diameter used in the cross-bar bending and weld
        ' checks.
        GetMainFrameSection(0, poleSect, specPole, areaPole, barDia)
        GetMainFrameSection(1, railSect, specRail, areaRail, barDia)
        GetMainFrameSection(2, barSect, specBar, areaBar, barDia)
        ' The rail cases add the rail weight to the frame weight, unlike the truss cases. The fall
        ' case doubles the unfactored sum of dead load and lifting live load, as the impact factor
        ' 2.0 printed in that section states.
        railUse = 1.2 * deadLoad + 1.26 * (liveUse + windForce)
        railLift = 1.2 * deadLoad + 1.4 * liveLift
        railFall = 2.0 * (deadLoad + liveLift)
        ' The governing rail load is the largest of the three cases. For example, use 30, lift 28
        ' and fall 2 × (10 + 5) = 30 gives railMax = 30 kN; on a tie either equal value is
        ' returned.
        railMax = Max(Max(railUse, railLift), railFall)
        ' The governing load is split equally between the inner and outer halves of the rail.
        p1 = railMax / 2
        p2 = railMax / 2
        ' The inner half is resolved along the diagonal of the rail frame, with length √(span² +
        ' width²), and across it. For example, span 3 and width 4 give a diagonal of 5, so
        ' p2LInner = p2 × 5 / 3 and p2N = p2 × 4 / 3. A zero span gives an infinite force and the
        ' check fails.
        p2LInner = p2 * (railSpan ^ 2 + railWidth ^ 2) ^ 0.5 / railSpan
        p2N = p2 * railWidth / railSpan
        ' Both inner components are checked on the cross-bar area AS3, not on the inner-rod area.
        ' A zero area from the section lookup gives an infinite stress, which fails the < 205
        ' test.
        stressInnerL = p2LInner * 1000 / areaBar
        stressN = p2N * 1000 / areaBar
        ' 1.414 is the rounded √2 that the report prints as the outer factor.
        p2LOuter = 1.414 * p1
        stressOuterL = p2LOuter * 1000 / areaPole
        ' 3216 is the shear area 2 × 2 × 4 × 201 mm² printed in the bolt text: double shear, two
        ' connectors, four M16 bolts of 201 mm² each.
        railBoltT = p2LOuter * 1000 / 3216
        ' RA is the load times the frame width over the storey height; it is only reported and
        ' feeds no later check. The seat shear assumes two of the three seats carry the load.
        reactionRA = railMax * frameWidth / storyHeight
        seatShear = railMax / 2
        ' The pull-out force takes the 0.8 m eccentricity stated in the report over the storey
        ' height. For example, 30 kN × 0.8 / 3 = 8 kN.
        seatTension = 0.8 * railMax / storyHeight
        ' These fixed capacities in N are the printed products π × 30² × 140 / 4 for shear and π ×
        ' 26.7² × 170 / 4 for tension. They stay constant whatever bolt section was selected
        ' above.
        boltNbv = 98960.164F
        boltNbt = 95183.42F
        seatBoltNv = seatShear
        ' The seat bolt's tension adds the wind share to the eccentric pull.
        seatBoltNt = seatTension + windForce
        ' The combined ratio is the root sum of squares of shear and tension over their
        ' capacities, and it passes at ≤ 1. For example, Nv = 49.48 kN and Nt = 47.59 kN give 0.5
        ' and 0.5, so the ratio is 0.707.
        seatBoltRatio = ((seatBoltNv * 1000 / boltNbv) ^ 2 + (seatBoltNt * 1000 / boltNbt) ^ 2) ^ 0.5
        ' 559.9024871535 mm² is π × 26.7² / 4, the root area printed in the text. The fall-case
        ' line divides the full fall load by the same area.
        seatBoltF = seatBoltNt * 1000 / 559.9024871535
        seatBoltFv = railFall * 1000 / 559.9024871535
        hangBoltNv = railLift
        ' The hanging bolt takes the whole lifting load as shear, and a tension equal to that load
        ' scaled by the printed ratio 1.55 / 6.3.
        hangBoltNt = railLift * 1.55 / 6.3
        hangBoltRatio = ((hangBoltNv * 1000 / boltNbv) ^ 2 + (hangBoltNt * 1000 / boltNbt) ^ 2) ^ 0.5
        ' 1122 is 2 × 561 mm², the effective area of the M30 pin in double shear.
        lowerBoltT = railFall * 1000 / 1122
        ' The weld length 1000 = 250 × 4 mm and throat 4.2 = 0.7 × 6 mm match the printed
        ' derivation. 1232 on the next lines is 2 × 616 mm², the two legs of the lifting ring.
        ringWeldLen = 1000
        ringWeldHe = 4.2
        ringStress = railLift * 1000 / 1232
        ringWeldFv = railLift * 1000 / (ringWeldHe * ringWeldLen)
        ' 456 mm² is the printed lug net area 2 × (35 − 16) × 12. The lug weld uses 320 = 80 × 4
        ' mm with the same 4.2 mm throat.
        lugArea = 456
        lugStress = railLift * 1000 / lugArea
        lugWeldLen = 320
        lugWeldHe = 4.2
        lugWeldFv = railLift * 1000 / (lugWeldHe * lugWeldLen)
        ' The back-plate moment treats the pull-out force, converted to N, as a mid-span load on
        ' an 80 mm span (FL/4). 6666.6665 mm³ is the printed modulus 2 × 10² × 40 / 6 + 2 × 10 ×
        ' 40² / 6.
        backMmax = seatTension * 1000 * 80 / 4
        backW = 6666.6665F
        backStress = backMmax / backW
        ' The cross-bar moment puts half the load on the 32 mm span printed as 140 − 48 − 60,
        ' using FL/8. For example, railMax = 30 gives 15000 × 32 / 8 = 60000 N·mm.
        barMmax = railMax * 1000 / 2 * 32 / 8
        ' The solid round section modulus is πd³/32, so barDia must be nonzero. A zero diameter
        ' gives a zero modulus and an infinite stress.
        barW = PI * barDia * barDia * barDia / 32
        barStress = barMmax / barW
        ' The fall load is shared by the two ends of the cross-bar, hence the 2 × area in the
        ' shear stresses.
        barShear = railFall * 1000 / (2 * areaBar)
        ' 6.2831852 is 2π, the full-circle weld length printed as 2πd. The throat area uses the 6
        ' mm weld size over √2, here written as 1.414.
        barWeldLen = 6.2831852 * barDia
        barWeldArea = barWeldLen * 6 / 1.414
        barWeldShear = railFall * 1000 / (2 * barWeldArea)
        barFallMmax = railFall * 1000 / 2 * 32 / 8
        barFallStress = barFallMmax / barW
        ' The side-plate forces use the AB and BC lever arms over the difference CD − AD, all read
        ' as whole numbers. If CD equals AD the division by zero yields infinity and both plate
        ' checks fail.
        sideN1 = railFall * lenAB / (lenCD - lenAD)
        sideN2 = railFall * lenBC / (lenCD - lenAD)
        ' The plate area is width × thickness in mm². The tension and compression forces are
        ' halved because the seat has two side plates.
        plateArea = plateWidth * plateThick
        plateTensile = sideN1 * 1000 / 2 / plateArea
        ' 0.289 approximates 1/√12, the radius of gyration of a rectangle about its width. For
        ' example, a 50 mm plate gives i = 14.45 mm, and a BC length of 100 gives λ ≈ 6.92.
        plateRadius = 0.289 * plateWidth
        plateLambda = lenBC / plateRadius
        ' The stability factor is looked up from the slenderness with a second argument of −1. A
        ' factor of zero would make the compression stress infinite and fail the check.
        plateSPhi = yTable.Getφ3(plateLambda, -1)
        plateCompress = sideN2 * 1000 / 2 / (plateSPhi * plateArea)
        ' 4.2 mm is the throat and 390.5 mm the weld length printed as 2 × 50 × 2 − 10 × 2 + 33.5
        ' × π × 2. The parallel and perpendicular stresses use N2 and N1 respectively.
        weldPar = sideN2 * 1000 / 4.2 / 390.5
        weldPerp = sideN1 * 1000 / 4.2 / 390.5
        ' The combined weld check divides the parallel stress by 1.22, the same βt used in the
        ' 203.74 = 1.22 × 167 limit further down.
        weldComb = ((weldPar / 1.22) ^ 2 + weldPerp ^ 2) ^ 0.5
        ' The anti-fall load is the fall load in N shared by three seats with an uneven factor of
        ' 1.2. The impact factor 2 then doubles it.
        fallForce = railFall * 1000 / 3 * 1.2
        impactLoad = 2 * fallForce
        ' A 30 mm lever gives the tooth-root moment. The printed modulus 7098 = 2 × 14 × 39² / 6
        ' and the shear area 600 = 2 × 12 × 25 follow.
        toothMoment = impactLoad * 30
        toothW = 7098
        toothStress = toothMoment / toothW
        toothArea = 600
        toothShear = impactLoad / toothArea
        hubW = 41593.805F
        hubMoment = impactLoad * 65
        hubStress = hubMoment / hubW
        ' The key force scales the impact load by the lever ratio 65 / 31.5. The same force is
        ' reused for the sliding key, over 740 = 74 × 10 mm² for the hub and 651 = 62 × 10.5 mm²
        ' for the key.
        keyForce = impactLoad * 65 / 31.5
        hubArea = 740
        hubShear = keyForce / hubArea
        keyForce2 = keyForce
        keyArea = 651
        keyShear = keyForce2 / keyArea

        ' Both result files are read with sequential Input. Each call takes the next comma- or
        ' line-separated value, so the reads below must follow the exact order in which the values
        ' appear in each file.
        datFile = strWork & "CAL_XXXX.DAT"
        ' fileNo2 is requested only after fileNo1 is open, so FreeFile hands out a different
        ' number for the second file.
        fileNo1 = FreeFile()
        Try
        FileOpen(fileNo1, datFile, OpenMode.Input)
        ' The first value of each file is read into str1 and then overwritten unused, which moves
        ' the reader past it.
        Input(fileNo1, str1)
        datFile = strWork & "CAL_XXXX1.DAT"
        fileNo2 = FreeFile()
        FileOpen(fileNo2, datFile, OpenMode.Input)
        Input(fileNo2, str1)

        ' The title, header and list of cited standards are written first. The numbered sections
        ' start at secNo = 1.
        WriteT1("智能爬升平台升降脚手架计算书", False)

        SetHead_2(False)

        WriteZWL("依据规范:", True, False)
        SetDefault(False)
        WriteZWL("《建筑施工工具式脚手架安全技术规范》JGJ 202-2010", True, False)
        WriteZWL(yGuifan("GB55023", False), True, False)
        WriteZWL(yGuifan("GB55006", False), True, False)
        WriteZWL(yGuifan("GB55005", False), True, False)
        WriteZWL("《建筑施工安全检查标准》JGJ 59-2011", True, False)
        WriteZWL("《建筑结构荷载规范》GB50009-2012", True, False)
        WriteZWL("《钢结构设计标准》GB50017-2017", True, False)
        WriteZWL("《冷弯薄壁型钢结构技术规范》GB50018-2002", True, False)

        secNo = 1
        WriteT2(Change2Num(secNo) & "、 架体基本信息", False)
        WriteZW("         ", False, False)
        ' Fixed drawings are loaded from strBmpPath. The truss result diagrams further down are
        ' loaded from strWork instead.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "爬架平面图01.wmf", 50, 50, True, False)
        WriteZWL(String.Format("    本爬升架体采用特制型钢与螺栓连接，架体宽度为{0:f}m，步距为{1:f}m；架体总高度为{2:f}m，最大提升跨距为{3:f}m；建筑物层高为{4:f}m，建筑物高度为{5:f}m。",
                               frameWidth, stepHeight, frameHeight, maxSpan, storyHeight, bldHeight), True, False)
        WriteZWL(String.Format("    计算单元选择，所选取的计算单元必须满足两个条件：架体高度与支架跨度的乘积不大于110m2，架体计算跨度不大于5.6m。"), True, False)

        WriteZW(String.Format("    本工程最大提升跨度{0:f}m，架体总高度{1:f}m，两项乘积为{2:f}m2，", maxSpan, frameHeight, calcArea), False, False)
        ' Failing the 110 m² area limit clears gblnOpt. It also writes the message with the other
        ' flag pattern that every failing check here uses.
        If calcArea <= 110 Then
            WriteW(String.Format("计算面积小于规定的110m2。"), True, True, False)
        Else
            WriteW(String.Format("计算面积大于规定的110m2。"), False, True, True)
            gblnOpt = False
        End If

        secNo += 1
        WriteT2(Change2Num(secNo) & "、荷载计算", False)

        WriteZWL("(1)静荷载", True, False)
        WriteZWL(String.Format("导轨自重为{0:f}kN,", railWt), True, False)
        WriteZWL(String.Format("架体自重为{0:f}*{1:f}={2:f}kN,", frameSelfWt, maxSpan, frameWt), True, False)
        WriteZWL(String.Format("静荷载合计 G = {0:f}+{1:f}={2:f}kN,", railWt, frameWt, deadLoad), True, False)
        WriteZWL("(2)活荷载", True, False)
        WriteZWL("架体活荷载标准值 q＝提升跨距×架体宽度×同时作业层数×每层活荷载标准值", True, False)
        WriteZWL_U_D(String.Format("使用工况活荷载标准值  q&活使&＝{0:f}×{1:f}×{2:D}×{3:f}＝{4:f}kN", maxSpan, frameWidth, workLayers, liveStd, liveUse), True, False)
        WriteZWL_U_D(String.Format("升降工况活荷载标准值  q&活升&＝{0:f}×{1:f}×{2:D}×{3:f}＝{4:f}kN", maxSpan, frameWidth, workLayers, liveLiftStd, liveLift), True, False)

        WriteZWL("(3)风荷载", True, False)
        WriteZWL("架体风荷载标准值 Wk = Us * Uz * W0", True, False)
        WriteZWL_U_D(String.Format("基本风压W0={0:f}kN/m#2#", w0), True, False)
        WriteZWL_U_D(String.Format("高度修正系数Uz={0:f}", uz), True, False)
        WriteZWL_U_D(String.Format("体型系数Us={0:f}", us), True, False)
        WriteZWL_U_D(String.Format("Wk={0:f}×{1:f}×{2:f}={3:f}kN/m#2#", us, uz, w0, wk), True, False)
        WriteZWL("由上计算单元可知，下部架体固结于建筑结构上，不会对架体产生倾翻，且架体使用时力由三个导座共同承担，则风荷载水平拉力为：", True, False)
        WriteZWL_U_D(String.Format("Fw=Wk×L×H / 3={0:f}×{1:f}×{2:f}/3={3:f}kN", wk, maxSpan, frameHeight, windForce), True, False)

        secNo += 1
        WriteT2(Change2Num(secNo) & "、架体水平桁架计算", False)
        WriteT3("1、构造参数", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "爬架平面图02.wmf", 90, 60, True, False)
        WriteZWL(String.Format("水平支承桁架跨距为{0:f}m，跨数为2跨，宽度为{1:f}m。", maxSpan / 2, trussWidth), True, False)
        WriteZWL(String.Format("水平支承小桁架跨距为{0:f}m，跨数为4跨，宽度为{1:f}m。", maxSpan / 4, smallTrussWidth), True, False)

        WriteT3("2、水平桁架荷载计算", False)
        WriteZWL("1）除主框架(导轨和立杆)外的升降平台架体自重和活荷载及风荷载通过水平支撑桁架和小桁架传力到导轨，取最不利情况进行设计计算。", True, False)
        WriteZWL("2）依据使用工况和升降坠落工况选取最不利工况分别对水平支撑桁架和小桁架受力分析计算。", True, False)
        WriteZWL("", True, False)
        WriteZWL_U_D(String.Format("使用工况水平桁架荷载设计值＝1.2×{0:f}+0.9×1.4×({1:f}+{2:f})={3:f}kN", frameWt, liveUse, windForce, trussUse), True, False)
        WriteZWL_U_D(String.Format("升降坠落工况水平桁架荷载设计值＝1.2×{0:f}+1.4×{1:f}={2:f}kN", frameWt, liveLift, trussLift), True, False)

        WriteZWL("", True, False)
        WriteZWL("依据升降平台架体构造，荷载由水平桁架和小桁架共六个受力点分摊，计算时对使用工况需乘以1.3的不均匀系数，对升降坠落工况需乘以2.0的不均匀系数。", True, False)
        WriteZWL_U_D(String.Format("使用工况桁架节点荷载设计值＝1.3×{0:f}/6={1:f}kN", trussUse, nodeUse), True, False)
        WriteZWL_U_D(String.Format("升降坠落工况桁架节点荷载设计值＝2.0×{0:f}/6={1:f}kN", trussLift, nodeLift), True, False)
        ' Only the text is chosen here; the two node loads were already passed on above. If the
        ' two are equal, the in-use wording is printed.
        If nodeUse < nodeLift Then
            WriteZWL_U_D(String.Format("经比较，升降坠落工况为最不利工况，取节点荷载设计值＝{0:f}kN", nodeLift), True, False)
        Else
            WriteZWL_U_D(String.Format("经比较，使用工况为最不利工况，取节点荷载设计值＝{0:f}kN", nodeUse), True, False)
        End If

        WriteT3("3、水平支承桁架内力计算", False)
        WriteZWL("(1) 水平支承桁架杆件编号，内力计算得各杆件轴力大小如下：", True, False)
        ' The two truss diagrams come from the work folder and are deleted from the configuration
        ' folder once the report body is written.
        PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 150, 150, True, False)
        PowerBmp.Pow_InsertBmpFile(strWork & "FN_LBEAM.WMF", 150, 150, True, False)

        ' From the main truss file, the maximum tension and the maximum compression are read and
        ' printed as they stand, without numeric conversion.
        Input(fileNo1, str1)
        WriteZWL_U_D(String.Format("桁架杆件轴力最大拉力为  N&max拉& = {0:f}kN.", str1), True, False)

        Input(fileNo1, str1)
        WriteZWL_U_D(String.Format("桁架杆件轴力最大压力为  N&max压& = {0:f}kN.", str1), True, False)
        WriteZWL("(3) 轴心受力杆件强度的计算", True, False)
        WriteZW("         ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.5.bmp", 100, 100, True, False)
        WriteZWL("式中  N —— 杆件轴心压力大小；", True, False)
        WriteZWL_U_D("     A&n&—— 轴心受力杆件的净截面面积。", True, False)

        ' Next come three values in order: the governing axial force, the section area in cm², and
        ' the already computed stress. Only the stress is converted and tested against 205.
        Input(fileNo1, str1)
        Input(fileNo1, str2)
        Input(fileNo1, str3)

        WriteZWL_U_D(String.Format("桁架杆件最大轴向力为{0:f}kN, 截面面积为{1:f}cm#2# .", str1, str2), True, False)
        WriteZWL_U_D(String.Format("最不利拉杆强度σ＝{0:f}×1000/{1:f}×100＝{2:f}N/mm#2#", str1, str2, str3), True, False)

        ' This strength check, and the matching one for the small truss, clear gblnOpt when it
        ' fails. The later rail, bolt, weld and anti-fall checks only change the message written.
        If c2dbl(str3) > 205 Then
            WriteW("计算强度大于强度设计值205N/mm#2#，不满足要求！", False, True, True)
            gblnOpt = False
        Else
            WriteW("计算强度不大于强度设计值205N/mm#2#，满足要求！", True, True, False)
        End If
        WriteZWL("(4) 轴心受力杆件稳定性的验算", True, False)

        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_YA.BMP", 100, 100, True, False)
        WriteZWL(" 式中  N —— 杆件轴心压力大小；", True, False)
        WriteZWL("       A —— 杆件的净截面面积；", True, False)
        WriteZWL("       φ—— 受压杆件的稳定性系数。", True, False)

        WriteZWL("轴心受力杆件稳定性验算结果列表:", True, False)
        setFont(False, Color.Black, -1, False, 0, 0, True, False)

        ' Table 12 holds the main-truss stability results. Its row count is the next value in the
        ' file plus one row for the headings, so a non-integer value there throws in CInt.
        tabNo = 12
        Input(fileNo1, str1)
        InsertTable(tabNo, CInt(str1) + 1, 6, False)
        SetTabColWidth(tabNo, 1, 1200, False)
        SetTabColWidth(tabNo, 2, 1200, False)
        SetTabColWidth(tabNo, 3, 1200, False)
        SetTabColWidth(tabNo, 4, 1600, False)
        SetTabColWidth(tabNo, 5, 1800, False)
        SetTabColWidth(tabNo, 6, 1800, False)
        SetTabPos(tabNo, 400, False)

        WriteCellS(tabNo, 1, 1, "杆件单元", False)
        WriteCellS(tabNo, 1, 2, "长细比", False)
        WriteCellS(tabNo, 1, 3, "稳定系数", False)
        WriteCellS(tabNo, 1, 4, "轴向压力(kN)", False)
        WriteCellS(tabNo, 1, 5, "计算强度N/mm2", False)
        WriteCellS(tabNo, 1, 6, "是否满足要求", False)

        ' Each member record is five values, read in order as element number, slenderness,
        ' stability factor, axial force and stress. A short file throws inside the Try, which
        ' closes both files and rethrows.
        For row = 2 To CInt(str1) + 1
            Input(fileNo1, cellElem)
            Input(fileNo1, cellLambda)
            Input(fileNo1, cellPhi)
            Input(fileNo1, cellForce)
            Input(fileNo1, cellStrength)
            WriteCellS(tabNo, row, 1, CStr(cellElem), False)
            WriteCellS(tabNo, row, 2, CStr(cellLambda), False)
            WriteCellS(tabNo, row, 3, CStr(cellPhi), False)
            WriteCellS(tabNo, row, 4, CStr(cellForce), False)
            WriteCellS(tabNo, row, 5, CStr(cellStrength), False)
            ' A negative stress marks a member in tension, for which stability is not checked; the
            ' note below the table prints the dash meaning. A stress of exactly 205 counts as
            ' passing.
            If cellStrength < 0 Then
                WriteCellS(tabNo, row, 6, "——", False)
            ElseIf cellStrength > 205 Then
                WriteCellS(tabNo, row, 6, "不满足要求", False)
            Else
                WriteCellS(tabNo, row, 6, "满足要求", False)
            End If
        Next
        WriteW(" 注：杆件计算强度大于205.00N/mm#2#为不满足要求，小于205.00N/mm#2#为满足要求,当杆件受拉时，不用计算稳定性，所以用'——'表示", True, True, False)
        ' The small truss repeats the same layout from the second file: one skipped value, max
        ' tension, max compression, the three-value strength line, a count, then five-value
        ' records.
        WriteT3("4、水平支承小桁架内力计算", False)
        WriteZWL("(1) 水平支承桁架杆件编号，内力计算得各杆件轴力大小如下：", True, False)
        PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM_M.WMF", 150, 150, True, False)
        PowerBmp.Pow_InsertBmpFile(strWork & "FN_LBEAM_M.WMF", 150, 150, True, False)

        Input(fileNo2, str1)
        WriteZWL_U_D(String.Format("桁架杆件轴力最大拉力为  N&max拉& = {0:f}kN.", str1), True, False)
        Input(fileNo2, str1)
        WriteZWL_U_D(String.Format("桁架杆件轴力最大压力为  N&max压& = {0:f}kN.", str1), True, False)
        WriteZWL("(3) 轴心受力杆件强度的计算", True, False)

        WriteZW("         ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.5.bmp", 100, 100, True, False)
        WriteZWL("式中  N —— 杆件轴心压力大小；", True, False)
        WriteZWL_U_D("     A&n&—— 轴心受力杆件的净截面面积。", True, False)
        Input(fileNo2, str1)
        Input(fileNo2, str2)
        Input(fileNo2, str3)

        WriteZWL_U_D(String.Format("桁架杆件最大轴向力为{0:f}kN, 截面面积为{1:f}cm#2# .", str1, str2), True, False)
        WriteZWL_U_D(String.Format("最不利拉杆强度σ＝{0:f}×1000/{1:f}×100＝{2:f}N/mm#2#", str1, str2, str3), True, False)
        If c2dbl(str3) > 205 Then
            WriteW("计算强度大于强度设计值205N/mm#2#，不满足要求！", False, True, True)
            gblnOpt = False
        Else
            WriteW("计算强度不大于强度设计值205N/mm#2#，满足要求！", True, True, False)
        End If
        WriteZWL("(4) 轴心受力杆件稳定性的验算", True, False)

        PowerBmp.Pow_InsertBmpFile(strBmpPath & "CAL_YA.BMP", 100, 100, True, False)
        WriteZWL(" 式中  N —— 杆件轴心压力大小；", True, False)
        WriteZWL("       A —— 杆件的净截面面积；", True, False)
        WriteZWL("       φ—— 受压杆件的稳定性系数。", True, False)

        WriteZWL("轴心受力杆件稳定性验算结果列表:", True, False)
        setFont(False, Color.Black, -1, False, 0, 0, True, False)

        ' Table 13 is a second table so the small-truss results do not overwrite table 12.
        tabNo = 13
        Input(fileNo2, str1)
        InsertTable(tabNo, CInt(str1) + 1, 6, False)
        SetTabColWidth(tabNo, 1, 1200, False)
        SetTabColWidth(tabNo, 2, 1200, False)
        SetTabColWidth(tabNo, 3, 1200, False)
        SetTabColWidth(tabNo, 4, 1600, False)
        SetTabColWidth(tabNo, 5, 1800, False)
        SetTabColWidth(tabNo, 6, 1800, False)
        SetTabPos(tabNo, 400, False)

        WriteCellS(tabNo, 1, 1, "杆件单元", False)
        WriteCellS(tabNo, 1, 2, "长细比", False)
        WriteCellS(tabNo, 1, 3, "稳定系数", False)
        WriteCellS(tabNo, 1, 4, "轴向压力(kN)", False)
        WriteCellS(tabNo, 1, 5, "计算强度N/mm2", False)
        WriteCellS(tabNo, 1, 6, "是否满足要求", False)

        For row = 2 To CInt(str1) + 1
            Input(fileNo2, cellElem)
            Input(fileNo2, cellLambda)
            Input(fileNo2, cellPhi)
            Input(fileNo2, cellForce)
            Input(fileNo2, cellStrength)
            WriteCellS(tabNo, row, 1, CStr(cellElem), False)
            WriteCellS(tabNo, row, 2, CStr(cellLambda), False)
            WriteCellS(tabNo, row, 3, CStr(cellPhi), False)
            WriteCellS(tabNo, row, 4, CStr(cellForce), False)
            WriteCellS(tabNo, row, 5, CStr(cellStrength), False)
            If cellStrength < 0 Then
                WriteCellS(tabNo, row, 6, "——", False)
            ElseIf cellStrength > 205 Then
                WriteCellS(tabNo, row, 6, "不满足要求", False)
            Else
                WriteCellS(tabNo, row, 6, "满足要求", False)
            End If
        Next
        WriteW(" 注：杆件计算强度大于205.00N/mm#2#为不满足要求，小于205.00N/mm#2#为满足要求,当杆件受拉时，不用计算稳定性，所以用'——'表示", True, True, False)
        WriteZWL("", True, False)

        secNo += 1
        WriteT2(Change2Num(secNo) & "、导轨及导轨支架(主框架)受力计算", False)
        WriteT3("1、构造参数", False)
        WriteZW("         ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "yn2014main.jpg", 100, 100, True, False)
        WriteZW("  导轨制作为成型框架，主要承受竖向荷载，该竖向荷载又分为里、外两个力作用导轨上，且导轨外侧由三个导轨支架承载。", False, False)
        WriteZWL("具体受力见计算简图，按容许应力设计法进行计算。", True, False)
        WriteZWL("", True, False)
        WriteZWL(String.Format("导轨内杆制作材料选用{0:s}，主要参数为：截面积AS1={1:f}mm2。", specRail, areaRail), True, False)
        WriteZWL(String.Format("导轨外杆选用{0:s}，主要参数为：截面积AS2={1:f}mm2。", specPole, areaPole), True, False)
        WriteZWL(String.Format("导轨小横杆及斜杆选用{0:s}，主要参数为：截面积AS3={1:f}mm2。", specBar, areaBar), True, False)
        ' The allowable values 205 and 120 are stated once here. The rail checks below compare
        ' against 205 with a strict <, so a stress of exactly 205 is reported as failing.
        WriteZWL("Q235钢材料：许用应力[f]=205N/mm2，[fv]=120N/mm2。(依据规范JGJ202-2010)", True, False)
        WriteZWL("", True, False)
        WriteT3("2、导轨主框架荷载计算", False)
        WriteZWL("依据规范取：动力系数γb=1.3，冲击系数γc=2.0", True, False)
        WriteZWL_U_D(String.Format("使用工况导轨荷载设计值＝1.2×{0:f}+0.9×1.4×({1:f}+{2:f})={3:f}kN", deadLoad, liveUse, windForce, railUse), True, False)
        WriteZWL_U_D(String.Format("升降工况导轨荷载设计值＝1.2×{0:f}+1.4×{1:f}={2:f}kN", deadLoad, liveLift, railLift), True, False)
        WriteZWL_U_D(String.Format(" 防坠落工况导轨荷载设计值＝2.0×({0:f}+{1:f})={2:f}kN", deadLoad, liveLift, railFall), True, False)
        WriteZWL_U_D(String.Format(" 最不利导轨荷载设计值＝{0:f}kN", railMax), True, False)
        WriteZWL("", True, False)
        WriteT3("3、导轨内侧承载计算", False)

        WriteZWL_U_D(String.Format("P1=P2=N/2={0:f}/2={1:f}kN", railMax, p1), True, False)
        WriteZWL_U_D(String.Format("P2L内={0:f}×({1:f}#2#+{2:f}#2#)#0.5#/{3:f}={4:f}kN", p2, railSpan, railWidth, railSpan, p2LInner), True, False)
        WriteZWL_U_D(String.Format("P2N={0:f}×{1:f}/{2:f}={3:f}kN", p2, railWidth, railSpan, p2N), True, False)
        WriteZWL(String.Format("此处承载杆件选用{0:s}，主要参数为：截面积 AS3={1:f}mm2。", specBar, areaBar), True, False)

        WriteZWL_U_D(String.Format("σ2L内={0:f}/{1:f}={2:f} N/mm2", p2LInner * 1000, areaBar, stressInnerL), True, False)
        If stressInnerL < 205 Then
            WriteW("σ2L内 < 205N/mm2，应力计算满足要求。", True, True, False)
        Else
            WriteW("σ2L内 > 205N/mm2，应力计算不满足要求。", False, True, True)
        End If
        WriteZWL_U_D(String.Format("σ2N={0:f}/{1:f}={2:f} N/mm2", p2N * 1000, areaBar, stressN), True, False)
        If stressN < 205 Then
            WriteW("σ2N < 205N/mm2，应力计算满足要求。", True, True, False)
        Else
            WriteW("σ2N > 205N/mm2，应力计算不满足要求。", False, True, True)
        End If
        WriteZWL("", True, False)
        WriteT3("4、导轨外侧支架承载计算", False)
        WriteZWL(String.Format("导轨外杆选用{0:s}，截面积AS2={1:f}mm2。", specPole, areaPole), True, False)
        WriteZWL_U_D(String.Format("P2L外={0:f}×{1:f}={2:f}kN", 1.414, p1, p2LOuter), True, False)
        WriteZWL_U_D(String.Format("σ2L外={0:f}/{1:f}={2:f} N/mm2", p2LOuter * 1000, areaPole, stressOuterL), True, False)

        If stressOuterL < 205 Then
            WriteW("σ2L外 < 205N/mm2，应力计算满足要求。", True, True, False)
        Else
            WriteW("σ2L外 > 205N/mm2，应力计算不满足要求。", False, True, True)
        End If
        WriteZWL("", True, False)
        WriteT3("5、导轨外侧支架连接螺栓抗剪计算", False)
        WriteZWL("每个导轨每隔一个楼层高度通过固定机位支撑件及4个M16螺栓与导轨外槽钢连接，螺栓抗剪截面积为201mm2，", True, False)
        WriteZWL("按一层楼两个导轨杆连接件共8个螺栓的连接，螺栓承载抗双剪验算为：", True, False)
        ' The printed divisor 2 × 2 × 4 × 201 is the 3216 used when railBoltT was computed.
        WriteZWL_U_D(String.Format("Ｔ={0:f}/(2×2×4×201) = {1:f}N/mm2", p2LOuter * 1000, railBoltT), True, False)
        If railBoltT < 120 Then
            WriteW("Ｔ<120N/mm2，抗剪验算满足要求，且每个机位有9组这样的螺栓连接。", True, True, False)
        Else
            WriteW("Ｔ>120N/mm2，应力计算不满足要求，但每个机位有9组这样的螺栓连接，可复验。", False, True, True)
        End If
        WriteZWL("", True, False)

        secNo += 1
        WriteT2(Change2Num(secNo) & "、支座反力计算", False)
        ' From here the numbers written are the ones computed before the files were opened; this
        ' part of the report reads nothing further from the files.
        WriteZWL_U_D(String.Format("RA = -RB = {0:f}×{1:f}/{2:f}={3:f}kN", railMax, frameWidth, storyHeight, reactionRA), True, False)
        WriteZWL_U_D(String.Format("FA+FB = {0:f}kN", railMax), True, False)
        WriteZWL("荷载由三个导座共同承担，为安全考虑按两个固定导向座承载计算：", True, False)
        WriteZWL_U_D(String.Format("FA = {0:f}/2={1:f}kN", railMax, seatShear), True, False)
        WriteZWL("", True, False)

        secNo += 1
        WriteT2(Change2Num(secNo) & "、穿墙螺栓强度计算", False)
        WriteT3("1、连接固定导向座螺栓强度计算", False)
        WriteZW("  正常情况下该螺栓采用M30螺栓，数量每处一个, 螺栓有效截面积：A1s＝561mm²", False, False)
        WriteZWL("螺栓在使用时承受剪力和向外的拉力，由规范GB50017-2017或JGJ202-2010可知", True, False)
        WriteZWL("需满足如下公式：", True, False)
        WriteZW("         ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.9.bmp", 100, 100, True, False)
        WriteZWL("螺栓的许用应力值为：fbt＝170N/mm²  ，fbv＝140N/mm² ", True, False)
        WriteZWL_U_D(String.Format("承受剪力为：NV=FA = {0:f}kN", seatShear), True, False)
        WriteZWL_U_D(String.Format("承受拉力为(按最不利情况，偏心G=0.8m)：FA'=-FB' = 0.8×{0:f}/{1:f}={2:f}kN", railMax, storyHeight, seatTension), True, False)
        WriteZWL_U_D(String.Format("N#b#v=π×30²×140/4 = {0:f}N", boltNbv), True, False)
        WriteZWL_U_D(String.Format("N#b#t=π×26.7²×170/4 = {0:f}N", boltNbt), True, False)
        WriteZWL_U_D(String.Format("Nt=FA'+F风={0:f}+{1:f} = {2:f}kN", seatTension, windForce, seatBoltNt), True, False)
        WriteZWL_U_D(String.Format("则：((Nv / N#b#v) ² + (Nt / N#b#t) ²) #0.5# = (({0:f} / {1:f}) ² + ({2:f} /{3:f}) ²) #0.5# = {4:f}",
                                   seatBoltNv * 1000, boltNbv, seatBoltNt * 1000, boltNbt, seatBoltRatio), True, False)
        ' The interaction ratio passes at exactly 1, while the single-stress bolt checks below use
        ' a strict <.
        If seatBoltRatio <= 1 Then
            WriteW("计算结果<1，螺栓强度验算满足要求。", True, True, False)
        Else
            WriteW("计算结果>1，螺栓强度验算不满足要求。", False, True, True)
        End If
        WriteZWL("", True, False)
        WriteT3("2、按受拉和受剪强度计算", False)
        WriteZWL_U_D("即：f＝Nt/A≤[f#b#t]    fv＝NV/A≤[f#b#v] ", True, False)
        WriteZWL_U_D(String.Format("则：f=Nt/A={0:f}/(3.14159×26.7×26.7/4) = {1:f}N/mm2", seatBoltNt * 1000, seatBoltF), True, False)
        If seatBoltF < 170 Then
            WriteW("f<170N/mm2，螺栓强度验算满足要求。", True, True, False)
        Else
            WriteW("f>170N/mm2，螺栓强度验算不满足要求。", False, True, True)
        End If
        WriteZWL_U_D(String.Format("考虑最不利情况时，即整个架体下坠，螺栓产生的拉力为:Nv=P坠={0:f}N", railFall * 1000), True, False)
        WriteZWL_U_D(String.Format("则：fv=Nv/A={0:f}/(3.14159×26.7×26.7/4) = {1:f}N/mm2", railFall * 1000, seatBoltFv), True, False)
        If seatBoltFv < 140 Then
            WriteW("fv<140N/mm2，螺栓强度验算满足要求。", True, True, False)
        Else
            WriteW("fv>140N/mm2，螺栓强度验算不满足要求。", False, True, True)
        End If
        WriteZWL("", True, False)

        WriteT3("3、吊挂件螺栓强度计验算(此时只是提升和下降时使用)", False)
        WriteZW("  上吊挂件附墙螺栓采用M30螺栓，在使用时承受剪力和向外的拉力，由钢结构设计标准GB50017-2017或JGJ202-2010可知，", False, False)
        WriteZWL("需满足如下公式：", True, False)
        WriteZW("         ", False, False)

        PowerBmp.Pow_InsertBmpFile(strBmpPath & "35.0.9.bmp", 100, 100, True, False)
        WriteZWL_U_D(String.Format("剪力：Nv = P升 = {0:f}kN", hangBoltNv), True, False)
        WriteZWL_U_D(String.Format("拉力：Nt = {0:f}×1.55/6.3 = {1:f}kN", railLift, hangBoltNt), True, False)
        WriteZWL_U_D(String.Format("((Nv/N#b#v)²+(Nt/N#b#t)²)#0.5#=(({0:f}/{1:f})²+({2:f}/{3:f})²)#0.5#={4:f}",
                                   hangBoltNv * 1000, boltNbv, hangBoltNt * 1000, boltNbt, hangBoltRatio), True, False)

        If hangBoltRatio <= 1 Then
            WriteW("计算结果<1，螺栓强度验算满足要求。", True, True, False)
        Else
            WriteW("计算结果>1，螺栓强度验算不满足要求。", False, True, True)
        End If
        WriteZWL("", True, False)

        ' This check uses the full fall load, not the lifting load, because the lower hanging
        ' point must hold the frame if it drops.
        WriteZWL("  下吊点处下吊点桁架与导轨用5～8个M16螺栓连接，升降设备钩挂在下吊点桁架上的M30螺栓上， M30螺栓抗双剪，M30螺栓截面积为706.9mm²，有效截面积为561mm²，则", True, False)
        WriteZWL_U_D(String.Format("拉力：T = {0:f}/(2×561) = {1:f}N/mm2", railFall * 1000, lowerBoltT), True, False)
        If lowerBoltT < 120 Then
            WriteW("T<120N/mm2，螺栓抗剪强度验算满足要求。", True, True, False)
        Else
            WriteW("T>120N/mm2，螺栓抗剪强度验算不满足要求。", False, True, True)
        End If

        WriteZWL("", True, False)
        secNo += 1
        WriteT2(Change2Num(secNo) & "、吊挂件及吊索计算", False)
        WriteT3("1、上吊点挂件设计计算", False)
        WriteZWL("1)、吊挂件吊环采用Φ28的Q235A园钢，吊环轴用Φ32的Q235A圆钢， ", True, False)
        WriteZWL("        [f]＝205N/mm²     [fv]＝120N/mm²", True, False)
        WriteZWL("吊环截面积：As＝616mm² ", True, False)
        WriteZWL_U_D(String.Format("吊挂件提升时承重：P升={0:f}kN", railLift), True, False)
        WriteZWL("由 f＝Nt/A≤[f]  有", True, False)
        WriteZWL_U_D(String.Format("    f={0:f}/(2×616)={1:f}N/mm2", railLift * 1000, ringStress), True, False)
        If ringStress < 205 Then
            WriteW("f<205N/mm2，吊环强度验算满足要求。", True, True, False)
        Else
            WriteW("f>205N/mm2，吊环强度验算不满足要求。", False, True, True)
        End If
        WriteZWL("2)、焊缝强度计验算，焊缝采用母材直角焊，双面满焊hf≥6mm，由钢结构设计标准GB50017-2017中直角角焊缝的强度应按下列公式计算：", True, False)
        WriteZWL("在通过焊缝形心的拉力、压力或剪力作用下：", True, False)
        WriteZWL("        当力垂直于焊缝长度方向时，σf＝NV/helw≤βtfwf ", True, False)
        WriteZWL("        当力平行于焊缝长度方向时，τf＝NV/helw≤fwf", True, False)
        WriteZWL("另由《机械设计手册》第四版第1卷第1篇1-291页表1-4-40建筑钢结构焊缝许用应力中查得焊缝强度许用设计值：", True, False)
        WriteZWL("        抗压：fap，＝167N/mm²抗剪：τp’＝118N/mm²", True, False)
        WriteZWL("总焊缝长度：ΣL＝250×4＝1000(mm) 焊缝有效高度：he＝0.7hf＝0.7×6＝4.2(mm)", True, False)
        WriteZWL_U_D(String.Format("承受平行于焊缝长度方向的荷载为：Nv=P升={0:f}kN", railLift), True, False)
        WriteZWL_U_D(String.Format("则：fv = {0:f}/({1:f}×{2:f}) = {3:f}N/mm2", railLift * 1000, ringWeldHe, ringWeldLen, ringWeldFv), True, False)

        ' The weld limit 118 N/mm² is the allowable shear stated just above.
        If ringWeldFv < 118 Then
            WriteW("fv<118N/mm2，焊缝强度验算满足要求。", True, True, False)
        Else
            WriteW("fv>118N/mm2，焊缝强度验算不满足要求。", False, True, True)
        End If
        WriteZWL("", True, False)
        WriteT3("2、下吊点桁架设计计算", False)
        WriteZWL("下吊点桁架与导轨用5～8个M16螺栓连接，强度足够，无需计算。", True, False)
        WriteZWL("下吊点桁架钩挂升降设备销轴处连接耳板强度计算, 二块连接吊板厚度均为12mm, 最小截面积为", True, False)
        WriteZWL_U_D(String.Format("As=2×(35-16)×12={0:f} mm2", lugArea), True, False)
        WriteZWL_U_D(String.Format("σ吊=P升/As={0:f}/{1:f}={2:f} N/mm2", railLift * 1000, lugArea, lugStress), True, False)
        If lugStress < 205 Then
            WriteW("σ吊 <205 N/mm2，连接耳板强度验算满足要求。", True, True, False)
        Else
            WriteW("σ吊>205 N/mm2，连接耳板强度验算不满足要求。", False, True, True)
        End If
        WriteZWL("", True, False)

        WriteZWL("连接耳板处焊缝强度计验算 ", True, False)
        WriteZWL_U_D(String.Format("总焊缝长度：Σ L=80×4={0:f} mm", lugWeldLen), True, False)
        WriteZWL_U_D(String.Format("焊缝有效高度：he=0.7hf=0.7×6={0:f} mm", lugWeldHe), True, False)
        WriteZWL_U_D(String.Format("承受平行于焊缝长度方向的荷载为 Nv=P升={0:f} kN", railLift), True, False)
        WriteZWL_U_D(String.Format("则，fv=Nv/(he×Σ L)={0:f}/({1:f}×{2:f}) ={3:f} N/mm2", railLift * 1000, lugWeldHe, lugWeldLen, lugWeldFv), True, False)
        If lugWeldFv < 118 Then
            WriteW("fv<118 N/mm2，连接耳板处焊缝强度验算满足要求。", True, True, False)
        Else
            WriteW("fv>118 N/mm2，连接耳板处焊缝强度验算不满足要求。", False, True, True)
        End If
        WriteZWL("", True, False)
        secNo += 1
        WriteT2(Change2Num(secNo) & "、固定导向座背板计算", False)
        WriteZWL("按最不利情况，即穿墙螺栓位于背板导槽孔一端时计算，", True, False)
        WriteZWL("按容许应力设计法进行计算，f≤[f]、fv≤[fv]", True, False)
        WriteZWL("    f＝M/ω ≤[f]", True, False)

        WriteZWL_U_D(String.Format("N1A+N2A=FA'={0:f} kN", seatTension), True, False)
        WriteZWL_U_D(String.Format("Mmax=FA' L/4={0:f}×80/4={1:f} N.mm", seatTension * 1000, backMmax), True, False)
        WriteZWL_U_D(String.Format("ω=2×10²×40/6 + 2×10×40²/6={0:f} kN", backW), True, False)
        WriteZWL_U_D(String.Format("f=Mmax/ω={0:f}/{1:f}={2:f} N/mm²", backMmax, backW, backStress), True, False)
        ' The back-plate and static cross-bar checks use <= 205, unlike the strict < used in most
        ' other sections.
        If backStress <= 205 Then
            WriteW("f<205 N/mm2，导向座背板强度验算满足要求。", True, True, False)
        Else
            WriteW("f>205 N/mm2，导向座背板强度验算不满足要求。", False, True, True)
        End If
        WriteZWL("", True, False)

        secNo += 1
        WriteT2(Change2Num(secNo) & "、导轨上的小横杆验算", False)
        WriteT3("1、计算在静止状态下小横杆的强度", False)

        WriteZWL(String.Format("导轨小横杆选用{0:s}，主要参数为：截面积AS={1:f}mm2。", specBar, areaBar), True, False)
        WriteZWL("按容许应力设计法进行计算  f＝M/ω ≤[f]      fv＝Fτ/As ≤[fv] ", True, False)
        WriteZWL(String.Format(" ω = πd³/32=π×{0:f}³/32={1:f}mm³。", barDia, barW), True, False)
        WriteZWL(String.Format(" Mmax={0:f}/2×(140-48-60)/8={1:f} N.mm。", railMax * 1000, barMmax), True, False)
        WriteZWL(String.Format(" f=Mmax/ω={0:f}/{1:f}={2:f} N/mm2。", barMmax, barW, barStress), True, False)
        If barStress <= 205 Then
            WriteW("f<205 N/mm2，静止状态下小横杆的强度验算满足要求。", True, True, False)
        Else
            WriteW("f>205 N/mm2，静止状态下小横杆的强度验算不满足要求。", False, True, True)
        End If

        WriteT3("2、架体坠落时，小横杆的抗弯及小横杆端头处和与导轨焊缝处的抗剪验算", False)

        WriteZWL(" (1) 抗剪验算", True, False)
        WriteZWL_U_D(String.Format("    Fτ={0:f} kN", railFall), True, False)
        WriteZWL_U_D(String.Format("    fv=Fτ/2As={0:f}/(2×{1:f})={2:f} N/mm2", railFall * 1000, areaBar, barShear), True, False)
        If barShear < 118 Then
            WriteW("    fv<118 N/mm2，小横杆抗剪验算满足要求。", True, True, False)
        Else
            WriteW("    fv>118 N/mm2，小横杆抗剪验算不满足要求。", False, True, True)
        End If

        WriteZWL(" (2) 焊接处抗剪验算", True, False)
        WriteZWL("焊缝采用母材直角焊，整个外圆满焊，则由钢结构设计标准GB50017中直角角焊缝的强度应按下列公式计算：", True, False)
        WriteZWL("在通过焊缝形心的拉力、压力或剪力作用下：", True, False)
        WriteZWL_U_D("        当力垂直于焊缝长度方向时，σf = Nv / he.lw ≤ βtf#w#f ", True, False)
        WriteZWL_U_D("        当力平行于焊缝长度方向时，τf = Nv / he.lw ≤ f#w#f'", True, False)
        WriteZWL("另由《机械设计手册》第四版第1卷第1篇1-291页表1-4-40建筑钢结构焊缝许用应力中查得焊缝强度许用设计值：", True, False)
        WriteZWL("        抗压:ff'＝167N/mm²      抗剪:τf '＝118N/mm²", True, False)
        WriteZWL("小横杆与导轨管焊接处的焊缝高度h≥6mm ", True, False)
        WriteZWL(String.Format("焊缝长度 L=2πd=2×π×{0:f}={1:f}mm。", barDia, barWeldLen), True, False)
        WriteZWL(String.Format("焊缝抗剪截面积 As=Lh/√2 ={0:f}×6/√2 = {1:f}mm2。", barWeldLen, barWeldArea), True, False)
        WriteZWL(String.Format(" fv=Fτ/2As={0:f}/(2×{1:f})={2:f} N/mm2。", railFall * 1000, barWeldArea, barWeldShear), True, False)

        If barWeldShear < 118 Then
            WriteW("fv<118 N/mm2，焊接处抗剪验算满足要求。", True, True, False)
        Else
            WriteW("fv>118 N/mm2，焊接处抗剪验算不满足要求。", False, True, True)
        End If
        WriteZWL(" (3) 抗弯验算", True, False)
        WriteZWL(String.Format("    Fσ={0:f}kN", railFall), True, False)
        WriteZWL("    L=140-48-60=32 mm", True, False)
        WriteZWL(String.Format("    Mmax=FσL/8={0:f}/2×32/8={1:f}N.mm", railFall * 1000, barFallMmax), True, False)
        WriteZWL(String.Format("    fv=Mmax/ω = {0:f}/{1:f}={2:f}N.mm", barFallMmax, barW, barFallStress), True, False)
        ' The fall-case bending stress is compared with 167, not the 205 used for the static case
        ' above.
        If barFallStress < 167 Then
            WriteW("fv<167 N/mm2，小横杆抗弯验算满足要求。", True, True, False)
        Else
            WriteW("fv>167 N/mm2，小横杆抗弯验算不满足要求。", False, True, True)
        End If

        secNo += 1
        WriteT2(Change2Num(secNo) & "、附墙固定导向座侧板强度验算", False)

        WriteT3("1、内力分析", False)
        WriteZWL("附墙固定导向座侧板采用Q235-A钢板，其[f]＝205N/mm²，[fv]＝120N/mm² ，", True, False)
        WriteZWL("计算简图如下图：", True, False)
        WriteZW("         ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "yn2014fuqiang.bmp", 100, 100, True, False)

        WriteZWL("按容许应力设计法进行计算，即 f≤[f]、fv≤[fv] ", True, False)
        WriteZWL_U_D(String.Format("AB部分受拉：拉力N1＝{0:f}×{1:f}/{2:f}＝{3:f} kN", railFall, lenAB, lenCD - lenAD, sideN1), True, False)
        WriteZWL_U_D(String.Format("BC部分受压：压力N2＝{0:f}×{1:f}/{2:f}＝{3:f} kN", railFall, lenBC, lenCD - lenAD, sideN2), True, False)

        WriteT3("2、截面强度计算", False)
        WriteZWL_U_D(String.Format("截面面积As＝{0:f}×{1:f})＝{2:f} mm²", plateWidth, plateThick, plateArea), True, False)
        WriteZWL("固定导向座有二个侧板，则拉力、压力每件均承受1/2力或按2As计算。", True, False)
        WriteZWL_U_D(String.Format("抗拉强度：f1=N1/2As = {0:f}/2/{1:f} = {2:f} kN", sideN1 * 1000, plateArea, plateTensile), True, False)
        If plateTensile < 205 Then
            WriteW("f1<205 N/mm²，固定导向座侧板抗拉强度验算满足要求。", True, True, False)
        Else
            WriteW("f1>205 N/mm²，固定导向座侧板抗拉强度验算不满足要求。", False, True, True)
        End If

        WriteZWL("对于抗压部分BC验算抗压强度", True, False)
        WriteZWL_U_D(String.Format("回转半径 i = 0.289×{0:f} = {1:f}mm", plateWidth, plateRadius), True, False)
        WriteZWL_U_D(String.Format("BC长度为 L={0:f}，则长细比 λ={1:f}/{2:f}＝{3:f}", lenBC, lenBC, plateRadius, plateLambda), True, False)
        WriteZWL("依据钢结构设计标准GB50017附录的轴心受压构件的稳定系数可得，", True, False)
        WriteZWL_U_D(String.Format("稳定系数 ψ = {0:f}", plateSPhi), True, False)
        WriteZWL_U_D(String.Format("抗压强度：f2=N2/(2ψAs) = {0:f}/(2×{1:f}×{2:f}) = {3:f} kN", sideN2 * 1000, plateSPhi, plateArea, plateCompress), True, False)
        If plateCompress < 205 Then
            WriteW("f2<205 N/mm²，固定导向座侧板抗压稳定性强度验算满足要求。", True, True, False)
        Else
            WriteW("f2>205 N/mm²，固定导向座侧板抗压稳定性强度验算不满足要求。", False, True, True)
        End If

        WriteZWL("上述计算是整个架子的重量和荷载以一个附墙固定导向座承载来计算的，", True, False)
        WriteZWL("实际上有3个或3个以上这样的附墙固定导向座，平均按二个来承载则安全裕度就更大了。", True, False)
        WriteT3("3、焊缝计算", False)

        WriteZWL("1)焊缝采用母材直角焊，双面满焊，则由钢结构设计标准GB50017中直角角焊缝的强度应按下列公式计算：", True, False)
        WriteZWL("在通过焊缝形心的拉力、压力或剪力作用下：", True, False)
        WriteZWL_U_D("        当力垂直于焊缝长度方向时，σf = Nv / he.lw ≤ βtf#w#f ", True, False)
        WriteZWL_U_D("        当力平行于焊缝长度方向时，τf = Nv / he.lw ≤ f#w#f'", True, False)
        WriteZWL("另由《机械设计手册》第四版第1卷第1篇1-291页表1-4-40建筑钢结构焊缝许用应力中查得焊缝强度许用设计值：", True, False)
        WriteZWL("        抗压:[f]＝167N/mm²      抗剪:[fv]＝118N/mm²", True, False)
        WriteZWL("当力平行于焊缝长度方向时，", True, False)
        WriteZWL("    he＝0.7hf＝0.7×6＝4.2 mm", True, False)
        WriteZWL("    Lw＝2×50×2-10×2＋33.5×π×2＝390.5 mm", True, False)
        WriteZWL_U_D(String.Format("fv = N2 / heLw = {0:f}/(4.2×390.5) = {1:f} N/mm2", sideN2 * 1000, weldPar), True, False)
        If weldPar < 118 Then
            WriteW("fv<118 N/mm2，焊缝强度验算满足要求。", True, True, False)
        Else
            WriteW("fv>118 N/mm2，焊缝强度验算不满足要求。", False, True, True)
        End If
        WriteZWL("2)当力垂直于焊缝长度方向时，", True, False)
        WriteZWL("    he＝0.7hf＝0.7×6＝4.2 mm", True, False)
        WriteZWL("    Lw＝2×50×2-10×2＋33.5×π×2＝390.5 mm", True, False)
        WriteZWL_U_D(String.Format("f = N1 / heLw = {0:f}/(4.2×390.5) = {1:f} N/mm2", sideN1 * 1000, weldPerp), True, False)
        ' 203.74 is βt × [f] = 1.22 × 167, the raised limit for force perpendicular to the weld.
        If weldPerp < 203.74 Then
            WriteW("f<βt [f]=1.22×167 N/mm²，焊缝强度验算满足要求。", True, True, False)
        Else
            WriteW("f>βt [f]=1.22×167 N/mm²，焊缝强度验算不满足要求。", False, True, True)
        End If

        WriteZWL("3)在其它力或各种力综合作用下，", True, False)
        WriteZWL_U_D(String.Format("f = (({0:f}/1.22)²+{1:f}²)#0.5# = {2:f} N/mm2", weldPar, weldPerp, weldComb), True, False)
        If weldComb < 167 Then
            WriteW("f<[f]=167 N/mm²，焊缝强度验算满足要求。", True, True, False)
        Else
            WriteW("f>[f]=167 N/mm²，焊缝强度验算不满足要求。", False, True, True)
        End If

        secNo += 1
        WriteT2(Change2Num(secNo) & "、防坠器计算", False)
        WriteT3("1、荷载和工作状况示意图及计算简图", False)
        ' The anti-fall section uses fallForce and the derived values computed above, and prints
        ' the fixed section constants as text beside them.
        WriteZWL("1). 防坠器在防坠时受力，取防坠荷载且三个导座同时受力，并取不均匀系数1.2：", True, False)
        WriteZWL_U_D(String.Format("        F=F坠/3×1.2={0:f}/3×1.2 = {1:f} N", railFall * 1000, fallForce), True, False)
        WriteZWL("2).转轮式防坠器工作状况如下图所示", True, False)
        WriteZW("         ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "ynfangzhui01.bmp", 100, 100, True, False)
        WriteZWL("3). 转轮式防坠器轮体计算简图如下图示", True, False)
        WriteZW("         ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "ynfangzhui02.bmp", 100, 100, True, False)

        WriteT3("2、防坠转轮、滑键及转轮轴的强度计算", False)
        WriteZWL("(1). 冲击荷载系数确认和荷载计算", True, False)
        WriteZWL("防坠转轮材质为45优质碳素结构钢制造，其强度设计值：", True, False)
        WriteZWL_U_D("[f]＝330 N/mm² ，[fv]＝210 N/mm² ，弹性模量 E＝2.06×10#5# N/mm²", True, False)
        WriteZWL("在冲击载荷计算公式中，由于转轮式防坠器中的防坠转轮是应用齿轮啮合原理，", True, False)
        WriteZWL("即防坠转轮上的外齿与导轨上的防坠杆的啮合在一起的，可以视为H＝0或ν＝0，", True, False)
        WriteZWL("即载荷突然全部加于构件，冲击荷载系数 Kk = 2", True, False)
        WriteZWL_U_D(String.Format("则冲击荷载：P冲=Kk×F=2×{0:f} = {1:f} N", fallForce, impactLoad), True, False)
        WriteZWL("(2). 防坠转轮的强度计算", True, False)
        WriteZWL("    1). 防坠转轮凸齿根部的强度计算：", True, False)
        WriteZWL_U_D(String.Format("    F&τ1& = P&冲& = {0:f} N", impactLoad), True, False)
        WriteZWL("    危险截面As1弯矩为：", True, False)
        WriteZWL_U_D(String.Format("    M = F&τ1&×L = {0:f}×30 = {1:f} N.mm", impactLoad, toothMoment), True, False)
        WriteZWL("    防坠转轮危险截面As1处抗弯截面模数：", True, False)
        WriteZWL("    Wx＝2×ab²/6＝2×14×39²/6＝7098 mm³", True, False)
        WriteZWL_U_D(String.Format("    截面As1处的应力：f = M / Wx = {0:f}/7098 = {1:f} N/mm²", toothMoment, toothStress), True, False)
        If toothStress < 330 Then
            WriteW("    f<[f]=330 N/mm²，防坠转轮凸齿根部的强度验算满足要求。", True, True, False)
        Else
            WriteW("    f>[f]=330 N/mm²，防坠转轮凸齿根部的强度验算不满足要求。", False, True, True)
        End If

        WriteZWL("    2).防坠转轮外齿的受剪计算：", True, False)
        WriteZWL("    A-A断面截面积：A＝2×12×25＝600 (mm²)", True, False)
        WriteZWL_U_D(String.Format("    fv =P&冲&/A = {0:f}/600 = {1:f} N/mm²", impactLoad, toothShear), True, False)
        If toothShear < 210 Then
            WriteW("    fv<[fv]=210 N/mm²，防坠转轮外齿的受剪验算满足要求。", True, True, False)
        Else
            WriteW("    fv>[fv]=210 N/mm²，防坠转轮外齿的受剪验算不满足要求。", False, True, True)
        End If

        WriteZWL("    3).防坠转轮轮毂抗扭计算：", True, False)
        WriteZWL("    防坠转轮轮毂可以简化为形状为空心圆管的计算模型，则：", True, False)
        ' The printed modulus text is fixed, while the stress is computed with the hubW value
        ' assigned earlier.
        WriteZWL_U_D("    W=π×(D#4#-d#4#) /16D=π×(75#4#-63#4#)/(16×75)=41572.7 mm³", True, False)
        WriteZWL_U_D(String.Format("    M = {0:f}×65 = {1:f} N.mm", impactLoad, hubMoment), True, False)
        WriteZWL_U_D(String.Format("    f = M/W = {0:f}/41572.7 = {1:f} N/mm²", hubMoment, hubStress), True, False)
        If hubStress < 330 Then
            WriteW("    f<[f]=330 N/mm²，防坠转轮轮毂抗扭验算满足要求。", True, True, False)
        Else
            WriteW("    f>[f]=330 N/mm²，防坠转轮轮毂抗扭验算不满足要求。", False, True, True)
        End If

        WriteZWL("    4).防坠转轮异型键槽间轮毂体的受剪应力计算：", True, False)
        WriteZWL_U_D(String.Format("    F = P冲L1/L2 = {0:f}×65/31.5 = {1:f} N", impactLoad, keyForce), True, False)
        WriteZWL("    A = 74×10 = 740 mm²", True, False)
        WriteZWL_U_D(String.Format("    fv = F/A = {0:f}/740 = {1:f} N/mm²", keyForce, hubShear), True, False)
        If hubShear < 210 Then
            WriteW("    fv<[fv]=210 N/mm²，防坠转轮异型键槽间轮毂体的受剪验算满足要求。", True, True, False)
        Else
            WriteW("    fv>[fv]=210 N/mm²，防坠转轮异型键槽间轮毂体的受剪验算不满足要求。", False, True, True)
        End If
        WriteZWL("(2). 滑键的受剪应力计算： 滑键材质为45优质碳素结构钢，", True, False)
        WriteZWL("    [f]＝330 N/mm²，[fv]＝210 N/mm²", True, False)
        WriteZWL_U_D(String.Format("    F = {0:f} N", keyForce2), True, False)
        WriteZWL("    A = 62×10.5 = 651 mm²", True, False)
        WriteZWL_U_D(String.Format("    fv = F/A = {0:f}/651 = {1:f} N/mm²", keyForce2, keyShear), True, False)
        If keyShear < 210 Then
            WriteW("    fv<[fv]=210 N/mm²，滑键的受剪应力验算满足要求。", True, True, False)
        Else
            WriteW("    fv>[fv]=210 N/mm²，滑键的受剪应力验算不满足要求。", False, True, True)
        End If

        Catch
            If fileNo1 <> 0 Then FileClose(fileNo1)
            If fileNo2 <> 0 Then FileClose(fileNo2)
            Throw
        End Try

        ' Both files are closed before the deletions below, because a file still open by this
        ' process would block deleting it.
        FileClose(fileNo1)
        FileClose(fileNo2)

        ' All six work files are deleted from the configuration folder, not from strWork. This is
        ' done only after the report body was written without error.
        Kill(getCFGPath() & "CAL_XXXX.DAT")
        Kill(getCFGPath() & "CAL_XXXX1.DAT")
        Kill(getCFGPath() & "CA_LBEAM_M.WMF")
        Kill(getCFGPath() & "FN_LBEAM_M.WMF")
        Kill(getCFGPath() & "CA_LBEAM.WMF")
        Kill(getCFGPath() & "FN_LBEAM.WMF")

        ' The optional platform section is numbered next, and then the platform calculation is run
        ' before its report text is written.
        If hasPlat <> 0 Then
            secNo += 1
            WriteT2(Change2Num(secNo) & "、独立式卸料平台验算", False)
            Call CalPlatFrame()
            Call WritePlatBook(strWork)
        End If

        ' The closing drawings section always comes last, whether or not the platform section was
        ' added.
        secNo += 1
        WriteT2(Change2Num(secNo) & "、爬架平台架体图", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "yn2014001.JPG", 80, 80, True, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "yn2014002.JPG", 80, 80, True, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "yn2014003.JPG", 80, 80, True, False)

    End Sub
#End Region
End Class
