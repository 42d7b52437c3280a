' Reads the inputs of a four-pile tower-crane foundation from the stored parameter list, derives
' its loads, pile forces, slab or concealed-beam moments, reinforcement, shear, punching and pile
' capacities, and writes a formatted calculation report. Every input is fetched by label through
' FindValue and getdata. Nearly all results are computed into locals before the first WriteTitle
' call, so any section of the report can only print values derived above it. The two-span case
' fills mPFF2.StructureA, calls PFF2 and reads reactions and extremes back. Each failed check sets
' the shared gblnOpt flag to False, and nothing here sets it back to True.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class clsTowerOutPut
    Inherits SGJSnet.ClsBK

    ''' <summary>
    ''' Takes no arguments and returns nothing. Its only effects are the text and images it appends
    ''' through the report helpers and the gblnOpt flag. Every value is re-read from the parameter
    ''' list on each call, so results always reflect the current stored inputs.
    ''' </summary>
    Private Sub FourPole_Steel()

        Dim bytCalType As Integer

        Dim sngM As Double

        ' Int truncates the stored value. A value of 1 switches to the manufacturer-supplied loads
        ' at the override block below. The report later tests for 1 in some places and for 0 in
        ' others.
        bytCalType = Int(getdata(FindValue("计算方式", "")))
        ' The six directly entered loads (moments, vertical forces and horizontal forces for both
        ' states) are used only when bytCalType is 1. Otherwise the loads are derived from crane
        ' self-weight, lifting load and wind.
        sngM = c2dbl(getdata(FindValue("工作状态倾覆力矩", "")))
        Dim sngMK_JZZZ As Double
        sngMK_JZZZ = c2dbl(getdata(FindValue("非工作状态倾覆力矩", "")))

        Dim sngGrav_WORK As Double
        sngGrav_WORK = c2dbl(getdata(FindValue("工作状态竖向力", "")))
        Dim sngH As Double
        sngH = c2dbl(getdata(FindValue("工作状态水平力", "")))
        Dim sngGrav_JZZZ As Double
        sngGrav_JZZZ = c2dbl(getdata(FindValue("非工作状态竖向力", "")))
        Dim sngH_Input_JZZZ As Double
        sngH_Input_JZZZ = c2dbl(getdata(FindValue("非工作状态水平力", "")))

        Dim sngST_d As Double
        ' Bar diameters are in millimetres. They feed only the provided-area formulas (PI·d²/4
        ' times a count) and the report text.
        sngST_d = c2dbl(getdata(FindValue("桩式基础桩钢筋直径s", "")))

        Dim intST_Num As Integer
        intST_Num = c2dbl(getdata(FindValue("桩式基础桩钢筋根数s", "")))

        Dim sngC_STd1 As Double
        sngC_STd1 = c2dbl(getdata(FindValue("桩式基础承台钢筋直径s", "")))
        Dim sngC_STS1 As Double
        sngC_STS1 = c2dbl(getdata(FindValue("桩式基础承台钢筋间距s", "")))
        Dim sngC_ST_MLd As Double
        sngC_ST_MLd = c2dbl(getdata(FindValue("桩式基础承台暗梁钢筋直径s", "")))

        Dim intC_MLST_Num As Double
        intC_MLST_Num = c2dbl(getdata(FindValue("桩式基础承台暗梁钢筋根数s", "")))

        Dim sngCDT_d As Double
        sngCDT_d = c2dbl(getdata(FindValue("桩式基础承台暗梁顶部钢筋直径s", "")))
        Dim sngCDT_Num As Double
        sngCDT_Num = c2dbl(getdata(FindValue("桩式基础承台暗梁顶部钢筋根数s", "")))

        Dim sngC_PL As Double
        ' Pile spacing is entered in metres and stored here in millimetres, so 1.6 becomes 1600.
        ' Later formulas divide by 1000 again wherever metres are needed.
        sngC_PL = c2dbl(getdata(FindValue("桩式基础桩间距", ""))) * 1000

        Dim sngP_d As Double
        ' sngP_d, sngC_a, sngC_h and sngC_L are in metres. sngC_B is in millimetres, because it is
        ' subtracted from sngC_h·1000 to get the effective depth.
        sngP_d = c2dbl(getdata(FindValue("桩式基础桩直径", "")))
        Dim sngC_a As Double
        sngC_a = c2dbl(getdata(FindValue("桩式基础承台长度或宽度", "")))
        Dim sngC_h As Double
        sngC_h = c2dbl(getdata(FindValue("桩式基础承台厚度", "")))
        Dim sngC_B As Double
        sngC_B = c2dbl(getdata(FindValue("桩式基础保护层厚度", "")))
        Dim sngC_L As Double
        sngC_L = c2dbl(getdata(FindValue("塔吊作用宽度", "")))

        Dim sngTowerH As Double
        sngTowerH = c2dbl(getdata(FindValue("塔吊起重高度", "")))
        Dim sngSS_J As Double
        sngSS_J = c2dbl(getdata(FindValue("桩式基础承台箍筋间距", "")))

        Dim sngTower_GRAV As Double
        sngTower_GRAV = c2dbl(getdata(FindValue("塔吊自重", "")))

        Dim sngPile_load As Double
        sngPile_load = c2dbl(getdata(FindValue("最大起重荷载", "")))

        '承台暗粱
        Dim bytIsML As Boolean
        ' Any non-zero stored number selects the concealed-beam path, both in the moment
        ' calculation and in the report section that prints it.
        bytIsML = Val(getdata(FindValue("桩式基础是否暗粱", ""))) <> 0

        Dim sngM_T As Double
        sngM_T = c2dbl(getdata(FindValue("桩式基础承台塔身弯矩", "")))
        Dim sngPile_load_Capsize As Double
        sngPile_load_Capsize = c2dbl(getdata(FindValue("最大起重力矩", "")))

        Dim sngC_DigH As Double
        '承台表面至基础底面高度或承台埋深
        sngC_DigH = c2dbl(getdata(FindValue("桩式基础基础埋深", "")))

        Dim intC_MBFS As Integer

        '承台面积形状
        intC_MBFS = Val(getdata(FindValue("桩式基础的桩形状", "")))

        Dim intP_GY As Integer
        '桩类型工艺
        intP_GY = Val(getdata(FindValue("桩式基础桩型与工艺", "")))

        Dim strC_NDJ As String
        strC_NDJ = getdata(FindValue("桩式基础的承台混凝土标号", ""))
        Dim strREBARLevel_ST As String
        strREBARLevel_ST = getdata(FindValue("桩式基础钢筋级别s", ""))

        Dim strP_NDJ As String
        strP_NDJ = getdata(FindValue("桩式基础的混凝土标号", ""))

        Dim strREBARLevel_Pile As String
        strREBARLevel_Pile = getdata(FindValue("桩式基础桩钢筋级别s", ""))

        Dim sngP_PLP_MIN As Double
        ' The input is a percentage and is turned into a ratio here, so 0.65 becomes 0.0065, which
        ' is later multiplied by the pile area.
        sngP_PLP_MIN = c2dbl(getdata(FindValue("桩式基础桩最小配筋率", ""))) / 100

        Dim sngH_T As Double
        sngH_T = c2dbl(getdata(FindValue("桩式基础承台顶面标高", "")))

        Dim sngHs As Double = c2dbl(getdata(FindValue("桩式基础地下水位标高", "")))

        '增加空心桩的空心直径
        Dim sngH_hole As Double
        ' Any positive hole diameter marks the pile as hollow through bytKXZ. The circular hole
        ' area is then removed from both round and square sections.
        sngH_hole = c2dbl(getdata(FindValue("桩式基础的空心桩的空心直径", "")))

        '增加格构式塔吊基础格构柱计算
        Dim bytGGJS As Integer
        ' With Option Strict Off the stored text converts implicitly to Integer. Only the value 1
        ' lengthens the lever arm and adds the lattice-column section at the end of the report.
        bytGGJS = getdata(FindValue("桩式基础是否计算格构井架", ""))
        Dim sngGG_Length As Double '格构柱格构柱高

        ' The code treats a FindValue result of -1 as an absent label. A missing lattice height
        ' therefore gives 0 instead of a lookup of a nonexistent entry.
        If FindValue("格构柱格构柱高", "") <> -1 Then
            sngGG_Length = c2dbl(getdata(FindValue("格构柱格构柱高", "")))
        Else
            sngGG_Length = 0
        End If
        Dim sngH_CT As Double

        ' sngH_CT is the lever arm of the horizontal force in the characteristic pile forces
        ' Gl_max and Gl_min. The factored forces used for bending and punching keep plain sngC_h.
        sngH_CT = sngC_h
        If bytGGJS = 1 Then
            sngH_CT = sngC_h + sngGG_Length
        End If
        '承台空心桩的面积形状
        Dim bytKXZ As Integer
        If sngH_hole > 0 Then
            bytKXZ = 1
        Else
            bytKXZ = 0
        End If
        ' Height of the cap below the water table: thickness minus (top elevation − water
        ' elevation), clamped to 0..thickness. For example, with h = 1.5, top = −1 and water = −2,
        ' this gives 1.5 − 1 = 0.5 m.
        Dim sngC_h_hs As Double
        sngC_h_hs = Max(sngC_h - (sngH_T - sngHs), 0) '承台在基础地下水面下高度
        sngC_h_hs = Min(sngC_h_hs, sngC_h)

        Dim intP_Num As Integer
        intP_Num = Val(getdata(FindValue("桩式基础的桩数", "")))

        ' The stored value is an option index mapped to a pile count: 0→4, 1→5, 2→9. Any other
        ' value is kept as the count itself, and the branches below compare only against 4, 5 and
        ' 9.
        Select Case intP_Num
            Case Is = 0
                intP_Num = 4
            Case Is = 1
                intP_Num = 5
            Case Is = 2
                intP_Num = 9
        End Select

        Dim sngK_j As Double
        Dim sngB As Double
        Dim sngYZ As Double
        Dim sngUz As Double
        Dim sngU_S As Double
        Dim sngp As Double
        ' When the code-wind-pressure label is absent, fixed default coefficients are used.
        ' Otherwise each coefficient is read by its own label into the variable that the wind
        ' formulas multiply.
        If FindValue("塔吊规范基本风压", "") = -1 Then
            sngK_j = 0.3
            sngB = 1.51
            sngYZ = 1.48

            sngUz = 1.95
            sngU_S = 1.7
            sngp = 0.4
        Else
            '前后片桁架平均充实率
            sngp = c2dbl(getdata(FindValue("塔吊前后片桁架平均充实率", "")))

            sngK_j = c2dbl(getdata(FindValue("塔吊规范基本风压", "")))
            sngB = c2dbl(getdata(FindValue("塔吊规范风振系数", "")))
            sngYZ = c2dbl(getdata(FindValue("塔吊规范工作状态下风振系数", "")))
            sngUz = c2dbl(getdata(FindValue("塔吊规范塔吊体形系数", "")))
            sngU_S = c2dbl(getdata(FindValue("塔吊规范高度变化系数", "")))
        End If

        Dim sngC_RJ As Double
        ' Diagonal pile distance in metres, used as the lever arm L between diagonally opposite
        ' piles, with 1.414 standing for √2. A spacing of 1600 mm gives 1600 × 1.414 / 1000 =
        ' 2.2624 m.
        sngC_RJ = sngC_PL * 1.414 / 1000

        Dim sngC_X_PL As Double
        ' Half the gap between pile spacing and tower width, in millimetres. With a spacing of
        ' 1600 and sngC_L = 1.0, this is 800 − 500 = 300 mm. X and Y are equal because the layout
        ' is square.
        sngC_X_PL = sngC_PL / 2 - sngC_L * 1000 / 2 'FH柱距离承台边距离
        Dim sngC_Y_PL As Double
        sngC_Y_PL = sngC_X_PL

        Dim sngP_D_all As Double
        ' The pile diameter in millimetres serves as the section width b in the concealed-beam
        ' bending and shear formulas. The slab path replaces it with the full cap width.
        sngP_D_all = sngP_d * 1000
        ' sngYF is the first factor of the wind line load q_sk and is printed as such.
        Dim sngYF As Double
        '按地区考虑
        sngYF = 1.2

        ' A solidity ratio outside (0, 1] is replaced by 0.35 before it enters q_sk.
        If sngp <= 0 Or sngp > 1 Then
            sngp = 0.35
        End If
        Dim sngYT As Double
        ' Basic wind pressure for the working state. It matches the 0.2 hard-coded in the printed
        ' formula.
        sngYT = 0.2

        '承台的重力
        Dim sngSigma_cap As Double
        '承台埋深土的容重
        Dim sngSigma_Cap_Cover As Double
        ' Unit weights in kN/m³: 25 multiplies the cap thickness and 17 multiplies the burial
        ' depth in the self-weight G_k.
        sngSigma_cap = 25
        sngSigma_Cap_Cover = 17

        Dim sngLk As Double
        ' The cap is square, so its second side equals its first. Right after this, the
        ' non-working basic pressure is floored at 0.35, which overrides the 0.3 default.
        sngLk = sngC_a

        '设置风荷载大于0.35
        sngK_j = Max(0.35, sngK_j)

        Dim fy_st As Double
        Dim fy_P_ST As Double
        ' Yield strengths in N/mm² are looked up from the grade text. fy_st is used for slab and
        ' beam bars and fy_P_ST for pile bars.
        fy_st = yTable.Getfy(strREBARLevel_ST)
        fy_P_ST = yTable.Getfy(strREBARLevel_Pile)
        Dim bytR As Integer

        ' Resistance multiplier applied to every side and end resistance. Input mode 0 uses the
        ' values as entered; any other mode halves them.
        bytR = Val(getdata(FindValue("桩式基础阻力输入方式", "")))
        Dim sngT1 As Double
        If bytR = 0 Then
            sngT1 = 1

        Else
            sngT1 = 0.5

        End If

        ' Layer arrays are indexed from 1 to 30, and slot 0 stays 0. Lists with more than 30
        ' comma-separated entries do not fit.
        Dim Ar_P_L(30) As Double
        Dim Ar_P_F(30) As Double
        Dim Ar_P_Q(30) As Double
        Dim Ar_P_STR(30) As String

        Dim strHT As String
        strHT = getdata(FindValue("桩式基础第i层土的厚度", ""))
        Dim i As Integer
        Dim j As Integer

        ' Each comma-separated entry of the thickness string fills one slot in order. Side
        ' resistance, end resistance and soil names are split the same way below.
        For i = 1 To getNumStr(strHT, ",")

            Ar_P_L(i) = Val(GetSubStr(strHT, i, ","))
        Next

        strHT = getdata(FindValue("桩式基础极限侧阻力", ""))
        For i = 1 To getNumStr(strHT, ",")

            Ar_P_F(i) = Val(GetSubStr(strHT, i, ","))
        Next

        strHT = getdata(FindValue("桩式基础极限端阻力", ""))
        For i = 1 To getNumStr(strHT, ",")
            Ar_P_Q(i) = Val(GetSubStr(strHT, i, ","))
        Next

        strHT = getdata(FindValue("桩式基础土名称", ""))
        For i = 1 To getNumStr(strHT, ",")
            Ar_P_STR(i) = GetSubStr(strHT, i, ",")
        Next
        Dim sngv As Double
        ' sngv is the concrete strength coefficient taken from the last two characters of the
        ' grade, so "C30" gives 30. At 50 or below it is 1, at 80 or above it is 0.94, and in
        ' between the helper interpolates between those two points, as the report text describes.
        If c2dbl(VB.Right(strC_NDJ, 2)) <= 50 Then
            sngv = 1
        ElseIf c2dbl(VB.Right(strC_NDJ, 2)) >= 80 Then
            sngv = 0.94
        Else
            sngv = GetInsertValue(50, 1, 80, 0.94, c2dbl(VB.Right(strC_NDJ, 2)))
        End If
        '混凝土的抗压强度设计值
        Dim sngC_Fc As Double
        Dim sngC_Ft As Double
        Dim sngP_Fc As Double
        ' Cap compressive and tensile strengths and pile compressive strength are looked up from
        ' the grade strings.
        sngC_Fc = yTable.GetFc(strC_NDJ)
        sngC_Ft = yTable.GetFt(strC_NDJ)
        sngP_Fc = yTable.GetFc(strP_NDJ)

        ' Self-weight of cap plus cover soil: a·a·(h·25 + depth·17). A 5 m cap 1.5 m thick with no
        ' burial depth gives 25 × 37.5 = 937.5 kN.
        Dim sngGrav_C_BY As Double
        '承台自重
        sngGrav_C_BY = sngC_a * sngLk * (sngC_h * sngSigma_cap + sngC_DigH * sngSigma_Cap_Cover)

        ' Uplift from water, taken as 10 kN/m³ times plan area times the submerged height
        ' sngC_h_hs. It is zero when the cap is above the water table.
        Dim sngGrav_C_Floatage As Double
        '承台上浮力 Gc浮
        sngGrav_C_Floatage = sngC_a * sngLk * sngC_h_hs * 10

        '工作状态风荷载
        Dim sngW_k_Work As Double
        Dim sngQsk_Work As Double
        Dim sngH_WORK As Double '工作状态水平力
        Dim sngHM_WORK As Double
        '非工作状态风荷载
        Dim sngW_k_JZZZ As Double
        Dim sngQsk_JZZZ As Double
        Dim sngH_JZZZ As Double '非工作状态水平力
        Dim sngHM_JZZZ As Double

        Dim sngMk_work As Double
        '工作状态下,标准组合下的倾覆力矩值
        Dim sngMk_work_JZZZ As Double

        ' Wind chain for the working state: W_k = 0.8·β·μ·μ·0.2, q_sk = 1.2·W_k·α·B, F = q_sk·H
        ' and M = 0.5·F·H. With the default coefficients, α = 0.4, B = 1.6 and H = 40, this gives
        ' W_k ≈ 0.785, q_sk ≈ 0.603, F ≈ 24.1 kN and M ≈ 482 kN·m.
        sngW_k_Work = 0.8 * sngYZ * sngUz * sngU_S * sngYT
        sngQsk_Work = sngYF * sngW_k_Work * sngp * sngC_L
        sngH_WORK = sngQsk_Work * sngTowerH
        sngHM_WORK = 0.5 * sngH_WORK * sngTowerH
        sngW_k_JZZZ = 0.8 * sngB * sngUz * sngU_S * sngK_j
        ' The working overturning moment adds the tower moment to 0.9 times the sum of the crane
        ' moment and the wind moment. The non-working moment below uses |M_T| plus the wind moment
        ' only, with the site wind pressure sngK_j.
        sngMk_work = sngM_T + 0.9 * (sngPile_load_Capsize + sngHM_WORK)
        sngQsk_JZZZ = sngYF * sngW_k_JZZZ * sngp * sngC_L
        sngH_JZZZ = sngQsk_JZZZ * sngTowerH
        sngHM_JZZZ = 0.5 * sngH_JZZZ * sngTowerH
        sngMk_work_JZZZ = Abs(sngM_T) + sngHM_JZZZ

        Dim sngGrav_Tower As Double
        sngGrav_Tower = sngTower_GRAV + sngPile_load
        ' In manual mode the manufacturer values replace the derived ones. sngTower_GRAV then
        ' holds the non-working vertical force and sngGrav_Tower the working one, so every later
        ' formula picks up the entered loads.
        If bytCalType = 1 Then
            sngMk_work = sngM
            sngMk_work_JZZZ = sngMK_JZZZ
            sngGrav_Tower = sngGrav_WORK
            sngH_WORK = sngH
            sngTower_GRAV = sngGrav_JZZZ
            sngH_JZZZ = sngH_Input_JZZZ

        End If

        Dim sngW_zj_max As Double
        Dim sngW_zj_var As Double
        Dim Gl_max As Double
        Dim Gl_min As Double
        Dim Gl_max_Work As Double
        Dim Gl_min_Work As Double

        ' Characteristic pile forces: (F + G)/n for axial load and ± |M + F_v·h|/L for
        ' eccentricity, with L the diagonal sngC_RJ. The minimum also subtracts the buoyancy. For
        ' example, (800 + 937.5)/4 + |1500 + 50 × 1.5|/2.2624 ≈ 434.4 + 696.2 = 1130.6 kN.
        sngW_zj_max = (sngTower_GRAV + sngGrav_C_BY) / intP_Num
        Gl_max = (sngTower_GRAV + sngGrav_C_BY) / intP_Num + Abs(sngMk_work_JZZZ + sngH_JZZZ * sngH_CT) / sngC_RJ
        Gl_min = (sngTower_GRAV + sngGrav_C_BY - sngGrav_C_Floatage) / intP_Num - Abs(sngMk_work_JZZZ + sngH_JZZZ * sngH_CT) / sngC_RJ
        ' The working-state counterparts use sngGrav_Tower (self-weight plus lifting load) and the
        ' working moment and horizontal force.
        sngW_zj_var = (sngGrav_Tower + sngGrav_C_BY) / intP_Num
        Gl_max_Work = (sngGrav_Tower + sngGrav_C_BY) / intP_Num + Abs(sngMk_work + sngH_WORK * sngH_CT) / sngC_RJ
        Gl_min_Work = (sngGrav_Tower + sngGrav_C_BY - sngGrav_C_Floatage) / intP_Num - Abs(sngMk_work + sngH_WORK * sngH_CT) / sngC_RJ

        Dim sngL_ML As Double
        Dim sngL1_ML As Double
        Dim sngL2_ML As Double
        Dim sngMk_Abs As Double
        Dim sngMk_Abs_JZZZ As Double
        Dim sngC_F_MAX As Double
        Dim sngC_f_min As Double
        Dim RA As Double
        Dim RB As Double
        Dim Rc As Double
        Dim sngM_MAX As Double
        Dim sngM_min As Double
        Dim sngC_V1 As Double
        Dim sngCR_j_M As Double
        Dim sngCR_j_P As Double
        Dim sngCR_j_M_WORK As Double
        Dim sngCR_j_P_WORK As Double
        Dim sngC_YS As Double
        Dim sngMx_Kn_M As Double

        ' Concealed-beam path: the beam runs along the pile diagonal and is loaded by the two
        ' tower-leg forces. The slab path in the Else branch instead uses factored pile reactions
        ' times lever arms.
        If bytIsML Then
            ' In metres: L is the pile diagonal, L1 is the tower diagonal, and L2 is the distance
            ' from a pile to the nearer tower leg along the diagonal.
            sngL_ML = sngC_PL * 1.414 / 1000
            sngL1_ML = sngC_L * 1.414
            sngL2_ML = (sngC_PL - sngC_L * 1000) / 2 * 1.414 / 1000
            sngMk_Abs = Abs(sngMk_work)
            sngMk_Abs_JZZZ = Abs(sngMk_work_JZZZ)
            ' Factored leg forces use 1.35 × F/4 ± 1.35 × M/L1, where M is the larger magnitude of
            ' the working and non-working moments. The divisor is 4 for every pile count, and the
            ' report prints the same /4.
            sngC_F_MAX = 1.35 * sngTower_GRAV / 4 + 1.35 * Max(sngMk_Abs, sngMk_Abs_JZZZ) / (sngC_L * 1.414)
            sngC_f_min = 1.35 * sngTower_GRAV / 4 - 1.35 * Max(sngMk_Abs, sngMk_Abs_JZZZ) / (sngC_L * 1.414)
            If intP_Num = 4 Then
                ' RA comes from moments about B, RA·L = F_min·(offset + L1) + F_max·offset, and RB
                ' is the remainder. With L = 2.2624, L1 = 1.414, F_max = 600 and F_min = 100, the
                ' offset is 0.4242, so RA ≈ 193.8, RB ≈ 506.2 and M_max = RB·L2 ≈ 214.7 kN·m.
                RB = sngC_F_MAX + sngC_f_min - (sngC_f_min * ((sngC_RJ - sngC_L * 1.414) / 2 + sngC_L * 1.414) + sngC_F_MAX * (sngC_RJ - sngC_L * 1.414) / 2) / sngC_RJ
                RA = sngC_F_MAX + sngC_f_min - RB
                sngM_MAX = RB * sngL2_ML
                sngC_V1 = RB
            ElseIf intP_Num = 5 Or intP_Num = 9 Then
                ' ReDim clears every StructureA array before filling it, so nothing left over from
                ' an earlier call can leak into this model.
                ReDim mPFF2.StructureA.AI(10)
                ReDim mPFF2.StructureA.XY(10, 10)
                ReDim mPFF2.StructureA.JS(10)
                ReDim mPFF2.StructureA.MEM(10)
                ReDim mPFF2.StructureA.MLoadInfo(10)
                ReDim mPFF2.StructureA.SE(500)
                ReDim mPFF2.StructureA.F(10, 10)
                ReDim mPFF2.StructureA.fkMax(10, 10)
                ' Counts, support codes and member strings are passed to the model exactly as
                ' written. NE = 2 members join Nj = 3 joints.
                mPFF2.StructureA.NE = 2
                mPFF2.StructureA.Nj = 3
                mPFF2.StructureA.NS = 3
                mPFF2.StructureA.NAI = 1
                mPFF2.StructureA.NL = 1
                mPFF2.StructureA.E = 1
                mPFF2.StructureA.AI(1) = "1,1"
                ' Joints lie on the x axis at 0, L/2 and L. Member 1 joins joints 1–2 and member 2
                ' joins joints 2–3.
                mPFF2.StructureA.XY(1, 1) = 0
                mPFF2.StructureA.XY(1, 2) = 0
                mPFF2.StructureA.XY(2, 1) = sngL_ML / 2
                mPFF2.StructureA.XY(2, 2) = 0
                mPFF2.StructureA.XY(3, 1) = sngL_ML
                mPFF2.StructureA.XY(3, 2) = 0
                mPFF2.StructureA.JS(1) = 1110
                mPFF2.StructureA.JS(2) = 2010
                mPFF2.StructureA.JS(3) = 3010
                mPFF2.StructureA.MEM(1).IJM = "1,2,1"
                mPFF2.StructureA.MEM(2).IJM = "2,3,1"
                mPFF2.StructureA.NF = 2
                ' Each load string is "member,type,value,position": F_min on member 1 at L2, and
                ' F_max on member 2 at L1/2 from its start.
                mPFF2.StructureA.MLoadInfo(1) = "1,2," & sngC_f_min & "," & sngL2_ML
                mPFF2.StructureA.MLoadInfo(2) = "2,2," & sngC_F_MAX & "," & sngL1_ML / 2
                ' 100 result sections per member. Each SE entry is "member,position", with
                ' positions stepping by (L/2)/100, the member length divided by 100.
                mPFF2.StructureA.NK = mPFF2.StructureA.NE * 100
                For i = 1 To mPFF2.StructureA.NE
                    For j = 1 To 100
                        mPFF2.StructureA.SE((i - 1) * 100 + j) = i & "," & (j - 1) * sngL_ML / 2 / 100
                    Next
                Next
                ' PFF2 is run on StructureA. Afterwards F and fkMax are read back, with entries
                ' negated as the code requires.
                mPFF2.PFF2()
                ' RA and RB are taken from single F entries. Rc, at the middle joint, is the
                ' negated sum of the two member-end entries that meet there.
                RA = -mPFF2.StructureA.F(1, 2)
                RB = -mPFF2.StructureA.F(2, 5)
                Rc = -(mPFF2.StructureA.F(1, 5) + mPFF2.StructureA.F(2, 2))
                ' The positive moment is the larger of the column-4 extremes, and the negative
                ' moment is minus the larger magnitude in column 8. Shear is the largest magnitude
                ' among columns 3 and 7 of both members.
                sngM_MAX = Max(mPFF2.StructureA.fkMax(2, 4), mPFF2.StructureA.fkMax(1, 4))
                sngM_min = -Max(Math.Abs(mPFF2.StructureA.fkMax(2, 8)), Math.Abs(mPFF2.StructureA.fkMax(1, 8)))
                sngC_V1 = Max(Math.Abs(mPFF2.StructureA.fkMax(2, 3)), Math.Abs(mPFF2.StructureA.fkMax(2, 7)))
                sngC_V1 = Max(Math.Abs(mPFF2.StructureA.fkMax(1, 3)), sngC_V1)
                sngC_V1 = Max(Math.Abs(mPFF2.StructureA.fkMax(1, 7)), sngC_V1)
            End If
        Else
            ' Slab path: factored pile reactions 1.35·F/n ± 1.35·(M + F_v·h)/L for both states.
            ' The lever arm here is plain sngC_h, without the lattice height.
            sngCR_j_M = 1.35 * sngGrav_Tower / intP_Num + 1.35 * (sngMk_work + sngH_WORK * sngC_h) / sngC_RJ
            sngCR_j_P = 1.35 * sngGrav_Tower / intP_Num - 1.35 * (sngMk_work + sngH_WORK * sngC_h) / sngC_RJ
            sngCR_j_M_WORK = 1.35 * sngTower_GRAV / intP_Num + 1.35 * (sngMk_work_JZZZ + sngH_JZZZ * sngC_h) / sngC_RJ
            sngCR_j_P_WORK = 1.35 * sngTower_GRAV / intP_Num - 1.35 * (sngMk_work_JZZZ + sngH_JZZZ * sngC_h) / sngC_RJ
            ' sngC_YS is the number of piles on one side of the section line: 2 for 4 or 5 piles,
            ' 3 for 9 piles.
            If intP_Num = 4 Or intP_Num = 5 Then
                sngC_YS = 2
            ElseIf intP_Num = 9 Then
                sngC_YS = 3
            End If
            ' Moment = piles on one side × larger compression × (half spacing − half tower width).
            ' For example, 2 × 500 × (0.8 − 0.5) = 300 kN·m.
            sngMx_Kn_M = sngC_YS * Max(sngCR_j_M, sngCR_j_M_WORK) * (sngC_PL / 1000 / 2 - sngC_L / 2)
            ' sngM_min stays 0 unless a factored reaction is negative (uplift). A value of 0 skips
            ' top-bar design both here and in the report.
            If Min(sngCR_j_P, sngCR_j_P_WORK) < 0 Then
                sngM_min = sngC_YS * Min(sngCR_j_P, sngCR_j_P_WORK) * (sngC_PL / 1000 / 2 - sngC_L / 2)
            End If
            sngM_MAX = sngMx_Kn_M
            sngC_V1 = sngC_YS * Max(sngCR_j_M, sngCR_j_M_WORK)
            ' The section width for the slab path becomes the full cap width in millimetres.
            sngP_D_all = sngC_a * 1000
        End If

        Dim sngC_h_Chk As Double
        ' Effective depth h0 in millimetres. A thickness of 1.5 m with 50 mm cover gives 1450.
        sngC_h_Chk = sngC_h * 1000 - sngC_B

        '角桩冲切
        Dim sngA1x As Double
        Dim sngA1y As Double
        Dim sngλ_X As Double
        Dim sngλ_Y As Double
        Dim sngxi_X As Double
        Dim sngxi_Y As Double
        Dim sngC1 As Double
        Dim sngC2 As Double
        Dim sngbsHP As Double
        Dim sngN_l_L As Double
        ' Corner-pile punching is evaluated only when h0 is smaller than the pile-to-edge distance
        ' sngC_X_PL. Otherwise the report states that the check is waived.
        If sngC_h_Chk < sngC_X_PL Or sngC_h_Chk < sngC_Y_PL Then
            sngCR_j_M = 1.35 * sngGrav_Tower / intP_Num + 1.35 * (sngMk_work + sngH_WORK * sngC_h) / sngC_RJ
            sngCR_j_M_WORK = 1.35 * sngTower_GRAV / intP_Num + 1.35 * (sngMk_work_JZZZ + sngH_JZZZ * sngC_h) / sngC_RJ
            ' a1 is the clear distance from the pile's inner face, capped at the thickness. For
            ' example, min(1500, 300 − 400) = −100, which the λ clamp below then raises.
            sngA1x = Min(sngC_h * 1000, sngC_X_PL - sngP_d * 1000 / 2)
            sngA1y = Min(sngC_h * 1000, sngC_Y_PL - sngP_d * 1000 / 2)
            ' The punching span ratio is clamped to 0.25..1, so the coefficient 0.56/(λ + 0.2)
            ' runs from about 1.244 down to about 0.467.
            sngλ_X = sngA1x / sngC_h_Chk
            sngλ_Y = sngA1y / sngC_h_Chk
            sngλ_X = Max(sngλ_X, 0.25)
            sngλ_X = Min(sngλ_X, 1)
            sngλ_Y = Max(sngλ_Y, 0.25)
            sngλ_Y = Min(sngλ_Y, 1)
            sngxi_X = 0.56 / (sngλ_X + 0.2)
            sngxi_Y = 0.56 / (sngλ_Y + 0.2)
            ' c1 and c2 are the cap edge distance plus the pile radius, in millimetres. A 3 m cap
            ' with 1600 spacing and a 0.8 m pile gives 700 + 400 = 1100.
            sngC1 = (sngC_a * 1000 - sngC_PL) / 2 + sngP_d * 1000 / 2
            sngC2 = (sngLk * 1000 - sngC_PL) / 2 + sngP_d * 1000 / 2
            ' The height factor is 1 up to 800 mm and (800/h)^0.25 between 800 and 2000 mm, so
            ' 1200 mm gives about 0.904. From 2000 mm upward it is the constant equal to
            ' (800/2000)^0.25.
            If sngC_h * 1000 <= 800 Then
                sngbsHP = 1
            ElseIf sngC_h * 1000 >= 2000 Then
                sngbsHP = 0.7952707287670506
            Else
                sngbsHP = (800 / (sngC_h * 1000)) ^ 0.25
            End If
            ' Corner punching capacity in kN. The /1000 turns ft·h0·length (N) into kN, and the
            ' result is compared with the larger factored corner force in the report.
            sngN_l_L = (sngxi_X * (sngC2 + sngA1y / 2) + sngxi_Y * (sngC1 + sngA1x / 2)) * sngbsHP * sngC_Ft * sngC_h_Chk / 1000
        End If

        Dim sngR_JW As Double
        Dim sngR_JM As Double
        ' The governing characteristic pile forces over both states: the largest compression and
        ' the smallest, possibly negative, minimum.
        sngR_JW = Max(Gl_max_Work, Gl_max)
        sngR_JM = Min(Gl_min_Work, Gl_min)

        '承台底部配筋
        Dim sngA_S As Double
        Dim sngYeta As Double
        Dim sng_Ne1 As Double
        Dim sngAs As Double
        ' αs = M·10⁶/(v·fc·b·h0²), with M in kN·m converted to N·mm. Capping αs at 0.5 keeps 1 −
        ' 2αs non-negative for the square root.
        sngA_S = sngM_MAX * 1000000.0 / (sngv * sngC_Fc * sngP_D_all * sngC_h_Chk ^ 2)
        If sngA_S > 0.5 Then
            sngA_S = 0.5
        End If
        ' ξ = 1 − √(1 − 2αs) and γs = 1 − ξ/2. For example, αs = 0.1 gives ξ ≈ 0.106 and γs ≈
        ' 0.947, and A_s = M·10⁶/(γs·h0·fy) in mm².
        sngYeta = 1 - (1 - 2 * sngA_S) ^ 0.5
        sng_Ne1 = 1 - sngYeta / 2
        sngAs = sngM_MAX * 1000000.0 / (sng_Ne1 * sngC_h_Chk * fy_st)

        '承台顶部配筋
        Dim sngAsT As Double
        Dim sngYeTaT As Double
        Dim sng_NeTa1_t As Double
        Dim sngAsT1 As Double
        ' Top bars are designed only for a negative moment. The same steps are applied to −M_min.
        If sngM_min < 0 Then
            sngAsT = -1 * sngM_min * 1000000.0 / (sngv * sngC_Fc * sngP_D_all * sngC_h_Chk ^ 2)
            If sngAsT > 0.5 Then
                sngAsT = 0.5
            End If
            sngYeTaT = 1 - (1 - 2 * sngAsT) ^ 0.5
            sng_NeTa1_t = 1 - sngYeTaT / 2
            sngAsT1 = -1 * sngM_min * 1000000.0 / (sng_NeTa1_t * sngC_h_Chk * fy_st)
        End If

        '剪跨比
        Dim sngA_Shear As Double
        Dim sngλ As Double
        ' The shear span is half the difference between the pile and tower diagonals, divided by
        ' h0 in metres and clamped to 1.5..3. The concrete term 1.75/(λ + 1) therefore lies
        ' between 0.7 and 0.4375.
        sngA_Shear = (sngC_RJ - sngC_L * 1.414) / 2
        sngλ = sngA_Shear / (sngC_h_Chk / 1000)
        If sngλ < 1.5 Then
            sngλ = 1.5
        ElseIf sngλ > 3 Then
            sngλ = 3
        End If
        Dim sngAsv As Double
        ' Required stirrup area per spacing: (V·1000 − concrete shear)·s/(fy·h0). A value of zero
        ' or less prints that only detailing stirrups are needed.
        sngAsv = (sngC_V1 * 1000 - 1.75 / (sngλ + 1) * sngC_Ft * sngP_D_all * sngC_h_Chk) * sngSS_J / (fy_st * sngC_h_Chk)

        sngP_Fc = yTable.GetFc(strP_NDJ)
        '基桩成桩工艺系数
        Dim sngac As Double
        ' The pile-making coefficient scales the concrete term of the pile axial capacity. Codes
        ' 1, 2 and 4 share 0.75.
        Select Case intP_GY
            Case 0
                sngac = 0.85
            Case 1, 2, 4
                sngac = 0.75
            Case 3
                sngac = 0.9
            Case Else
                sngac = 1
        End Select
        Dim sngN_Max As Double
        ' The concrete area in mm² needed to carry 1.35·Q_kmax alone. It is compared with the real
        ' section area to decide whether a pile reinforcement section is printed.
        sngN_Max = 1.35 * sngR_JW * 1000 / (sngP_Fc * sngac)

        '桩身截面面积
        Dim sngA_P As Double
        ' Pile section area in mm², with diameters in metres multiplied by 10⁶. For example, a 0.8
        ' m round pile gives about 502,655 mm².
        If intC_MBFS = 0 Then
            If bytKXZ = 1 Then
                sngA_P = PI * ((sngP_d / 2) ^ 2 - (sngH_hole / 2) ^ 2) * 1000000.0
            Else
                sngA_P = PI * (sngP_d / 2) ^ 2 * 1000000.0
            End If
        Else
            If bytKXZ = 1 Then
                sngA_P = (sngP_d * sngP_d - PI * (sngH_hole / 2) ^ 2) * 1000000.0
            Else
                sngA_P = sngP_d * sngP_d * 1000000.0
            End If
        End If
        Dim sng_A_S As Double
        If intC_MBFS = 0 Then
            ' The steel needed for compression beyond the concrete capacity, (N − ac·fc·A)/fy'. It
            ' is negative when concrete alone suffices, and it is used only in the reinforcement
            ' section.
            sng_A_S = (1.35 * sngR_JW * 1000 - sngac * sngP_Fc * sngA_P) / fy_P_ST
        Else
            sng_A_S = (1.35 * sngR_JW * 1000 - sngac * sngP_Fc * sngA_P) / fy_P_ST
        End If
        Dim sngd As Double
        ' The tension steel needed for the smallest pile force. The report multiplies it by 1000
        ' because the force is in kN.
        sngd = Math.Abs(1.35 * sngR_JM) / fy_P_ST
        Dim sngA_SMin As Double
        sngA_SMin = sngP_PLP_MIN * sngA_P

        '桩端所在土层
        strHT = getdata(FindValue("桩式基础第i层土的厚度", ""))
        ' The thicknesses are summed layer by layer until they reach the pile embedment depth. The
        ' layer where that happens holds the pile tip.
        Dim sngP_LM As Double
        sngP_LM = getdata(FindValue("桩式基础桩的入土深度", ""))
        Dim sngGdp As Double
        Dim intPz As Integer
        Dim sngL_Pz As Double
        sngGdp = 0
        ' With thicknesses "3,5,10" and a depth of 12, the running sums are 3, 8 and 18. Layer 3
        ' holds the tip with 12 − 8 = 4 m embedded. If the depth exceeds the total thickness,
        ' intPz and sngL_Pz stay 0.
        For i = 1 To getNumStr(strHT, ",")
            sngGdp = sngGdp + Val(GetSubStr(strHT, i, ","))
            If sngGdp >= sngP_LM Then
                intPz = i
                sngL_Pz = sngP_LM - (sngGdp - Val(GetSubStr(strHT, i, ",")))
                Exit For
            End If
        Next

        Dim sngP_A As Double
        Dim sngUp As Double
        ' The tip area is in m² and the perimeter in m, so the resistances in kPa yield kN.
        If intC_MBFS = 0 Then
            sngP_A = PI * sngP_d ^ 2 / 4
            sngUp = PI * sngP_d
        Else
            sngP_A = sngP_d * sngP_d
            sngUp = 4 * sngP_d
        End If
        Dim sngQsk_Sum As Double
        sngQsk_Sum = 0
        ' Side resistance uses each layer's full thickness, except the tip layer, which uses only
        ' the embedded length sngL_Pz.
        For i = 1 To intPz
            If i = intPz Then
                sngQsk_Sum = sngQsk_Sum + Ar_P_F(intPz) * sngT1 * sngL_Pz
            Else
                sngQsk_Sum = sngQsk_Sum + Ar_P_F(i) * sngT1 * Ar_P_L(i)
            End If
        Next
        Dim sngRa As Object
        ' R_a = tip resistance × tip area + perimeter × summed side resistance. sngRa is
        ' late-bound, so its later comparisons rely on Option Strict Off.
        sngRa = Ar_P_Q(intPz) * sngT1 * sngP_A + sngQsk_Sum * sngUp

        Dim sngA_Ss As Double
        Dim sngas1 As Double
        Dim sngac2 As Double
        Dim sngac2_t As Double
        ' Provided areas. Pile bars are diameter and count. Slab bars use Int(cap width mm /
        ' spacing) bars, so 3000/200 gives 15 bars of 20 mm, or about 4712 mm².
        sngA_Ss = PI * sngST_d * sngST_d / 4 * intST_Num
        sngas1 = PI * sngC_STd1 * sngC_STd1 / 4 * Int(sngC_a * 1000 / sngC_STS1)
        sngac2 = PI * sngC_ST_MLd * sngC_ST_MLd / 4 * intC_MLST_Num
        sngac2_t = PI * sngCDT_d * sngCDT_d / 4 * Int(sngC_a * 1000 / sngCDT_Num)

        ' Report output starts here. Every pile-count branch passes the same title.
        If intP_Num = 4 Then
            WriteTitle("塔吊钢平台格构柱组合基础计算书", False)
        ElseIf intP_Num = 5 Then
            WriteTitle("塔吊钢平台格构柱组合基础计算书", False)
        Else
            WriteTitle("塔吊钢平台格构柱组合基础计算书", False)
        End If

        WriteZW("    依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)。", True, False)
        Dim iIndex As Integer
        iIndex = 1
        WriteT2(Change2Num(iIndex) & ". 参数信息", False)
        ' The introduction names the load source that matches bytCalType.
        If bytCalType = 1 Then
            InsertLineStringEx("本计算书参考塔吊说明书荷载参数进行验算。", False)
        Else
            InsertLineStringEx("本计算书依据塔吊规范JGJ187进行验算。", False)
        End If

        '写入塔吊参数附表
        WriteParamInfo_FPole()

        ' WriteParamInfo_FPole has just written the parameter table. The diagram image is loaded
        ' from strBmpPath.
        WriteZW("计算简图如下：", True, False)
        WriteZW("", False, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "TowerSteel.BMP", 100, 100, False, False)
        iIndex = iIndex + 1
        setFont(True, Color.Black, -1, False, 0, 0, False, False)
        WriteT2(Change2Num(iIndex) & ". 荷载计算", False)
        ' Manual mode prints the entered loads directly. The Else branch prints the full wind
        ' derivation.
        If bytCalType = 1 Then
            WriteT3("1. 塔机基础竖向荷载", False)

            InsertLineStringEx("1) 塔机工作状态竖向荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k&=" & sngGrav_Tower & "kN", True, False)
            InsertLineStringEx("2) 塔机非工作状态竖向荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k&=" & sngTower_GRAV & "kN", True, False)
            InsertLineStringEx("3) 基础以及覆土自重标准值", False)
            ' With zero burial depth, the cover-soil term is left out of the printed G_k formula.
            ' The computed value is the same in both cases.
            If sngC_DigH = 0 Then
                WriteS_U_D("    G&k&=" & sngC_a & "×" & sngLk & "×" & Format(sngC_h, "0.00") & "×" & sngSigma_cap & "=" & sngGrav_C_BY & "kN", True, False)
            Else
                WriteS_U_D("    G&k&=" & sngC_a & "×" & sngLk & "×(" & Format(sngC_h, "0.00") & "×" & sngSigma_cap & "+" & sngC_DigH & "×" & sngSigma_Cap_Cover & ")=" & sngGrav_C_BY & "kN", True, False)
            End If
            ' Buoyancy is printed only when part of the cap is below water. Otherwise it is stated
            ' as 0.
            If sngC_h_hs <> 0 Then
                WriteS_U_D("    承台受浮力：F&lk&=" & sngC_a & "×" & sngLk & "×" & Format(sngC_h_hs, "0.00") & "×10=" & Format(sngGrav_C_Floatage, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If
            WriteT3("2. 塔机基础水平荷载", False)

            InsertLineStringEx("1) 工作状态下塔机基础水平荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(sngH_WORK, "0.00") & "kN", True, False)
            InsertLineStringEx("2) 非工作状态下塔机基础水平荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(sngH_JZZZ, "0.00") & "kN", True, False)
        Else
            WriteT3("1. 自重荷载及起重荷载", False)

            WriteZW("1) 塔机自重标准值", True, False)
            WriteS_U_D("    F&k1&=" & sngTower_GRAV & "kN", True, False)
            WriteZW("2) 基础以及覆土自重标准值", True, False)

            If sngC_DigH = 0 Then
                WriteS_U_D("    G&k&=" & sngC_a & "×" & sngLk & "×" & Format(sngC_h, "0.00") & "×" & sngSigma_cap & "=" & sngGrav_C_BY & "kN", True, False)
            Else
                WriteS_U_D("    G&k&=" & sngC_a & "×" & sngLk & "×(" & Format(sngC_h, "0.00") & "×" & sngSigma_cap & "+" & sngC_DigH & "×" & sngSigma_Cap_Cover & ")=" & sngGrav_C_BY & "kN", True, False)
            End If
            If sngC_h_hs <> 0 Then

                WriteS_U_D("    承台受浮力：F&lk&=" & sngC_a & "×" & sngLk & "×" & Format(sngC_h_hs, "0.00") & "×10=" & Format(sngGrav_C_Floatage, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If
            WriteZW("3) 起重荷载标准值", True, False)
            WriteS_U_D("    F&qk&=" & sngPile_load & "kN", True, False)
            WriteZW("4) 塔机工作状态竖向荷载标准值", True, False)
            WriteS_U_D("    F&k& = F&k1&+F&qk&=" & sngGrav_Tower & "kN", True, False)
            WriteZW("5) 塔机非工作状态竖向荷载标准值", True, False)
            WriteS_U_D("    F&k& = F&k1&" & sngTower_GRAV & "kN", True, False)
            WriteT3("2. 风荷载计算", False)

            WriteZW("1) 工作状态下塔机塔身截面对角线方向所受风荷载标准值", True, False)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (Wo=0.2kN/m#2#) ", True, False)
            WSpace(3, False)
            WriteS_U_D("W&k&", False, False)
            ' The printed working-state pressure is the literal 0.2, matching sngYT.
            WriteS_U_D("=0.8×" & sngYZ & "×" & sngUz & "×" & sngU_S & "×0.2=" & Format(sngW_k_Work, "0.00") & "kN/m#2#", True, False)
            WSpace(3, False)
            WriteS_U_D("q&sk&", False, False)
            WriteZW("=" & sngYF & "×" & Format(sngW_k_Work, "0.00") & "×" & Format(sngp, "0.00") & "×" & sngC_L & "=" & Format(sngQsk_Work, "0.00") & "kN/m", True, False)
            WriteZW("b. 塔机所受风荷载水平合力标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(sngQsk_Work, "0.00") & "×" & Format(sngTowerH, "0.00") & "=" & Format(sngH_WORK, "0.00") & "kN", True, False)
            WriteZW("c. 基础顶面风荷载产生的力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(sngH_WORK, "0.00") & "×" & Format(sngTowerH, "0.00") & "=" & Format(sngHM_WORK, "0.00") & "kN.m", True, False)
            WriteZW("2) 非工作状态下塔机塔身截面对角线方向所受风荷载标准值", True, False)

            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (本地区 Wo=" & Format(sngK_j, "0.00") & "kN/m#2#) ", True, False)
            WSpace(3, False)
            WriteS_U_D("W&k&", False, False)
            WriteS_U_D("=0.8×" & sngB & "×" & sngUz & "×" & sngU_S & "×" & Format(sngK_j, "0.00") & "=" & Format(sngW_k_JZZZ, "0.00") & "kN/m#2#", True, False)
            WSpace(3, False)
            WriteS_U_D("q&sk&", False, False)
            WriteZW("=" & sngYF & "×" & Format(sngW_k_JZZZ, "0.00") & "×" & Format(sngp, "0.00") & "×" & Format(sngC_L, "0.00") & "=" & Format(sngQsk_JZZZ, "0.00") & "kN/m", True, False)
            WriteZW("b. 塔机所受风荷载水平合力标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(sngQsk_JZZZ, "0.00") & "×" & Format(sngTowerH, "0.00") & "=" & Format(sngH_JZZZ, "0.00") & "kN", True, False)
            WriteZW("c. 基础顶面风荷载产生的力矩标准值", True, False)
            WSpace(3, False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(sngH_JZZZ, "0.00") & "×" & Format(sngTowerH, "0.00") & "=" & Format(sngHM_JZZZ, "0.00") & "kN.m", True, False)
        End If
        WriteT3("3. 塔机的倾覆力矩", False)

        ' In derived mode the moment formulas are printed. In manual mode only the entered values
        ' are printed.
        If bytCalType = 0 Then
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k&=" & sngM_T & "+0.9×(" & sngPile_load_Capsize & "+" & Format(sngHM_WORK, "0.00") & ")=" & Format(sngMk_work, "0.00") & "kN.m", True, False)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k&=" & Abs(sngM_T) & "+" & Format(sngHM_JZZZ, "0.00") & "=" & Format(sngMk_work_JZZZ, "0.00") & "kN.m", True, False)
        Else
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k& = " & Format(sngMk_work, "0.00") & "kN.m", True, False)

            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            InsertStringEx("   ", False)
            WriteS_U_D("M&k& = " & Format(sngMk_work_JZZZ, "0.00") & "kN.m", True, False)

        End If

        iIndex = iIndex + 1

        WriteT2(Change2Num(iIndex) & ". 桩竖向力计算", False)

        ' The lattice height is added to the lever arm in the printed pile forces only when
        ' bytGGJS is 1.
        If bytGGJS = 1 Then
            WSpace(3, False)
            WriteS_U_D("考虑格构柱时: h = " & sngC_h & "+" & sngGG_Length & "=" & Format(sngH_CT, "0.00") & "m", True, False)
        End If
        ' The pile force lines echo Gl_max and Gl_min with their inputs, in the same order as
        ' their computation.
        WriteZW("非工作状态下：", True, False)
        WSpace(3, False)
        WriteS_U_D("Q&k&=(F&k&+G&k&)/n=(" & sngTower_GRAV & "+" & Format(sngGrav_C_BY, "0.00") & ")/" & intP_Num & "=" & Format(sngW_zj_max, "0.00") & "kN", True, False)
        WSpace(3, False)

        WriteS_U_D("Q&kmax&=(F&k&+G&k&)/n+(M&k&+F&vk&×h)/L", True, False)
        WSpace(7, False)
        WriteS_U_D("=(" & sngTower_GRAV & "+" & sngGrav_C_BY & ")/" & intP_Num & "+Abs(" & Format(sngMk_work_JZZZ, "0.00") & "+" & Format(sngH_JZZZ, "0.00") & "×" & Format(sngH_CT, "0.00") & ")/" & Format(sngC_RJ, "0.00") & "=" & Format(Gl_max, "0.00") & "kN", True, False)
        WSpace(3, False)

        WriteS_U_D("Q&kmin&=(F&k&+G&k&-F&lk&)/n-(M&k&+F&vk&×h)/L", True, False)
        WSpace(7, False)
        WriteS_U_D("=(" & sngTower_GRAV & "+" & sngGrav_C_BY & "-" & sngGrav_C_Floatage & ")/" & intP_Num & "-Abs(" & Format(sngMk_work_JZZZ, "0.00") & "+" & Format(sngH_JZZZ, "0.00") & "×" & Format(sngH_CT, "0.00") & ")/" & Format(sngC_RJ, "0.00") & "=" & Format(Gl_min, "0.00") & "kN", True, False)
        WriteZW("工作状态下：", True, False)
        WSpace(3, False)
        WriteS_U_D("Q&k&=(F&k&+G&k&)/n=(" & sngGrav_Tower & "+" & Format(sngGrav_C_BY, "0.00") & ")/" & intP_Num & "=" & Format(sngW_zj_var, "0.00") & "kN", True, False)
        WSpace(3, False)

        WriteS_U_D("Q&kmax&=(F&k&+G&k&)/n+(M&k&+F&vk&×h)/L", True, False)
        WSpace(7, False)
        WriteS_U_D("=(" & sngGrav_Tower & "+" & sngGrav_C_BY & ")/" & intP_Num & "+Abs(" & Format(sngMk_work, "0.00") & "+" & Format(sngH_WORK, "0.00") & "×" & Format(sngH_CT, "0.00") & ")/" & Format(sngC_RJ, "0.00") & "=" & Format(Gl_max_Work, "0.00") & "kN", True, False)
        WSpace(3, False)

        WriteS_U_D("Q&kmin&=(F&k&+G&k&-F&lk&)/n-(M&k&+F&vk&×h)/L", True, False)
        WSpace(7, False)
        WriteS_U_D("=(" & sngGrav_Tower & "+" & sngGrav_C_BY & "-" & sngGrav_C_Floatage & ")/" & intP_Num & "-Abs(" & Format(sngMk_work, "0.00") & "+" & Format(sngH_WORK, "0.00") & "×" & Format(sngH_CT, "0.00") & ")/" & Format(sngC_RJ, "0.00") & "=" & Format(Gl_min_Work, "0.00") & "kN", True, False)

        '暗粱计算
        iIndex = iIndex + 1
        ' Concealed-beam report: its diagram and the printed RA/RB derivation match the beam
        ' calculation above.
        If bytIsML = True Then
            WriteT2(Change2Num(iIndex) & ". 承台暗粱受弯计算", False)

            WriteZW("承台暗粱截面b×h=" & sngP_D_all & "mm×" & sngC_h * 1000 & "mm，混凝土强度等级为" & strC_NDJ & "，钢筋采用" & strREBARLevel_ST & "，混凝土保护层厚度" & sngC_B & "mm", True, False)
            WriteT3("1. 荷载计算", False)

            ' Format returns text, and Option Strict Off converts it back to a number for the
            ' ×1000.
            WriteS_U_D("暗梁的计算简图如下：（图中 L=" & Format(sngC_PL * 1.414, "0") & "mm，L&1&=" & (Format(sngC_L * 1.414, "0.00") * 1000) & "mm,L&2&=" & Format((sngC_PL - sngC_L * 1000) / 2 * 1.414, "0") & "mm)", True, False)

            WSpace(3, False)
            ' The image depends on the pile count. Counts other than 4, 5 and 9 insert no diagram.
            If intP_Num = 4 Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.25.BMP", 100, 100, True, False)

            ElseIf intP_Num = 5 Or intP_Num = 9 Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.25a.BMP", 100, 100, True, False)

            End If
            WriteZW("塔机塔身截面对角线上立杆的荷载设计值：", True, False)
            WSpace(3, False)
            WriteS_U_D("F&max&=1.35F&k&/n+1.35M&k&/L&1&=1.35×" & sngTower_GRAV & "/4+1.35×" & Format(Max(CDbl(Abs(sngMk_work)), CDbl(Abs(sngMk_work_JZZZ))), "0.00") & "/" & Format(sngC_L * 1.414, "0.00") & "=" & Format(sngC_F_MAX, "0.00") & "kN", True, False)
            WSpace(3, False)
            WriteS_U_D("F&min&=1.35F&k&/n-1.35M&k&/L&1&=1.35×" & sngTower_GRAV & "/4-1.35×" & Format(Max(CDbl(Abs(sngMk_work)), CDbl(Abs(sngMk_work_JZZZ))), "0.00") & "/" & Format(sngC_L * 1.414, "0.00") & "=" & Format(sngC_f_min, "0.00") & "kN", True, False)
            WriteT3("2. 弯矩计算", False)

            ' For 4 piles the equilibrium equations are printed. For 5 or 9 piles only the model
            ' results are printed.
            If intP_Num = 4 Then
                WriteZW("A、B支座反力为：由力平衡方程", True, False)
                WSpace(3, False)
                WriteS_U_D("R&A&+R&B&=F&max&+F&min&=" & sngC_F_MAX + sngC_f_min & "kN", True, False)
                WSpace(3, False)
                WriteS_U_D("R&A&×L=F&min&×" & (sngC_RJ - sngC_L * 1.414) / 2 + sngC_L * 1.414 & "+F&max&×" & (sngC_RJ - sngC_L * 1.414) / 2, True, False)
                WriteS_U_D("解得：R&A&=" & Format(RA, "0.00") & "kN；R&B&=" & Format(RB, "0.00") & "kN", True, False)
                WriteS_U_D("最大弯矩在F&max&对应截面位置，弯矩设计值为：", True, False)

                WSpace(3, False)
                WriteS_U_D("M&max&=R&b&×" & Format((sngC_RJ - sngC_L * 1.414) / 2, "0.000") & "=" & Format(sngM_MAX, "0.00") & "kN.m", True, False)
            Else
                WriteS_U_D("按连续梁计算，解得：R&A&=" & Format(RA, "0.00") & "kN；R&B&=" & Format(RB, "0.00") & "kN；R&C&=" & Format(Rc, "0.00") & "kN", True, False)
                WriteS_U_D("最大正弯矩：M&max&=" & Format(sngM_MAX, "0.00") & "kN.m；最大负弯矩：M&max&=" & Format(sngM_min, "0.00") & "kN.m", True, False)
                WriteS_U_D("最大剪力：V&max&=" & Format(sngC_V1, "0.00") & "kN", True, False)
            End If

        End If

        ' Slab report: it prints the factored reactions and the moment from sngC_YS and the lever
        ' arm.
        If bytIsML = False Then

            WriteT2(Change2Num(iIndex) & ". 承台受弯计算", False)

            WriteT3("1. 荷载计算", False)

            WriteZW("不计承台自重及其上土重，第i桩的竖向力反力设计值：", True, False)

            WriteS_U_D("工作状态下：", True, False)

            WriteS_U_D("最大压力 N&i&=1.35×F&k&/n+1.35×(M&k&+F&vk&×h)/L", True, False)

            WSpace(7, False)
            WriteS_U_D("=1.35×" & sngGrav_Tower & "/" & intP_Num & "+1.35×(" & Format(sngMk_work, "0.00") & "+" & Format(sngH_WORK, "0.00") & "×" & Format(sngC_h, "0.00") & ")/" & Format(sngC_RJ, "0.00") & "=" & Format(sngCR_j_M, "0.00") & "kN", True, False)

            ' Uplift lines are printed only when the factored minimum is negative.
            If sngCR_j_P < 0 Then
                WriteS_U_D("最大拔力 N&i&=1.35×F&k&/n-1.35×(M&k&+F&vk&×h)/L", True, False)

                WSpace(7, False)
                WriteS_U_D("=1.35×" & sngGrav_Tower & "/" & intP_Num & "-1.35×(" & Format(sngMk_work, "0.00") & "+" & Format(sngH_WORK, "0.00") & "×" & Format(sngC_h, "0.00") & ")/" & Format(sngC_RJ, "0.00") & "=" & Format(sngCR_j_P, "0.00") & "kN", True, False)
            End If
            WriteS_U_D("非工作状态下：", True, False)

            WriteS_U_D("最大压力 N&i&=1.35×F&k&/n+1.35×(M&k&+F&vk&×h)/L", True, False)

            WSpace(7, False)
            WriteS_U_D("=1.35×" & sngTower_GRAV & "/" & intP_Num & "+1.35×(" & Format(sngMk_work_JZZZ, "0.00") & "+" & Format(sngH_JZZZ, "0.00") & "×" & Format(sngC_h, "0.00") & ")/" & Format(sngC_RJ, "0.00") & "=" & Format(sngCR_j_M_WORK, "0.00") & "kN", True, False)

            If sngCR_j_P_WORK < 0 Then

                WriteS_U_D("最大拔力 N&i&=1.35×F&k&/n-1.35×(M&k&+F&vk&×h)/L", True, False)

                WSpace(7, False)
                WriteS_U_D("=1.35×" & sngTower_GRAV & "/" & intP_Num & "-1.35×(" & Format(sngMk_work_JZZZ, "0.00") & "+" & Format(sngH_JZZZ, "0.00") & "×" & Format(sngC_h, "0.00") & ")/" & Format(sngC_RJ, "0.00") & "=" & Format(sngCR_j_P_WORK, "0.00") & "kN", True, False)
            End If

            WriteT3("2. 弯矩的计算", False)
            WriteZW("依据《塔式起重机混凝土基础工程技术规程》第6.4.2条", True, False)
            WSpace(3, False)

            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.3a.bmp", 100, 100, True, False)
            WriteS_U_D("其中 M&x&,M&y1&──计算截面处XY方向的弯矩设计值(kN.m)；", True, False)
            WSpace(5, False)

            WriteS_U_D("x&i&,y&i&──单桩相对承台中心轴的XY方向距离(m)；", True, False)
            WSpace(5, False)

            WriteS_U_D("N&i&──不计承台自重及其上土重，第i桩的竖向反力设计值(kN)。", True, False)
            ' The text names whichever state gives the larger compression. That state governs
            ' sngMx_Kn_M.
            If sngCR_j_M > sngCR_j_M_WORK Then
                WriteZW("由于工作状态下，承台正弯矩最大：", True, False)
            Else
                WriteZW("由于非工作状态下，承台正弯矩最大：", True, False)
            End If
            WSpace(3, False)

            WriteS_U_D("M&x&=M&y&=" & sngC_YS & "×" & Format(Max(sngCR_j_M, sngCR_j_M_WORK), "0.00") & "×" & Format((sngC_PL / 1000 / 2 - sngC_L / 2), "0.00") & "=" & Format(sngMx_Kn_M, "0.00") & "kN.m", True, False)

            If Min(sngCR_j_P, sngCR_j_P_WORK) < 0 Then
                WriteZW("承台最大负弯矩:", True, False)
                WSpace(3, False)

                WriteS_U_D("M&x&=M&y&=" & sngC_YS & "×(" & Format(Min(sngCR_j_P, sngCR_j_P_WORK), "0.00") & ")×" & Format((sngC_PL / 1000 / 2 - sngC_L / 2), "0.00") & "=" & Format(sngM_min, "0.00") & "kN.m", True, False)
            End If
        End If

        ' The formula images are followed by symbol glyphs inserted through PowerBmp.InsertLaDing,
        ' each with its subscript note.
        WriteT3("3. 配筋计算", False)

        WriteZW("根据《混凝土结构设计规范》GB50010-2010第6.2.10条", True, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.1.bmp", 100, 100, False, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.2.bmp", 100, 100, False, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.3.bmp", 100, 100, False, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.4.bmp", 100, 100, True, False)
        InsertStringEx("式中 ", False)
        PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteDownNote("1", False)
        InsertStringEx("──系数，当混凝土强度不超过C50时，", False)
        PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteDownNote("1", False)
        InsertStringEx("取为1.0,当混凝土强度等级为C80时，", False)
        PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteDownNote("1", False)
        WriteZW("取为0.94,期间按线性内插法确定；", True, False)
        WSpace(5, False)
        InsertStringEx(" f", False)
        WriteDownNote("c", False)
        WriteZW("──混凝土抗压强度设计值；", True, False)
        WSpace(5, False)
        InsertStringEx(" h", False)
        WriteDownNote("0", False)
        WriteZW("──承台的计算高度；", True, False)
        sngC_h_Chk = sngC_h * 1000 - sngC_B
        WSpace(5, False)
        InsertStringEx(" f", False)
        WriteDownNote("y", False)
        InsertStringEx("──钢筋受拉强度设计值，f", False)
        WriteDownNote("y", False)
        InsertStringEx("=" & fy_st & "N/mm", False)
        WriteUpNote("2", False)
        WriteZW("。", True, False)
        ' The bottom-bar calculation is labelled for the beam or the slab according to bytIsML.
        If bytIsML = True Then
            WriteZW("承台暗粱配筋计算: ", True, False)
        Else
            WriteZW("底部配筋计算: ", True, False)
        End If
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.path() & "/", 1, False)
        WriteDownNote("s", False)
        InsertStringEx("=" & Format(sngM_MAX, "0.00") & "×10", False)
        WriteUpNote("6", False)

        InsertStringEx("/(" & Format(sngv, "0.000"), False)
        InsertStringEx("×" & Format(sngC_Fc, "0.000"), False)
        InsertStringEx("×" & Format(sngP_D_all, "0.000"), False)

        InsertStringEx("×" & sngC_h_Chk, False)
        WriteUpNote("2", False)
        WriteZW(")=" & Format(sngA_S, "0.000000"), True, False)
        WSpace(3, False)
        InsertStringEx("ξ=1-(1-2×" & Format(sngA_S, "0.000000") & ")", False)
        WriteUpNote("0.5", False)
        WriteZW("=" & Format(sngYeta, "0.000000"), True, False)
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.path() & "/", 3, False)
        WriteDownNote("s", False)

        InsertStringEx("=1-" & Format(sngYeta, "0.000000"), False)
        WriteZW("/2=" & Format(sng_Ne1, "0.000000"), True, False)
        WSpace(3, False)
        WriteS_U_D(" A&s&=" & Format(sngM_MAX, "0.00") & "×10#6#", False, False)
        InsertStringEx("/(" & Format(sng_Ne1, "0.000000"), False)

        InsertStringEx("×" & Format(sngC_h_Chk, "0.0"), False)
        InsertStringEx("×" & Format(fy_st, "0.0"), False)

        WriteS_U_D(")=" & Format(sngAs, "#0.0") & "mm#2#", True, False)
        Dim sngAs0 As Double
        Dim bytSDS_Address As Integer
        ' bytSDS_Address takes the chosen bar diameter, and sngAs0 takes the matching provided
        ' area for the comparison below.
        If bytIsML = True Then
            WriteS_U_D("暗梁实际选用钢筋为：钢筋直径" & Format(sngC_ST_MLd, "0.0") & "mm，钢筋根数为" & Format(intC_MLST_Num, "0") & "根,", True, False)
            WriteS_U_D("暗梁选择钢筋配筋面积为A&s0& = 3.14×" & Format(sngC_ST_MLd, "0") & "#2#/4 × " & Format(intC_MLST_Num, "0") & "=" & Format(sngac2, "0") & "mm#2#", True, False)
            sngAs0 = sngac2
            bytSDS_Address = sngC_ST_MLd
        Else
            WriteS_U_D("承台底部实际选用钢筋为：钢筋直径" & Format(sngC_STd1, "0.0") & "mm，钢筋间距为" & Format(sngC_STS1, "0") & "mm,", True, False)
            WriteS_U_D("承台底部选择钢筋配筋面积为A&s0& = 3.14×" & Format(sngC_STd1, "0") & "#2#/4 × Int(" & Format(sngC_a * 1000, "0") & "/" & Format(sngC_STS1, "0") & ")=" & Format(sngas1, "0") & "mm#2#", True, False)
            sngAs0 = sngas1
            bytSDS_Address = sngC_STd1
        End If

        ' The check passes only when the provided area strictly exceeds the required area.
        If sngAs < sngAs0 Then
            WriteW("选择钢筋配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
        Else
            WriteW("选择钢筋配筋面积小于计算需要配筋面积，应根据计算所需配筋面积配钢筋!", False, True, True)

            gblnOpt = False
        End If

        '计算钢筋间距
        Dim _dds As Integer
        Dim _areaS0 As Double
        ' And does not short-circuit, so the spacing helper runs on both paths. Its result is used
        ' only when bytIsML is False. It receives the required area per millimetre of width and
        ' returns spacing and area per millimetre by reference.
        If (bytIsML = False) And y_GetSteel_FangAn(sngAs / (sngC_a * 1000), bytSDS_Address, _dds, _areaS0) Then
            WriteS_U_D("", True, False)
            WriteS_U_D("推荐参考配筋方案为：钢筋直径为" & Format(bytSDS_Address, "0") & "mm，钢筋间距为" & Format(_dds, "0") & "mm，配筋面积为" & Format(_areaS0 * sngC_a * 1000, "0") & "mm#2#", True, False)
            WriteS_U_D("", True, False)
        Else
            If (bytIsML = False) Then
                WriteS_U_D("钢筋直径选择过小，无法给出参考配筋方案，请调整钢筋直径！", True, False)
            End If
        End If

        ' Top-bar design is printed only when sngM_min is negative, mirroring the calculation
        ' above.
        If sngM_min < 0 Then

            WriteZW("顶部配筋计算: ", True, False)
            WSpace(3, False)
            PowerBmp.InsertLaDing(app.path() & "/", 1, False)
            WriteDownNote("s", False)
            InsertStringEx("=" & Format(-1 * sngM_min, "0.00") & "×10", False)
            WriteUpNote("6", False)

            InsertStringEx("/(" & Format(sngv, "0.000"), False)
            InsertStringEx("×" & Format(sngC_Fc, "0.000"), False)
            InsertStringEx("×" & Format(sngP_D_all, "0.000"), False)

            InsertStringEx("×" & sngC_h_Chk, False)
            WriteUpNote("2", False)
            WriteZW(")=" & Format(sngAsT, "0.000000"), True, False)
            WSpace(3, False)
            PowerBmp.InsertLaDing(app.path() & "/", 18, False)

            InsertStringEx("=1-(1-2×" & Format(sngAsT, "0.000000") & ")", False)
            WriteUpNote("0.5", False)
            WriteZW("=" & Format(sngYeTaT, "0.000000"), True, False)
            WSpace(3, False)
            PowerBmp.InsertLaDing(app.path() & "/", 3, False)
            WriteDownNote("s", False)

            InsertStringEx("=1-" & Format(sngYeTaT, "0.000000"), False)
            WriteZW("/2=" & Format(sng_NeTa1_t, "0.000000"), True, False)
            WSpace(3, False)
            WriteS_U_D(" A&s&=" & Format(-1 * sngM_min, "0.00") & "×10#6#", False, False)
            InsertStringEx("/(" & Format(sng_NeTa1_t, "0.000000"), False)

            InsertStringEx("×" & Format(sngC_h_Chk, "0.0"), False)
            InsertStringEx("×" & Format(fy_st, "0.0"), False)

            WriteS_U_D(")=" & Format(sngAsT1, "#0.0") & "mm#2#", True, False)
            WriteS_U_D("承台顶部实际选用钢筋为：钢筋直径" & Format(sngCDT_d, "0") & "mm，钢筋间距为" & Format(sngCDT_Num, "0") & "mm,", True, False)
            WriteS_U_D("承台顶部实际配筋面积为A&s0& = 3.14×" & Format(sngCDT_d, "0") & "#2#/4 × Int(" & Format(sngC_a * 1000, "0") & "/" & Format(sngCDT_Num, "0") & ")=" & Format(sngac2_t, "0") & "mm#2#", True, False)
            ' The computed top-bar area is compared with the provided area sngac2_t.
            If sngAsT1 < sngac2_t Then
                WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，应根据计算所需配筋面积配钢筋!", False, True, True)

                gblnOpt = False
            End If
        End If
        ' Shear section: λ, ft, b, h0, fy and the spacing are printed as they were used in sngAsv.
        iIndex = iIndex + 1
        WriteT2(Change2Num(iIndex) & ". 承台剪切计算", False)
        WriteS_U_D("最大剪力设计值：    V&max&=" & Format(sngC_V1, "0.00") & "kN", True, False)
        WriteZW("依据《混凝土结构设计规范》(GB50010-2010)的第6.3.4条。", True, False)
        WriteZW("我们考虑承台配置箍筋的情况，斜截面受剪承载力满足下面公式：", True, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.5a.bmp", 100, 100, True, False)

        InsertStringEx("式中  ", False)
        PowerBmp.InsertLaDing(app.path() & "/", 7, False)
        InsertStringEx("──计算截面的剪跨比,", False)
        PowerBmp.InsertLaDing(app.path() & "/", 7, False)
        WriteZW("=" & Format(sngλ, "0.000"), True, False)

        WSpace(5, False)
        WriteS_U_D("f&t&──混凝土轴心抗拉强度设计值，f&t&=" & Format(sngC_Ft, "0.000") & "N/mm#2#；", True, False)

        WSpace(5, False)
        WriteZW("b──承台的计算宽度，b=" & sngP_D_all & "mm；", True, False)
        WSpace(5, False)
        WriteS_U_D("h&0&──承台计算截面处的计算高度，h&0&=" & sngC_h_Chk & "mm；", True, False)
        WSpace(5, False)
        WriteS_U_D("f&y&──钢筋受拉强度设计值，f&y&=" & Format(fy_st, "0") & "N/mm#2#；", True, False)
        WSpace(5, False)
        WriteZW("S──箍筋的间距，S=" & sngSS_J & "mm。", True, False)

        ' When stirrups are needed, the calculation is written straight into the rich-text control
        ' frmTestMyControl.MyRechTxt1.
        If sngAsv > 0 Then
            With frmTestMyControl.MyRechTxt1
                .InsertLineString("经过计算得:", False)
                .InsertString("Asv", False)
                .InsertString("=(" & Format(sngC_V1, "0.000") & "×1000-" & Format((1.75 / (sngλ + 1)), "#0.000"), False)
                .InsertString("×" & sngC_Ft & "×" & sngP_D_all & "×" & sngC_h_Chk, False)
                .InsertString(")×" & sngSS_J & "/(" & fy_st & "×" & sngC_h_Chk, False)
                .InsertString(")=" & Format(sngAsv, "0.000") & "mm", False)
                WriteUpNote("2", False)
                WriteZW("", True, False)
            End With
        Else
            WriteW("经过计算承台已满足抗剪要求，只需构造配箍筋!", True, True, False)
        End If

        iIndex = iIndex + 1
        WriteT2(Change2Num(iIndex) & ". 承台受冲切验算", False)
        ' The punching section is printed under the same condition that computed it, so its
        ' variables are never shown unassigned.
        If sngC_h_Chk < sngC_X_PL Or sngC_h_Chk < sngC_Y_PL Then
            WriteZW("   依据塔机规范，塔机立柱对承台的冲切可不验算，本案只计算角桩对承台的冲切！", True, False)

            WriteZW("   承台受角桩冲切的承载力可按下式计算：", True, False)

            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20011.03.bmp", 100, 100, True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20011.04.bmp", 100, 100, True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "20011.05.bmp", 100, 100, True, False)

            WriteS_U_D("式中 N&l&──荷载效应基本组合时，不计承台以及其上土重的角桩桩顶的竖向力设计值；", True, False)
            WSpace(5, False)
            PowerBmp.InsertLaDing(app.path() & "/", 2, False)
            WriteDownNote("1x", False)
            InsertStringEx("，", False)
            PowerBmp.InsertLaDing(app.path() & "/", 2, False)
            WriteDownNote("1y", False)
            InsertStringEx("──角桩冲切系数；", False)
            WSpace(5, False)
            PowerBmp.InsertLaDing(app.path() & "/", 2, False)
            WriteDownNote("1x", False)
            InsertStringEx("=", False)
            PowerBmp.InsertLaDing(app.path() & "/", 2, False)

            WriteS_U_D("&1y&=0.56/(" & Format(sngλ_X, "0.000") & "+0.2)=" & Format(sngxi_X, "0.000"), True, False)
            WSpace(5, False)
            WriteS_U_D("c&1&，c&2&──角桩内边缘至承台外边缘的水平距离；c&1&=c&2&=" & sngC1 & "mm", True, False)
            WSpace(5, False)
            WriteS_U_D("a&1x&，a&1y&──承台底角桩内边缘45度冲切线与承台顶面相交线至桩内边缘的水平距离；a&1x&=a&1y&=" & sngA1x & "mm", True, False)
            WSpace(5, False)
            PowerBmp.InsertLaDing(app.path() & "/", 2, False)
            WriteDownNote("hp", False)
            InsertStringEx("──承台受冲切承载力截面高度影响系数；", False)

            PowerBmp.InsertLaDing(app.path() & "/", 2, False)
            WriteDownNote("hp", False)
            WriteZW("=" & Format(sngbsHP, "0.000"), True, False)
            WSpace(5, False)
            WriteS_U_D("f&t&──承台混凝土抗拉强度设计值；f&t&=" & sngC_Ft & "N/mm#2#", True, False)
            WSpace(5, False)
            WriteS_U_D("h&0&──承台外边缘的有效高度；h&0&=" & sngC_h_Chk & "mm", True, False)
            WSpace(5, False)
            PowerBmp.InsertLaDing(app.path() & "/", 7, False)
            WriteDownNote("1x", False)
            InsertStringEx("，", False)
            PowerBmp.InsertLaDing(app.path() & "/", 7, False)
            WriteDownNote("1y", False)
            InsertStringEx("──角桩冲跨比，其值应满足0.25～1.0，取", False)
            PowerBmp.InsertLaDing(app.path() & "/", 7, False)
            WriteDownNote("1x", False)
            InsertStringEx("=", False)
            PowerBmp.InsertLaDing(app.path() & "/", 7, False)
            WriteDownNote("1y", False)
            WriteS_U_D("=a&1x&/h&0&=" & Format(sngλ_X, "0.000"), True, False)
            WriteS_U_D("工作状态下：", True, False)
            WriteS_U_D("N&l&=1.35×F&k&/n+1.35×(M&k&+F&vk&×h)/L", True, False)

            WSpace(7, False)
            WriteS_U_D("  =1.35×" & sngGrav_Tower & "/" & intP_Num & "+1.35×(" & Format(sngMk_work, "0.00") & "+" & Format(sngH_WORK, "0.00") & "×" & sngC_h & ")/" & sngC_RJ & "=" & Format(sngCR_j_M, "0.00") & "kN", True, False)

            WriteS_U_D("非工作状态下：", True, False)
            WriteS_U_D("N&l&=1.35×F&k&/n+1.35×(M&k&+F&vk&×h)/L", True, False)

            WSpace(7, False)
            WriteS_U_D("=1.35×" & sngTower_GRAV & "/" & intP_Num & "+1.35×(" & Format(sngMk_work_JZZZ, "0.00") & "+" & Format(sngH_JZZZ, "0.00") & "×" & sngC_h & ")/" & sngC_RJ & "=" & Format(sngCR_j_M_WORK, "0.00") & "kN", True, False)
            WriteS_U_D("等式右边 [" & Format(sngxi_X, "0.000") & "×(" & sngC2 & "+" & sngA1y / 2 & ")+" & Format(sngxi_Y, "0.000") & "×(" & sngC1 & "+" & sngA1x / 2 & ")]×" & Format(sngbsHP, "0.000") & "×" & sngC_Ft & "×" & sngC_h_Chk & "/1000=" & Format(sngN_l_L, "0.00") & "kN", True, False)

            ' Punching passes when the larger factored corner force does not exceed sngN_l_L.
            If Max(sngCR_j_M, sngCR_j_M_WORK) <= sngN_l_L Then
                WriteW("比较等式两边，所以", True, False, False)
                WriteW("满足要求!", True, True, False)
            Else
                WriteW("比较等式两边，所以", False, False, False)
                WriteW("承台受冲切验算不满足要求!", False, True, True)

                gblnOpt = False
            End If
        Else
            WriteZW("   角桩轴线位于塔机塔身柱的冲切破坏锥体以内，且承台高度符合构造要求，故可不进行承台角桩冲切承载力验算", True, False)

        End If

        WriteZW("", False, False)

        ' Pile body check: the printed N is 1.35 times the governing characteristic compression.
        iIndex = iIndex + 1
        WriteT2(Change2Num(iIndex) & ". 桩身承载力验算", False)

        WriteZW("桩身承载力计算依据《建筑桩基技术规范》(JGJ94-2008)的第5.8.2条", True, False)
        InsertStringEx("根据第二步的计算方案可以得到桩的轴向压力设计值，", False)

        WriteZW("取其中最大值N=1.35×" & Format(sngR_JW, "0.00") & "=" & Format(1.35 * sngR_JW, "0.00") & "kN", True, False)
        WriteZW("桩顶轴向压力设计值应满足下面的公式：", True, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.6a.bmp", 100, 100, True, False)

        InsertStringEx("其中 ", False)
        PowerBmp.InsertLaDing(app.path() & "/", 20, False)
        WriteS_U_D("&c&──基桩成桩工艺系数，取" & Format(sngac, "0.00"), True, False)
        WSpace(5, False)
        WriteS_U_D("f&c&──混凝土轴心抗压强度设计值，f&c&=" & sngP_Fc & "N/mm#2#；", True, False)
        WSpace(5, False)
        WriteS_U_D("A&ps&──桩身截面面积，A&ps&=" & Format(sngA_P, "0") & "mm#2#。", True, False)
        ' If concrete alone carries N, this section also handles tension and minimum steel.
        ' Otherwise it reports failure, and the reinforcement section below takes over.
        If sngN_Max <= sngA_P Then
            If sngR_JM >= 0 Then
                WriteW("经过计算得到桩顶轴向压力设计值满足要求", True, False, False)
            End If
            If sngR_JM < 0 Then

                WriteZW("桩身受拉计算，依据《建筑桩基技术规范》JGJ94-2008 第5.8.7条 ", True, False)

                WSpace(3, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9b.bmp", 100, 100, True, False)

                ' Format rounds the value, and the negation prints the tension as a positive
                ' number.
                WriteS_U_D("受拉承载力计算，最大拉力 N=1.35×Q&kmin&=" & (-CDbl(Format(1.35 * sngR_JM, "0.00"))) & "kN", True, False)

                WriteS_U_D("经过计算得到受拉钢筋截面面积 A&s&=" & Format(sngd * 1000, "#0.000") & "mm#2#。", True, False)
                WriteS_U_D("由于桩的最小配筋率为" & Format(sngP_PLP_MIN * 100, "0.00") & "%，计算得最小配筋面积为" & Format(sngA_SMin, "0") & "mm#2#", True, False)
                WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(Max(sngA_SMin, sngd * 1000), "0") & "mm#2#", True, False)
                sngAs0 = Max(sngA_SMin, sngd * 1000)
            Else
                WriteS_U_D("由于桩的最小配筋率为" & Format(sngP_PLP_MIN * 100, "0.00") & "%，计算得最小配筋面积为" & Format(sngA_SMin, "0") & "mm#2#", True, False)
                WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(sngA_SMin, "0") & "mm#2#", True, False)
                sngAs0 = sngA_SMin
            End If

            WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(sngST_d, "0") & "mm，钢筋根数为" & Format(intST_Num, "0"), True, False)
            WriteS_U_D("桩实际配筋面积为A&s0& = 3.14×" & Format(sngST_d, "0") & "#2#/4 × " & Format(intST_Num, "0") & "=" & Format(sngA_Ss, "0") & "mm#2#", True, False)
            If sngAs0 < sngA_Ss Then
                WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，不满足要求!", False, True, True)

                gblnOpt = False
            End If
            ' When a bar selection string is set, fields 7 and 8 (semicolon-separated) give the
            ' bar text and its area.
            If gSelectstrGJ <> "" Then
                Dim _tmpGJFHC As String = ReplaceGJFH(GetSubStr(gSelectstrGJ, 7, ";"), strREBARLevel_Pile)
                WriteS_U_D("桩纵向钢筋选择" & _tmpGJFHC & "，实际配筋面积" & GetSubStr(gSelectstrGJ, 8, ";") & "mm#2#", True, False)
            End If

        Else
            WriteW("经过计算得到桩顶轴向压力设计值不满足要求,需桩配筋计算!", False, True, False)

            gblnOpt = False
        End If

        ' This runs only when the concrete area is insufficient. Required steel is the largest of
        ' the minimum area, the compression steel and the tension steel.
        If sngN_Max > sngA_P Then
            iIndex = iIndex + 1
            WriteT2(Change2Num(iIndex) & ". 桩配筋计算", False)
            WriteZW("依据《建筑桩基技术规范》(JGJ94-2008)第5.8.2条受压桩桩正截面受压承载力计算。", True, False)

            WSpace(3, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9a.bmp", 100, 100, True, False)

            WriteS_U_D("其中 N──桩轴向压力设计值，N=1.35×Q&kmax&=" & Format(1.35 * sngR_JW, "0.00") & "kN；", True, False)
            WSpace(7, False)
            WriteS_U_D("f&c&──混凝土轴心抗压强度设计值，f&c&=" & sngP_Fc & "N/mm#2#；", True, False)
            WSpace(7, False)
            WriteS_U_D("A&ps&──桩的截面面积，A&ps&=" & Format(sngA_P, "0.00") & "mm#2#；", True, False)
            WSpace(7, False)
            WriteS_U_D("f'&y&──钢筋强度抗压强度设计值，f'&y&=" & fy_P_ST & "N/mm#2#；", True, False)
            WSpace(7, False)
            WriteS_U_D("A'&s&──全部纵向钢筋截面面积。", True, False)
            ' The wording names total or compression steel according to the sign of the working
            ' minimum force.
            If Gl_min_Work >= 0 Then
                WriteS_U_D("经过计算得到全部纵向钢筋截面面积 A'&s&", False, False)
            Else
                WriteS_U_D("经过计算得到纵向受压钢筋截面面积 A'&s&", False, False)
            End If
            WriteS_U_D("=" & Format(sng_A_S, "#0.000") & "mm#2#。", True, False)

            If sngR_JM < 0 Then
                WriteZW("桩身受拉计算，依据《建筑桩基技术规范》JGJ94-2008 第5.8.7条 ", True, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.9b.bmp", 100, 100, True, False)

                WriteS_U_D("受拉承载力计算，最大拉力 N=1.35×Q&kmin&=" & (-CDbl(Format(1.35 * sngR_JM, "0.00"))) & "kN", True, False)
                WriteS_U_D("经过计算得到受拉钢筋截面面积 A&s&=" & Format(sngd * 1000, "0.0") & "mm#2#", True, False)
            End If

            WriteS_U_D("由于桩的最小配筋率为" & Format(sngP_PLP_MIN * 100, "0.00") & "%，计算得最小配筋面积为" & Format(sngA_SMin, "0") & "mm#2#", True, False)
            WriteS_U_D("综上所述，全部纵向钢筋面积" & Format(Max(Max(sngA_SMin, sng_A_S), sngd * 1000), "0") & "mm#2#", True, False)
            sngAs0 = Max(Max(sngA_SMin, sng_A_S), sngd * 1000)

            WriteS_U_D("实际选用钢筋为：钢筋直径" & Format(sngST_d, "0") & "mm，钢筋根数为" & Format(intST_Num, "0"), True, False)

            WriteS_U_D("桩实际配筋面积为A&s0& = 3.14×" & Format(sngST_d, "0") & "#2#/4 × " & Format(intST_Num, "0") & "=" & Format(sngA_Ss, "0") & "mm#2#", True, False)
            If sngAs0 < sngA_Ss Then
                WriteW("实际配筋面积大于计算需要配筋面积，满足要求!", True, True, False)
            Else
                WriteW("实际配筋面积小于计算需要配筋面积，应根据计算所需配筋面积配筋!", False, True, True)

                gblnOpt = False
            End If
            If gSelectstrGJ <> "" Then
                Dim _tmpGJFHC As String = ReplaceGJFH(GetSubStr(gSelectstrGJ, 7, ";"), strREBARLevel_Pile)
                WriteS_U_D("桩纵向钢筋选择" & _tmpGJFHC & "，实际配筋面积" & GetSubStr(gSelectstrGJ, 8, ";") & "mm#2#", True, False)
            End If

        End If
        iIndex = iIndex + 1
        ' The vertical capacity check compares R_a with the larger axial Q_k, and 1.2·R_a with the
        ' governing Q_kmax.
        WriteT2(Change2Num(iIndex) & ". 桩竖向承载力验算", False)
        WriteZW("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.3和6.3.4条", True, False)
        WriteS_U_D("轴心竖向力作用下，Q&k&=" & Format(Max(sngW_zj_var, sngW_zj_max), "0.00") & "kN；偏心竖向力作用下，Q&kmax&=" & Format(sngR_JW, "0.00") & "kN", True, False)

        WriteZW("桩基竖向承载力必须满足以下两式：", True, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10e.bmp", 100, 100, True, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10f.bmp", 100, 100, True, False)

        WriteZW("单桩竖向承载力特征值按下式计算：", True, False)
        WSpace(3, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10d.bmp", 100, 100, True, False)

        WriteS_U_D("其中 R&a&──单桩竖向承载力特征值；", True, False)
        WSpace(5, False)
        WriteS_U_D("q&sik&──第i层岩石的桩侧阻力特征值；按下表取值；", True, False)
        WSpace(5, False)
        WriteS_U_D("q&pa&──桩端端阻力特征值，按下表取值；", True, False)
        WSpace(5, False)
        WriteZW("u──桩身的周长，u=" & Format(sngUp, "0.00") & "m；", True, False)
        WSpace(5, False)
        WriteS_U_D("A&p&──桩端面积,取A&p&=" & Format(sngP_A, "0.00") & "m#2#；", True, False)
        WSpace(5, False)
        WriteS_U_D("l&i&──第i层土层的厚度,取值如下表；", True, False)
        WriteZW("厚度及侧阻力标准值表如下:", True, False)
        ' WriteTuTable prints the soil layer table. The layer arrays are then refilled from the
        ' same labels before the R_a terms are printed.
        WriteTuTable()
        WriteZW("由于桩的入土深度为" & sngP_LM & "m,所以桩端是在第" & intPz & "层土层。", True, False)

        WriteZW("最大压力验算:", True, False)

        Dim _strHT As String
        _strHT = getdata(FindValue("桩式基础第i层土的厚度", ""))

        For i = 1 To getNumStr(_strHT, ",")

            Ar_P_L(i) = Val(GetSubStr(_strHT, i, ","))
        Next

        _strHT = getdata(FindValue("桩式基础极限侧阻力", ""))
        For i = 1 To getNumStr(_strHT, ",")

            Ar_P_F(i) = Val(GetSubStr(_strHT, i, ","))
        Next

        _strHT = getdata(FindValue("桩式基础土名称", ""))
        For i = 1 To getNumStr(_strHT, ",")
            Ar_P_STR(i) = GetSubStr(_strHT, i, ",")
        Next

        WSpace(3, False)

        ' Printed R_a: every layer before the tip as thickness × resistance, then the tip layer
        ' with its embedded length, then the end term.
        WriteS_U_D("R&a&=" & Format(sngUp, "0.00") & "×(", False, False)
        For i = 1 To intPz
            If (i <> intPz) Then
                InsertStringEx("" & Ar_P_L(i) & "×" & Ar_P_F(i) * sngT1 & "+", False)
            End If

        Next
        InsertStringEx("" & sngL_Pz & "×" & Ar_P_F(intPz) * sngT1, False)

        InsertStringEx(")", False)
        ' The formatted end resistance is text multiplied by sngT1 through implicit conversion.
        InsertStringEx("+" & Format(Ar_P_Q(intPz), "0.00") * sngT1 & "×" & Format(sngP_A, "0.00"), False)
        WriteZW("=" & Format(sngRa, "0.00") & "kN", True, False)

        ' Both comparisons set gblnOpt to False on failure, independently of each other.
        If sngRa >= Max(sngW_zj_var, sngW_zj_max) Then
            WriteW("由于: R&a &= " & Format(sngRa, "0.00") & " > Q&k& = " & Format(Max(sngW_zj_var, sngW_zj_max), "0.00") & ",最大压力验算满足要求!", True, True, False)
        Else
            WriteW("由于: R&a &= " & Format(sngRa, "0.00") & " < Q&k& = " & Format(Max(sngW_zj_var, sngW_zj_max), "0.00") & ",最大压力验算不满足要求!", False, True, True)

            gblnOpt = False
        End If
        If (1.2 * sngRa) >= sngR_JW Then
            WriteW("由于: 1.2R&a& = " & Format(1.2 * sngRa, "0.00") & " > Q&kmax& = " & Format(sngR_JW, "0.00") & ",最大压力验算满足要求!", True, True, False)
        Else
            WriteW("由于: 1.2R&a& = " & Format(1.2 * sngRa, "0.00") & " < Q&kmax& = " & Format(sngR_JW, "0.00") & ",最大压力验算不满足要求!", False, True, True)

            gblnOpt = False
        End If
        ' The uplift section is printed only when some characteristic pile force is negative.
        If sngR_JM < 0 Then
            iIndex = iIndex + 1
            WriteT2(Change2Num(iIndex) & ". 桩的抗拔承载力验算", False)
            WriteZW("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.5条", True, False)
            WriteS_U_D("偏心竖向力作用下，Q&kmin&=" & Format(sngR_JM, "0.00") & "kN", True, False)
            WriteZW("桩基竖向承载力抗拔必须满足以下两式：", True, False)
            WSpace(3, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10g.bmp", 100, 100, True, False)
            WSpace(3, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.10h.bmp", 100, 100, True, False)
            InsertStringEx("式中 G", False)
            WriteDownNote("p", False)
            WriteZW("──桩身的重力标准值，水下部分按浮重度计；", True, False)
            WSpace(5, False)
            PowerBmp.InsertLaDing(app.path() & "/", 7, False)
            WriteDownNote("i", False)
            WriteZW("──抗拔系数；", True, False)
            WriteS_U_D("R&a&=" & Format(sngUp, "0.00") & "×(", False, False)
            Dim sngλi As Double
            ' sngGdp is reused here to accumulate the uplift side resistance.
            sngGdp = 0
            For i = 1 To intPz

                ' The default uplift factor depends on embedment/diameter: below 20 it is 0.5,
                ' otherwise 0.7. Listed soil names override it, and an empty name takes the first
                ' case.
                If sngP_LM / sngP_d < 20 Then
                    sngλi = 0.5

                Else
                    sngλi = 0.7

                End If
                Select Case Ar_P_STR(i)
                    Case "粘性土", ""
                        If sngP_LM / sngP_d < 20 Then
                            sngλi = 0.7
                        Else
                            sngλi = 0.75
                        End If
                    Case "粉土或砂土"
                        If sngP_LM / sngP_d < 20 Then
                            sngλi = 0.7
                        Else
                            sngλi = 0.75
                        End If
                    Case "非饱和粘性土"
                        If sngP_LM / sngP_d < 20 Then
                            sngλi = 0.7
                        Else
                            sngλi = 0.75
                        End If
                    Case "松散粉土"
                        If sngP_LM / sngP_d < 20 Then
                            sngλi = 0.7
                        Else
                            sngλi = 0.75
                        End If
                    Case "砂类土中挤土群桩"
                        If sngP_LM / sngP_d < 20 Then
                            sngλi = 0.5
                        Else
                            sngλi = 0.6
                        End If
                    Case "密实粉土"
                        If sngP_LM / sngP_d < 20 Then
                            sngλi = 0.7
                        Else
                            sngλi = 0.75
                        End If
                    Case "砂类土中的群桩"
                        If sngP_LM / sngP_d < 20 Then
                            sngλi = 0.5
                        Else
                            sngλi = 0.7
                        End If

                End Select
                ' Layers before the tip add λ·thickness·resistance. The tip layer is added after
                ' the loop with sngL_Pz and the λ from the final iteration.
                If i <> intPz Then
                    InsertStringEx(Format(sngλi, "0.000") & "×" & Ar_P_L(i) & "×" & Ar_P_F(i) * sngT1 & "+", False)
                    sngGdp = sngGdp + Ar_P_L(i) * Ar_P_F(i) * sngT1 * sngλi
                End If

            Next
            InsertStringEx(Format(sngλi, "0.000") & "×" & sngL_Pz & "×" & Ar_P_F(intPz) * sngT1, False)
            sngGdp = sngGdp + sngL_Pz * Ar_P_F(intPz) * sngT1 * sngλi
            ' Multiplying by the perimeter turns the summed resistance per metre into kN.
            sngGdp = sngGdp * sngUp

            WriteZW(")=" & Format(sngGdp, "#0.000") & "kN", True, False)
            WSpace(3, False)

            Dim sngH_C_Cap As Double
            ' The submerged pile length is the cap thickness plus embedment minus the depth to
            ' water, limited to the embedment and to at least 0.
            sngH_C_Cap = Min(sngC_h + sngP_LM - (sngH_T - sngHs), sngP_LM)

            If sngH_C_Cap < 0 Then
                sngH_C_Cap = 0

            End If

            Dim sngG_p As Double
            ' Pile weight uses 25 kN/m³ over the full length minus 10 kN/m³ over the submerged
            ' part. For example, 0.5027 m² × (20 × 25 − 5 × 10) ≈ 226.2 kN.
            sngG_p = sngA_P / 1000000.0 * sngP_LM * 25 - sngA_P / 1000000.0 * sngH_C_Cap * 10
            InsertStringEx("G", False)
            WriteDownNote("p", False)
            If sngH_C_Cap <> 0 Then
                WriteZW("=" & Format(sngA_P / 1000000.0, "0.000") & "×(" & sngP_LM & "×25-" & sngH_C_Cap & "×10)=" & Format(sngG_p, "0.000") & "kN", True, False)
            Else

                WriteZW("=" & Format(sngA_P / 1000000.0, "0.00") & "×" & sngP_LM & "×25=" & Format(sngG_p, "0.000") & "kN", True, False)
            End If

            ' Uplift passes when pile weight plus uplift resistance reaches |Q_kmin|.
            If sngG_p + sngGdp >= Abs(sngR_JM) Then
                WriteW("由于:  " & Format(sngGdp, "0.00") & "+" & Format(sngG_p, "0.00") & " >= " & Format(Abs(sngR_JM), "0.00") & "，抗拔承载力满足要求!", True, True, False)
            Else
                WriteW("由于:  " & Format(sngGdp, "0.00") & "+" & Format(sngG_p, "0.00") & " < " & Format(Abs(sngR_JM), "0.00") & "，抗拔承载力不满足要求!", False, True, True)
                gblnOpt = False
            End If
        Else
            ' When no pile is in tension, the section is still numbered and printed, stating that
            ' the check is not needed.
            iIndex = iIndex + 1
            WriteT2(Change2Num(iIndex) & ". 桩的抗拔承载力验算", False)
            WriteZW("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)的第6.3.5条", True, False)
            WriteS_U_D("偏心竖向力作用下，Q&kmin&=" & Format(sngR_JM, "0.00") & "kN ", True, False)
            WriteS_U_D("由于Q&kmin& > 0，所以所有桩都为受压作用，无需验收桩的抗拔承载力。", True, False)
        End If

        '格构柱计算
        If bytGGJS = 1 Then
            ' The lattice-column section receives the factored governing pile force and the cap
            ' thickness.
            iIndex = iIndex + 1
            WriteT2(Change2Num(iIndex) & ". 桩式基础格构柱计算", False)
            WriteZW("依据《钢结构设计标准》(GB50017-2017)。", True, False)
            WriteSection_GG(sngR_JW * 1.35, sngC_h)
        End If

    End Sub

End Class
