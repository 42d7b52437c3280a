Option Strict Off
Option Explicit On

Imports System.Math
Imports UniteText
Imports ZalvaNo.Core

Partial Public Class clsTowerOutPut
    Inherits ClsBK

    ''' <summary>
    ''' Computes the lattice column checks and writes them into the report in two stages. First it
    ''' reads the inputs, works out section properties, slenderness and stresses for the L_Type
    ''' branch, and packs them into a 35-field comma row. Then it prints parts 1 to 3 mostly from
    ''' that row by field index, while parts 4 and 5 print locals directly. Each verdict goes both
    ''' into the report text and into gblnOpt.
    ''' </summary>
    Private Sub WriteSection()
        ' The floattemp variables are Single, so every value parsed back into them is rounded to
        ' Single precision before it is formatted or compared.
        Dim floattemp As Single, floattemp2 As Single, floattemp3 As Single, floattemp4 As Single, floattemp5 As Single

        '格构柱的材料强度
        Dim N_A As Double
        ' N_A is used below as the axial force N in kN. It is multiplied by 1000 to give newtons
        ' in the N/φA stresses and is printed as N from field 22. CDbl throws if the stored value
        ' is empty or not numeric.
        N_A = CDbl(Data.getdata(Data.FindValue("格构柱强度设计", "")))
        Dim P1 As Double
        ' P1 is the fixed design strength in N/mm². Both N/φA results are compared with it, read
        ' back as field 21.
        P1 = 215
        '格构柱的主肢形式
        Dim L_Type As Integer
        ' CInt raises an error for non-numeric text and rounds a fraction to the nearest whole
        ' number, ties to even, so "2.5" selects type 2. Every branch below and field 31 depend on
        ' this value.
        L_Type = CInt(Data.getdata(Data.FindValue("格构柱的主肢类型", "")))
        Dim ty As String
        ' ty is used only in the part 4 sentence that names the lattice form.
        ty = Data.getdata(Data.FindValue("格构柱的主肢类型s", ""))
        '格构柱主肢的型钢号
        Dim bj As String
        ' bj is the limb section name passed to each yTable lookup for Ri, PA, IX0, IY0 and Z0. It
        ' is also stored as field 28 and, for two-limb types, stripped to a number for the printed
        ' section width.
        bj = Data.getdata(Data.FindValue("格构柱的主肢截面", ""))
        '格构柱的缀条截面
        Dim Type2 As String
        ' Type2 is either a lacing section name for table lookups or, for types 4 and 5, a round
        ' bar diameter marked with "Ф". For batten types 2 and 3 it is stored as field 29 but
        ' enters no formula that those types print.
        Type2 = Data.getdata(Data.FindValue("格构柱的缀条截面", ""))
        Dim CrH As Double
        ' CrH is in metres. It is multiplied by 100 for the cm slenderness formulas and is printed
        ' from field 8 as the computed length in m.
        CrH = c2dbl(Data.getdata(Data.FindValue("格构柱格构柱高", "")))
        Dim CrA As Double
        ' CrA and CrB are the section sides in metres. Multiplying by 100 gives cm for the inertia
        ' sums, and the batten and lacing checks use them directly in metres as B1.
        CrA = c2dbl(Data.getdata(Data.FindValue("格构柱截面尺寸a", "")))
        Dim CrB As Double
        CrB = c2dbl(Data.getdata(Data.FindValue("格构柱截面尺寸b", "")))
        '缀板的截面
        Dim CrW As Double
        ' The batten width CrW and height dClpH are in mm. The part 5 stress checks use them as
        ' mm, and fields 32 and 33 store them divided by 1000 as metres.
        CrW = c2dbl(Data.getdata(Data.FindValue("格构柱的缀板宽", "")))
        Dim dClpH As Double
        dClpH = c2dbl(Data.getdata(Data.FindValue("格构柱的缀板高", "")))
        Dim CrL3 As Double
        ' CrL3 is the batten or lacing spacing in metres. It becomes dL1 for the part 5 forces
        ' and, times 1000, the limb length in the part 4 slenderness.
        CrL3 = c2dbl(Data.getdata(Data.FindValue("格构柱缀板间距", "")))
        'Ri:主肢一个肢的回转半径:mm.
        Dim Ri As Double
        ' Ri is used only in part 4, where the limb spacing is divided by it and it is printed as
        ' the limb radius.
        Ri = yTable.GetModelSteelHuiZhuanY(bj)
        '主肢一个肢的截面面积
        Dim PA As Double
        ' Dividing the table area by 100 gives cm², so the table area is in mm², and A1 = PA×100
        ' below turns it back to mm². For example, 2000 mm² from the table gives PA = 20 cm².
        PA = yTable.GetModelSteelA(bj) / 100

        ' temp holds the stored row after the read-back and is the source for nearly every printed
        ' value in parts 1 to 3.
        Dim temp As String, strArr As String
        Dim StrRow As String

        'AZ:缀条一个肢的截面面积
        Dim AZ As Double
        ' L_Type 0, 2 and 4 are four-limb sections and 1, 3 and 5 are two-limb. Types 2 and 3 use
        ' batten plates and the rest use lacing. Types 4 and 5 lace with round bars written as "Ф"
        ' followed by a diameter.
        If L_Type = 4 Or L_Type = 5 Then
            ' Round bar area in cm² from a diameter in mm: πd²/4 mm² divided by 100. For Ф12 that
            ' is π×144/400 = 1.131 cm². CDbl throws if anything other than the symbol and a number
            ' remains.
            AZ = Math.PI * CDbl(Replace(Type2, "Ф", "")) * CDbl(Replace(Type2, "Ф", "")) / 400
        Else
            ' As with PA, the table area is divided by 100, so in either branch AZ is one lacing
            ' member's area in cm².
            AZ = yTable.GetModelSteelA(Type2) / 100
        End If
        '主肢一个肢的截面惯性矩
        Dim IX0 As Double, IY0 As Double
        ' Dividing by 10000 gives cm⁴, which matches PA in cm² and distances in cm inside A01 and
        ' A02. For example, 1,000,000 from the table becomes 100 cm⁴.
        IX0 = yTable.GetModelSteelGuanXinJu(bj) / 10000
        ' For the two-limb types the table's two axes are swapped, so IX0 takes the Y value. The
        ' four-limb branches below set IY0 equal to IX0. An L_Type outside 0–5 falls to the final
        ' Else branch with IY0 still 0.
        If L_Type = 1 Or L_Type = 3 Or L_Type = 5 Then
            IX0 = yTable.GetModelSteelGuanXinJuY(bj) / 10000
            IY0 = yTable.GetModelSteelGuanXinJu(bj) / 10000
        End If
        'Z0:主肢一个肢的形心距离
        Dim Z0 As Double
        ' Z0 is divided by 10 so the centroid distance is in cm, the same unit as CrB×100/2, from
        ' which it is subtracted.
        Z0 = yTable.GetModelSteelZhongXin(bj) / 10

        ' A01 and A02 are the whole-section inertias about x-x and y-y in cm⁴, stored as fields 10
        ' and 11. ix and iy are the basic slenderness values, stored as fields 12 and 13.
        Dim A01 As Double, A02 As Double
        Dim ix As Double, iy As Double
        Dim Ix1 As Double, Iy1 As Double
        'i1:缀板的回转半径, Iy2:分肢长细比
        Dim i1 As Double, Iy2 As Double
        Dim P2 As Double
        Dim WZ As Double, WY As Double
        Dim Ix1_loc As Double, MaxIx1 As Double, NA01 As Double, Iy1_loc As Double, MaxIy1 As Double, Iz0 As Double

        ' Types 0, 2 and 4 share the same inertia and basic slenderness steps. They differ only in
        ' how the equivalent slenderness Ix1 and Iy1 are formed.
        If L_Type = 0 Then
            IY0 = IX0
            ' This is a parallel-axis sum: each limb adds its own inertia plus PA times the
            ' squared distance from its centroid to the column axis. With IX0 = 100, PA = 20, CrB
            ' = 0.4 m and Z0 = 2 cm, the distance is 20 − 2 = 18 cm and A01 = 4×(100 + 20×324) =
            ' 26320 cm⁴. A 10 m column then gives ix = 1000/√329 ≈ 55.1.
            A01 = 4 * (IX0 + PA * (CrB * 100 / 2 - Z0) ^ 2)
            A02 = 4 * (IY0 + PA * (CrA * 100 / 2 - Z0) ^ 2)
            ' ix and iy are slenderness ratios: length in cm over the radius of gyration √(I/A). A
            ' 10 m column with I/A = 400 cm² gives 1000/20 = 50.
            ix = CrH * 100 / (A01 / (4 * PA)) ^ 0.5
            iy = CrH * 100 / (A02 / (4 * PA)) ^ 0.5
            ' Equivalent slenderness for lacing, where 160 is 40 times the four-limb area factor,
            ' taken over two lacing areas. With ix = 50, PA = 20 and AZ = 2 this is √(2500 + 800)
            ' ≈ 57.4.
            Ix1 = (ix ^ 2 + 160 * PA / (2 * AZ)) ^ 0.5
            Iy1 = (iy ^ 2 + 160 * PA / (2 * AZ)) ^ 0.5
            P2 = 21000
            'φ1x, φ1y:格构柱对x-x、y-y轴的稳定系数.
            WZ = N_A * 1000 / (yTable.Getφ1(Ix1, -1) * 4 * PA * 100)
            ' WZ and WY are N/φA in N/mm², and 4·PA·100 is the four-limb area in mm². N_A = 500
            ' kN, φ = 0.8 and PA = 20 give 500000/(0.8×8000) ≈ 78.1 N/mm², which is later compared
            ' with P1.
            WY = N_A * 1000 / (yTable.Getφ1(Iy1, -1) * 4 * PA * 100)
        ElseIf L_Type = 1 Then
            A01 = 2 * (IX0 + PA * (CrB * 100 / 2 - Z0) ^ 2)
            ' For two-limb types A02 has no distance term, so iy depends only on the limbs' own
            ' IY0 and the column height.
            A02 = 2 * IY0
            ix = CrH * 100 / (A01 / (2 * PA)) ^ 0.5
            iy = CrH * 100 / (A02 / (2 * PA)) ^ 0.5
            ' Two-limb form of the same correction: 54 is 27 times the two-limb area factor.
            Ix1 = (ix ^ 2 + 54 * PA / (2 * AZ)) ^ 0.5
            ' In the two-limb lacing types the y-y slenderness takes no lacing correction.
            Iy1 = iy
            P2 = 21000
            WZ = N_A * 1000 / (yTable.Getφ1(Ix1, -1) * 2 * PA * 100)
            WY = N_A * 1000 / (yTable.Getφ1(Iy1, -1) * 2 * PA * 100)
        ElseIf L_Type = 2 Then
            IY0 = IX0
            A01 = 4 * (IX0 + PA * (CrB * 100 / 2 - Z0) ^ 2)
            A02 = 4 * (IY0 + PA * (CrA * 100 / 2 - Z0) ^ 2)
            ix = CrH * 100 / (A01 / (4 * PA)) ^ 0.5
            iy = CrH * 100 / (A02 / (4 * PA)) ^ 0.5
            ' i1 comes out in metres: CrW and dClpH are in mm and scaled by 1/1000, while CrA is
            ' already in m. Iy2 = CrH/i1 is the limb slenderness that is added in quadrature to ix
            ' and iy.
            i1 = (((CrW / 1000) ^ 2 + (dClpH / 1000) ^ 2) / 48 + 5 * CrA ^ 2 / 8) ^ 0.5
            Iy2 = CrH / i1
            Ix1 = (ix ^ 2 + Iy2 ^ 2) ^ 0.5
            Iy1 = (iy ^ 2 + Iy2 ^ 2) ^ 0.5
            P2 = 21000
            WZ = N_A * 1000 / (yTable.Getφ1(Ix1, -1) * 4 * PA * 100)
            WY = N_A * 1000 / (yTable.Getφ1(Iy1, -1) * 4 * PA * 100)
        ElseIf L_Type = 3 Then
            A01 = 2 * (IX0 + PA * (CrB * 100 / 2 - Z0) ^ 2)
            A02 = 2 * IY0
            ix = CrH * 100 / (A01 / (2 * PA)) ^ 0.5
            iy = CrH * 100 / (A02 / (2 * PA)) ^ 0.5
            ' For the two-limb batten radius, the plate height in m squared over 12 is added to
            ' CrB squared over 4, under the root. With dClpH = 200 mm and CrB = 0.4 m this gives
            ' √(0.04/12 + 0.04) ≈ 0.208 m.
            i1 = ((dClpH / 1000) ^ 2 / 12 + CrB ^ 2 / 4) ^ 0.5
            ' Iy2 divides CrH by i1, both in metres, so it has no unit. For example, 10 m over
            ' 0.208 m gives about 48.
            Iy2 = CrH / i1
            Ix1 = (ix ^ 2 + Iy2 ^ 2) ^ 0.5
            ' For this type the y-y slenderness takes no limb term.
            Iy1 = iy
            P2 = 21000
            WZ = N_A * 1000 / (yTable.Getφ1(Ix1, -1) * 2 * PA * 100)
            WY = N_A * 1000 / (yTable.Getφ1(Iy1, -1) * 2 * PA * 100)
        ElseIf L_Type = 4 Then
            IY0 = IX0
            A01 = 4 * (IX0 + PA * (CrB * 100 / 2 - Z0) ^ 2)
            A02 = 4 * (IY0 + PA * (CrA * 100 / 2 - Z0) ^ 2)
            ix = CrH * 100 / (A01 / (4 * PA)) ^ 0.5
            iy = CrH * 100 / (A02 / (4 * PA)) ^ 0.5
            Ix1 = (ix ^ 2 + 160 * PA / (2 * AZ)) ^ 0.5
            Iy1 = (iy ^ 2 + 160 * PA / (2 * AZ)) ^ 0.5
            P2 = 21000
            WZ = N_A * 1000 / (yTable.Getφ1(Ix1, -1) * 4 * PA * 100)
            WY = N_A * 1000 / (yTable.Getφ1(Iy1, -1) * 4 * PA * 100)
        Else
            A01 = 2 * (IX0 + PA * (CrB * 100 / 2 - Z0) ^ 2)
            A02 = 2 * IY0
            ix = CrH * 100 / (A01 / (2 * PA)) ^ 0.5
            iy = CrH * 100 / (A02 / (2 * PA)) ^ 0.5
            Ix1 = (ix ^ 2 + 54 * PA / (2 * AZ)) ^ 0.5
            Iy1 = iy
            P2 = 21000
            WZ = N_A * 1000 / (yTable.Getφ1(Ix1, -1) * 2 * PA * 100)
            WY = N_A * 1000 / (yTable.Getφ1(Iy1, -1) * 2 * PA * 100)
        End If

        '缀件验算用的数据
        Dim A1 As Double, fd As Double, fy As Double, dL1 As Double
        ' These values feed only part 5, which prints them directly instead of reading them back
        ' from the stored row.
        Dim B1 As Double, V As Double, CosA As Double, N0 As Double, L0 As Double
        Dim RZ As Double, AT As Double, LamT As Double, PhiT As Double
        Dim Sigma As Double, Tau As Double, M0 As Double, V0 As Double
        ' A1 is one limb's area in mm². fd and fy are fixed at 215 and 235, so √(fy/235) is 1 and
        ' V reduces to A·f/85.
        A1 = PA * 100
        fd = 215
        fy = 235
        dL1 = CrL3
        ' Four-limb types take B1 from mdlPublic.Max of the two sides, while the two-limb types
        ' use CrB alone.
        If L_Type = 0 Then
            B1 = mdlPublic.Max(CrA, CrB)
            ' V is in newtons. With A1 = 2000 mm² and four limbs, 4×2000×215/85 ≈ 20235 N; two
            ' limbs give half of that.
            V = 4 * A1 * fd / 85 * (fy / 235) ^ 0.5
            ' B1 and dL1 are both in metres. B1 = 0.4 and dL1 = 0.3 give L0 = 0.5, cosα = 0.8 and
            ' N0 = V/1.6 per diagonal.
            CosA = B1 / Math.Sqrt(B1 ^ 2 + dL1 ^ 2)
            N0 = V / CosA / 2
            L0 = Math.Sqrt(B1 ^ 2 + dL1 ^ 2)
            ' RZ is the lacing radius in mm, and AT is the table area left unscaled, in mm², the
            ' same unit as A1.
            RZ = yTable.GetModelSteelHuiZhuan(Type2)
            AT = yTable.GetModelSteelA(Type2)
            ' L0 is converted to mm to match the table radius RZ.
            LamT = L0 * 1000 / RZ
            PhiT = yTable.GetSteelφ(1, LamT)
            ' Continuing the V example, B1 = 0.4 and dL1 = 0.3 give N0 ≈ 20235/1.6 ≈ 12647 N. With
            ' φ = 0.7 and AT = 500 mm², Sigma is about 36.1 N/mm².
            Sigma = N0 / (PhiT * AT)
        ElseIf L_Type = 1 Then
            B1 = CrB
            V = 2 * A1 * fd / 85 * (fy / 235) ^ 0.5
            CosA = B1 / Math.Sqrt(B1 ^ 2 + dL1 ^ 2)
            N0 = V / CosA / 2
            L0 = Math.Sqrt(B1 ^ 2 + dL1 ^ 2)
            RZ = yTable.GetModelSteelHuiZhuan(Type2)
            AT = yTable.GetModelSteelA(Type2)
            LamT = L0 * 1000 / RZ
            PhiT = yTable.GetSteelφ(1, LamT)
            Sigma = N0 / (PhiT * AT)
        ElseIf L_Type = 2 Then
            B1 = mdlPublic.Max(CrA, CrB)
            V = 4 * A1 * fd / 85 * (fy / 235) ^ 0.5
            ' Batten plate forces come from V: moment M0 = V·l1/4 and shear V0 = V·l1/(2·b1).
            ' Sigma uses the rectangular section modulus bh²/6, and Tau the peak rectangular shear
            ' 3V/(2bh).
            M0 = V * dL1 * 1000 / 4
            V0 = V * dL1 / B1 / 2
            ' With V = 20235 N, dL1 = 0.8 m, B1 = 0.4 m, CrW = 10 mm and dClpH = 200 mm, M0 =
            ' 4,047,000 N·mm. The modulus is 10×200²/6 ≈ 66667 mm³, so Sigma ≈ 60.7 N/mm². V0 =
            ' 20235 N, and Tau = 3×20235/(2×10×200) ≈ 15.2 N/mm².
            Sigma = M0 / (CrW * dClpH ^ 2 / 6)
            Tau = 3 * V0 / (2 * CrW * dClpH)
        ElseIf L_Type = 3 Then
            B1 = CrB
            V = 2 * A1 * fd / 85 * (fy / 235) ^ 0.5
            M0 = V * dL1 * 1000 / 4
            V0 = V * dL1 / B1 / 2
            Sigma = M0 / (CrW * dClpH ^ 2 / 6)
            Tau = 3 * V0 / (2 * CrW * dClpH)
        ElseIf L_Type = 4 Then
            B1 = mdlPublic.Max(CrA, CrB)
            V = 4 * A1 * fd / 85 * (fy / 235) ^ 0.5
            CosA = B1 / Math.Sqrt(B1 ^ 2 + dL1 ^ 2)
            N0 = V / CosA / 2
            L0 = Math.Sqrt(B1 ^ 2 + dL1 ^ 2)
            ' The round bar is in no section table: i = d/4 in mm and A = AZ in mm².
            RZ = CDbl(Replace(Type2, "Ф", "")) / 4
            AT = AZ * 100
            LamT = L0 * 1000 / RZ
            PhiT = yTable.GetSteelφ(1, LamT)
            Sigma = N0 / (PhiT * AT)
        Else
            B1 = CrB
            V = 2 * A1 * fd / 85 * (fy / 235) ^ 0.5
            CosA = B1 / Math.Sqrt(B1 ^ 2 + dL1 ^ 2)
            N0 = V / CosA / 2
            L0 = Math.Sqrt(B1 ^ 2 + dL1 ^ 2)
            RZ = CDbl(Replace(Type2, "Ф", "")) / 4
            AT = AZ * 100
            LamT = L0 * 1000 / RZ
            PhiT = yTable.GetSteelφ(1, LamT)
            Sigma = N0 / (PhiT * AT)
        End If

        '== 写入计算参数 ========================================================
        StrRow = PA & "," & AZ & "," & IX0 & "," & IY0 & "," '第1~第4个参数
        StrRow = StrRow & Z0 & "," & CrA & "," & CrB & "," & CrH & "," '第5~第8个参数
        StrRow = StrRow & P1 & "," & A01 & "," & A02 & "," & ix & "," & iy & "," '第9~第13个参数
        ' Ix1_loc, MaxIx1, NA01, Iy1_loc, MaxIy1 and Iz0 are never assigned in this method and are
        ' written as 0. They still take fields 17, 19, 23, 25, 26 and 30, which keeps the later
        ' positions fixed.
        StrRow = StrRow & Ix1 & "," & Iy1 & "," & P2 & "," & Ix1_loc & "," & WZ & "," & MaxIx1 & "," '第14~第19个参数
        ' Fields 20 and 27 hold stability factors from Getφ1 calls with the same arguments as the
        ' stress lines. Field 21 repeats P1 as the strength that the part 3 checks compare
        ' against.
        StrRow = StrRow & yTable.Getφ1(Ix1, -1) & "," & P1 & "," & N_A & "," & NA01 & "," & WY & "," & Iy1_loc & "," & MaxIy1 & "," '第20~第26个参数
        StrRow = StrRow & yTable.Getφ1(Iy1, -1) & "," & bj & "," & Type2 & "," & Iz0 & "," & L_Type & "," '第27~第31个参数
        ' Fields 32 and 33 hold the batten sizes in metres for printing. i1 and Iy2 stay 0 for
        ' every type except 2 and 3.
        StrRow = StrRow & CrW / 1000 & "," & dClpH / 1000 & "," & i1 & "," & Iy2 '第32~第35个参数

        ' The row is stored under "参数1" and read straight back, so temp holds the values in the
        ' text form that GetSubStr and Val parse.
        Data.SetValue("参数1", StrRow, "")
        temp = Data.getdata(Data.FindValue("参数1", ""))

        ' Part 1 prints the section size, the member choices, the limb properties and the
        ' whole-section inertias.
        WriteT2("1. 格构柱截面的力学特性：", False)

        '求格构柱的截面尺寸
        floattemp = Val(GetSubStr(temp, 6, ","))
        floattemp2 = Val(GetSubStr(temp, 7, ","))
        InsertStringEx("格构柱的截面尺寸为", False)
        ' For two-limb sections the first dimension comes from the limb section name instead.
        ' "[20a" strips to "20" and becomes 20×10/1000 = 0.20 m. Any other leftover character
        ' makes CDbl throw.
        If Val(GetSubStr(temp, 31, ",")) = 1 Or Val(GetSubStr(temp, 31, ",")) = 3 Or Val(GetSubStr(temp, 31, ",")) = 5 Then
            strArr = GetSubStr(temp, 28, ",")
            strArr = Replace(strArr, "[", "")
            strArr = Replace(strArr, "槽钢", "")
            strArr = Replace(strArr, "a", "")
            strArr = Replace(strArr, "b", "")
            strArr = Replace(strArr, "c", "")
            floattemp = CDbl(strArr) * 10 / 1000
        End If
        ' Both sizes are printed to two decimals, so 0.4 appears as "0.40".
        InsertStringEx(Format(floattemp, "###0.00") & "×" & Format(floattemp2, "###0.00") & "m；", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("主肢选用:" & GetSubStr(temp, 28, ",") & "；", False)
        ' Lacing types 0, 1, 4 and 5 name the lacing member from field 29. Types 2, 3 and any
        ' other value print the batten plate size from fields 32 and 33 in metres.
        If Val(GetSubStr(temp, 31, ",")) = 0 Or Val(GetSubStr(temp, 31, ",")) = 1 Or _
            Val(GetSubStr(temp, 31, ",")) = 4 Or Val(GetSubStr(temp, 31, ",")) = 5 Then
            InsertLineStringEx("缀条选用:" & GetSubStr(temp, 29, ",") & "；", False)
        Else
            InsertLineStringEx("缀板选用(m×m):" & Format(c2dbl(GetSubStr(temp, 32, ",")), "0.000") & "×" & Format(c2dbl(GetSubStr(temp, 33, ",")), "0.000"), False)
        End If

        '2-1.主肢的截面力学参数
        floattemp = Val(GetSubStr(temp, 1, ","))
        floattemp2 = Val(GetSubStr(temp, 5, ","))
        floattemp3 = Val(GetSubStr(temp, 3, ","))
        floattemp4 = Val(GetSubStr(temp, 4, ","))
        InsertStringEx("主肢的截面力学参数为 A", False)
        WriteDownNote(0, False)
        InsertStringEx("=" & Format(floattemp, "###0.00") & "cm", False)
        WriteUpNote(2, False)
        InsertStringEx("，Z", False)
        WriteDownNote(0, False)
        InsertStringEx("=" & Format(floattemp2, "###0.00") & "cm，I", False)
        WriteDownNote("x0", False)
        InsertStringEx("=" & Format(floattemp3, "###0.00") & "cm", False)
        WriteUpNote(4, False)
        InsertStringEx("，I", False)
        WriteDownNote("y0", False)
        InsertStringEx("=" & Format(floattemp4, "###0.00") & "cm", False)
        WriteUpNote(4, False)
        InsertStringEx("；", False)
        InsertLineStringEx("", False)

        '2-2.缀条的截面力学参数
        floattemp = Val(GetSubStr(temp, 2, ","))
        If Val(GetSubStr(temp, 31, ",")) = 0 Or Val(GetSubStr(temp, 31, ",")) = 1 Or _
            Val(GetSubStr(temp, 31, ",")) = 4 Or Val(GetSubStr(temp, 31, ",")) = 5 Then
            InsertStringEx("缀条的截面力学参数为 A", False)
            WriteDownNote("t", False)
            InsertStringEx("=" & Format(floattemp, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            InsertStringEx("；", False)
        End If
        InsertLineStringEx("", False)

        '2-3.格构柱截面示意图
        WriteSpace(16, False)
        ' The figure follows the type grouping: 0 and 4 share one picture, 1 and 5 another, and 2
        ' and 3 each have their own. Other values insert no picture.
        If Val(GetSubStr(temp, 31, ",")) = 0 Or Val(GetSubStr(temp, 31, ",")) = 4 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_15.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(temp, 31, ",")) = 1 Or Val(GetSubStr(temp, 31, ",")) = 5 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_12.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(temp, 31, ",")) = 2 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.17.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(temp, 31, ",")) = 3 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.16.BMP", 100, 100, True, False)
        End If
        WriteSpace(20, False)
        InsertStringEx("格构柱截面示意图", False)
        InsertLineStringEx("", False)

        '2-4.格构柱截面对X-X和Y-Y轴的惯性矩
        If Val(GetSubStr(temp, 31, ",")) = 0 Or Val(GetSubStr(temp, 31, ",")) = 2 Or Val(GetSubStr(temp, 31, ",")) = 4 Then
            InsertStringEx("格构柱的y-y轴截面总惯性矩：", False)
            InsertLineStringEx("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_4.BMP", 100, 100, True, False)
        Else
            InsertStringEx("格构柱的y-y轴截面总惯性矩：", False)
            InsertLineStringEx("", False)
            WriteSpace(16, False)
            WriteZWL_U_D("I&y& = 2I&y0&", True, False)
        End If

        InsertStringEx("格构柱的x-x轴截面总惯性矩：", False)
        InsertLineStringEx("", False)
        WriteSpace(16, False)
        ' The x-x picture is chosen with the same four-limb and two-limb split.
        If Val(GetSubStr(temp, 31, ",")) = 0 Or Val(GetSubStr(temp, 31, ",")) = 2 Or Val(GetSubStr(temp, 31, ",")) = 4 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_5.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_11.BMP", 100, 100, True, False)
        End If
        InsertStringEx("经过计算得到：", False)
        InsertLineStringEx("", False)
        If Val(GetSubStr(temp, 31, ",")) = 0 Or Val(GetSubStr(temp, 31, ",")) = 2 Or Val(GetSubStr(temp, 31, ",")) = 4 Then
            WriteSpace(12, False)
            InsertStringEx("I", False)
            WriteDownNote("x", False)
            ' Field 10 is A01. The sum printed beside it is built from rounded copies of fields 3,
            ' 1, 7 and 5, so the two can differ in the last digit.
            floattemp = Val(GetSubStr(temp, 10, ","))
            ' Under Option Strict Off, the string from Format is turned back into a number before
            ' ×100. The printed size is therefore CrB rounded to two decimals and then scaled to
            ' cm. The x-x sum uses field 7 (CrB), matching A01.
            InsertStringEx("=4×[" & Format(c2dbl(GetSubStr(temp, 3, ",")), "0.00") & "+" & Format(c2dbl(GetSubStr(temp, 1, ",")), "0.00") & "×(" & Format(c2dbl(GetSubStr(temp, 7, ",")), "0.00") * 100 & "/2-" & Format(c2dbl(GetSubStr(temp, 5, ",")), "0.00") & ")", False)
            WriteUpNote("2", False)
            InsertStringEx("]", False)
            InsertStringEx("=" & Format(floattemp, "###0.00") & "cm", False)
            WriteUpNote(4, False)
            InsertStringEx("；", False)
            InsertLineStringEx("", False)

            WriteSpace(12, False)
            InsertStringEx("I", False)
            WriteDownNote("y", False)
            ' The y-y line uses field 4 for IY0 and field 6 for CrA, as A02 does for the four-limb
            ' types, and field 11 gives the total.
            floattemp = Val(GetSubStr(temp, 11, ","))
            InsertStringEx("=4×[" & Format(c2dbl(GetSubStr(temp, 4, ",")), "###0.00") & "+" & Format(c2dbl(GetSubStr(temp, 1, ",")), "###0.00") & "×(" & Format(c2dbl(GetSubStr(temp, 6, ",")), "###0.00") * 100 & "/2-" & Format(c2dbl(GetSubStr(temp, 5, ",")), "###0.00") & ")", False)
            WriteUpNote("2", False)
            InsertStringEx("]", False)
            InsertStringEx("=" & Format(floattemp, "###0.00") & "cm", False)
            WriteUpNote(4, False)
            InsertStringEx("；", False)
            InsertLineStringEx("", False)
        Else
            WriteSpace(12, False)
            InsertStringEx("I", False)
            WriteDownNote("x", False)
            ' Two-limb types print the x-x sum with 2× and the same fields 3, 1, 7 and 5.
            floattemp = Val(GetSubStr(temp, 10, ","))
            InsertStringEx("=2×[" & Format(c2dbl(GetSubStr(temp, 3, ",")), "###0.00") & "+" & Format(c2dbl(GetSubStr(temp, 1, ",")), "###0.00") & "×(" & Format(c2dbl(GetSubStr(temp, 7, ",")), "###0.00") * 100 & "/2-" & Format(c2dbl(GetSubStr(temp, 5, ",")), "###0.00") & ")", False)
            WriteUpNote("2", False)
            InsertStringEx("]", False)
            InsertStringEx("=" & Format(floattemp, "###0.00") & "cm", False)
            WriteUpNote(4, False)
            InsertStringEx("；", False)
            InsertLineStringEx("", False)

            '计算总惯性矩
            floattemp = Val(GetSubStr(temp, 11, ","))
            WriteZWL_U_D("I&y&=2×" & Format(Val(GetSubStr(temp, 4, ",")), "0.000") & "=" & Format(floattemp, "0.000") & "cm#4#；", True, False)
        End If

        '3. 格构柱的长细比计算
        InsertLineStringEx("", False)
        ' Part 2 prints the basic slenderness, the limb slenderness for batten types 2 and 3, and
        ' the equivalent slenderness.
        WriteT2("2. 格构柱的长细比计算：", False)
        InsertLineStringEx("", False)
        InsertStringEx("格构柱主肢的长细比计算公式：", False)
        InsertLineStringEx("", False)
        WriteSpace(16, False)
        ' The formula picture uses the same four-limb and two-limb split as the inertia pictures.
        If Val(GetSubStr(temp, 31, ",")) = 0 Or Val(GetSubStr(temp, 31, ",")) = 2 Or Val(GetSubStr(temp, 31, ",")) = 4 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_7.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_14.BMP", 100, 100, True, False)
        End If

        '3-2 写入长细比计算数据内容
        floattemp = Val(GetSubStr(temp, 8, ","))
        InsertStringEx("其中 H ── 格构柱的计算长度，取" & Format(floattemp, "###0.00") & "m；", False)
        InsertLineStringEx("", False)
        floattemp = Val(GetSubStr(temp, 10, ","))
        floattemp2 = Val(GetSubStr(temp, 11, ","))
        InsertStringEx("     I ── 格构柱的截面惯性矩，取,I", False)
        WriteDownNote("x", False)
        InsertStringEx("=" & Format(floattemp, "###0.00") & "cm", False)
        WriteUpNote("4", False)
        InsertStringEx("，I", False)
        WriteDownNote("y", False)
        InsertStringEx("=" & Format(floattemp2, "###0.00") & "cm", False)
        WriteUpNote("4", False)
        InsertStringEx("；", False)
        InsertLineStringEx("", False)

        floattemp = Val(GetSubStr(temp, 1, ","))
        InsertStringEx("     A", False)
        WriteDownNote("0", False)
        InsertStringEx(" ── 一个主肢的截面面积，取" & Format(floattemp, "###0.00") & "cm", False)
        WriteUpNote("2", False)
        InsertStringEx("。", False)
        InsertLineStringEx("", False)

        '3-3.格构柱的长细比计算结果
        floattemp = Val(GetSubStr(temp, 12, ","))
        floattemp2 = Val(GetSubStr(temp, 13, ","))
        InsertStringEx("经过计算得到", False)
        ' In this method the InsertLaDing call with 7 comes before each slenderness symbol, and
        ' the call with 5 comes before each stability factor symbol.
        PowerBmp.InsertLaDing(app.path() & "/", 7, False)
        WriteDownNote("x", False)
        InsertStringEx("=" & Format(floattemp, "###0.00"), False)
        InsertStringEx(",", False)
        PowerBmp.InsertLaDing(app.path() & "/", 7, False)
        WriteDownNote("y", False)
        InsertStringEx("=" & Format(floattemp2, "###0.00"), False)
        InsertLineStringEx("。", False)
        InsertLineStringEx("", False)

        '3-3-1.1-1轴的长细比计算公式
        If Val(GetSubStr(temp, 31, ",")) = 2 Then
            InsertLineStringEx("格构柱分肢对最小刚度轴1-1的长细比计算公式:", False)
            WriteSpaceEx(14, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.6.BMP", 100, 100, True, False)
            WriteSpaceEx(14, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.4.BMP", 100, 100, True, False)

            InsertLineStringEx("其中 b ── 缀板厚度，取 b=" & Format(c2dbl(GetSubStr(temp, 32, ",")), "###0.000") & "m。", False)
            WriteSpace(13, False)
            InsertLineStringEx("h ── 缀板长度，取 h=" & Format(c2dbl(GetSubStr(temp, 33, ",")), "###0.000") & "m。", False)
            WriteSpace(13, False)
            InsertStringEx("a", False)
            WriteDownNote("1", False)
            InsertStringEx("── 格构架截面长，取 a", False)
            WriteDownNote("1", False)
            InsertLineStringEx("=" & Format(Val(GetSubStr(temp, 6, ",")), "###0.000") & "m。", False)
            InsertStringEx("经过计算得 i", False)
            WriteDownNote("1", False)
            InsertStringEx("=[(" & Format(Val(GetSubStr(temp, 32, ",")), "0.000"), False)
            WriteUpNote("2", False)
            InsertStringEx("+" & Format(Val(GetSubStr(temp, 33, ",")), "0.000"), False)
            WriteUpNote("2", False)
            InsertStringEx(")/48+", False)
            InsertStringEx("5×" & Format(Val(GetSubStr(temp, 6, ",")), "0.000"), False)
            WriteUpNote("2", False)
            InsertStringEx("/8]", False)
            WriteUpNote("0.5", False)
            InsertLineStringEx("=" & Format(Val(GetSubStr(temp, 34, ",")), "0.000") & "m。", False)

            WriteSpace(20, False)
            PowerBmp.InsertLaDing(app.path() & "/", 7, False)
            WriteDownNote("1", False)
            InsertStringEx("=" & Format(Val(GetSubStr(temp, 8, ",")), "0.00"), False)
            InsertStringEx("/" & Format(Val(GetSubStr(temp, 34, ",")), "0.00"), False)
            InsertLineStringEx("=" & Format(Val(GetSubStr(temp, 35, ",")), "0.00") & "。", False)
        ElseIf Val(GetSubStr(temp, 31, ",")) = 3 Then
            InsertLineStringEx("分肢对最小刚度轴1-1的长细比计算公式:", False)
            WriteSpaceEx(14, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.5.BMP", 100, 100, True, False)
            WriteSpaceEx(14, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.6.BMP", 100, 100, True, False)

            InsertLineStringEx("其中 h ── 缀板长度，取 h=" & Format(Val(GetSubStr(temp, 33, ",")), "###0.00") & "m。", False)
            WriteSpace(13, False)
            InsertStringEx("b", False)
            WriteDownNote("1", False)
            InsertStringEx("── 格构架截面宽，取 b", False)
            WriteDownNote("1", False)
            InsertLineStringEx("=" & Format(Val(GetSubStr(temp, 7, ",")), "###0.00") & "m。", False)
            InsertStringEx("经过计算得 i", False)
            WriteDownNote("1", False)
            InsertStringEx("=(" & Format(Val(GetSubStr(temp, 33, ",")), "0.000"), False)
            WriteUpNote("2", False)
            InsertStringEx("/12+" & Format(Val(GetSubStr(temp, 7, ",")), "0.000"), False)
            WriteUpNote("2", False)
            InsertStringEx("/4)", False)
            WriteUpNote("0.5", False)
            InsertLineStringEx("=" & Format(Val(GetSubStr(temp, 34, ",")), "0.000") & "m。", False)

            WriteSpace(20, False)
            PowerBmp.InsertLaDing(app.path() & "/", 7, False)
            WriteDownNote("1", False)
            InsertStringEx("=" & Format(c2dbl(GetSubStr(temp, 8, ",")), "0.00"), False)
            InsertStringEx("/" & Format(c2dbl(GetSubStr(temp, 34, ",")), "0.00"), False)
            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(temp, 35, ",")), "0.00") & "。", False)
        End If

        '3-4.换算长细比
        InsertStringEx("换算长细比计算公式：", False)
        InsertLineStringEx("", False)
        WriteSpace(16, False)
        ' Types 0 and 4 share one picture, types 1 and 5 share another, and types 2 and 3 use the
        ' same batten picture. Any other value inserts none.
        If Val(GetSubStr(temp, 31, ",")) = 0 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_8.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(temp, 31, ",")) = 1 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_13.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(temp, 31, ",")) = 2 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.3.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(temp, 31, ",")) = 3 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.3.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(temp, 31, ",")) = 4 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_8.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(temp, 31, ",")) = 5 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_13.BMP", 100, 100, True, False)
        End If
        ' The area definitions are shown only for lacing types. Inside this block the inner test
        ' prints 4× for types 0 and 4 and 2× for the others.
        If Val(GetSubStr(temp, 31, ",")) = 0 Or Val(GetSubStr(temp, 31, ",")) = 1 Or _
            Val(GetSubStr(temp, 31, ",")) = 4 Or Val(GetSubStr(temp, 31, ",")) = 5 Then
            floattemp = Val(GetSubStr(temp, 1, ","))
            If Val(GetSubStr(temp, 31, ",")) = 0 Or Val(GetSubStr(temp, 31, ",")) = 2 Or Val(GetSubStr(temp, 31, ",")) = 4 Then
                InsertStringEx("其中 A ── 格构柱横截面的毛截面面积，取4×" & Format(floattemp, "###0.00") & "cm", False)
            Else
                InsertStringEx("其中 A ── 格构柱横截面的毛截面面积，取2×" & Format(floattemp, "###0.00") & "cm", False)
            End If
            WriteUpNote("2", False)
            InsertStringEx("；", False)
            InsertLineStringEx("", False)
            ' Field 2 is AZ. It is printed as 2× because the lacing correction divides by 2·AZ.
            floattemp = Val(GetSubStr(temp, 2, ","))
            InsertStringEx("     A", False)
            WriteDownNote("1", False)
            InsertStringEx(" ── 格构柱横截面所截垂直于x-x轴或y-y轴的毛截面面积，取2×" & Format(floattemp, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            InsertStringEx("；", False)
            InsertLineStringEx("", False)
        End If
        ' Fields 14 and 15 are the equivalent slenderness values Ix1 and Iy1, which drive the
        ' stability factors and the limit checks.
        floattemp = Val(GetSubStr(temp, 14, ","))
        floattemp2 = Val(GetSubStr(temp, 15, ","))
        InsertStringEx("经过计算得到", False)
        PowerBmp.InsertLaDing(app.path() & "/", 7, False)
        WriteDownNote("kx", False)
        InsertStringEx("=" & Format(floattemp, "###0.00"), False)
        InsertStringEx(",", False)
        PowerBmp.InsertLaDing(app.path() & "/", 7, False)
        WriteDownNote("ky", False)
        InsertStringEx("=" & Format(floattemp2, "###0.00"), False)
        InsertLineStringEx("。", False)
        InsertLineStringEx("", False)

        '格构柱整体稳定性计算
        WriteT2("3. 格构柱的整体稳定性计算：", False)
        InsertLineStringEx("", False)
        InsertStringEx("格构柱在弯矩作用平面内的整体稳定性计算公式：", False)
        InsertLineStringEx("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_9.BMP", 100, 100, True, False)
        ' Field 22 is N_A, the axial force in kN.
        InsertStringEx("其中 N ── 轴心压力的计算值(kN)；取 N=" & Format(c2dbl(GetSubStr(temp, 22, ",")), "###0.00") & "kN", False)
        InsertLineStringEx("；", False)
        '某个肢的截面积
        floattemp = Val(GetSubStr(temp, 1, ","))
        WSpace(3, False)
        If Val(GetSubStr(temp, 31, ",")) = 0 Or Val(GetSubStr(temp, 31, ",")) = 2 Or Val(GetSubStr(temp, 31, ",")) = 4 Then
            WriteS_U_D("A── 格构柱横截面的毛截面面积，取4×" & Format(floattemp, "###0.00") & "cm#2#；", True, False)
        Else
            WriteS_U_D("A── 格构柱横截面的毛截面面积，取2×" & Format(floattemp, "###0.00") & "cm#2#；", True, False)
        End If
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.path() & "/", 5, False)
        InsertStringEx("── 轴心受压构件弯矩作用平面内的稳定系数；", False)
        InsertLineStringEx("", False)

        floattemp = Val(GetSubStr(temp, 14, ","))
        ' Field 20 is the x-x stability factor, written earlier from Ix1.
        floattemp2 = Val(GetSubStr(temp, 20, ","))

        InsertLineStringEx("", False)
        InsertStringEx("根据换算长细比 ", False)
        PowerBmp.InsertLaDing(app.path() & "/", 7, False)
        ' Ix1 is reloaded from field 14. The limb check in part 4 compares against it together
        ' with Iy1.
        Ix1 = Val(GetSubStr(temp, 14, ","))
        WriteDownNote("0x", False)
        InsertStringEx("=" & Format(floattemp, "###0.000"), False)
        ' The limit is strict: a value of exactly 120 prints ">120" and fails.
        If floattemp < 120 Then
            InsertStringEx("≤120", False)
            WriteW("    X方向长细比验算满足要求! ", True, True, False)
        Else
            InsertStringEx(">120", False)
            WriteW("    X方向长细比验算不满足要求! ", False, True, True)
            ' Each failing check clears gblnOpt, and nothing here sets it back to True, so a
            ' single failure marks the whole report.
            gblnOpt = False
        End If
        ' The Y check mirrors the X check, using field 15 and the same strict limit of 120.
        WriteZW_U_D("                λ&0y&=" & Format(c2dbl(GetSubStr(temp, 15, ",")), "0.000"), False, False)
        If c2dbl(GetSubStr(temp, 15, ",")) < 120 Then
            InsertStringEx("≤120", False)
            WriteW("    Y方向长细比验算满足要求! ", True, True, False)
        Else
            InsertStringEx(">120", False)
            WriteW("    Y方向长细比验算不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        InsertStringEx("查《钢结构设计标准》得到", False)
        PowerBmp.InsertLaDing(app.path() & "/", 5, False)
        WriteDownNote("x", False)
        InsertStringEx("=" & Format(floattemp2, "###0.00"), False)
        InsertStringEx(",", False)
        PowerBmp.InsertLaDing(app.path() & "/", 5, False)
        WriteDownNote("y", False)
        ' Field 27 is the y-y stability factor.
        InsertStringEx("=" & Format(c2dbl(GetSubStr(temp, 27, ",")), "###0.00"), False)
        InsertStringEx("。", False)
        InsertLineStringEx("", False)

        '设计强度与 N/φA 比较
        floattemp = Val(GetSubStr(temp, 21, ","))
        floattemp5 = Val(GetSubStr(temp, 18, ","))
        ' A value equal to the design strength counts as passing. Both sides come from Single
        ' values.
        If c2dbl(CStr(floattemp5)) > c2dbl(CStr(floattemp)) Then
            WriteW("经过计算得到 X方向的强度值为 N/φA=" & Format(floattemp5, "0.00") & "N/mm#2#，大于设计强度" & floattemp & "N/mm#2#,所以不满足要求!", False, True, True)
            gblnOpt = False
        Else
            WriteW("经过计算得到 X方向的强度值为 N/φA=" & Format(floattemp5, "0.00") & "N/mm#2#，不大于设计强度" & floattemp & "N/mm#2#,所以满足要求!", True, True, False)
        End If

        ' Field 24 is WY, which is checked against the same field 21 strength.
        If c2dbl(GetSubStr(temp, 24, ",")) > c2dbl(CStr(floattemp)) Then
            WriteW("Y方向的强度值为 N/φA=" & Format(c2dbl(GetSubStr(temp, 24, ",")), "0.00") & "N/mm#2#，大于设计强度" & floattemp & "N/mm#2#,所以不满足要求! ", False, True, True)
            gblnOpt = False
        Else
            WriteW("Y方向的强度值为 N/φA=" & Format(c2dbl(GetSubStr(temp, 24, ",")), "0.00") & "N/mm#2#，不大于设计强度" & floattemp & "N/mm#2#,,所以满足要求! ", True, True, False)
        End If

        InsertLineStringEx("", False)

        '格构分肢的长细比验算
        Dim dLam As Double
        ' Limb slenderness is the spacing CrL3, converted from m to mm, over the limb radius Ri in
        ' mm. 0.8 m with Ri = 20 mm gives 40.
        dLam = CrL3 * 1000 / Ri
        WriteT2("4. 格构分肢的长细比验算：", False)
        ' Ri is printed exactly as read from the table, with no rounding.
        WriteZW("由于格构形式采用" & ty & "，分肢选取" & bj & "，其回转半径i=" & Ri & "mm。", True, False)
        WriteZWL_U_D("   λ&1&=L/i=" & CrL3 * 1000 & "/" & Ri & "=" & Format(dLam, "0.00"), True, False)
        ' Batten types 2 and 3 use half of the larger equivalent slenderness, and all other types
        ' use 0.7 of it.
        If L_Type = 2 Or L_Type = 3 Then
            WriteZWL_U_D("   0.5λ&0max& = 0.5max(λ&0x&,λ&0y&)=" & Format(0.5 * mdlPublic.Max(Ix1, Iy1), "0.00"), True, False)
            ' Batten types need λ1 strictly below both 0.5·λ0max and 40. Exactly 40 fails here,
            ' while the lacing branch below accepts it.
            If dLam < 0.5 * mdlPublic.Max(Ix1, Iy1) And dLam < 40 Then
                WriteS_U_D("   λ&1& ≤ 0.5×λ&0max&,且小于等于40", True, False)
                WriteW("      分肢长细比验算满足要求! ", True, True, False)
            Else
                ' Only one reason is printed, and exceeding the ratio takes precedence over
                ' exceeding 40.
                If dLam > 0.5 * mdlPublic.Max(Ix1, Iy1) Then
                    WriteS_U_D("   λ&1& > 0.5×λ&0max&", True, False)
                Else
                    WriteS_U_D("   λ&1& > 40", True, False)
                End If
                WriteW("      分肢长细比验算不满足要求! ", False, True, True)
                gblnOpt = False
            End If
        Else
            WriteZWL_U_D("   0.7λ&0max& = 0.7max(λ&0x&,λ&0y&)=" & Format(0.7 * mdlPublic.Max(Ix1, Iy1), "0.00"), True, False)
            ' As a worked case, Ix1 = 57.4 and Iy1 = 50 give 0.7×57.4 ≈ 40.18, so dLam = 40 passes
            ' both tests. Under the batten rule the limit would be 0.5×57.4 = 28.7, and 40 would
            ' fail on the ratio.
            If dLam <= 0.7 * mdlPublic.Max(Ix1, Iy1) And dLam <= 40 Then
                WriteS_U_D("   λ&1& ≤ 0.7×λ&0max&,且小于等于40", True, False)
                WriteW("      分肢长细比验算满足要求! ", True, True, False)
            Else
                If dLam > 0.7 * mdlPublic.Max(Ix1, Iy1) Then
                    WriteS_U_D("   λ&1& > 0.7×λ&0max&", True, False)
                Else
                    WriteS_U_D("   λ&1& > 40", True, False)
                End If
                WriteW("      分肢长细比验算不满足要求! ", False, True, True)
                gblnOpt = False
            End If
        End If

        '缀板或缀条验算
        WriteT2("5. 格构柱缀板(条)验算：", False)
        ' Part 5 prints from the locals V, M0, V0, Sigma, Tau, N0, CosA, L0, RZ, AT, LamT and
        ' PhiT, not from the stored row, so it does not depend on the field indexes.
        WriteZWL_U_D("格构式轴心受压构件剪力V值可认为沿构件全长不变，且由于承受该剪力的缀件面分担，其值应按下列公式计算：", True, False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_16.png", 100, 100, True, False)
        WriteZWL_U_D("式中：V--格构式轴心受压构件剪力(kN)；", True, False)
        WriteZWL_U_D("      A--格构式钢柱分肢的毛截面面积之和，四肢时A=4A&0&,双肢时A=2A&0&；", True, False)
        WriteZWL_U_D("      A&0&--格构式钢柱分肢的截面面积（mm#2#）；", True, False)
        WriteZWL_U_D("      f--钢材的抗拉、抗压和抗弯强度设计值（N/mm#2#）。", True, False)
        ' The 4× or 2× printed here matches the limb count used for V in the branches above.
        If L_Type = 0 Or L_Type = 2 Or L_Type = 4 Then
            WriteZWL_U_D("   V = 4×" & Format(A1, "0.000") & "×" & Format(fd, "0.000") & "/85 × (" & Format(fy, "0.000") & "/235)^0.5 = " & Format(V, "0.000") & "N", True, False)
        Else
            WriteZWL_U_D("   V = 2×" & Format(A1, "0.000") & "×" & Format(fd, "0.000") & "/85 × (" & Format(fy, "0.000") & "/235)^0.5 = " & Format(V, "0.000") & "N", True, False)
        End If
        ' Batten types print the plate bending and shear checks, and every other type prints the
        ' diagonal lacing check.
        If L_Type = 2 Or L_Type = 3 Then
            WriteZWL_U_D("缀板应按受弯构件设计，弯矩和剪力值应按下列公式计算：", True, False)
            WriteZWL_U_D("      M&0& = Vl&1&/4 ,  V&0& = Vl&1&/(2b&1&)", True, False)
            WriteZWL_U_D("式中：M&0&--单个缀板承受的弯矩(kN.m)；", True, False)
            WriteZWL_U_D("      V&0&--单个缀板承受的剪力(kN)；", True, False)
            WriteZWL_U_D("      b&1&--分肢型钢形心轴之间的距离(m)；", True, False)
            WriteZWL_U_D("      l&1&--格构柱钢柱的一个节间长度，即相邻缀板轴线距离（m）。", True, False)
            ' dL1 is in metres, so the ×1000 gives M0 in N·mm. V0 uses the ratio dL1/B1 and stays
            ' in newtons.
            WriteZWL_U_D("  M&0& = " & Format(V, "0.000") & "×" & Format(dL1, "0.000") & "×1000/4 = " & Format(M0, "0.000") & "N.mm", True, False)
            WriteZWL_U_D("  V&0& = " & Format(V, "0.000") & "×" & Format(dL1, "0.000") & "/(2×" & Format(B1, "0.000") & ") = " & Format(V0, "0.000") & "N", True, False)
            WriteZWL_U_D("  σ=M&0&/W = " & Format(M0, "0.000") & "/(" & Format(CrW, "0.000") & "×" & Format(dClpH, "0.000") & "#2#/6) = " & Format(Sigma, "0.000") & "N/mm2", True, False)
            WriteZWL_U_D("  τ=3V&0&/2bh = 3×" & Format(V0, "0.000") & "/(2×" & Format(CrW, "0.000") & "×" & Format(dClpH, "0.000") & ") = " & Format(Tau, "0.000") & "N/mm2", True, False)
            ' The limits are fixed at 215 N/mm² for bending and 170 N/mm² for shear, and both
            ' comparisons are strict.
            If Sigma < 215 Then
                WriteW("  σ < 215 N/mm2，缀板抗弯强度验算满足要求! ", True, True, False)
            Else
                WriteW("  σ > 215 N/mm2，缀板抗弯强度验算不满足要求! ", False, True, True)
                gblnOpt = False
            End If
            If Tau < 170 Then
                WriteW("  τ < 170 N/mm2，缀板抗剪强度验算满足要求! ", True, True, False)
            Else
                WriteW("  τ > 170 N/mm2，缀板抗剪强度验算不满足要求! ", False, True, True)
                gblnOpt = False
            End If
        Else
            WriteZWL_U_D("斜缀条应按轴心受压构件设计，轴心压力值应按下式计算：", True, False)
            WriteZWL_U_D("      N&0& = V/2cosα", True, False)
            WriteZWL_U_D("式中：N&0&--单个斜缀条承受的轴向压力(kN)；", True, False)
            WriteZWL_U_D("      α--斜缀条和水平面的夹角(°)。", True, False)
            WriteZWL_U_D("  N&0& = " & Format(V, "0.000") & "/(2×" & Format(CosA, "0.000") & ") = " & Format(N0, "0.000") & "N", True, False)
            ' cosα and L0 are printed from B1 and dL1 in metres. λ then uses L0×1000 to match RZ
            ' in mm.
            WriteZWL_U_D("  cosα = " & Format(B1, "0.000") & "/(" & Format(B1, "0.000") & "#2# + " & Format(dL1, "0.000") & "#2#)#0.5# = " & Format(CosA, "0.000") & "", True, False)
            WriteZWL_U_D("  L&0& = (" & Format(B1, "0.000") & "#2# + " & Format(dL1, "0.000") & "#2#)#0.5# = " & Format(L0, "0.000") & "m", True, False)
            ' For round bars RZ is the diameter over 4 and AT is AZ×100, so these lines print
            ' computed values rather than table entries.
            WriteZWL_U_D("  查表得 i = " & Format(RZ, "0.000") & "mm，A=" & Format(AT, "0.000") & "mm#2#", True, False)
            WriteZWL_U_D("  λ = " & Format(L0, "0.000") & "×1000/" & Format(RZ, "0.000") & " = " & Format(LamT, "0.000") & "", True, False)
            WriteZWL_U_D("  查表得 φ = " & Format(PhiT, "0.000") & "", True, False)
            WriteZWL_U_D("  σ=N&0&/φA = " & Format(N0, "0.000") & "/(" & Format(PhiT, "0.000") & "×" & Format(AT, "0.000") & ") = " & Format(Sigma, "0.000") & "N/mm2", True, False)
            ' This uses the same fixed 215 N/mm² as the batten bending check, with a strict
            ' comparison.
            If Sigma < 215 Then
                WriteW("  σ < 215 N/mm2，斜缀条受压稳定性验算满足要求! ", True, True, False)
            Else
                WriteW("  σ > 215 N/mm2，斜缀条受压稳定性验算不满足要求! ", False, True, True)
                gblnOpt = False
            End If
        End If
    End Sub
End Class
