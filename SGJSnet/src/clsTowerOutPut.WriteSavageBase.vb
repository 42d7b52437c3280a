' Builds the calculation report for a tower crane foundation on natural ground. A single method
' reads loads, geometry, material grades and wind coefficients from the shared Data table. It then
' computes vertical loads, wind loads, overturning moments, base pressures for the working and
' non-working states, section moments and the reinforcement area, and only after that writes the
' report. Output goes through the class's Write*, InsertStringEx and PowerBmp helpers, which
' append text and formula images in call order. Each failed check prints a failing line and sets
' mdlPublic.gblnOpt to False, which nothing here ever sets back to True.
Partial Public Class clsTowerOutPut
    Inherits ClsBK

    ''' <summary>
    ''' All calculation is done before the first output call, so any value the report shows must
    ''' already be computed in the first half. The output half only reads these locals, except the
    ''' bearing-capacity section, which reads Data again. The mode value decides whether loads come
    ''' from the wind formulas or straight from entered values, and the report text branches on the
    ''' same mode.
    ''' </summary>
    Private Sub WriteSavageBase()
        '塔吊天然基础
        Dim dblBpP1 As Double '工作状态下计算截面反力所用的b'
        Dim dblA1 As Double '截面I-I至基底边缘的距离(m)
        Dim dblBpP2 As Double '非工作状态下计算截面反力所用的b'
        ' Multiplier on the wind pressure when forming the line load qsk. It is set to 1.2 below
        ' and printed in the report formula.
        Dim dblCoef As Double
        Dim dblAlpha0 As Double '塔吊前后片桁架平均充实率
        Dim dblAs As Double '计算配筋面积(mm2)
        Dim sngAsMin As Single '最小配筋面积(mm2)
        Dim dblAsReal As Double '实配钢筋面积(mm2)
        Dim dblBx As Double '承台宽度
        Dim dblBp1 As Double, dblLp1 As Double '工作状态下的b'、l'
        Dim dblBp2 As Double, dblLp2 As Double '非工作状态下的b'、l'
        Dim dblBetaZ1 As Double '工作状态下风振系数
        Dim dblBetaZ2 As Double '非工作状态下风振系数
        ' Width used in the wind line load; copied from the tower action width dblAp.
        Dim dblB0 As Double
        Dim dblAp As Double '塔吊作用宽度
        Dim dblhsi_b As Double '承台埋深
        Dim sngRatioMin As Single '承台最小配筋率(%)
        Dim dbldj As Double '承台钢筋间距
        Dim dblbgd As Double '承台钢筋直径
        Dim dblSoilH As Double '覆土厚度
        Dim dblE1 As Double, dblE2 As Double '工作、非工作状态下的偏心距(m)
        Dim dblSx As Double '塔吊自重
        Dim dblQxmax As Double '最大起重荷载
        Dim dblFa As Double '地基承载力设计值
        Dim dblFc As Double
        Dim dblFh2In As Double '非工作状态水平力
        Dim dblFh1In As Double '工作状态水平力
        Dim dblFk1 As Double '塔机自重标准值，非工作状态竖向荷载
        Dim dblFk As Double '工作状态竖向荷载
        Dim dblFlk As Double '承台受浮力(kN)
        Dim dblFqk As Double '起重荷载标准值
        Dim dblFt As Double
        Dim dblFvk1 As Double '工作状态下塔机基础水平荷载标准值
        Dim dblFvk2 As Double '非工作状态下塔机基础水平荷载标准值
        Dim dblFz2In As Double '非工作状态竖向力
        Dim dblFz1In As Double '工作状态竖向力
        Dim dblFy As Double
        Dim dblGk As Double '基础以及覆土自重标准值
        Dim dblHsi_t As Double '承台厚度
        Dim dblHx As Double '塔吊起重高度
        Dim dblTopElev As Double '基础顶面标高
        Dim dblWaterElev As Double '地下水位标高
        ' Equals the cap thickness. Used both in the self-weight and as the lever arm of the
        ' horizontal force in the eccentricity.
        Dim dblHs As Double
        Dim dblHw As Double '承台浸水深度
        Dim dblBaseDepth As Double
        Dim dblH As Double '塔吊起重高度
        Dim intUseMin As Integer '是否按最小配筋率
        ' Second plan dimension of the base, set equal to dblBx, so the base is treated as square
        ' everywhere.
        Dim dblL As Double
        Dim intStep As Integer
        Dim dblM_Gqmax As Double '最大起重力矩
        Dim dblMtower As Double '塔身弯矩
        Dim dblMq As Double '最大起重力矩
        Dim dblM1 As Double '工作状态下截面I-I的弯矩
        Dim dblM2 As Double '非工作状态下截面I-I的弯矩
        Dim dblMk1 As Double '工作状态下作用在承台上的倾覆力矩
        Dim dblMk1Std As Double '工作状态下，标准组合的倾覆力矩标准值
        Dim dblMk2Std As Double '非工作状态下，标准组合的倾覆力矩标准值
        Dim dblMk2 As Double '非工作状态下作用在承台上的倾覆力矩
        Dim dblM2k As Double
        Dim dblM1k As Double
        Dim dblMsk1 As Double '工作状态下基础顶面风荷载产生的力矩
        Dim dblMsk2 As Double '非工作状态下基础顶面风荷载产生的力矩
        ' Calculation mode. A value of 1 takes moments and forces as entered. Any other value
        ' derives them from self-weight, lifting load and wind.
        Dim intJSFF As Integer
        Dim dblP1 As Double, dblP2 As Double '截面I-I处的基底反力
        Dim dblPk1 As Double, dblPk2 As Double
        Dim dblPkmax1 As Double, dblPkmax2 As Double
        Dim dblPkmin1 As Double, dblPkmin2 As Double
        Dim dblPkmax As Double
        Dim dblqsk1 As Double '工作状态下作用在塔身上的风荷载(kN/m)
        Dim dblqsk2 As Double '非工作状态下作用在塔身上的风荷载(kN/m)
        Dim dblGamaC As Double '混凝土的重度
        Dim dblGamaT As Double '基础底面以上土的重度
        Dim strConc As String
        Dim strSteel As String
        Dim strParam As String
        Dim dblMuS As Double '塔吊体形系数
        Dim dblMuZ As Double '高度变化系数
        ' Section modulus of the square base, b³/6; for b = 5 m this is 20.83 m³.
        Dim dblW As Double
        ' Area handed to the reinforcement scheme writer: the computed As, raised to the minimum
        ' area when that option is on.
        Dim dblAsDesign As Double
        Dim dblW01 As Double, dblW02 As Double '工作、非工作状态下的基本风压
        Dim dblWk1 As Double, dblWk2 As Double
        Dim dblAlpha1 As Double
        Dim dblAlphaS As Double
        ' Raw moment coefficient, printed as computed; dblAlphaS holds the capped value used
        ' afterwards.
        Dim dblAlphaS0 As Double
        Dim dblGamaS As Double
        Dim dblXi As Double

        ' Int truncates the mode before CInt. Every other input below is fetched by its Chinese
        ' key and converted with c2dbl.
        intJSFF = CInt(Int(Data.getdata(Data.FindValue("计算方式", ""))))
        dblM1k = mdlPublic.c2dbl(Data.getdata(Data.FindValue("工作状态倾覆力矩", "")))
        dblM2k = mdlPublic.c2dbl(Data.getdata(Data.FindValue("非工作状态倾覆力矩", "")))
        dblFz1In = mdlPublic.c2dbl(Data.getdata(Data.FindValue("工作状态竖向力", "")))
        dblFh1In = mdlPublic.c2dbl(Data.getdata(Data.FindValue("工作状态水平力", "")))
        dblFz2In = mdlPublic.c2dbl(Data.getdata(Data.FindValue("非工作状态竖向力", "")))
        dblFh2In = mdlPublic.c2dbl(Data.getdata(Data.FindValue("非工作状态水平力", "")))
        dblbgd = mdlPublic.c2dbl(Data.getdata(Data.FindValue("天然基础承台钢筋直径s", "")))
        dbldj = mdlPublic.c2dbl(Data.getdata(Data.FindValue("天然基础承台钢筋间距s", "")))
        ' Only the value 1 switches on the minimum reinforcement ratio rule at the end.
        intUseMin = CInt(mdlPublic.c2dbl(Data.getdata(Data.FindValue("天然基础承台是否最小配筋率", ""))))
        sngRatioMin = CSng(mdlPublic.c2dbl(Data.getdata(Data.FindValue("天然基础承台最小配筋率", ""))))
        dblSx = mdlPublic.c2dbl(Data.getdata(Data.FindValue("塔吊自重", "")))
        dblQxmax = mdlPublic.c2dbl(Data.getdata(Data.FindValue("最大起重荷载", "")))
        dblM_Gqmax = mdlPublic.c2dbl(Data.getdata(Data.FindValue("最大起重力矩", ""))) * 1.4
        dblHx = mdlPublic.c2dbl(Data.getdata(Data.FindValue("塔吊起重高度", "")))
        dblBx = mdlPublic.c2dbl(Data.getdata(Data.FindValue("宽度", "")))
        dblHsi_t = mdlPublic.c2dbl(Data.getdata(Data.FindValue("厚度", "")))
        dblhsi_b = mdlPublic.c2dbl(Data.getdata(Data.FindValue("埋深", "")))
        dblBaseDepth = mdlPublic.c2dbl(Data.getdata(Data.FindValue("天然基础基础底板深度", "")))
        strConc = Data.getdata(Data.FindValue("混凝土标号", ""))
        dblFt = yTable.GetFt(strConc)
        dblFc = yTable.GetFc(strConc)
        dblAp = mdlPublic.c2dbl(Data.getdata(Data.FindValue("塔吊作用宽度", "")))
        strSteel = Data.getdata(Data.FindValue("天然地基基础钢筋级别s", ""))
        dblFa = mdlPublic.c2dbl(Data.getdata(Data.FindValue("地基承载力设计值", "")))
        ' Tower-body moment. In the derived mode it enters the working moment as is and the
        ' non-working moment as an absolute value.
        dblMtower = mdlPublic.c2dbl(Data.getdata(Data.FindValue("桩式基础承台塔身弯矩", "")))
        dblMq = mdlPublic.c2dbl(Data.getdata(Data.FindValue("最大起重力矩", "")))
        ' Read from the same key as dblSx; it serves as the non-working vertical load and as part
        ' of the working load.
        dblFk1 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("塔吊自重", "")))
        dblFqk = mdlPublic.c2dbl(Data.getdata(Data.FindValue("最大起重荷载", "")))
        dblH = mdlPublic.c2dbl(Data.getdata(Data.FindValue("塔吊起重高度", "")))
        ' When FindValue gives -1 for the specification wind pressure key, fixed wind coefficients
        ' and a solidity ratio of 0.4 are used. Otherwise all of them come from the table.
        If Data.FindValue("塔吊规范基本风压", "") = -1 Then
            dblW02 = 0.3
            dblBetaZ2 = 1.51
            dblBetaZ1 = 1.48
            dblMuS = 1.95
            dblMuZ = 1.7
            dblAlpha0 = 0.4
        Else
            dblAlpha0 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("塔吊前后片桁架平均充实率", "")))
            dblW02 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("塔吊规范基本风压", "")))
            dblBetaZ2 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("塔吊规范风振系数", "")))
            dblBetaZ1 = mdlPublic.c2dbl(Data.getdata(Data.FindValue("塔吊规范工作状态下风振系数", "")))
            dblMuS = mdlPublic.c2dbl(Data.getdata(Data.FindValue("塔吊规范塔吊体形系数", "")))
            dblMuZ = mdlPublic.c2dbl(Data.getdata(Data.FindValue("塔吊规范高度变化系数", "")))
        End If
        dblTopElev = mdlPublic.c2dbl(Data.getdata(Data.FindValue("基础顶面标高", "")))
        dblWaterElev = mdlPublic.c2dbl(Data.getdata(Data.FindValue("地下水位标高", "")))
        ' Submerged depth of the cap is the thickness minus the drop from the top to the water
        ' level, clamped to the range 0 to the thickness. Example: thickness 1.5, top −1.0, water
        ' −2.0 gives 1.5 − 1.0 = 0.5 m. Water below the base gives a negative value, raised to 0.
        ' Water above the top is capped at 1.5.
        dblHw = mdlPublic.Max(dblHsi_t - (dblTopElev - dblWaterElev), 0)
        dblHw = mdlPublic.Min(dblHw, dblHsi_t)
        ' Length equals width, so all area terms below are b × b.
        dblL = dblBx
        dblHs = dblHsi_t
        ' Unit weights in kN/m³ for concrete and for the soil cover, used only in Gk.
        dblGamaC = 25
        dblGamaT = 17
        dblSoilH = dblhsi_b
        ' The working-state basic wind pressure is fixed at 0.2 whatever the input; only the
        ' non-working pressure dblW02 varies. The report prints Wo=0.2 to match.
        dblW01 = 0.2
        dblCoef = 1.2
        ' A solidity ratio of zero or less, or above 1, falls back to 0.35, so a zero read from
        ' the table never wipes out the wind load.
        If dblAlpha0 <= 0 Or dblAlpha0 > 1 Then dblAlpha0 = 0.35
        dblB0 = dblAp
        ' Cap plus overburden weight: area × (thickness × concrete weight + cover × soil weight).
        ' Example: 5 × 5 × (1.35 × 25 + 0) = 843.75 kN.
        dblGk = dblBx * dblL * (dblHs * dblGamaC + dblSoilH * dblGamaT)
        ' Buoyancy is area × submerged depth × 10; 5 × 5 × 0.5 × 10 = 125 kN. It is subtracted
        ' from the vertical load in every pressure formula.
        dblFlk = dblBx * dblL * dblHw * 10
        ' Working-state wind chain: pressure, line load over the crane width, total horizontal
        ' force over height H, and base moment 0.5·Fvk·H, since a uniform load's resultant acts at
        ' mid-height.
        dblWk1 = 0.8 * dblBetaZ1 * dblMuS * dblMuZ * dblW01
        dblqsk1 = dblCoef * dblWk1 * dblAlpha0 * dblB0
        dblFvk1 = dblqsk1 * dblH
        dblMsk1 = 0.5 * dblFvk1 * dblH
        dblWk2 = 0.8 * dblBetaZ2 * dblMuS * dblMuZ * dblW02
        ' Working overturning moment is the tower-body moment plus 0.9 × (lifting moment + wind
        ' moment). The signed result is kept for the report.
        dblMk1 = dblMtower + 0.9 * (dblMq + dblMsk1)
        dblqsk2 = dblCoef * dblWk2 * dblAlpha0 * dblB0
        dblFvk2 = dblqsk2 * dblH
        dblMsk2 = 0.5 * dblFvk2 * dblH
        ' Non-working moment has no lifting term: the absolute tower-body moment plus the larger
        ' non-working wind moment.
        dblMk2 = mdlPublic.Abs(dblMtower) + dblMsk2
        ' Working vertical load is self-weight plus lifting load; the non-working state uses
        ' dblFk1 alone.
        dblFk = dblFk1 + dblFqk
        ' Mode 1 overwrites the derived moments and forces with the entered ones. Gk and Flk are
        ' still computed from the geometry, and the wind values above are simply not printed in
        ' this mode.
        If intJSFF = 1 Then
            dblMk1 = dblM1k
            dblMk2 = dblM2k
            dblFk = dblFz1In
            dblFvk1 = dblFh1In
            dblFk1 = dblFz2In
            dblFvk2 = dblFh2In
        End If
        ' Signed moments are saved for printing before their magnitudes are taken, because the
        ' pressure formulas below need positive moments.
        dblMk1Std = dblMk1
        dblMk2Std = dblMk2
        If dblMk1 < 0 Then dblMk1 = -dblMk1
        If dblMk2 < 0 Then dblMk2 = -dblMk2
        dblFy = yTable.Getfy(strSteel)
        dblW = dblBx ^ 3 / 6
        ' Axial pressure is (F + G − buoyancy)/b². Example: (600 + 843.75 − 0)/25 = 57.75 kPa.
        dblPk1 = (dblFk + dblGk - dblFlk) / (dblBx * dblBx)
        ' Edge pressure along the diagonal: 2 × (M × 1.414/2)/W, that is 1.414·M/W. With M = 1000
        ' and W = 20.83 the term is 67.87, so Pkmin = 57.75 − 67.87 = −10.12 and the
        ' partial-contact branch is taken.
        dblPkmin1 = (dblFk + dblGk - dblFlk) / (dblBx * dblBx) - 2 * (dblMk1 * 1.414 / 2) / dblW
        ' With full contact, the maximum mirrors the minimum about the axial pressure.
        If dblPkmin1 >= 0 Then
            dblPkmax1 = (dblFk + dblGk - dblFlk) / (dblBx * dblBx) + 2 * (dblMk1 * 1.414 / 2) / dblW
        Else
            ' Partial contact. The eccentricity adds the horizontal force times the cap thickness,
            ' b' = half width − e·1.414/2, l' = b', and Pkmax = N/(3b'l'). Continuing with Fvk =
            ' 20: e = 1027/1443.75 = 0.711 m, b' = 2.5 − 0.503 = 1.997 m, Pkmax ≈ 120.6 kPa.
            ' dblBp1 is assigned only on this path.
            dblE1 = (dblMk1 + dblFvk1 * dblHs) / (dblFk + dblGk - dblFlk)
            dblBp1 = dblBx / 2 - dblE1 * 1.414 / 2
            dblLp1 = dblBp1
            dblPkmax1 = (dblFk + dblGk - dblFlk) / (3 * dblBp1 * dblLp1)
        End If
        ' The non-working state repeats the same pressure logic with dblFk1 and dblMk2, the same W
        ' and the same branch test.
        dblPk2 = (dblFk1 + dblGk - dblFlk) / (dblBx * dblBx)
        dblPkmin2 = (dblFk1 + dblGk - dblFlk) / (dblBx * dblBx) - 2 * (dblMk2 * 1.414 / 2) / dblW
        If dblPkmin2 >= 0 Then
            dblPkmax2 = (dblFk1 + dblGk - dblFlk) / (dblBx * dblBx) + 2 * (dblMk2 * 1.414 / 2) / dblW
        Else
            dblE2 = (dblMk2 + dblFvk2 * dblHs) / (dblFk1 + dblGk - dblFlk)
            dblBp2 = dblBx / 2 - dblE2 * 1.414 / 2
            dblLp2 = dblBp2
            dblPkmax2 = (dblFk1 + dblGk - dblFlk) / (3 * dblBp2 * dblLp2)
        End If
        ' Distance from section I-I to the base edge is half the base minus half the tower width.
        ' For b = 5 and a' = 1.6 this is 2.5 − 0.8 = 1.7 m.
        dblA1 = dblBx / 2 - dblAp / 2
        dblPkmax = dblPkmax1
        ' Section pressure: with Pkmin above zero, linear interpolation between the edge pressures
        ' at b − a1 from the low edge. Otherwise the triangular distribution over 3b' is scaled by
        ' (3b' − a1)/(3b'), using the b' from the partial-contact branch.
        If dblPkmin1 > 0 Then
            dblP1 = (dblBx - dblA1) * (dblPkmax1 - dblPkmin1) / dblBx + dblPkmin1
        Else
            dblBpP1 = dblBp1
            dblP1 = dblPkmax1 * (3 * dblBpP1 - dblA1) / (3 * dblBpP1)
        End If
        ' Section moment applies 1.35 to the soil pressures. It subtracts 2.7 (2 × 1.35) times the
        ' net self-weight pressure (Gk − Flk)/b², multiplies the bracket by a1², and divides by
        ' 12.
        dblM1 = dblA1 ^ 2 * ((2 * dblBx + dblAp) * (1.35 * dblPkmax1 + 1.35 * dblP1 - 2.7 * (dblGk - dblFlk) / dblBx ^ 2) + (1.35 * dblPkmax1 - 1.35 * dblP1) * dblBx) / 12
        ' Same section pressure and moment formulas for the non-working state, with dblPkmin2,
        ' dblPkmax2 and dblBp2.
        If dblPkmin2 > 0 Then
            dblP2 = (dblBx - dblA1) * (dblPkmax2 - dblPkmin2) / dblBx + dblPkmin2
        Else
            dblBpP2 = dblBp2
            dblP2 = dblPkmax2 * (3 * dblBpP2 - dblA1) / (3 * dblBpP2)
        End If
        dblM2 = dblA1 ^ 2 * ((2 * dblBx + dblAp) * (1.35 * dblPkmax2 + 1.35 * dblP2 - 2.7 * (dblGk - dblFlk) / dblBx ^ 2) + 1.35 * (dblPkmax2 - dblP2) * dblBx) / 12
        ' α1 comes from the last two characters of the concrete grade string. For example, "C35"
        ' gives 35, so α1 = 1; 80 or above gives 0.94.
        If mdlPublic.c2dbl(Right(strConc, 2)) <= 50 Then
            dblAlpha1 = 1
        ElseIf mdlPublic.c2dbl(Right(strConc, 2)) >= 80 Then
            dblAlpha1 = 0.94
        Else
            ' Between 50 and 80, GetInsertValue interpolates between (50, 1) and (80, 0.94). The
            ' report calls this linear interpolation, which for C60 gives 0.98.
            dblAlpha1 = CDbl(mdlPublic.GetInsertValue(50, 1, 80, 0.94, mdlPublic.c2dbl(Right(strConc, 2))))
        End If
        ' Uses the larger section moment, converted from kN·m to N·mm (×10⁶), with width in mm and
        ' h0 = thickness in mm − 50. Example: M = 1000, α1 = 1, fc = 16.7, b = 5 m, h = 1.35 m
        ' gives h0 = 1300 and αs ≈ 0.00709.
        dblAlphaS0 = mdlPublic.Max(dblM1, dblM2) * 1000000.0 / (dblAlpha1 * dblFc * dblBx * 1000 * (dblHsi_t * 1000 - 50) ^ 2)
        ' Capping at 0.5 keeps 1 − 2αs non-negative so the square root stays real; at the cap ξ =
        ' 1 and γs = 0.5.
        If dblAlphaS0 > 0.5 Then
            dblAlphaS = 0.5
        Else
            dblAlphaS = dblAlphaS0
        End If
        ' Continuing the example: ξ = 1 − √(1 − 0.01418) ≈ 0.00711 and γs = 1 − ξ/2 ≈ 0.99645.
        dblXi = 1 - (1 - 2 * dblAlphaS) ^ 0.5
        dblGamaS = 1 - dblXi / 2
        ' Required steel area in mm². With fy = 360 the example gives 1e9/(0.99645 × 1300 × 360) ≈
        ' 2144 mm².
        dblAs = mdlPublic.Max(dblM1, dblM2) * 1000000.0 / (dblGamaS * (dblHsi_t * 1000 - 50) * dblFy)
        ' Minimum area uses the full thickness rather than h0, with the ratio given in percent:
        ' 5000 × 1350 × 0.15/100 = 10125 mm².
        sngAsMin = CSng(dblBx * 1000 * dblHsi_t * 1000 * sngRatioMin / 100)
        ' Provided area is one bar's area times the whole number of spacings across the width.
        ' Example: d = 20, spacing 200, b = 5.1 m gives Int(25.5) = 25 bars, so 314.16 × 25 ≈ 7854
        ' mm².
        dblAsReal = PI * dblbgd * dblbgd / 4 * Int(dblBx * 1000 / dbldj)

        ' From here on the code only produces output. Each call appends at the current position,
        ' so reordering calls reorders the document.
        WriteTitle("塔吊天然基础的计算书", False)
        WriteZWL("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)。", True, False)
        ' intStep numbers the level-two headings; it is raised just before each new heading.
        intStep = 1
        WriteT2(mdlPublic.Change2Num(intStep) & ". 参数信息", False)
        If intJSFF = 1 Then
            InsertLineStringEx("本计算书参考塔吊说明书荷载参数进行验算。", False)
        Else
            InsertLineStringEx("本计算书依据塔吊规范JGJ187进行验算。", False)
        End If
        WriteParamInfo_Sa()
        WriteZWL("计算简图:", True, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.5.1.bmp", 100, 100, True, False)
        intStep = intStep + 1
        WriteT2(mdlPublic.Change2Num(intStep) & ". 荷载计算", False)
        ' Mode 1 prints the entered loads directly; other modes print the full self-weight and
        ' wind derivation.
        If intJSFF = 1 Then
            WriteT3("1. 塔机基础竖向荷载", False)
            InsertLineStringEx("1) 塔机工作状态竖向荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k&=" & dblFk & "kN", True, False)
            InsertLineStringEx("2) 塔机非工作状态竖向荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&k&=" & dblFk1 & "kN", True, False)
            InsertLineStringEx("3) 基础以及覆土自重标准值", False)
            ' Without soil cover the printed formula drops the soil term; Gk is the same value
            ' either way.
            If dblSoilH = 0 Then
                WriteS_U_D("G&k&=" & dblBx & "×" & dblL & "×" & dblHs & "×" & dblGamaC & "=" & dblGk & "kN", True, False)
            Else
                WriteS_U_D("G&k&=" & dblBx & "×" & dblL & "×(" & dblHs & "×" & dblGamaC & "+" & dblSoilH & "×" & dblGamaT & ")=" & dblGk & "kN", True, False)
            End If
            ' The buoyancy formula is printed only when the submerged depth is non-zero; otherwise
            ' a plain zero line appears.
            If dblHw <> 0 Then
                WriteS_U_D("承台受浮力：F&lk&=" & dblBx & "×" & dblL & "×" & Format(dblHw, "0.00") & "×10=" & Format(dblFlk, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If
            WriteT3("2. 塔机基础水平荷载", False)
            InsertLineStringEx("1) 工作状态下塔机基础水平荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(dblFvk1, "0.00") & "kN", True, False)
            InsertLineStringEx("2) 非工作状态下塔机基础水平荷载标准值", False)
            WSpace(3, False)
            WriteS_U_D("F&vk& = " & Format(dblFvk2, "0.00") & "kN", True, False)
        Else
            WriteT3("1. 自重荷载及起重荷载", False)
            WriteZWL("1) 塔机自重标准值", True, False)
            WriteS_U_D("F&k1&=" & dblFk1 & "kN", True, False)
            WriteZWL("2) 基础以及覆土自重标准值", True, False)
            If dblSoilH = 0 Then
                WriteS_U_D("G&k&=" & dblBx & "×" & dblL & "×" & dblHs & "×" & dblGamaC & "=" & dblGk & "kN", True, False)
            Else
                WriteS_U_D("G&k&=" & dblBx & "×" & dblL & "×(" & dblHs & "×" & dblGamaC & "+" & dblSoilH & "×" & dblGamaT & ")=" & dblGk & "kN", True, False)
            End If
            If dblHw <> 0 Then
                WriteS_U_D("承台受浮力：F&lk&=" & dblBx & "×" & dblL & "×" & Format(dblHw, "0.00") & "×10=" & Format(dblFlk, "0.00") & "kN", True, False)
            Else
                WriteS_U_D("    承台受浮力：F&lk&=0", True, False)
            End If
            WriteZWL("3) 起重荷载标准值", True, False)
            WriteS_U_D("F&qk&=" & dblFqk & "kN", True, False)
            WriteZWL("", True, False)
            WriteZW("4) 塔机工作状态竖向荷载标准值", True, False)
            WriteS_U_D("    F&k& = F&k1&+F&qk&=" & dblFk & "kN", True, False)
            WriteZW("5) 塔机非工作状态竖向荷载标准值", True, False)
            WriteS_U_D("    F&k& = F&k1&=" & dblFk1 & "kN", True, False)
            WriteT3("2. 风荷载计算", False)
            WriteZWL("1) 工作状态下塔机塔身截面对角线方向所受风荷载标准值", True, False)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (Wo=0.2kN/m#2#) ", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "Wk.BMP", 100, 100, True, False)
            WSpace(7, False)
            WriteS_U_D("=0.8×" & dblBetaZ1 & "×" & dblMuS & "×" & dblMuZ & "×0.2=" & Format(dblWk1, "0.00") & "kN/m#2#", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "qsk.BMP", 100, 100, True, False)
            WSpace(7, False)
            WriteZWL("=" & dblCoef & "×" & Format(dblWk1, "0.00") & "×" & dblAlpha0 & "×" & dblB0 & "=" & Format(dblqsk1, "0.00") & "kN/m", True, False)
            WriteZWL("b. 塔机所受风荷载水平合力标准值", True, False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(dblqsk1, "0.00") & "×" & dblH & "=" & Format(dblFvk1, "0.00") & "kN", True, False)
            WriteZWL("c. 基础顶面风荷载产生的力矩标准值", True, False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(dblFvk1, "0.00") & "×" & dblH & "=" & Format(dblMsk1, "0.00") & "kN.m", True, False)
            WriteZWL("", True, False)
            WriteZWL("2) 非工作状态下塔机塔身截面对角线方向所受风荷载标准值", True, False)
            WriteS_U_D("a. 塔机所受风均布线荷载标准值 (本地区 Wo=" & Format(dblW02, "0.00") & "kN/m#2#) ", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "Wk.BMP", 100, 100, True, False)
            WSpace(7, False)
            WriteS_U_D("=0.8×" & dblBetaZ2 & "×" & dblMuS & "×" & dblMuZ & "×" & dblW02 & "=" & Format(dblWk2, "0.00") & "kN/m#2#", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "qsk.BMP", 100, 100, True, False)
            WSpace(7, False)
            WriteZWL("=" & dblCoef & "×" & Format(dblWk2, "0.00") & "×" & dblAlpha0 & "×" & dblB0 & "=" & Format(dblqsk2, "0.00") & "kN/m", True, False)
            WriteZWL("b. 塔机所受风荷载水平合力标准值", True, False)
            WriteS_U_D("F&vk&=q&sk&×H=" & Format(dblqsk2, "0.00") & "×" & dblH & "=" & Format(dblFvk2, "0.00") & "kN", True, False)
            WriteZWL("c. 基础顶面风荷载产生的力矩标准值", True, False)
            WriteS_U_D("M&sk&=0.5F&vk&×H=0.5×" & Format(dblFvk2, "0.00") & "×" & dblH & "=" & Format(dblMsk2, "0.00") & "kN.m", True, False)
            WriteZWL("", True, False)
        End If
        WriteT3("3. 塔机的倾覆力矩", False)
        ' Mode 0 shows how each moment was assembled; any other mode prints only the signed values
        ' saved earlier.
        If intJSFF = 0 Then
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False)
            WriteS_U_D("M&k&=" & dblMtower & "+0.9×(" & dblMq & "+" & Format(dblMsk1, "0.00") & ")=" & Format(dblMk1Std, "0.00") & "kN.m", True, False)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            WriteS_U_D("M&k&=" & mdlPublic.Abs(dblMtower) & "+" & Format(dblMsk2, "0.00") & "=" & Format(dblMk2Std, "0.00") & "kN.m", True, False)
        Else
            WriteZWL("工作状态下，标准组合的倾覆力矩标准值", True, False)
            WriteS_U_D("M&k& = " & Format(dblMk1Std, "0.00") & "kN.m", True, False)
            WriteZWL("非工作状态下，标准组合的倾覆力矩标准值", True, False)
            WriteS_U_D("M&k& = " & Format(dblMk2Std, "0.00") & "kN.m", True, False)
        End If
        intStep = intStep + 1
        WriteT2(mdlPublic.Change2Num(intStep) & ". 地基承载力计算", False)
        WriteZWL("依据《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)第4.1.3条承载力计算。", True, False)
        WriteZWL("", True, False)
        WriteZWL("塔机工作状态下：", True, False)
        WriteZWL("当轴心荷载作用时：", True, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.20.bmp", 100, 100, True, False)
        WSpace(7, False)
        ' Printed numerators use Gk − Flk, the same net weight used in the pressure formulas.
        WriteS_U_D("=(" & dblFk & "+" & (dblGk - dblFlk) & ")/(" & dblBx & "×" & dblBx & ")=" & Format(dblPk1, "0.00") & "kN/m#2#", True, False)
        WriteZWL("当偏心荷载作用时：", True, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.19.bmp", 100, 100, True, False)
        WSpace(7, False)
        ' The printed moment is the magnitude dblMk1, not the signed value shown in the moment
        ' section.
        WriteS_U_D("=(" & dblFk & "+" & (dblGk - dblFlk) & ")/(" & dblBx & "×" & dblBx & ")-2×(" & Format(dblMk1, "0.00") & "×1.414/2)/" & Format(dblW, "0.00"), True, False)
        WSpace(7, False)
        WriteS_U_D("=" & Format(dblPkmin1, "0.00") & "kN/m#2#", True, False)
        ' Uses the same Pkmin ≥ 0 test as the computation, so the printed formula matches how
        ' Pkmax1 was actually obtained.
        If dblPkmin1 >= 0 Then
            WriteS_U_D("由于 P&kmin&≥0 所以按下式计算P&kmax&：", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.21.bmp", 100, 100, True, False)
            WSpace(7, False)
            WriteS_U_D("=(" & dblFk & "+" & (dblGk - dblFlk) & ")/(" & dblBx & "×" & dblBx & ")+2×(" & Format(dblMk1, "0.00") & "×1.414/2)/" & Format(dblW, "0.00"), True, False)
            WSpace(7, False)
            WriteS_U_D("=" & Format(dblPkmax1, "0.00") & "kN/m#2#", True, False)
        Else
            WriteS_U_D("由于 P&kmin&<0 所以按下式计算P&kmax&：", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.24.bmp", 100, 100, True, False)
            WSpace(7, False)
            WriteS_U_D("e = (" & Format(dblMk1, "0.00") & "+" & Format(dblFvk1, "0.00") & "×" & dblHs & ")/(" & dblFk & "+" & Format(dblGk - dblFlk, "0.00") & ")=" & Format(dblE1, "0.00") & "m", True, False)
            WriteS_U_D("", True, False)
            WriteS_U_D("依据《塔式起重机设计规范》GB/T13752-2017判定：", True, False)
            ' Partial contact checks two eccentricity limits, b/3 and then b/4. For b = 5 these
            ' are 1.67 m and 1.25 m, so e = 0.711 passes both.
            If dblE1 <= dblBx / 3 Then
                WSpace(7, False)
                WriteS_U_D("e ≤ b/3 = " & Format(dblBx / 3, "0.00") & "m", False, False)
                WriteW("工作状态偏心矩满足要求!", True, True, False)
            Else
                WSpace(7, False)
                WriteS_U_D("e > b/3 = " & Format(dblBx / 3, "0.00") & "m", False, False)
                WriteW("工作状态偏心矩不满足要求!", False, True, True)
                ' Any failed check clears the shared gblnOpt flag, so one failure leaves it False
                ' after the method returns.
                mdlPublic.gblnOpt = False
            End If
            WriteS_U_D("", True, False)
            WriteS_U_D("依据《塔式起重机混凝土基础工程技术标准》JGJ/T187-2019判定：", True, False)
            If dblE1 <= 0.25 * dblBx Then
                WSpace(7, False)
                WriteS_U_D("e ≤ b/4 = " & Format(0.25 * dblBx, "0.00") & "m", False, False)
                WriteW("工作状态偏心矩满足要求!", True, True, False)
            Else
                WSpace(7, False)
                WriteS_U_D("e > b/4 = " & Format(0.25 * dblBx, "0.00") & "m", False, False)
                WriteW("工作状态偏心矩不满足要求!", False, True, True)
                mdlPublic.gblnOpt = False
            End If
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.23.bmp", 100, 100, True, False)
            WSpace(7, False)
            WriteS_U_D("=" & dblBx / 2 & "-" & Format(dblE1 * 1.414 / 2, "0.00") & "=" & Format(dblBp1, "0.00") & "m", True, False)
            ' The contact area b'l' must be at least one eighth of the base area. In the example,
            ' 1.997² = 3.99 ≥ 0.125 × 25 = 3.125.
            If dblBp1 * dblLp1 >= 0.125 * dblBx * dblL Then
                WriteS_U_D("b'l'=" & Format(dblBp1, "0.00") & "×" & Format(dblLp1, "0.00") & "=" & Format(dblBp1 * dblLp1, "0.00") & " ≥ 0.125bl=" & Format(0.125 * dblBx * dblL, "0.00"), False, False)
                WriteW("工作状态b'l'满足要求!", True, True, False)
            Else
                WriteS_U_D("b'l'=" & Format(dblBp1, "0.00") & "×" & Format(dblLp1, "0.00") & "=" & Format(dblBp1 * dblLp1, "0.00") & " < 0.125bl=" & Format(0.125 * dblBx * dblL, "0.00"), False, False)
                WriteW("工作状态b'l'不满足要求!", False, True, True)
                mdlPublic.gblnOpt = False
            End If
            WriteS_U_D("", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.22.bmp", 100, 100, True, False)
            WSpace(7, False)
            WriteS_U_D("=(" & dblFk & "+" & Format(dblGk - dblFlk, "0.00") & ")/(3×" & Format(dblBp1, "0.00") & "×" & Format(dblLp1, "0.00") & ")", True, False)
            WSpace(7, False)
            WriteS_U_D("=" & Format(dblPkmax1, "0.00") & "kN/m#2#", True, False)
        End If
        ' The non-working block repeats the same sequence of checks with dblFk1, dblMk2, dblE2 and
        ' dblBp2.
        WriteZWL("塔机非工作状态下：", True, False)
        WriteZWL("当轴心荷载作用时：", True, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.20.bmp", 100, 100, True, False)
        WSpace(7, False)
        WriteS_U_D("=(" & dblFk1 & "+" & (dblGk - dblFlk) & ")/(" & dblBx & "×" & dblBx & ")=" & Format(dblPk2, "0.00") & "kN/m#2#", True, False)
        WriteZWL("当偏心荷载作用时：", True, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.19.bmp", 100, 100, True, False)
        WSpace(7, False)
        WriteS_U_D("=(" & dblFk1 & "+" & (dblGk - dblFlk) & ")/(" & dblBx & "×" & dblBx & ")-2×(" & Format(dblMk2, "0.00") & "×1.414/2)/" & Format(dblW, "0.00"), True, False)
        WSpace(7, False)
        WriteS_U_D("=" & Format(dblPkmin2, "0.00") & "kN/m#2#", True, False)
        If dblPkmin2 >= 0 Then
            WriteS_U_D("由于 P&kmin&≥0 所以按下式计算P&kmax&：", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.21.bmp", 100, 100, True, False)
            WSpace(7, False)
            WriteS_U_D("=(" & dblFk1 & "+" & (dblGk - dblFlk) & ")/(" & dblBx & "×" & dblBx & ")+2×(" & Format(dblMk2, "0.00") & "×1.414/2)/" & Format(dblW, "0.00"), True, False)
            WSpace(7, False)
            WriteS_U_D("=" & Format(dblPkmax2, "0.00") & "kN/m#2#", True, False)
        Else
            WriteS_U_D("由于 P&kmin&<0 所以按下式计算P&kmax&：", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.24.bmp", 100, 100, True, False)
            WSpace(7, False)
            WriteS_U_D("e = (" & Format(dblMk2, "0.00") & "+" & Format(dblFvk2, "0.00") & "×" & dblHs & ")/(" & Format(dblFk1, "0.00") & "+" & Format(dblGk - dblFlk, "0.00") & ")=" & Format(dblE2, "0.00") & "m", True, False)
            WriteS_U_D("", True, False)
            WriteS_U_D("依据《塔式起重机设计规范》GB/T13752-2017判定：", True, False)
            If dblE2 <= dblBx / 3 Then
                WSpace(7, False)
                WriteS_U_D("e ≤ b/3 = " & Format(dblBx / 3, "0.00") & "m", False, False)
                WriteW("非工作状态偏心矩满足要求!", True, True, False)
            Else
                WSpace(7, False)
                WriteS_U_D("e > b/3 = " & Format(dblBx / 3, "0.00") & "m", False, False)
                WriteW("非工作状态偏心矩不满足要求!", False, True, True)
                mdlPublic.gblnOpt = False
            End If
            WriteS_U_D("", True, False)
            WriteS_U_D("依据《塔式起重机混凝土基础工程技术标准》JGJ/T187-2019判定：", True, False)
            If dblE2 <= 0.25 * dblBx Then
                WSpace(7, False)
                WriteS_U_D("e ≤ b/4 = " & Format(0.25 * dblBx, "0.00") & "m", False, False)
                WriteW("非工作状态偏心矩满足要求!", True, True, False)
            Else
                WSpace(7, False)
                WriteS_U_D("e > b/4 = " & Format(0.25 * dblBx, "0.00") & "m", False, False)
                WriteW("非工作状态偏心矩不满足要求!", False, True, True)
                mdlPublic.gblnOpt = False
            End If
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.23.bmp", 100, 100, True, False)
            WSpace(7, False)
            WriteS_U_D("=" & dblBx / 2 & "-" & Format(dblE2 * 1.414 / 2, "0.00") & "=" & Format(dblBp2, "0.00") & "m", True, False)
            If dblBp2 * dblLp2 >= 0.125 * dblBx * dblL Then
                WriteS_U_D("b'l'=" & Format(dblBp2, "0.00") & "×" & Format(dblLp2, "0.00") & "=" & Format(dblBp2 * dblLp2, "0.00") & " ≥ 0.125bl=" & Format(0.125 * dblBx * dblL, "0.00"), False, False)
                WriteW("非工作状态b'l'满足要求!", True, True, False)
            Else
                WriteS_U_D("b'l'=" & Format(dblBp2, "0.00") & "×" & Format(dblLp2, "0.00") & "=" & Format(dblBp2 * dblLp2, "0.00") & " < 0.125bl=" & Format(0.125 * dblBx * dblL, "0.00"), False, False)
                WriteW("非工作状态b'l'不满足要求!", False, True, True)
                mdlPublic.gblnOpt = False
            End If
            WriteS_U_D("", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.22.bmp", 100, 100, True, False)
            WSpace(7, False)
            WriteS_U_D("=(" & dblFk1 & "+" & Format(dblGk - dblFlk, "0.00") & ")/(3×" & Format(dblBp2, "0.00") & "×" & Format(dblLp2, "0.00") & ")", True, False)
            WSpace(7, False)
            WriteS_U_D("=" & Format(dblPkmax2, "0.00") & "kN/m#2#", True, False)
        End If
        WriteZWL("", True, False)
        intStep = intStep + 1
        WriteT2(mdlPublic.Change2Num(intStep) & ". 地基基础承载力验算", False)
        ' When the computed bearing key exists, the derivation is printed from the comma-separated
        ' 参数1 string. Its fields are read by position: 1 for fak, 2 and 7 for the width and depth
        ' factors, 3 and 6 for unit weights, 4 for width, 5 for depth. Otherwise only dblFa is
        ' printed.
        If Data.FindValue("计算地基承载力设计值", "") <> -1 Then
            WriteZWL("地基基础承载力特征值计算依据《建筑地基基础设计规范》GB 50007-2011第5.2.3条。", True, False)
            WriteZWL("计算公式如下: ", True, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.2.bmp", 100, 100, True, False)
            strParam = Data.getdata(Data.FindValue("参数1", ""))
            InsertStringEx("其中 f", False)
            WriteDownNote("a", False)
            InsertStringEx("──修正后的地基承载力特征值(kN/m", False)
            WriteUpNote("2", False)
            WriteZWL(")；", True, False)
            WSpace(5, False)
            InsertStringEx("f", False)
            WriteDownNote("ak", False)
            InsertStringEx("──地基承载力特征值，取" & Format(Val(mdlPublic.GetSubStr(strParam, 1, ",")), "0.00") & "kN/m", False)
            WriteUpNote("2", False)
            WriteZWL("；", True, False)
            WSpace(5, False)
            PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 10, False)
            WriteDownNote("b", False)
            WriteZWL("──基础宽度地基承载力修正系数，取" & Format(Val(mdlPublic.GetSubStr(strParam, 2, ",")), "0.00") & "；", True, False)
            WSpace(5, False)
            PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 10, False)
            WriteDownNote("d", False)
            WriteZWL("──基础埋深地基承载力修正系数，取" & Format(Val(mdlPublic.GetSubStr(strParam, 7, ",")), "0.00") & "；", True, False)
            WSpace(5, False)
            PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 3, False)
            InsertStringEx("──基础底面以下土的重度，取" & Format(Val(mdlPublic.GetSubStr(strParam, 3, ",")), "0.00") & "kN/m", False)
            WriteUpNote("3", False)
            WriteZWL("；", True, False)
            WSpace(5, False)
            InsertStringEx("γ", False)
            WriteDownNote("m", False)
            InsertStringEx("──基础底面以上土的重度，取" & Format(Val(mdlPublic.GetSubStr(strParam, 6, ",")), "0.00") & "kN/m", False)
            WriteUpNote("3", False)
            WriteZWL("；", True, False)
            WSpace(5, False)
            WriteZWL("b──基础底面宽度，取" & Format(Val(mdlPublic.GetSubStr(strParam, 4, ",")), "0.00") & "m；(注：小于3m时按3m取值，大于6m时按6m取值，其他按实际取值。)", True, False)
            WSpace(5, False)
            WriteZWL("d──基础埋深度,取" & Format(Val(mdlPublic.GetSubStr(strParam, 5, ",")), "0.00") & "m。", True, False)
            InsertStringEx("解得修正后的地基承载力特征值  f", False)
            WriteDownNote("a", False)
            WriteZWL("=" & Format(Val(Data.getdata(Data.FindValue("计算地基承载力设计值", ""))), "0.00") & "kPa", True, False)
            InsertStringEx("实际计算取的地基承载力特征值为:f", False)
            WriteDownNote("a", False)
            WriteZWL("=" & Format(mdlPublic.c2dbl(Data.getdata(Data.FindValue("地基承载力设计值", ""))), "0.00") & "kPa", True, False)
        Else
            WriteZWL("", True, False)
            InsertStringEx("修正后的地基承载力特征值为:f", False)
            WriteDownNote("a", False)
            WriteZWL("=" & Format(dblFa, "0.00") & "kPa", True, False)
        End If
        ' The axial check compares fa with the working-state Pk1.
        If dblFa >= dblPk1 Then
            WriteW("轴心荷载作用：由于 f&a&≥P&k&=" & Format(dblPk1, "0.00") & "kPa，所以满足要求！", True, True, False)
        Else
            WriteW("轴心荷载作用：由于 f&a&<P&k&=" & Format(dblPk1, "0.00") & "kPa，所以不满足要求！", False, True, True)
            mdlPublic.gblnOpt = False
        End If
        ' The eccentric check allows 1.2·fa against the larger of the two states' maximum
        ' pressures.
        If 1.2 * dblFa >= mdlPublic.Max(dblPkmax1, dblPkmax2) Then
            WriteW("偏心荷载作用：由于1.2×f&a&≥P&kmax&=" & Format(mdlPublic.Max(dblPkmax1, dblPkmax2), "0.00") & "kPa，所以满足要求！", True, True, False)
        Else
            WriteW("偏心荷载作用：由于1.2×f&a&<P&kmax&=" & Format(mdlPublic.Max(dblPkmax1, dblPkmax2), "0.00") & "kPa，所以不满足要求！", False, True, True)
            mdlPublic.gblnOpt = False
        End If
        intStep = intStep + 1
        WriteT2(mdlPublic.Change2Num(intStep) & ". 承台配筋计算", False)
        WriteZWL("依据《建筑地基基础设计规范》GB 50007-2011第8.2条。", True, False)
        WriteT3("1. 抗弯计算，计算公式如下: ", False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.10.bmp", 100, 100, True, False)
        InsertStringEx("式中 a", False)
        WriteDownNote("1", False)
        InsertStringEx("──截面I-I至基底边缘的距离，取 a", False)
        WriteDownNote("1", False)
        WriteZWL("=" & Format(dblA1, "0.00") & "m；", True, False)
        WSpace(5, False)
        WriteZWL("a'──截面I-I在基底的投影长度,取 a'=" & Format(dblAp, "0.00") & "m。", True, False)
        WSpace(5, False)
        WriteZWL("P──截面I-I处的基底反力；", True, False)
        ' Uses the same strict Pkmin1 > 0 test as the computation of dblP1, so dblBpP1 is printed
        ' only on the path where it was set.
        If dblPkmin1 > 0 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.18.bmp", 100, 100, True, False)
            WriteZWL("工作状态下：", True, False)
            WriteS_U_D("P=(" & dblBx & "-" & Format(dblA1, "0.00") & ")×(" & Format(dblPkmax1, "0.00") & "-" & Format(dblPkmin1, "0.00") & ")/" & dblBx & "+" & Format(dblPkmin1, "0.00") & "=" & Format(dblP1, "0.00") & "kN/m#2#；", True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.12.bmp", 100, 100, True, False)
            WriteZWL("工作状态下：", True, False)
            WriteS_U_D("P=" & Format(dblPkmax1, "0.00") & "×(3×" & Format(dblBpP1, "0.00") & "-" & Format(dblA1, "0.00") & ")/(3×" & Format(dblBpP1, "0.00") & ")=" & Format(dblP1, "0.00") & "kN/m#2#；", True, False)
        End If
        WriteS_U_D("M=" & Format(dblA1, "0.00") & "#2#×[(2×" & dblBx & "+" & dblAp & ")×(1.35×" & Format(dblPkmax1, "0.00") & "+1.35×" & Format(dblP1, "0.00") & "-2×1.35×" & Format(dblGk - dblFlk, "0.00") & "/" & dblBx & "#2#)", False, False)
        WriteS_U_D("+(1.35×" & Format(dblPkmax1, "0.00") & "-1.35×" & Format(dblP1, "0.00") & ")×" & dblBx & "]/12", True, False)
        WriteS_U_D("=" & Format(dblM1, "0.00") & "kN.m", True, False)
        If dblPkmin2 > 0 Then
            WriteZWL("非工作状态下：", True, False)
            WriteS_U_D("P=(" & dblBx & "-" & Format(dblA1, "0.00") & ")×(" & Format(dblPkmax2, "0.00") & "-" & Format(dblPkmin2, "0.00") & ")/" & dblBx & "+" & Format(dblPkmin2, "0.00") & "=" & Format(dblP2, "0.00") & "kN/m#2#；", True, False)
        Else
            WriteZWL("非工作状态下：", True, False)
            WriteS_U_D("P=" & Format(dblPkmax2, "0.00") & "×(3×" & Format(dblBpP2, "0.00") & "-" & Format(dblA1, "0.00") & ")/(3×" & Format(dblBpP2, "0.00") & ")=" & Format(dblP2, "0.00") & "kN/m#2#；", True, False)
        End If
        WriteS_U_D("M=" & Format(dblA1, "0.00") & "#2#×[(2×" & dblBx & "+" & dblAp & ")×(1.35×" & Format(dblPkmax2, "0.00") & "+1.35×" & Format(dblP2, "0.00") & "-2×1.35×" & (dblGk - dblFlk) & "/" & dblBx & "#2#)", False, False)
        WriteS_U_D("+(1.35×" & Format(dblPkmax2, "0.00") & "-1.35×" & Format(dblP2, "0.00") & ")×" & dblBx & "]/12", True, False)
        WriteS_U_D("=" & Format(dblM2, "0.00") & "kN.m", True, False)
        WriteT3("2. 配筋面积计算,公式如下: ", False)
        WriteZWL("依据《混凝土结构设计规范》GB 50010-2010", True, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.1.bmp", 100, 100, True, False)
        ' Moves the report control's insertion point back one position before the next formula
        ' image is inserted.
        mdlPublic.frmTestMyControl.MyRechTxt1.SelStart = mdlPublic.frmTestMyControl.MyRechTxt1.SelStart - 1
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.2.bmp", 100, 100, True, False)
        mdlPublic.frmTestMyControl.MyRechTxt1.SelStart = mdlPublic.frmTestMyControl.MyRechTxt1.SelStart - 1
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.3.bmp", 100, 100, True, False)
        mdlPublic.frmTestMyControl.MyRechTxt1.SelStart = mdlPublic.frmTestMyControl.MyRechTxt1.SelStart - 1
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.7.4.bmp", 100, 100, True, False)
        InsertStringEx("式中 ", False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 1, False)
        WriteDownNote("1", False)
        InsertStringEx("──系数，当混凝土强度不超过C50时，", False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 1, False)
        WriteDownNote("1", False)
        WriteZWL("取为1.0,当混凝土强度等级为C80时，", True, False)
        WSpace(5, False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 1, False)
        WriteDownNote("1", False)
        WriteZWL("取为0.94,期间按线性内插法确定；", True, False)
        WSpace(5, False)
        InsertStringEx(" f", False)
        WriteDownNote("c", False)
        WriteZWL("──混凝土抗压强度设计值；", True, False)
        WSpace(5, False)
        InsertStringEx(" h", False)
        WriteDownNote("0", False)
        WriteZWL("──承台的计算高度。", True, False)
        WriteZWL("经过计算得: ", True, False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 1, False)
        WriteDownNote("s", False)
        InsertStringEx("=" & Format(mdlPublic.Max(dblM1, dblM2), "0.00") & "×10", False)
        WriteUpNote("6", False)
        InsertStringEx("/(" & Format(dblAlpha1, "0.00"), False)
        InsertStringEx("×" & Format(dblFc, "0.00"), False)
        InsertStringEx("×" & Format(dblBx, "0.00") & "×10", False)
        WriteUpNote("3", False)
        ' Format returns text, and VB converts it back to a number for × 1000 − 50, so the printed
        ' h0 uses the rounded thickness.
        InsertStringEx("×" & (Format(dblHsi_t, "0.00") * 1000 - 50), False)
        WriteUpNote("2", False)
        WriteZWL(")=" & Format(dblAlphaS0, "0.000000"), True, False)
        ' This note appears only when the raw coefficient exceeded 0.5; the following lines print
        ' the capped value.
        If dblAlphaS0 > 0.5 Then WriteZWL_U_D("α&s& > 0.5，取α&s& = 0.5", True, False)
        InsertStringEx(" ", False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 8, False)
        InsertStringEx("=1-(1-2×" & Format(dblAlphaS, "0.000000") & ")", False)
        WriteUpNote("0.5", False)
        WriteZWL("=" & Format(dblXi, "0.000000"), True, False)
        InsertStringEx(" ", False)
        PowerBmp.InsertLaDing(mdlPublic.app.path() & "/", 3, False)
        WriteDownNote("s", False)
        InsertStringEx("=1-" & Format(dblXi, "0.000000"), False)
        WriteZWL("/2=" & Format(dblGamaS, "0.000000"), True, False)
        InsertStringEx(" A", False)
        WriteDownNote("s", False)
        InsertStringEx("=" & Format(mdlPublic.Max(dblM1, dblM2), "0.00") & "×10", False)
        WriteUpNote("6", False)
        InsertStringEx("/(" & Format(dblGamaS, "0.000000"), False)
        InsertStringEx("×" & (Format(dblHsi_t, "0.00") * 1000 - 50), False)
        InsertStringEx("×" & Format(dblFy, "0.00"), False)
        InsertStringEx(")=" & Format(dblAs, "0.00") & "mm", False)
        WriteUpNote("2", False)
        WriteZWL("。", True, False)
        ' Design area defaults to As. With the minimum option on it becomes the larger of As and
        ' the minimum, for example max(2144, 10125) = 10125 mm².
        dblAsDesign = dblAs
        If intUseMin = 1 Then
            WriteZWL_U_D("最小配筋率取" & Format(sngRatioMin, "0.00") & "%，", True, False)
            WriteZWL_U_D("则最小配筋A&smin& = " & Format(dblBx * 1000, "0") & "×" & Format(dblHsi_t * 1000, "0") & "×" & Format(sngRatioMin, "0.00") & "% = " & Format(sngAsMin, "0.00") & "mm#2#", True, False)
            WriteZWL_U_D("所以，最小配筋面积A&s& = " & Format(mdlPublic.Max(dblAs, sngAsMin), "0.00") & "mm#2#", True, False)
            dblAsDesign = mdlPublic.Max(dblAs, sngAsMin)
        End If
        ' The spacing is converted to Integer here; the scheme writer gets both the provided and
        ' the design areas.
        y_WriteSteel_FangAn(dblbgd, CInt(dbldj), dblBx, dblAsReal, dblAsDesign)
        WriteZWL("", True, False)
        intStep = intStep + 1
        ' The final section prints fixed text only; no settlement value is computed.
        WriteT2(mdlPublic.Change2Num(intStep) & ". 地基变形计算", False)
        WriteZW("规范规定：当地基主要受力层的承载力特征值(fak)不小于130kPa或小于130kPa但有地区经验，且黏性土", False, False)
        WriteZW("的状态不低于可塑（液性指数IL不大于0.75）、砂土的密实度不低于稍密时，可不进行塔机基础的天然地基", False, False)
        WriteZWL("变形验算，其他塔机基础的天然地基均应进行变形验算。", True, False)
    End Sub
End Class
