' Reads the cross-beam pile foundation inputs from the Data store, derives the tower crane loads,
' pile top forces, beam moments and shears, and the required beam and pile steel, pile bearing and
' uplift capacities, then writes all of it as a calculation report. The work runs in two passes
' inside one method: every value is computed first into local variables, and only then does the
' long report sequence format those values and compare demand against capacity. Each failed
' comparison sets the shared flag gblnOpt to False. nCalcMode chooses between wind and moment
' loads derived from code coefficients and loads typed in directly, and the other report helpers
' of the class are called at fixed points in the output.
Option Strict Off
Option Explicit On

Partial Public Class clsTowerOutPut
    Inherits ClsBK

    ''' <summary>
    ''' Takes no arguments and returns nothing; all inputs come from Data.FindValue/getdata lookups
    ''' keyed by the Chinese field labels. Its visible effects are the text and bitmaps appended to
    ''' the report and gblnOpt being cleared when any strength, reinforcement or bearing check
    ''' fails.
    ''' </summary>
    Private Sub WriteBeamBase_Z()
        Dim dAsTop As Double
        Dim bDarkBeam As Boolean
        Dim dLastLen As Double
        Dim nEndLayer As Integer
        Dim dMmaxNeg As Double, dMmax As Double, dRA As Double, dRB As Double, dRC As Double, dVmax As Double
        Dim dAlphaS2 As Double, dGammaS2 As Double, dLambdaI As Double, dXi2 As Double
        Dim dShearSpan As Double, dAp As Double, dK As Double, dAlpha0 As Double, dAs As Double
        Dim dAsComp As Double, dAsTens As Double, dAps As Double, dAsMin As Double, dAreaNeed As Double
        Dim dAs0Beam As Double, dAs0Pile As Double, dAs0Top As Double, dAsv As Double
        Dim dBeamLen As Double, dBetaZWork As Double, dBetaZ As Double, dBeamWidthMM As Double
        Dim dTowerWidth As Double, dPileD As Double, dHoleD As Double, dCover As Double, dPileDepth As Double
        ' lij, qsia, qpa and sSoilName are filled from index 1 by splitting comma lists, so a list
        ' with more than 30 items would index past the array bounds; index 0 is never filled and
        ' stays 0 or Nothing.
        Dim lij(30) As Double
        Dim dSideSum As Double, dSum As Double
        Dim dBeamBarD As Double, dPileBarD As Double, dTopBarD As Double, dBuryDepth As Double
        Dim dPsiC As Double, dAsNeed As Double, dFc As Double, dFcPile As Double
        Dim dFvkNonWorkIn As Double, dFvkWorkIn As Double, dFk As Double, dFkWork As Double, dFlk As Double
        Dim dFmax As Double, dFmin As Double, dFqk As Double, dFt As Double, dFvkWork As Double, dFvk As Double
        Dim dFkNonWorkIn As Double, dFkWorkIn As Double, dFy As Double, dFyPile As Double
        Dim dGk As Double, dGp As Double, dH0 As Double, dTopElev As Double, dWaterElev As Double
        Dim dCapH As Double, dCalcH As Double, dBuoyH As Double, dLatticeH As Double, dCraneH As Double
        Dim n1 As Integer, n2 As Integer
        Dim dReduce As Double, dBeamWidth As Double, dL As Double, dWaterDepth As Double
        Dim dL0 As Double, dL1 As Double, dL2 As Double
        Dim nLattice As Integer, nHollow As Integer, nSection As Integer, nPileType As Integer, nPileShape As Integer, nInputMode As Integer
        Dim dMTower As Double, dMmaxCrane As Double, dMkWork As Double, dMk As Double
        Dim dMkNonWorkIn As Double, dMkWorkIn As Double, dMskWork As Double, dMsk As Double
        Dim nPile As Integer
        Dim dBeamBarN As Double
        Dim nPileBarN As Integer
        Dim dTopBarN As Double
        Dim nCalcMode As Integer
        Dim dQkWork As Double, dQk As Double, dQkmaxWork As Double, dQkmax As Double
        Dim dQkminWork As Double, dQkmin As Double, dQkmaxAll As Double, dQkminAll As Double
        Dim qpa(30) As Double
        Dim qsia(30) As Double
        Dim dQskWork As Double, dQsk As Double, dConcW As Double, dRhoMin As Double, dSoilW As Double
        ' Declared without a type, so under Option Strict Off it is an Object; it holds the
        ' characteristic single-pile vertical capacity in kN from the bearing calculation.
        Dim Ra
        Dim dStirrupS As Double
        Dim sCapConc As String, sPileConc As String, sBeamBar As String, sPileBar As String, sBarSel As String, s2str As String, s3str As String
        Dim sSoilName(30) As String

        ' nCalcMode 1 makes the six manual force and moment values read next replace the computed
        ' ones; any other value keeps the wind-based derivation.
        nCalcMode = Int(Data.getdata(Data.FindValue("计算方式", "")))
        dMkWorkIn = c2dbl(Data.getdata(Data.FindValue("工作状态倾覆力矩", "")))
        dMkNonWorkIn = c2dbl(Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")))
        dFkWorkIn = c2dbl(Data.getdata(Data.FindValue("工作状态竖向力", "")))
        dFvkWorkIn = c2dbl(Data.getdata(Data.FindValue("工作状态水平力", "")))
        dFkNonWorkIn = c2dbl(Data.getdata(Data.FindValue("非工作状态竖向力", "")))
        dFvkNonWorkIn = c2dbl(Data.getdata(Data.FindValue("非工作状态水平力", "")))
        dPileBarD = c2dbl(Data.getdata(Data.FindValue("十字梁桩钢筋直径s", "")))
        nPileBarN = CInt(c2dbl(Data.getdata(Data.FindValue("十字梁桩钢筋根数s", ""))))
        dBeamBarD = c2dbl(Data.getdata(Data.FindValue("十字梁钢筋直径s", "")))
        dBeamBarN = c2dbl(Data.getdata(Data.FindValue("十字梁钢筋根数s", "")))
        dTopBarD = c2dbl(Data.getdata(Data.FindValue("十字梁顶部钢筋直径s", "")))
        dTopBarN = c2dbl(Data.getdata(Data.FindValue("十字梁顶部钢筋根数s", "")))
        Dim dU As Double, dMuS As Double, dMuZ As Double, dW0Work As Double, dW0 As Double, dWkWork As Double, dWk As Double
        ' The spacing is entered in metres and turned into millimetres here; it is turned back
        ' into metres for dL and dL0, e.g. 3.0 m becomes 3000 and then 3.0 again.
        Dim dPileSpace As Double = c2dbl(Data.getdata(Data.FindValue("十字梁桩式桩间距", ""))) * 1000
        dPileD = c2dbl(Data.getdata(Data.FindValue("十字梁桩式桩直径", "")))
        dHoleD = c2dbl(Data.getdata(Data.FindValue("十字梁桩式的空心桩的空心直径", "")))
        dBeamLen = c2dbl(Data.getdata(Data.FindValue("十字梁桩式梁长度", "")))
        dBeamWidth = c2dbl(Data.getdata(Data.FindValue("十字梁桩式梁宽度", "")))
        dCapH = c2dbl(Data.getdata(Data.FindValue("十字梁桩式承台厚度", "")))
        dCover = c2dbl(Data.getdata(Data.FindValue("十字梁桩式保护层厚度", "")))
        dTowerWidth = c2dbl(Data.getdata(Data.FindValue("塔吊作用宽度", "")))
        dCraneH = c2dbl(Data.getdata(Data.FindValue("塔吊起重高度", "")))
        dStirrupS = c2dbl(Data.getdata(Data.FindValue("十字梁桩式承台箍筋间距", "")))
        dFk = c2dbl(Data.getdata(Data.FindValue("塔吊自重", "")))
        dFqk = c2dbl(Data.getdata(Data.FindValue("最大起重荷载", "")))
        dMTower = c2dbl(Data.getdata(Data.FindValue("十字梁桩式承台塔身弯矩", "")))
        dMmaxCrane = c2dbl(Data.getdata(Data.FindValue("最大起重力矩", "")))
        dBuryDepth = c2dbl(Data.getdata(Data.FindValue("十字梁桩式基础埋深", "")))
        nPileShape = CInt(Val(Data.getdata(Data.FindValue("十字梁桩式的桩形状", ""))))
        ' The value read here is replaced below: nHollow is decided only by whether the hole
        ' diameter is greater than 0.
        nHollow = CInt(Val(Data.getdata(Data.FindValue("十字梁桩式的桩是否空心", ""))))
        nPileType = CInt(Val(Data.getdata(Data.FindValue("十字梁桩式桩型与工艺", ""))))
        sCapConc = Data.getdata(Data.FindValue("十字梁桩式的承台混凝土标号", ""))
        sBeamBar = Data.getdata(Data.FindValue("十字梁桩式钢筋级别s", ""))
        sPileConc = Data.getdata(Data.FindValue("十字梁桩式的混凝土标号", ""))
        sPileBar = Data.getdata(Data.FindValue("十字梁桩式桩钢筋级别s", ""))
        ' The minimum reinforcement ratio is entered as a percentage, e.g. 0.65 becomes 0.0065,
        ' and later multiplies the pile section area in mm².
        dRhoMin = c2dbl(Data.getdata(Data.FindValue("十字梁桩式桩最小配筋率", ""))) / 100
        ' nPile starts at 0 and is mapped just below to the pile count used as the divisor n in
        ' the pile-force formulas.
        nPile = 0
        dTopElev = c2dbl(Data.getdata(Data.FindValue("十字梁桩式顶面标高", "")))
        dWaterElev = c2dbl(Data.getdata(Data.FindValue("十字梁桩式地下水位标高", "")))
        ' Buoyant height is the part of the cap below the water table, clipped to the range 0 to
        ' the cap thickness. Example: cap 1.2 m, top elevation -1.0, water -1.5 gives 1.2 - 0.5 =
        ' 0.7 m; water above the top gives the full 1.2; water below the cap bottom gives 0.
        dBuoyH = mdlPublic.Max(dCapH - (dTopElev - dWaterElev), 0)
        dBuoyH = mdlPublic.Min(dBuoyH, dCapH)
        ' CInt on the raw string, unlike the Val-based reads, throws on an empty or non-numeric
        ' value.
        nLattice = CInt(Data.getdata(Data.FindValue("十字梁桩式是否计算格构井架", "")))
        Dim dAlpha1 As Double, dAlphaS As Double, dLambda As Double, dGammaS As Double, dXi As Double
        ' A FindValue result of -1 is treated as the lattice height key being absent, which makes
        ' the height 0.
        If Data.FindValue("格构柱格构柱高", "") <> -1 Then
            dLatticeH = c2dbl(Data.getdata(Data.FindValue("格构柱格构柱高", "")))
        Else
            dLatticeH = 0
        End If
        ' h, the lever arm of the horizontal force in the pile-force formulas, is the cap
        ' thickness, plus the lattice column height when nLattice is 1.
        dCalcH = dCapH
        If nLattice = 1 Then
            dCalcH = dCapH + dLatticeH
        End If
        If dHoleD > 0 Then
            nHollow = 1
        Else
            nHollow = 0
        End If
        If nPile = 0 Then
            nPile = 4 '四桩承台
        ElseIf nPile = 1 Then
            nPile = 5 '五桩承台
        End If
        ' Without the code wind-pressure key, fixed coefficients are used. The basic pressure 0.3
        ' is then raised to 0.35 by the floor applied further down.
        If Data.FindValue("塔吊规范基本风压", "") = -1 Then
            dW0 = 0.3
            dBetaZ = 1.51
            dBetaZWork = 1.48
            dMuS = 1.95
            dMuZ = 1.7
            dAlpha0 = 0.4
        Else
            dAlpha0 = c2dbl(Data.getdata(Data.FindValue("塔吊前后片桁架平均充实率", "")))
            dW0 = c2dbl(Data.getdata(Data.FindValue("塔吊规范基本风压", "")))
            dBetaZ = c2dbl(Data.getdata(Data.FindValue("塔吊规范风振系数", "")))
            dBetaZWork = c2dbl(Data.getdata(Data.FindValue("塔吊规范工作状态下风振系数", "")))
            dMuS = c2dbl(Data.getdata(Data.FindValue("塔吊规范塔吊体形系数", "")))
            dMuZ = c2dbl(Data.getdata(Data.FindValue("塔吊规范高度变化系数", "")))
        End If
        dL = dPileSpace / 1000
        dBeamWidthMM = dBeamWidth * 1000
        dK = 1.2
        ' A filling ratio outside (0, 1], including an unread 0, falls back to 0.35.
        If dAlpha0 <= 0 Or dAlpha0 > 1 Then
            dAlpha0 = 0.35
        End If
        ' Working-state wind uses a fixed 0.2 kN/m² basic pressure, and the report text prints the
        ' same 0.2. Concrete and soil unit weights are 25 and 17 kN/m³.
        dW0Work = 0.2
        dConcW = 25
        dSoilW = 17
        dW0 = mdlPublic.Max(0.35, dW0)
        dFy = yTable.Getfy(sBeamBar)
        dFyPile = yTable.Getfy(sPileBar)
        nInputMode = CInt(Val(Data.getdata(Data.FindValue("十字梁桩式阻力输入方式", ""))))
        ' Resistance input mode 0 uses the side and end resistances as entered; any other mode
        ' halves them through dReduce in both the bearing and uplift sums.
        If nInputMode = 0 Then
            dReduce = 1
        Else
            dReduce = 0.5
        End If
        ' getNumStr counts the comma-separated items and GetSubStr returns the n-th one. Val turns
        ' a non-numeric item into 0, so a bad entry reads as zero thickness or resistance rather
        ' than failing.
        s2str = Data.getdata(Data.FindValue("十字梁桩式第i层土的厚度", ""))
        For n1 = 1 To getNumStr(s2str, ",")
            lij(n1) = Val(GetSubStr(s2str, n1, ","))
        Next
        s2str = Data.getdata(Data.FindValue("十字梁桩式极限侧阻力", ""))
        For n1 = 1 To getNumStr(s2str, ",")
            qsia(n1) = Val(GetSubStr(s2str, n1, ","))
        Next
        s2str = Data.getdata(Data.FindValue("十字梁桩式极限端阻力", ""))
        For n1 = 1 To getNumStr(s2str, ",")
            qpa(n1) = Val(GetSubStr(s2str, n1, ","))
        Next
        s2str = Data.getdata(Data.FindValue("十字梁桩式土名称", ""))
        For n1 = 1 To getNumStr(s2str, ",")
            sSoilName(n1) = GetSubStr(s2str, n1, ",")
        Next
        ' The last two characters of the grade string give the strength number. C50 and below give
        ' α1 = 1.0, C80 and above give 0.94, and values in between are interpolated, e.g. C65
        ' gives 1 - 0.5 × 0.06 = 0.97.
        If c2dbl(Right(sCapConc, 2)) <= 50 Then
            dAlpha1 = 1
        ElseIf c2dbl(Right(sCapConc, 2)) >= 80 Then
            dAlpha1 = 0.94
        Else
            dAlpha1 = GetInsertValue(50, 1, 80, 0.94, c2dbl(Right(sCapConc, 2)))  '按线性内插法确定
        End If
        dFc = yTable.GetFc(sCapConc)
        dFt = yTable.GetFt(sCapConc)
        dFcPile = yTable.GetFc(sPileConc)
        ' The plan area is the full L×L square minus four corner squares of side (L-b)/2, which
        ' equals L² - (L-b)², the form printed in the report. Example: L 5, b 0.8 gives 25 - 17.64
        ' = 7.36 m². With a 1.2 m cap, no burial and 25 kN/m³, Gk = 7.36 × 30 = 220.8 kN.
        dGk = (dBeamLen * dBeamLen - 4 * (dBeamLen - dBeamWidth) / 2 * (dBeamLen - dBeamWidth) / 2) * (dCapH * dConcW + dBuryDepth * dSoilW)
        ' Buoyancy uses the same cross-shaped area times the submerged height times 10 kN/m³ for
        ' water; it is subtracted only in the minimum pile force.
        dFlk = (dBeamLen * dBeamLen - 4 * (dBeamLen - dBeamWidth) / 2 * (dBeamLen - dBeamWidth) / 2) * dBuoyH * 10 '承台的总的浮力
        ' Wk = 0.8·βz·μs·μz·w0, qsk = 1.2·Wk·α0·B, Fvk = qsk·H and Msk = 0.5·Fvk·H, with the
        ' resultant taken at mid-height. Example: 1.48, 1.95, 1.7 and 0.2 give Wk ≈ 0.785. With α0
        ' 0.4 and B 1.6, qsk ≈ 0.603 kN/m. With H 40 m, Fvk ≈ 24.1 kN and Msk ≈ 482 kN·m.
        dWkWork = 0.8 * dBetaZWork * dMuS * dMuZ * dW0Work
        dQskWork = dK * dWkWork * dAlpha0 * dTowerWidth
        dFvkWork = dQskWork * dCraneH
        dMskWork = 0.5 * dFvkWork * dCraneH
        dWk = 0.8 * dBetaZ * dMuS * dMuZ * dW0
        ' The working moment adds 0.9 times the lifting moment plus the working wind moment to the
        ' tower moment. The non-working moment below uses the absolute tower moment plus the storm
        ' wind moment.
        dMkWork = dMTower + 0.9 * (dMmaxCrane + dMskWork)
        dQsk = dK * dWk * dAlpha0 * dTowerWidth
        dFvk = dQsk * dCraneH
        dMsk = 0.5 * dFvk * dCraneH
        dMk = mdlPublic.Abs(dMTower) + dMsk
        dFkWork = dFk + dFqk
        ' In manual mode all six crane actions are replaced, including dFk, so the later leg-force
        ' formula also uses the entered non-working vertical force. Gk and buoyancy stay computed.
        If nCalcMode = 1 Then
            dMkWork = dMkWorkIn
            dMk = dMkNonWorkIn
            dFkWork = dFkWorkIn
            dFvkWork = dFvkWorkIn
            dFk = dFkNonWorkIn
            dFvk = dFvkNonWorkIn
        End If
        ' Pile forces for the non-working state and, below, the working state: Qk = (F+G)/n, and
        ' Qkmax/Qkmin add or subtract (M + Fvk·h)/L, with buoyancy removed only from Qkmin.
        ' Example: F 500, G 220.8, n 4, M 1500, Fvk 30, h 1.2, L 3 gives Qk 180.2, Qkmax 180.2 +
        ' 512 = 692.2 and Qkmin -331.8, so a pile is in tension.
        dQk = (dFk + dGk) / nPile
        dQkmax = (dFk + dGk) / nPile + (dMk + dFvk * dCalcH) / dL
        dQkmin = (dFk + dGk - dFlk) / nPile - (dMk + dFvk * dCalcH) / dL
        dQkWork = (dFkWork + dGk) / nPile
        dQkmaxWork = (dFkWork + dGk) / nPile + (dMkWork + dFvkWork * dCalcH) / dL
        dQkminWork = (dFkWork + dGk - dFlk) / nPile - (dMkWork + dFvkWork * dCalcH) / dL
        ' L1 = 1.414·B is the diagonal of the square tower section, and L2 = (L0 - L1)/2 is the
        ' distance from each pile to the nearer tower leg on that diagonal. Example: L0 3.0 and B
        ' 1.6 give L1 2.2624 and L2 0.3688 m.
        dL0 = dPileSpace / 1000
        dL1 = dTowerWidth * 1.414
        dL2 = (dL0 - dL1) / 2
        ' Design leg loads are 1.35·Fk/4 plus or minus 1.35·M/L1, using the larger of the working
        ' and non-working moments. Example: Fk 500 and M 1500 give 168.75 ± 895.07, so Fmax ≈
        ' 1063.8 kN and Fmin ≈ -726.3 kN. A negative Fmin is an uplifting leg.
        dFmax = 1.35 * dFk / 4 + 1.35 * mdlPublic.Max(dMkWork, dMk) / (dTowerWidth * 1.414)
        dFmin = 1.35 * dFk / 4 - 1.35 * mdlPublic.Max(dMkWork, dMk) / (dTowerWidth * 1.414)
        ' Four piles: a simple beam of span L. Taking moments about B with Fmin at L2+L1 and Fmax
        ' at L2 gives RA, and RB follows from the force balance. Example above: RA ≈ -506.3 and RB
        ' ≈ 843.8 kN. The design moment is RB·L2 ≈ 311.2 kN·m at the Fmax point, and the design
        ' shear is RB.
        If nPile = 4 Then '四桩承台
            dRB = dFmax + dFmin - (dFmin * (dL2 + dL1) + dFmax * dL2) / dL
            dRA = dFmax + dFmin - dRB
            dMmax = dRB * dL2
            dVmax = dRB
        ElseIf nPile = 5 Or nPile = 9 Then
            mPFF2.StructureA.NE = 2
            mPFF2.StructureA.Nj = 3
            mPFF2.StructureA.NS = 3
            mPFF2.StructureA.NAI = 1
            mPFF2.StructureA.NL = 1
            mPFF2.StructureA.E = 1
            mPFF2.StructureA.AI(1) = "1,1"
            mPFF2.StructureA.XY(1, 1) = 0
            mPFF2.StructureA.XY(1, 2) = 0
            mPFF2.StructureA.XY(2, 1) = dL0 / 2
            mPFF2.StructureA.XY(2, 2) = 0
            mPFF2.StructureA.XY(3, 1) = dL0
            mPFF2.StructureA.XY(3, 2) = 0
            mPFF2.StructureA.JS(1) = 1110
            mPFF2.StructureA.JS(2) = 2010
            mPFF2.StructureA.JS(3) = 3010
            mPFF2.StructureA.MEM(1).IJM = "1,2,1"
            mPFF2.StructureA.MEM(2).IJM = "2,3,1"
            mPFF2.StructureA.NF = 2
            mPFF2.StructureA.MLoadInfo(1) = "1,2," & dFmin & "," & dL2
            mPFF2.StructureA.MLoadInfo(2) = "2,2," & dFmax & "," & dL1 / 2
            ' The output list gets 100 entries per element, each "element,offset" with offsets
            ' from 0 in steps of L0/200. For L0 3.0 that is 0, 0.015, … 1.485 m on each half.
            mPFF2.StructureA.NK = mPFF2.StructureA.NE * 100
            For n1 = 1 To mPFF2.StructureA.NE
                For n2 = 1 To 100
                    mPFF2.StructureA.SE((n1 - 1) * 100 + n2) = n1 & "," & (n2 - 1) * dL0 / 2 / 100
                Next
            Next
            mPFF2.PFF2()
            ' Reactions come out with opposite sign and are negated. The middle reaction is the
            ' sum of the two element end values meeting there. dMmaxNeg is stored as a negative
            ' magnitude, and dVmax is the largest absolute shear from the four columns read.
            dRA = -mPFF2.StructureA.F(1, 2)
            dRB = -mPFF2.StructureA.F(2, 5)
            dRC = -(mPFF2.StructureA.F(1, 5) + mPFF2.StructureA.F(2, 2))
            dMmax = mdlPublic.Max(mPFF2.StructureA.fkMax(2, 4), mPFF2.StructureA.fkMax(1, 4))
            dMmaxNeg = -mdlPublic.Max(mdlPublic.Abs(mPFF2.StructureA.fkMax(2, 8)), mdlPublic.Abs(mPFF2.StructureA.fkMax(1, 8)))
            dVmax = mdlPublic.Max(mdlPublic.Abs(mPFF2.StructureA.fkMax(2, 3)), mdlPublic.Abs(mPFF2.StructureA.fkMax(2, 7)))
            dVmax = mdlPublic.Max(mdlPublic.Abs(mPFF2.StructureA.fkMax(1, 3)), dVmax)
            dVmax = mdlPublic.Max(mdlPublic.Abs(mPFF2.StructureA.fkMax(1, 7)), dVmax)
        End If
        ' Effective depth in mm: cap thickness in metres × 1000 minus cover, e.g. 1.2 m and 50 mm
        ' give 1150 mm.
        dH0 = dCapH * 1000 - dCover
        ' Pile checks use the envelope: the larger maximum and the smaller minimum over the
        ' working and non-working states.
        dQkmaxAll = mdlPublic.Max(dQkmaxWork, dQkmax)
        dQkminAll = mdlPublic.Min(dQkminWork, dQkmin)
        ' Singly reinforced rectangular section: αs = M·10⁶/(α1·fc·b·h0²), ξ = 1 - √(1-2αs), γs =
        ' 1 - ξ/2 and As = M·10⁶/(γs·h0·fy). Example: M 311.2, fc 16.7, b 800 and h0 1150 give αs
        ' 0.0176, ξ 0.0178 and γs 0.9911, and with fy 360, As ≈ 758 mm². If αs exceeds 0.5 the
        ' square root of a negative number gives NaN.
        dAlphaS = dMmax * 1000000.0 / (dAlpha1 * dFc * dBeamWidthMM * dH0 ^ 2)
        dXi = 1 - (1 - 2 * dAlphaS) ^ 0.5
        dGammaS = 1 - dXi / 2
        dAs = dMmax * 1000000.0 / (dGammaS * dH0 * dFy)
        ' dMmaxNeg keeps its default 0 unless the continuous-beam branch ran, so top steel is
        ' computed and reported only in that case.
        If dMmaxNeg < 0 Then
            dAlphaS2 = -1 * dMmaxNeg * 1000000.0 / (dAlpha1 * dFc * dBeamWidthMM * 1000 * dH0 ^ 2)
            dXi2 = 1 - (1 - 2 * dAlphaS2) ^ 0.5
            dGammaS2 = 1 - dXi2 / 2
            dAsTop = -1 * dMmaxNeg * 1000000.0 / (dGammaS2 * dH0 * dFy)
        End If
        ' The shear span equals L2 in millimetres, and λ = a/h0 is held to the range 1.5 to 3.
        ' Example: 368.8/1150 = 0.32, which is raised to 1.5.
        dShearSpan = (dL - dTowerWidth * 1.414) / 2 * 1000
        dLambda = dShearSpan / dH0
        If dLambda < 1.5 Then
            dLambda = 1.5
        ElseIf dLambda > 3 Then
            dLambda = 3
        End If
        ' Stirrup area per spacing, from V ≤ 1.75/(λ+1)·ft·b·h0 + fy·Asv/s·h0. Example: V 843.8
        ' kN, λ 1.5, ft 1.57, b 800 and h0 1150 give a concrete share of 1,011,080 N, which
        ' exceeds 843,800 N. Asv is then negative and the report asks only for constructional
        ' stirrups.
        dAsv = (dVmax * 1000 - 1.75 / (dLambda + 1) * dFt * dBeamWidthMM * dH0) * dStirrupS / (dFy * dH0)
        dFcPile = yTable.GetFc(sPileConc)
        ' The pile process factor ψc comes from the pile type code: 0 gives 0.85, 1, 2 and 4 give
        ' 0.75, 3 gives 0.9, and any other code gives 1.
        Select Case nPileType
            Case 0
                dPsiC = 0.85
            Case 1, 2, 4
                dPsiC = 0.75
            Case 3
                dPsiC = 0.9
            Case Else
                dPsiC = 1
        End Select
        ' Concrete area needed in mm² for the design axial force N = 1.35·Qkmax, with kN turned
        ' into N. Example: 692.2 kN, fc 14.3 and ψc 0.85 give 934,470/12.155 ≈ 76,880 mm².
        dAreaNeed = 1.35 * dQkmaxAll * 1000 / (dFcPile * dPsiC)
        ' Shape 0 is a circle of diameter D; any other shape is a D×D square. A hollow pile loses
        ' a circular hole in both cases, and metres squared are turned into mm², e.g. a solid 0.6
        ' m round pile gives 282,743 mm².
        If nPileShape = 0 Then
            If nHollow = 1 Then
                dAps = PI * ((dPileD / 2) ^ 2 - (dHoleD / 2) ^ 2) * 1000000.0
            Else
                dAps = PI * (dPileD / 2) ^ 2 * 1000000.0
            End If
        Else
            If nHollow = 1 Then
                dAps = (dPileD * dPileD - PI * (dHoleD / 2) ^ 2) * 1000000.0
            Else
                dAps = dPileD * dPileD * 1000000.0
            End If
        End If
        ' Compression steel A's = (N - ψc·fc·Aps)/f'y is negative whenever concrete alone carries
        ' N, so it only matters through the later Max.
        If nPileShape = 0 Then
            dAsComp = (1.35 * dQkmaxAll * 1000 - dPsiC * dFcPile * dAps) / dFyPile
        Else
            dAsComp = (1.35 * dQkmaxAll * 1000 - dPsiC * dFcPile * dAps) / dFyPile
        End If
        ' Tension steel is |1.35·Qkmin| in kN divided by N/mm², so it is 1/1000 of mm². Every
        ' report and comparison of dAsTens multiplies it by 1000.
        dAsTens = mdlPublic.Abs(1.35 * dQkminAll) / dFyPile
        dAsMin = dRhoMin * dAps
        ' Walks the cumulative layer thicknesses until they reach the pile depth. dLastLen is the
        ' embedded length inside that last layer, e.g. thicknesses 2,3,5 and depth 6 give layer 3
        ' with 1 m. If all layers together are shallower than the pile, nEndLayer and dLastLen
        ' stay 0. CDbl on the depth throws on an empty or non-numeric entry.
        s2str = Data.getdata(Data.FindValue("十字梁桩式第i层土的厚度", ""))
        dPileDepth = CDbl(Data.getdata(Data.FindValue("十字梁桩式桩的入土深度", "")))
        dSum = 0
        For n1 = 1 To getNumStr(s2str, ",")
            dSum += Val(GetSubStr(s2str, n1, ","))
            If dSum >= dPileDepth Then
                nEndLayer = n1
                dLastLen = dPileDepth - (dSum - Val(GetSubStr(s2str, n1, ",")))
                Exit For
            End If
        Next
        ' Bearing uses Ap and u in metres, not mm, so that resistances in kPa give kN directly.
        If nPileShape = 0 Then
            dAp = PI * dPileD ^ 2 / 4
            dU = PI * dPileD
        Else
            dAp = dPileD * dPileD
            dU = 4 * dPileD
        End If
        ' Layers above the end layer count their full thickness; the end layer counts only the
        ' embedded length. Every term is scaled by dReduce.
        dSideSum = 0
        For n1 = 1 To nEndLayer
            If n1 = nEndLayer Then
                dSideSum += qsia(nEndLayer) * dReduce * dLastLen
            Else
                dSideSum += qsia(n1) * dReduce * lij(n1)
            End If
        Next
        ' Ra = qpa·Ap + u·Σ qsi·li, all scaled by dReduce. Example: qs 20, 30, 40 over 2, 3, 1 m
        ' gives 170, times u 1.885 = 320.4, and qpa 1500 × 0.2827 = 424.1, so Ra ≈ 744.5 kN. With
        ' nEndLayer 0 the index-0 entries are 0 and Ra is 0.
        Ra = qpa(nEndLayer) * dReduce * dAp + dSideSum * dU
        ' Provided steel areas in mm² are π·d²/4 times the bar count. The report text prints 3.14
        ' while the value uses PI.
        dAs0Pile = PI * dPileBarD * dPileBarD / 4 * nPileBarN
        dAs0Beam = PI * dBeamBarD * dBeamBarD / 4 * dBeamBarN
        dAs0Top = PI * dTopBarD * dTopBarD / 4 * dTopBarN

        ' The report starts here; everything below only formats values already computed, except
        ' the uplift sum and pile weight, which are computed while writing.
        WriteTitle("塔吊十字梁桩式基础的计算书", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("    依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)。", False)
        ' nSection numbers the top-level headings: it is incremented before each one and shown
        ' through Change2Num.
        nSection = 1
        WriteT2(Change2Num(nSection) & ". 参数信息", False)
        If nCalcMode = 1 Then
            InsertLineStringEx("本计算书参考塔吊说明书荷载参数进行验算。", False)
        Else
            InsertLineStringEx("本计算书依据塔吊规范JGJ187进行验算。", False)
        End If
        WriteParamInfo_Beam_Z()
        InsertLineStringEx("计算简图如下：", False)
        ' In the strings given to WriteS_U_D, &…& and #…# pairs are put around symbol indices such
        ' as k and powers such as 2 and 6.
        WriteZW("   ", False, False)
        ' The schematic bitmap follows the pile shape code: 0 for round, anything else for square.
        If nPileShape = 0 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "32.1.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "32.2.BMP", 100, 100, True, False)
        End If
        nSection += 1
        WriteT2(Change2Num(nSection) & ". 荷载计算", False)
        InsertLineStringEx("", False)
        ' Manual mode prints the entered vertical and horizontal forces without a wind derivation.
        ' The other mode prints self-weight, lifting load and the full working and storm wind
        ' chain. Foundation weight and buoyancy are printed in both.
        If nCalcMode = 1 Then
            WriteT3("1. 塔机基础竖向荷载", False)
            InsertLineStringEx("1) 塔机工作状态竖向荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k&=" & dFkWork & "kN", True, False)
            InsertLineStringEx("2) 塔机非工作状态竖向荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k&=" & dFk & "kN", True, False)
            InsertLineStringEx("3) 基础以及覆土自重标准值", False)
            WriteZW("   ", False, False)
            ' With zero burial depth the soil term is left out of the printed Gk formula; the
            ' computed value would have added 0 for it anyway.
            If dBuryDepth = 0 Then
                WriteS_U_D("G&k&=(" & dBeamLen & "#2#-(" & dBeamLen & "-" & dBeamWidth & ")#2#)×" & Format(dCapH, "0.00") & "×" & dConcW & "=" & dGk & "kN", True, False)
            Else
                WriteS_U_D("G&k&=(" & dBeamLen & "#2#-(" & dBeamLen & "-" & dBeamWidth & ")#2#)×(" & Format(dCapH, "0.00") & "×" & dConcW & "+" & dBuryDepth & "×" & dSoilW & ")=" & dGk & "kN", True, False)
            End If
            ' A nonzero buoyant height prints the buoyancy formula with its value; otherwise the
            ' buoyancy is printed as 0.
            If dBuoyH <> 0 Then
                WriteZW("   ", False, False)
                WriteS_U_D("承台受浮力：F&lk&=(" & dBeamLen & "#2#-(" & dBeamLen & "-" & dBeamWidth & ")#2#)×" & Format(dBuoyH, "0.00") & "×10=" & Format(dFlk, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If
            WriteT3("2. 塔机基础水平荷载", False)
            InsertLineStringEx("1) 工作状态下塔机基础水平荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(dFvkWork, "0.00") & "kN", True, False)
            InsertLineStringEx("2) 非工作状态下塔机基础水平荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(dFvk, "0.00") & "kN", True, False)
        Else
            WriteT3("1. 自重荷载及起重荷载", False)
            InsertLineStringEx("1) 塔机自重标准值", False)
            WriteZW("   ", False, False)
            WriteS_U_D("F&k1&=" & dFk & "kN", True, False)
            InsertLineStringEx("2) 基础以及覆土自重标准值", False)
            WriteZW("   ", False, False)
            If dBuryDepth = 0 Then
                WriteS_U_D("G&k&=(" & dBeamLen & "#2#-(" & dBeamLen & "-" & dBeamWidth & ")#2#)×" & Format(dCapH, "0.00") & "×" & dConcW & "=" & dGk & "kN", True, False)
            Else
                WriteS_U_D("G&k&=(" & dBeamLen & "#2#-(" & dBeamLen & "-" & dBeamWidth & ")#2#)×(" & Format(dCapH, "0.00") & "×" & dConcW & "+" & dBuryDepth & "×" & dSoilW & ")=" & dGk & "kN", True, False)
            End If
            If dBuoyH <> 0 Then
                WriteZW("   ", False, False)
                WriteS_U_D("承台受浮力：F&lk&=(" & dBeamLen & "#2#-(" & dBeamLen & "-" & dBeamWidth & ")#2#)×" & Format(dBuoyH, "0.00") & "×10=" & Format(dFlk, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If
            InsertLineStringEx("3) 起重荷载标准值", False)
            WriteZW("   ", False, False)
            WriteS_U_D("F&qk&=" & dFqk & "kN", True, False)
            InsertLineStringEx("", False)
            WriteZW("4) 塔机工作状态竖向荷载标准值", True, False)
            WriteS_U_D("    F&k& = F&k1&+F&qk&=" & dFkWork & "kN", True, False)
            WriteZW("5) 塔机非工作状态竖向荷载标准值", True, False)
            WriteS_U_D("    F&k& = F&k1&=" & dFk & "kN", True, False)
            WriteT3("2. 风荷载计算", False)
            InsertLineStringEx("1) 工作状态下塔机塔身截面对角线方向所受风荷载标准值", False)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (Wo=0.2kN/m#2#) ", True, False)
            WriteZW("   ", False, False)
            WriteS_U_D("W&k&", False, False)
            WriteS_U_D("=0.8×" & dBetaZWork & "×" & dMuS & "×" & dMuZ & "×0.2=" & Format(dWkWork, "0.00") & "kN/m#2#", True, False)
            WriteZW("   ", False, False)
            WriteS_U_D("q&sk&", False, False)
            InsertLineStringEx("=" & dK & "×" & Format(dWkWork, "0.00") & "×" & Format(dAlpha0, "0.00") & "×" & dTowerWidth & "=" & Format(dQskWork, "0.00") & "kN/m", False)
            InsertLineStringEx("b. 塔机所受风荷载水平合力标准值", False)
            WriteZW("   ", False, False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(dQskWork, "0.00") & "×" & Format(dCraneH, "0.00") & "=" & Format(dFvkWork, "0.00") & "kN", True, False)
            InsertLineStringEx("c. 基础顶面风荷载产生的力矩标准值", False)
            WriteZW("   ", False, False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(dFvkWork, "0.00") & "×" & Format(dCraneH, "0.00") & "=" & Format(dMskWork, "0.00") & "kN.m", True, False)
            InsertLineStringEx("", False)
            InsertLineStringEx("2) 非工作状态下塔机塔身截面对角线方向所受风荷载标准值", False)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (本地区 Wo=" & Format(dW0, "0.00") & "kN/m#2#) ", True, False)
            WriteZW("   ", False, False)
            WriteS_U_D("W&k&", False, False)
            WriteS_U_D("=0.8×" & dBetaZ & "×" & dMuS & "×" & dMuZ & "×" & Format(dW0, "0.00") & "=" & Format(dWk, "0.00") & "kN/m#2#", True, False)
            WriteZW("   ", False, False)
            WriteS_U_D("q&sk&", False, False)
            InsertLineStringEx("=" & dK & "×" & Format(dWk, "0.00") & "×" & Format(dAlpha0, "0.00") & "×" & dTowerWidth & "=" & Format(dQsk, "0.00") & "kN/m", False)
            InsertLineStringEx("b. 塔机所受风荷载水平合力标准值", False)
            WriteZW("   ", False, False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(dQsk, "0.00") & "×" & Format(dCraneH, "0.00") & "=" & Format(dFvk, "0.00") & "kN", True, False)
            InsertLineStringEx("c. 基础顶面风荷载产生的力矩标准值", False)
            WriteZW("   ", False, False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(dFvk, "0.00") & "×" & Format(dCraneH, "0.00") & "=" & Format(dMsk, "0.00") & "kN.m", True, False)
            InsertLineStringEx("", False)
        End If
        WriteT3("3. 塔机的倾覆力矩", False)
        ' The derivation of the overturning moments is printed only in the code-based mode; manual
        ' mode prints the two moments as entered.
        If nCalcMode = 0 Then
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k&=" & dMTower & "+0.9×(" & dMmaxCrane & "+" & Format(dMskWork, "0.00") & ")=" & Format(dMkWork, "0.00") & "kN.m", True, False)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k&=" & mdlPublic.Abs(dMTower) & "+" & Format(dMsk, "0.00") & "=" & Format(dMk, "0.00") & "kN.m", True, False)
        Else
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k& = " & Format(dMkWork, "0.00") & "kN.m", True, False)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k& = " & Format(dMk, "0.00") & "kN.m", True, False)
        End If
        nSection += 1
        WriteT2(Change2Num(nSection) & ". 荷载计算", False)
        InsertLineStringEx("", False)
        ' When the lattice column is included, the report first shows the increased lever arm h
        ' used in the pile-force formulas.
        If nLattice = 1 Then
            WSpace(3, False)
            WriteS_U_D("考虑格构柱时: h = " & dCapH & "+" & dLatticeH & "=" & Format(dCalcH, "0.00") & "m", True, False)
        End If
        ' Both states print the same three formulas, each filled with that state's F, M and Fvk,
        ' so the printed numbers match the values computed earlier.
        InsertLineStringEx("非工作状态下：", False)
        WriteZW("   ", False, False)
        WriteS_U_D("Q&k&=(F&k&+G&k&)/n=(" & dFk & "+" & dGk & ")/" & nPile & "=" & Format(dQk, "0.00") & "kN", True, False)
        WriteZW("   ", False, False)
        WriteS_U_D("Q&kmax&=(F&k&+G&k&)/n+(M&k&+F&vk&×h)/L", False, False)
        WriteS_U_D("=(" & dFk & "+" & dGk & ")/" & nPile & "+(" & Format(dMk, "0.00") & "+" & Format(dFvk, "0.00") & "×" & Format(dCalcH, "0.00") & ")/" & Format(dL, "0.00") & "=" & Format(dQkmax, "0.00") & "kN", True, False)
        WriteZW("   ", False, False)
        WriteS_U_D("Q&kmin&=(F&k&+G&k&-F&lk&)/n-(M&k&+F&vk&×h)/L", False, False)
        WriteS_U_D("=(" & dFk & "+" & dGk & "-" & dFlk & ")/" & nPile & "-(" & Format(dMk, "0.00") & "+" & Format(dFvk, "0.00") & "×" & Format(dCalcH, "0.00") & ")/" & Format(dL, "0.00") & "=" & Format(dQkmin, "0.00") & "kN", True, False)
        InsertLineStringEx("工作状态下：", False)
        WriteZW("   ", False, False)
        WriteS_U_D("Q&k&=(F&k&+G&k&)/n=(" & dFkWork & "+" & dGk & ")/" & nPile & "=" & Format(dQkWork, "0.00") & "kN", True, False)
        WriteZW("   ", False, False)
        WriteS_U_D("Q&kmax&=(F&k&+G&k&)/n+(M&k&+F&vk&×h)/L", False, False)
        WriteS_U_D("=(" & dFkWork & "+" & dGk & ")/" & nPile & "+(" & Format(dMkWork, "0.00") & "+" & Format(dFvkWork, "0.00") & "×" & Format(dCalcH, "0.00") & ")/" & Format(dL, "0.00") & "=" & Format(dQkmaxWork, "0.00") & "kN", True, False)
        WriteZW("   ", False, False)
        WriteS_U_D("Q&kmin&=(F&k&+G&k&-F&lk&)/n-(M&k&+F&vk&×h)/L", False, False)
        WriteS_U_D("=(" & dFkWork & "+" & dGk & "-" & dFlk & ")/" & nPile & "-(" & Format(dMkWork, "0.00") & "+" & Format(dFvkWork, "0.00") & "×" & Format(dCalcH, "0.00") & ")/" & Format(dL, "0.00") & "=" & Format(dQkminWork, "0.00") & "kN", True, False)
        nSection += 1
        WriteT2(Change2Num(nSection) & ". 十字梁抗弯计算", False)
        InsertLineStringEx("", False)
        ' Section size, concrete grade, steel grade and cover are echoed in mm; the cap thickness
        ' is shown as the beam depth.
        InsertLineStringEx("十字梁截面b×h=" & dBeamWidthMM & "mm×" & dCapH * 1000 & "mm，混凝土强度等级为" & sCapConc & "，钢筋采用" & sBeamBar & "，混凝土保护层厚度" & dCover & "mm", False)
        InsertLineStringEx("1. 荷载计算", False)
        WriteS_U_D("十字梁的计算简图如下：（图中 L=" & Format(dL0 * 1000, "0") & "mm，L&1&=" & Format(dL1 * 1000, "0") & "mm,L&2&=" & Format(dL2 * 1000, "0") & "mm)", True, False)
        WriteZW("   ", False, False)
        ' The beam diagram follows nPile, matching the branch that produced the reactions.
        If nPile = 4 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.25.BMP", 100, 100, True, False)
        ElseIf nPile = 5 Or nPile = 9 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.25a.BMP", 100, 100, True, False)
        End If
        InsertLineStringEx("塔机塔身截面对角线上立杆的荷载设计值：", False)
        WriteZW("   ", False, False)
        ' The printed leg-load formulas repeat the computation, including the larger of the two
        ' moments and the 1.414·B diagonal.
        WriteS_U_D("F&max&=1.35F&k&/n+1.35M&k&/L&1&=1.35×" & dFk & "/4+1.35×" & Format(mdlPublic.Max(dMkWork, dMk), "0.00") & "/" & Format(dTowerWidth * 1.414, "0.00") & "=" & Format(dFmax, "0.00") & "kN", True, False)
        WriteZW("   ", False, False)
        WriteS_U_D("F&min&=1.35F&k&/n-1.35M&k&/L&1&=1.35×" & dFk & "/4-1.35×" & Format(mdlPublic.Max(dMkWork, dMk), "0.00") & "/" & Format(dTowerWidth * 1.414, "0.00") & "=" & Format(dFmin, "0.00") & "kN", True, False)
        InsertLineStringEx("2. 弯矩计算", False)
        ' Four piles print the statics as two equilibrium equations. Otherwise only the
        ' continuous-beam results, with the negative moment and the peak shear, are listed.
        If nPile = 4 Then
            InsertLineStringEx("A、B支座反力为：由力平衡方程", False)
            WriteZW("   ", False, False)
            WriteS_U_D("R&A&+R&B&=F&max&+F&min&=" & (dFmax + dFmin) & "kN", True, False)
            WriteZW("   ", False, False)
            WriteS_U_D("R&A&×L=F&min&×" & Format(dL2 + dL1, "0.00") & "+F&max&×" & Format(dL2, "0.00"), True, False)
            WriteS_U_D("解得：R&A&=" & Format(dRA, "0.00") & "kN；R&B&=" & Format(dRB, "0.00") & "kN", True, False)
            WriteS_U_D("最大弯矩在F&max&对应截面位置，弯矩设计值为：", True, False)
            WriteZW("   ", False, False)
            WriteS_U_D("M&max&=R&b&×" & Format(dL2, "0.00") & "=" & Format(dMmax, "0.00") & "kN.m", True, False)
            InsertLineStringEx("", False)
        Else
            WriteS_U_D("按连续梁计算，解得：R&A&=" & Format(dRA, "0.00") & "kN；R&B&=" & Format(dRB, "0.00") & "kN；R&C&=" & Format(dRC, "0.00") & "kN", True, False)
            WriteS_U_D("最大正弯矩：M&max&=" & Format(dMmax, "0.00") & "kN.m：最大负弯矩：M&max&=" & Format(dMmaxNeg, "0.00") & "kN.m", True, False)
            WriteS_U_D("最大剪力：V&max&=" & Format(dVmax, "0.00") & "kN", True, False)
            InsertLineStringEx("", False)
        End If
        WriteT3("3. 配筋计算", False)
        ' The formula images and the symbol glyphs from InsertLaDing, WriteDownNote and
        ' WriteUpNote set out the αs, ξ, γs and As expressions whose numbers follow.
        InsertLineStringEx("根据《混凝土结构设计规范》GB50010-2010第6.2.10条", False)
        WriteZW("   ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.1.bmp", 100, 100, False, False)
        WriteZW("   ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.2.bmp", 100, 100, False, False)
        WriteZW("   ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.3.bmp", 100, 100, False, False)
        WriteZW("   ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.4.bmp", 100, 100, True, False)
        InsertStringEx("式中 ", False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 1, False)
        WriteDownNote("1", False)
        InsertStringEx("──系数，当混凝土强度不超过C50时，", False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 1, False)
        WriteDownNote("1", False)
        InsertLineStringEx("取为1.0,当混凝土强度等级为C80时，", False)
        WSpace(19, False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 1, False)
        WriteDownNote("1", False)
        InsertLineStringEx("取为0.94,期间按线性内插法确定；", False)
        WriteZW("   ", False, False)
        InsertStringEx(" f", False)
        WriteDownNote("c", False)
        InsertLineStringEx("──混凝土抗压强度设计值；", False)
        WriteZW("   ", False, False)
        InsertStringEx(" h", False)
        WriteDownNote("0", False)
        InsertLineStringEx("──承台的计算高度；", False)
        dH0 = dCapH * 1000 - dCover
        WriteZW("   ", False, False)
        InsertStringEx(" f", False)
        WriteDownNote("y", False)
        InsertStringEx("──钢筋受拉强度设计值，f", False)
        WriteDownNote("y", False)
        InsertStringEx("=" & dFy & "N/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("。", False)
        If bDarkBeam Then
            InsertLineStringEx("承台暗粱配筋计算: ", False)
        Else
            InsertLineStringEx("底部配筋计算: ", False)
        End If
        WriteZW("   ", False, False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 1, False)
        WriteDownNote("s", False)
        InsertStringEx("=" & Format(dMmax, "0.00") & "×10", False)
        WriteUpNote("6", False)
        InsertStringEx("/(" & Format(dAlpha1, "0.000"), False)
        InsertStringEx("×" & Format(dFc, "0.000"), False)
        InsertStringEx("×" & Format(dBeamWidthMM, "0.0"), False)
        InsertStringEx("×" & dH0, False)
        WriteUpNote("2", False)
        InsertLineStringEx(")=" & Format(dAlphaS, "0.000000"), False)
        WriteZW("   ", False, False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 8, False)
        InsertStringEx("=1-(1-2×" & Format(dAlphaS, "0.000000") & ")", False)
        WriteUpNote("0.5", False)
        InsertLineStringEx("=" & Format(dXi, "0.000000"), False)
        WriteZW("   ", False, False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 3, False)
        WriteDownNote("s", False)
        InsertStringEx("=1-" & Format(dXi, "0.000000"), False)
        InsertLineStringEx("/2=" & Format(dGammaS, "0.000000"), False)
        WriteZW("   ", False, False)
        ' Steel area is shown with "####0.0", so values under 1 mm² still show one digit before
        ' the point.
        WriteS_U_D("A&s&=" & Format(dMmax, "0.00") & "×10#6#", False, False)
        InsertStringEx("/(" & Format(dGammaS, "0.000000"), False)
        InsertStringEx("×" & Format(dH0, "0.0"), False)
        InsertStringEx("×" & Format(dFy, "0.0"), False)
        WriteS_U_D(")=" & Format(dAs, "####0.0") & "mm#2#", True, False)
        WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(dBeamBarD, "0") & "mm，钢筋根数为" & Format(dBeamBarN, "0"), True, False)
        WriteS_U_D("十字梁基础实际配筋面积为A&s0& = 3.14×" & Format(dBeamBarD, "0") & "#2#/4 × " & Format(dBeamBarN, "0") & "=" & Format(dAs0Beam, "0") & "mm#2#", True, False)
        ' The check passes only when the provided area strictly exceeds the required one; equal
        ' areas are reported as failing. Example: 758 mm² against four 20 mm bars (1256.6 mm²)
        ' passes.
        dAsNeed = dAs0Beam
        If dAs < dAsNeed Then
            WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
        Else
            WriteW("实际配筋面积小于计算需要配筋面积，应根据计算所需配筋面积重新配筋!", False, True, True)
            gblnOpt = False
        End If
        ' Top steel is printed only when a negative moment exists; it is checked against the top
        ' bars with the same strict comparison.
        If dMmaxNeg < 0 Then
            InsertLineStringEx("顶部配筋计算: ", False)
            WriteZW("   ", False, False)
            PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 1, False)
            WriteDownNote("s", False)
            InsertStringEx("=" & Format(-1 * dMmaxNeg, "0.00") & "×10", False)
            WriteUpNote("6", False)
            InsertStringEx("/(" & Format(dAlpha1, "0.000"), False)
            InsertStringEx("×" & Format(dFc, "0.000"), False)
            InsertStringEx("×" & Format(dBeamWidthMM * 1000, "0.000"), False)
            InsertStringEx("×" & dH0, False)
            WriteUpNote("2", False)
            InsertLineStringEx(")=" & Format(dAlphaS2, "0.000000"), False)
            WriteZW("   ", False, False)
            InsertStringEx(" ", False)
            PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 18, False)
            InsertStringEx("=1-(1-2×" & Format(dAlphaS2, "0.000000") & ")", False)
            WriteUpNote("0.5", False)
            InsertLineStringEx("=" & Format(dXi2, "0.000000"), False)
            WriteZW("   ", False, False)
            InsertStringEx(" ", False)
            PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 3, False)
            WriteDownNote("s", False)
            InsertStringEx("=1-" & Format(dXi2, "0.000000"), False)
            InsertLineStringEx("/2=" & Format(dGammaS2, "0.000000"), False)
            WriteZW("   ", False, False)
            WriteS_U_D(" A&s&=" & Format(-1 * dMmaxNeg, "0.00") & "×10#6#", False, False)
            InsertStringEx("/(" & Format(dGammaS2, "0.000000"), False)
            InsertStringEx("×" & Format(dH0, "0.0"), False)
            InsertStringEx("×" & Format(dFy, "0.0"), False)
            WriteS_U_D(")=" & Format(dAsTop, "####0.0") & "mm#2#", True, False)
            WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(dTopBarD, "0") & "mm，钢筋根数为" & Format(dTopBarN, "0"), True, False)
            WriteS_U_D("顶部实际配筋面积为A&s0& = 3.14×" & Format(dTopBarD, "0") & "#2#/4 × " & Format(dTopBarN, "0") & "=" & Format(dAs0Top, "0") & "mm#2#", True, False)
            If dAsTop < dAs0Top Then
                WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，应根据计算所需配筋面积重新配筋!", False, True, True)
                gblnOpt = False
            End If
        End If
        nSection += 1
        ' The shear section prints the inputs of the stirrup formula, then either the worked Asv
        ' or the constructional-stirrups note, depending on the sign of dAsv.
        WriteT2(Change2Num(nSection) & ". 十字梁抗剪计算", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("最大剪力设计值：", False)
        WriteZW("   ", False, False)
        WriteS_U_D("V&max&=" & Format(dVmax, "0.00") & "kN", True, False)
        InsertLineStringEx("依据《混凝土结构设计规范》(GB50010-2010)的第6.3.4条。", False)
        InsertLineStringEx("我们考虑承台配置箍筋的情况，斜截面受剪承载力满足下面公式：", False)
        WriteZW("   ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.5a.bmp", 100, 100, True, False)
        InsertStringEx("式中  ", False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 7, False)
        InsertStringEx("──计算截面的剪跨比,", False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 7, False)
        InsertLineStringEx("=" & Format(dLambda, "0.000"), False)
        WriteZW("   ", False, False)
        WriteS_U_D("f&t&──混凝土轴心抗拉强度设计值，f&t&=" & Format(dFt, "0.000") & "N/mm#2#；", True, False)
        WriteZW("   ", False, False)
        InsertLineStringEx("b──承台的计算宽度，b=" & dBeamWidthMM & "mm；", False)
        WriteZW("   ", False, False)
        WriteS_U_D("h&0&──承台计算截面处的计算高度，h&0&=" & dH0 & "mm；", True, False)
        WriteZW("   ", False, False)
        WriteS_U_D("f&y&──钢筋受拉强度设计值，f&y&=" & Format(dFy, "0.000") & "N/mm#2#；", True, False)
        WriteZW("   ", False, False)
        InsertLineStringEx("S──箍筋的间距，S=" & dStirrupS & "mm。", False)
        If dAsv > 0 Then
            ' The Asv expression is written straight to MyRechTxt1 instead of going through the
            ' wrapper helpers, and WriteUpNote then adds the power to the mm unit.
            With mdlPublic.frmTestMyControl.MyRechTxt1
                .InsertLineString("经过计算得:", False)
                WriteZW("   ", False, False)
                .InsertString("Asv=(" & Format(dVmax, "0.000") & "×1000-" & Format(1.75 / (dLambda + 1), "####0.000"), False)
                .InsertString("×" & dFt & "×" & dBeamWidthMM & "×" & dH0, False)
                .InsertString(")×" & dStirrupS & "/(" & dFy & "×" & dH0, False)
                .InsertString(")=" & Format(dAsv, "0.000") & "mm", False)
            End With
            WriteUpNote("2", False)
            InsertLineStringEx("", False)
        Else
            WriteW("经过计算承台已满足抗剪要求，只需构造配箍筋!", True, True, False)
        End If
        InsertLineStringEx("", False)
        nSection += 1
        WriteT2(Change2Num(nSection) & ". 桩身承载力验算", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("桩身承载力计算依据《建筑桩基技术规范》(JGJ94-2008)的第5.8.2条", False)
        InsertStringEx("根据第二步的计算方案可以得到桩的轴向压力设计值，", False)
        ' The axial design force is 1.35 times the larger maximum pile force of the two states.
        InsertLineStringEx("取其中最大值N=1.35×" & Format(dQkmaxAll, "0.00") & "=" & Format(1.35 * dQkmaxAll, "0.00") & "kN", False)
        InsertLineStringEx("桩顶轴向压力设计值应满足下面的公式：", False)
        WriteZW("   ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.6a.bmp", 100, 100, True, False)
        InsertStringEx("其中  ", False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 20, False)
        WriteS_U_D("&c&──基桩成桩工艺系数，取" & dPsiC, True, False)
        WriteZW("   ", False, False)
        WriteS_U_D("f&c&──混凝土轴心抗压强度设计值，f&c&=" & dFcPile & "N/mm#2#；", True, False)
        WriteZW("   ", False, False)
        WriteS_U_D("A&ps&──桩身截面面积，A&ps&=" & Format(dAps, "0.00") & "mm#2#。", True, False)
        ' When the pile section is at least the area that concrete alone needs, only the minimum
        ' steel and any tension steel set the longitudinal requirement. Otherwise the failure is
        ' reported here and the reinforcement section below takes over.
        If dAreaNeed <= dAps Then
            If dQkminAll >= 0 Then
                mdlPublic.frmTestMyControl.MyRechTxt1.SelColor = mdlPublic.RGB(255, 0, 0)
                WriteW("经过计算得到桩顶轴向压力设计值满足要求", True, True, False)
            End If
            ' With a tensile pile force, the required steel is the larger of minimum steel and
            ' tension steel (scaled ×1000 to mm²); without one it is the minimum steel only.
            If dQkminAll < 0 Then
                InsertLineStringEx("桩身受拉计算，依据《建筑桩基技术规范》JGJ94-2008 第5.8.7条 ", False)
                WriteZW("   ", False, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9b.bmp", 100, 100, True, False)
                ' The tension is rounded to two decimals through Format, then negated so that it
                ' prints as a positive pull.
                WriteS_U_D("受拉承载力计算，最大拉力 N=1.35×Q&kmin&=" & -CDbl(Format(1.35 * dQkminAll, "0.00")) & "kN", True, False)
                WriteS_U_D("经过计算得到受拉钢筋截面面积 A&s&=" & Format(dAsTens * 1000, "####0.000") & "mm#2#。", True, False)
                WriteS_U_D("由于桩的最小配筋率为" & Format(dRhoMin * 100, "0.00") & "%，计算得最小配筋面积为" & Format(dAsMin, "0") & "mm#2#", True, False)
                WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(mdlPublic.Max(dAsMin, dAsTens * 1000), "0") & "mm#2#", True, False)
                dAsNeed = mdlPublic.Max(dAsMin, dAsTens * 1000)
            Else
                WriteS_U_D("由于桩的最小配筋率为" & Format(dRhoMin * 100, "0.00") & "%，计算得最小配筋面积为" & Format(dAsMin, "0") & "mm#2#", True, False)
                WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(dAsMin, "0") & "mm#2#", True, False)
                dAsNeed = dAsMin
            End If
            WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(dPileBarD, "0.0") & "mm，钢筋根数" & Format(nPileBarN, "0"), True, False)
            WriteS_U_D("桩实际配筋面积为A&s0& = 3.14×" & Format(dPileBarD, "0") & "#2#/4 × " & Format(nPileBarN, "0") & "=" & Format(dAs0Pile, "0") & "mm#2#", True, False)
            ' Provided pile steel must strictly exceed the requirement; otherwise gblnOpt is
            ' cleared.
            If dAsNeed < dAs0Pile Then
                WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，应根据计算所需配筋面积配筋!", False, True, True)
                gblnOpt = False
            End If
            ' When gSelectstrGJ is not empty, its 7th and 8th semicolon-separated items are
            ' printed as the chosen pile bars and their area, with the 7th passed through
            ' ReplaceGJFH together with the pile steel grade.
            If gSelectstrGJ <> "" Then
                sBarSel = ReplaceGJFH(GetSubStr(gSelectstrGJ, 7, ";"), sPileBar)
                WriteS_U_D("桩纵向钢筋选择" & sBarSel & "，实际配筋面积" & GetSubStr(gSelectstrGJ, 8, ";") & "mm#2#", True, False)
            End If
        Else
            mdlPublic.frmTestMyControl.MyRechTxt1.SelColor = mdlPublic.RGB(0, 225, 0)
            WriteW("经过计算得到桩顶轴向压力设计值不满足要求,需桩配筋计算!", False, True, True)
            gblnOpt = False
        End If
        ' Runs only when concrete alone cannot carry N. The requirement becomes the largest of
        ' minimum steel, compression steel and tension steel ×1000.
        If dAreaNeed > dAps Then
            nSection += 1
            WriteT2(Change2Num(nSection) & ". 桩配筋计算", False)
            InsertLineStringEx("", False)
            InsertLineStringEx("依据《建筑桩基技术规范》(JGJ94-2008)第5.8.2条受压桩桩正截面受压承载力计算。", False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9a.bmp", 100, 100, True, False)
            WriteS_U_D("其中  N──桩轴向压力设计值，N=1.35×Q&kmax&=" & Format(1.35 * dQkmaxAll, "0.00") & "kN；", True, False)
            WriteZW("   ", False, False)
            WriteS_U_D("f&c&──混凝土轴心抗压强度设计值，f&c&=" & dFcPile & "N/mm#2#；", True, False)
            WriteZW("   ", False, False)
            WriteS_U_D("A&ps&──桩的截面面积，A&ps&=" & Format(dAps, "0.00") & "mm#2#；", True, False)
            WriteZW("   ", False, False)
            WriteS_U_D("f'&y&──钢筋强度抗压强度设计值，f'&y&=" & dFyPile & "N/mm#2#；", True, False)
            WriteZW("   ", False, False)
            WriteS_U_D("A'&s&──全部纵向钢筋截面面积。", True, False)
            ' The A's label changes with the sign of the minimum pile force; the value printed is
            ' the compression steel in both cases.
            If dQkminAll >= 0 Then
                WriteS_U_D("经过计算得到全部纵向钢筋截面面积 A'&s&", False, False)
            Else
                WriteS_U_D("经过计算得到纵向受压钢筋截面面积 A'&s&", False, False)
            End If
            WriteS_U_D("=" & Format(dAsComp, "####0.000") & "mm#2#。", True, False)
            If dQkminAll < 0 Then
                InsertLineStringEx("桩身受拉计算，依据《建筑桩基技术规范》JGJ94-2008 第5.8.7条 ", False)
                WriteZW("   ", False, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9b.bmp", 100, 100, True, False)
                WriteS_U_D("受拉承载力计算，最大拉力 N=1.35×Q&kmin&=" & -CDbl(Format(1.35 * dQkminAll, "0.00")) & "kN", True, False)
                WriteS_U_D("经过计算得到受拉钢筋截面面积 A&s&=" & Format(dAsTens * 1000, "0.0") & "mm#2#", True, False)
            End If
            WriteS_U_D("由于桩的最小配筋率为" & Format(dRhoMin * 100, "0.00") & "%，计算得最小配筋面积为" & Format(dAsMin, "0") & "mm#2#", True, False)
            WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(mdlPublic.Max(mdlPublic.Max(dAsMin, dAsComp), dAsTens * 1000), "0") & "mm#2#", True, False)
            dAsNeed = mdlPublic.Max(mdlPublic.Max(dAsMin, dAsComp), dAsTens * 1000)
            WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(dPileBarD, "0.0") & "mm，钢筋根数" & Format(nPileBarN, "0"), True, False)
            WriteS_U_D("桩实际配筋面积为A&s0& = 3.14×" & Format(dPileBarD, "0") & "#2#/4 × " & Format(nPileBarN, "0") & "=" & Format(dAs0Pile, "0") & "mm#2#", True, False)
            If dAsNeed < dAs0Pile Then
                WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，不满足要求!", False, True, True)
                gblnOpt = False
            End If
            If gSelectstrGJ <> "" Then
                sBarSel = ReplaceGJFH(GetSubStr(gSelectstrGJ, 7, ";"), sPileBar)
                WriteS_U_D("桩纵向钢筋选择" & sBarSel & "，实际配筋面积" & GetSubStr(gSelectstrGJ, 8, ";") & "mm#2#", True, False)
            End If
        End If
        nSection += 1
        WriteT2(Change2Num(nSection) & ". 桩竖向承载力验算", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.3和6.3.4条", False)
        ' The axial check uses the larger Qk of the two states, and the eccentric check uses the
        ' envelope Qkmax.
        WriteS_U_D("轴心竖向力作用下，Q&k&=" & Format(mdlPublic.Max(dQkWork, dQk), "0.00") & "kN；偏心竖向力作用下，Q&kmax&=" & Format(dQkmaxAll, "0.00") & "kN", True, False)
        InsertLineStringEx("桩基竖向承载力必须满足以下两式：", False)
        WriteZW("   ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10e.bmp", 100, 100, True, False)
        WriteZW("   ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10f.bmp", 100, 100, True, False)
        InsertLineStringEx("单桩竖向承载力特征值按下式计算：", False)
        WriteZW("   ", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10d.bmp", 100, 100, True, False)
        WriteS_U_D("其中 R&a&──单桩竖向承载力特征值；", True, False)
        WriteZW("   ", False, False)
        WriteS_U_D("q&sik&──第i层岩石的桩侧阻力特征值；按下表取值；", True, False)
        WriteZW("   ", False, False)
        WriteS_U_D("q&pa&──桩端端阻力特征值，按下表取值；", True, False)
        WriteZW("   ", False, False)
        InsertLineStringEx("u──桩身的周长，u=" & Format(dU, "0.00") & "m；", False)
        WriteZW("   ", False, False)
        WriteS_U_D("A&p&──桩端面积,取A&p&=" & Format(dAp, "0.00") & "m#2#；", True, False)
        WriteZW("   ", False, False)
        WriteS_U_D("l&i&──第i层土层的厚度,取值如下表；", True, False)
        InsertLineStringEx("厚度及侧阻力标准值表如下:", False)
        ' WriteTuTable_Beam_Z prints the layer table between the formula legend and the statement
        ' of which layer holds the pile tip.
        WriteTuTable_Beam_Z()
        InsertLineStringEx("由于桩的入土深度为" & dPileDepth & "m,所以桩端是在第" & nEndLayer & "层土层。", False)
        InsertLineStringEx("最大压力验算:", False)
        ' lij, qsia and sSoilName are filled again from the same keys; qpa keeps the values parsed
        ' earlier.
        s3str = Data.getdata(Data.FindValue("十字梁桩式第i层土的厚度", ""))
        For n1 = 1 To getNumStr(s3str, ",")
            lij(n1) = Val(GetSubStr(s3str, n1, ","))
        Next
        s3str = Data.getdata(Data.FindValue("十字梁桩式极限侧阻力", ""))
        For n1 = 1 To getNumStr(s3str, ",")
            qsia(n1) = Val(GetSubStr(s3str, n1, ","))
        Next
        s3str = Data.getdata(Data.FindValue("十字梁桩式土名称", ""))
        For n1 = 1 To getNumStr(s3str, ",")
            sSoilName(n1) = GetSubStr(s3str, n1, ",")
        Next
        WriteZW("   ", False, False)
        ' Prints the Ra expression term by term: full thickness for the upper layers, the embedded
        ' length for the end layer, then the end term. qpa is rounded to two decimals only in the
        ' printed text.
        WriteS_U_D("R&a&=" & Format(dU, "0.00") & "×(", False, False)
        For n1 = 1 To nEndLayer
            If n1 <> nEndLayer Then
                InsertStringEx(lij(n1) & "×" & qsia(n1) * dReduce & "+", False)
            End If
        Next
        InsertStringEx(dLastLen & "×" & qsia(nEndLayer) * dReduce, False)
        InsertStringEx(")", False)
        InsertStringEx("+" & CDbl(Format(qpa(nEndLayer), "0.00")) * dReduce & "×" & Format(dAp, "0.00"), False)
        InsertLineStringEx("=" & Format(Ra, "0.00") & "kN", False)
        ' Both checks must hold: Qk ≤ Ra and Qkmax ≤ 1.2·Ra. Example: Ra 744.5 against Qk 180.2
        ' passes, and 893.4 against 692.2 passes.
        If Ra >= mdlPublic.Max(dQkWork, dQk) Then
            WriteW("由于: Ra = " & Format(Ra, "0.00") & " > Qk = " & Format(mdlPublic.Max(dQkWork, dQk), "0.00") & ",所以满足要求!", True, True, False)
        Else
            WriteW("由于: Ra = " & Format(Ra, "0.00") & " < Qk = " & Format(mdlPublic.Max(dQkWork, dQk), "0.00") & ",最大压力验算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        If 1.2 * Ra >= dQkmaxAll Then
            WriteW("由于: 1.2Ra = " & Format(1.2 * Ra, "0.00") & " > Qkmax = " & Format(dQkmaxAll, "0.00") & ",所以满足要求!", True, True, False)
        Else
            WriteW("由于: 1.2Ra = " & Format(1.2 * Ra, "0.00") & " < Qkmax = " & Format(dQkmaxAll, "0.00") & ",最大压力验算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        ' The uplift check is written only when the envelope minimum pile force is negative;
        ' otherwise a short note states that all piles are in compression.
        If dQkminAll < 0 Then
            nSection += 1
            WriteT2(Change2Num(nSection) & ". 桩的抗拔承载力验算", False)
            InsertLineStringEx("", False)
            InsertLineStringEx("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.5条", False)
            WriteS_U_D("偏心竖向力作用下，Q&kmin&=" & Format(dQkminAll, "0.00") & "kN", True, False)
            InsertLineStringEx("桩基竖向承载力抗拔必须满足以下两式：", False)
            WriteZW("   ", False, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10g.bmp", 100, 100, True, False)
            WriteZW("   ", False, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10h.bmp", 100, 100, True, False)
            InsertStringEx("式中  G", False)
            WriteDownNote("p", False)
            InsertLineStringEx("──桩身的重力标准值，水下部分按浮重度计；", False)
            WriteZW("   ", False, False)
            PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 7, False)
            WriteDownNote("i", False)
            InsertLineStringEx("──抗拔系数；", False)
            WriteZW("   ", False, False)
            WriteS_U_D("R&a&=" & Format(dU, "0.00") & "×(", False, False)
            ' λi starts at 0.5 or 0.7 depending on whether the pile depth is less than 20
            ' diameters, and a matching soil name replaces it. Unmatched names keep the start
            ' value. Example: 6 m depth and 0.6 m diameter give a ratio of 10, so a clay layer
            ' gets 0.7.
            dSum = 0
            For n1 = 1 To nEndLayer
                If dPileDepth / dPileD < 20 Then
                    dLambdaI = 0.5
                Else
                    dLambdaI = 0.7
                End If
                Select Case sSoilName(n1)
                    Case "粘性土"
                        If dPileDepth / dPileD < 20 Then
                            dLambdaI = 0.7
                        Else
                            dLambdaI = 0.75
                        End If
                    Case "粉土或砂土"
                        If dPileDepth / dPileD < 20 Then
                            dLambdaI = 0.7
                        Else
                            dLambdaI = 0.75
                        End If
                    Case "非饱和粘性土"
                        If dPileDepth / dPileD < 20 Then
                            dLambdaI = 0.7
                        Else
                            dLambdaI = 0.75
                        End If
                    Case "松散粉土"
                        If dPileDepth / dPileD < 20 Then
                            dLambdaI = 0.7
                        Else
                            dLambdaI = 0.75
                        End If
                    Case "砂类土中挤土群桩"
                        If dPileDepth / dPileD < 20 Then
                            dLambdaI = 0.5
                        Else
                            dLambdaI = 0.6
                        End If
                    Case "密实粉土"
                        If dPileDepth / dPileD < 20 Then
                            dLambdaI = 0.7
                        Else
                            dLambdaI = 0.75
                        End If
                    Case "砂类土中的群桩"
                        If dPileDepth / dPileD < 20 Then
                            dLambdaI = 0.5
                        Else
                            dLambdaI = 0.7
                        End If
                End Select
                ' Only the upper layers are added inside the loop. The last pass is the end layer,
                ' so after the loop dLambdaI holds that layer's coefficient for the partial
                ' length.
                If n1 <> nEndLayer Then
                    InsertStringEx(Format(dLambdaI, "0.000") & "×" & lij(n1) & "×" & qsia(n1) * dReduce & "+", False)
                    dSum += lij(n1) * qsia(n1) * dReduce * dLambdaI
                End If
            Next
            InsertStringEx(Format(dLambdaI, "0.000") & "×" & dLastLen & "×" & qsia(nEndLayer) * dReduce, False)
            dSum += dLastLen * qsia(nEndLayer) * dReduce * dLambdaI
            ' The uplift resistance is the perimeter times Σ λi·qsi·li. Example: 0.7 × 170 × 1.885
            ' ≈ 224.3 kN.
            dSum *= dU
            InsertLineStringEx(")=" & Format(dSum, "####0.000") & "kN", False)
            WriteZW("   ", False, False)
            ' Submerged pile length is the cap thickness plus the pile depth, minus the water
            ' depth below the top, capped at the pile depth and floored at 0. Example: 1.2 + 6 -
            ' 0.5 = 6.7, which is capped to 6 m.
            dWaterDepth = mdlPublic.Min(dCapH + dPileDepth - (dTopElev - dWaterElev), dPileDepth)
            If dWaterDepth < 0 Then
                dWaterDepth = 0
            End If
            ' Pile weight uses the section in m², 25 kN/m³ over the full length, minus 10 kN/m³
            ' over the submerged length. Example: 0.2827 × 6 × 25 - 0.2827 × 6 × 10 ≈ 25.4 kN.
            dGp = dAps / 1000000.0 * dPileDepth * 25 - dAps / 1000000.0 * dWaterDepth * 10
            InsertStringEx("G", False)
            WriteDownNote("p", False)
            If dWaterDepth <> 0 Then
                InsertLineStringEx("=" & Format(dAps / 1000000.0, "0.000") & "×(" & dPileDepth & "×25-" & dWaterDepth & "×10)=" & Format(dGp, "0.000") & "kN", False)
            Else
                InsertLineStringEx("=" & Format(dAps / 1000000.0, "0.00") & "×" & dPileDepth & "×25=" & Format(dGp, "0.000") & "kN", False)
            End If
            ' The pile weight plus the uplift resistance must reach |Qkmin|. Example: 25.4 + 224.3
            ' = 249.7 against 331.8 fails and clears gblnOpt.
            If dGp + dSum >= mdlPublic.Abs(dQkminAll) Then
                WriteW("由于:  " & Format(dSum, "0.00") & "+" & Format(dGp, "0.00") & " >= " & Format(mdlPublic.Abs(dQkminAll), "0.00"), True, False, False)
                WriteW("   满足要求!", True, True, False)
            Else
                WriteW("由于:  " & Format(dSum, "0.00") & "+" & Format(dGp, "0.00") & " < " & Format(mdlPublic.Abs(dQkminAll), "0.00"), False, False, True)
                WriteW("   抗拔承载力不满足要求!", False, True, True)
                gblnOpt = False
            End If
        Else
            nSection += 1
            WriteT2(Change2Num(nSection) & ". 桩的抗拔承载力验算", False)
            WriteZW("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.5条", True, False)
            WriteS_U_D("偏心竖向力作用下，Q&kmin&=" & Format(dQkminAll, "0.00") & "kN ", True, False)
            WriteS_U_D("由于Q&kmin& > 0，所以所有桩都为受压作用，无需验收桩的抗拔承载力。", True, False)
        End If
        ' When the lattice column is included, WriteSection_GG receives the design pile force
        ' 1.35·Qkmax and the cap thickness, and its output forms the last numbered section.
        If nLattice = 1 Then
            nSection += 1
            WriteT2(Change2Num(nSection) & ". 十字梁桩式格构柱计算", False)
            InsertLineStringEx("依据《钢结构设计标准》(GB50017-2017)。", False)
            WriteSection_GG(dQkmaxAll * 1.35, dCapH)
        End If
    End Sub
End Class
