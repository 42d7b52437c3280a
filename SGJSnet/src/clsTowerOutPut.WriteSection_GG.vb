' Checks a lattice steel column and writes the calculation report into the rich-text control on
' frmTestMyControl. WriteSection_GG reads the column parameters from Data, or uses built-in
' defaults when they are absent. The section type code intSt picks the formulas for four-limb or
' two-limb columns with lacing bars or battens. It works out section properties, converted
' slenderness, overall stability, limb slenderness and lacing or batten stresses, then stores the
' main results as one comma-joined "参数1" value in Data and reads that string back to fill the
' report. Every failed check sets the shared flag gblnOpt to False; nothing here sets it back to
' True.
Option Strict Off
Option Explicit On
Imports DevExpress.Utils
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math

Partial Public Class clsTowerOutPut
    Inherits ClsBK

    '---------------------------------------------------
    '函数：WriteSection_GG
    '功能：将计算结果写入到RichEdit中
    '输入：落地格构柱的杆件内力
    '输出：有
    '-----------------------------------------------------
    Private Sub WriteSection_GG(ByVal Qmax As Double, Optional ByVal fd_ChengTai As Double = 0)
        Dim D As Double
        Dim A As Double
        Dim A0 As Double
        Dim a1 As Double
        Dim b1 As Double
        Dim HX As Double
        Dim Sl As Double
        Dim T As Double
        Dim H As Double
        Dim Imin As Double
        Dim Ed As Double
        Dim B01 As Double
        Dim W As Double
        Dim Sn As Double
        Dim sMaxX As Double
        Dim sMaxY As Double
        Dim sx As Single, sy As Single, I2 As Single

        Dim w2 As Single, B2 As Single

        Dim i As Double
        Dim i1 As Double
        Dim Imax As Double
        Dim lamdax As Double
        Dim LAMday As Double
        Dim ls As Double
        Dim L0 As Double
        Dim W0 As Double
        Dim lamda As Double
        Dim Fymax As Double
        Dim Ms As Double
        Dim h_b As Double
        Dim phi As Double
        Dim sTmp As String
        Dim strPara As String
        Dim intSt As Long
        Dim fMax As Double

        Dim strTmp As String
        Dim sigma As Double
        Dim Q As Double
        Dim Ss As Double
        ' Qmax is the axial force in kN. Each stress formula below multiplies it by 1000 to get
        ' newtons.
        Q = Qmax
        Dim zhuzhihuizhuanxing As String
        Dim xiewanxing As String

        Dim M As Double, Kz_h As Double
        Dim lamda1 As Double, i_h As Double, xita_h As Double
        Dim Ft As Double, Fz As Double, V As Double, V0 As Double, N0 As Double
        Dim Ix0 As Double, Iy0 As Double, Z0 As Double, m1 As Double, a2 As Double
        Dim Txzmax As Double, Txzmax2 As Double

        ' FindValue returns -1 when the key is absent. In that case a default four-limb angle
        ' column with lacing bars (type 0) is used: length 5 m, f = 215, section 0.4 × 0.4 m,
        ' batten 5 × 40 and spacing 0.4 m.
        If Data.FindValue("格构柱的主肢类型", "") = -1 Then
            zhuzhihuizhuanxing = "角钢+角钢缀条"
            intSt = 0
            sTmp = "10号角钢b×d×r=100×8×12mm"
            xiewanxing = "10号角钢b×d×r=100×8×12mm"
            D = 5
            fMax = 215
            a1 = 0.4
            HX = 0.4
            T = 5
            H = 40
            a2 = 0.4
        Else
            ' The stored section type must be numeric for CLng. Types 0, 2 and 4 are handled as
            ' four-limb sections and 1, 3 and 5 as two-limb sections; 0, 1, 4 and 5 use lacing
            ' bars and 2 and 3 use battens.
            intSt = CLng(Data.getdata(Data.FindValue("格构柱的主肢类型", "")))

            zhuzhihuizhuanxing = Data.getdata(Data.FindValue("格构柱的主肢类型s", ""))
            sTmp = Data.getdata(Data.FindValue("格构柱的主肢截面", ""))
            xiewanxing = Data.getdata(Data.FindValue("格构柱的缀条截面", ""))
            ' D is the column length in m, a1 and HX are the section sides in m, T and H are the
            ' batten sizes in mm (the report shows them divided by 1000 as metres), and a2 is the
            ' panel spacing in m.
            D = c2dbl(Data.getdata(Data.FindValue("格构柱格构柱高", "")))
            fMax = c2dbl(Data.getdata(Data.FindValue("格构柱强度设计", "")))
            a1 = c2dbl(Data.getdata(Data.FindValue("格构柱截面尺寸a", "")))
            HX = c2dbl(Data.getdata(Data.FindValue("格构柱截面尺寸b", "")))
            T = c2dbl(Data.getdata(Data.FindValue("格构柱的缀板宽", "")))
            H = c2dbl(Data.getdata(Data.FindValue("格构柱的缀板高", "")))
            a2 = c2dbl(Data.getdata(Data.FindValue("格构柱缀板间距", "")))
        End If
        '分肢的回转半径
        i = yTable.GetModelSteelHuiZhuanY(sTmp)
        ' Lengthens the column by 2 m plus half of fd_ChengTai before any slenderness uses D. For
        ' example, D = 5 and fd_ChengTai = 1.2 give 5 + 2 + 0.6 = 7.6 m. The report prints this
        ' value as the effective length H, from the cap centre to 2 m into the pile.
        D = D + 2 + fd_ChengTai / 2

        ' Table area divided by 100. The report labels A in cm², and A0 = A*100 later brings it
        ' back to mm² for the N/mm² stresses.
        A = yTable.GetModelSteelA(sTmp) / 100

        '计算缀条的截面积
        If intSt = 4 Or intSt = 5 Then
            ' For round-bar lacing (types 4 and 5) the lacing text, with "Ф" removed, must parse
            ' as the bar diameter d. πd²/400 is πd²/4 scaled by the same 1/100 used for table
            ' areas, so d = 20 gives about 3.142.
            Ft = PI * CDbl(Replace(xiewanxing, "Ф", "")) * CDbl(Replace(xiewanxing, "Ф", "")) / 400
        Else
            Ft = yTable.GetModelSteelA(xiewanxing) / 100
        End If

        ' Inertia is divided by 10000 to match the cm-based A and Z0.
        Ix0 = yTable.GetModelSteelGuanXinJu(sTmp) / 10000
        ' For two-limb types 1, 3 and 5 the two table inertias are swapped. The limb's Y-axis
        ' value then feeds Ix0, the term that gets the parallel-axis offset, and the plain value
        ' becomes Iy0 about the column's own axis.
        If intSt = 1 Or intSt = 3 Or intSt = 5 Then
            Ix0 = yTable.GetModelSteelGuanXinJuY(sTmp) / 10000
            Iy0 = yTable.GetModelSteelGuanXinJu(sTmp) / 10000
        End If
        ' Centroid distance of one limb, divided by 10, so it is in the same cm units as HX*100
        ' and a1*100.
        Z0 = yTable.GetModelSteelZhongXin(sTmp) / 10

        ' Type 0 is a four-limb column with lacing bars. Ss is the gross area, and the four-limb
        ' sections use the same limb inertia about both axes.
        If intSt = 0 Then
            Ss = 4 * A
            Iy0 = Ix0
            ' Parallel-axis sum: each limb's own inertia plus its area times the squared distance
            ' from the column axis to the limb centroid. That distance is half the side in cm
            ' minus Z0; for example, HX = 0.4 and Z0 = 3 give 20 - 3 = 17 cm.
            Sn = 4 * (Ix0 + A * (HX * 100 / 2 - Z0) ^ 2)
            Sl = 4 * (Iy0 + A * (a1 * 100 / 2 - Z0) ^ 2)
            ' Overall slenderness is length in cm divided by the radius of gyration sqrt(I/total
            ' area). For example, D = 7.6, Sn = 20000 and 4A = 50 give i = 20 cm and M = 760/20 =
            ' 38.
            M = D * 100 / (Sn / (4 * A)) ^ 0.5
            m1 = D * 100 / (Sl / (4 * A)) ^ 0.5
            ' Converted slenderness for laced columns. 160*A is 40 times the four-limb gross area
            ' 4A, divided by the lacing area on two faces, 2*Ft. These values, not M and m1, go
            ' into the stability lookup and the 120 limit.
            Imax = (M ^ 2 + 160 * A / (2 * Ft)) ^ 0.5
            Imin = (m1 ^ 2 + 160 * A / (2 * Ft)) ^ 0.5
            Ed = 21000
            ' Stability stress in N/mm²: Q in N divided by φ times the gross area in mm². For
            ' example, Q = 500 kN, φ = 0.8 and A = 15.6 cm² give 500000/(0.8×4×15.6×100) ≈ 100.2.
            sMaxX = Q * 1000 / (yTable.Getφ1(Imax, -1) * 4 * A * 100)
            sMaxY = Q * 1000 / (yTable.Getφ1(Imin, -1) * 4 * A * 100)

        ElseIf intSt = 1 Then
            ' Type 1 is a two-limb column with lacing bars. About the axis through both limbs,
            ' only the limbs' own inertia Iy0 counts, with no offset term.
            Ss = 2 * A
            Sn = 2 * (Ix0 + A * (HX * 100 / 2 - Z0) ^ 2)
            Sl = 2 * Iy0
            M = D * 100 / (Sn / (2 * A)) ^ 0.5
            m1 = D * 100 / (Sl / (2 * A)) ^ 0.5
            ' Two-limb version of the lacing correction: 54*A is 27 times the gross area 2A. The y
            ' value stays unconverted because the lacing does not act about that axis.
            Imax = (M ^ 2 + 54 * A / (2 * Ft)) ^ 0.5
            Imin = m1
            Ed = 21000
            sMaxX = Q * 1000 / (yTable.Getφ1(Imax, -1) * 2 * A * 100)
            sMaxY = Q * 1000 / (yTable.Getφ1(Imin, -1) * 2 * A * 100)
        ElseIf intSt = 2 Then
            ' Type 2 is a four-limb column with battens. Its section terms match type 0, but the
            ' converted slenderness uses a batten term.
            Ss = 4 * A
            Iy0 = Ix0
            Sn = 4 * (Ix0 + A * (HX * 100 / 2 - Z0) ^ 2)
            Sl = 4 * (Iy0 + A * (a1 * 100 / 2 - Z0) ^ 2)
            M = D * 100 / (Sn / (4 * A)) ^ 0.5
            m1 = D * 100 / (Sl / (4 * A)) ^ 0.5
            ' Batten-type radius from the plate sizes in m (T and H divided by 1000) and side a1
            ' in m: sqrt((t²+h²)/48 + 5a1²/8). xita_h = D/i_h is then added in quadrature to both
            ' axes.
            i_h = (((T / 1000) ^ 2 + (H / 1000) ^ 2) / 48 + 5 * a1 ^ 2 / 8) ^ 0.5
            xita_h = D / i_h
            Imax = (M ^ 2 + xita_h ^ 2) ^ 0.5
            Imin = (m1 ^ 2 + xita_h ^ 2) ^ 0.5
            Ed = 21000
            sMaxX = Q * 1000 / (yTable.Getφ1(Imax, -1) * 4 * A * 100)
            sMaxY = Q * 1000 / (yTable.Getφ1(Imin, -1) * 4 * A * 100)

        ElseIf intSt = 3 Then
            ' Type 3 is a two-limb column with battens.
            Ss = 2 * A
            Sn = 2 * (Ix0 + A * (HX * 100 / 2 - Z0) ^ 2)
            Sl = 2 * Iy0
            M = D * 100 / (Sn / (2 * A)) ^ 0.5
            m1 = D * 100 / (Sl / (2 * A)) ^ 0.5
            ' Two-limb batten radius sqrt(h²/12 + b²/4), using H in m and the width HX. Only the x
            ' slenderness receives the xita_h term.
            i_h = ((H / 1000) ^ 2 / 12 + (HX) ^ 2 / 4) ^ 0.5
            xita_h = D / i_h
            Imax = (M ^ 2 + xita_h ^ 2) ^ 0.5
            Imin = m1
            Ed = 21000
            sMaxX = Q * 1000 / (yTable.Getφ1(Imax, -1) * 2 * A * 100)
            sMaxY = Q * 1000 / (yTable.Getφ1(Imin, -1) * 2 * A * 100)

        ElseIf intSt = 4 Then
            Ss = 4 * A
            Iy0 = Ix0
            Sn = 4 * (Ix0 + A * (HX * 100 / 2 - Z0) ^ 2)
            Sl = 4 * (Iy0 + A * (a1 * 100 / 2 - Z0) ^ 2)
            M = D * 100 / (Sn / (4 * A)) ^ 0.5
            m1 = D * 100 / (Sl / (4 * A)) ^ 0.5
            Imax = (M ^ 2 + 160 * A / (2 * Ft)) ^ 0.5
            Imin = (m1 ^ 2 + 160 * A / (2 * Ft)) ^ 0.5
            Ed = 21000
            sMaxX = Q * 1000 / (yTable.Getφ1(Imax, -1) * 4 * A * 100)
            sMaxY = Q * 1000 / (yTable.Getφ1(Imin, -1) * 4 * A * 100)
        Else
            Ss = 2 * A
            Sn = 2 * (Ix0 + A * (HX * 100 / 2 - Z0) ^ 2)
            Sl = 2 * Iy0
            M = D * 100 / (Sn / (2 * A)) ^ 0.5
            m1 = D * 100 / (Sl / (2 * A)) ^ 0.5
            Imax = (M ^ 2 + 54 * A / (2 * Ft)) ^ 0.5
            Imin = m1
            Ed = 21000
            sMaxX = Q * 1000 / (yTable.Getφ1(Imax, -1) * 2 * A * 100)
            sMaxY = Q * 1000 / (yTable.Getφ1(Imin, -1) * 2 * A * 100)
        End If

        ' Limb area converted back to mm². The fixed values 215 and 235 are used here, not the
        ' fMax read from Data.
        A0 = A * 100
        sigma = 215 '强度设计值f 取215N/mm2
        Fymax = 235 '钢材屈服强度fy 取235N/mm2
        ' ls is the panel spacing a2 in m. It is the vertical leg of each diagonal and the batten
        ' spacing l1.
        ls = a2

        If intSt = 0 Then
            ' Four-limb columns use the larger side as the horizontal leg of the diagonal;
            ' two-limb columns use HX.
            b1 = Max(a1, HX)
            ' Design shear in N: total gross area times f/85, times sqrt(fy/235), which is 1 with
            ' fy = 235. For example, A0 = 1560 mm² and four limbs give 4×1560×215/85 ≈ 15783.5 N.
            V = 4 * A0 * sigma / 85 * (Fymax / 235) ^ 0.5
            ' cos α of the diagonal. With b1 = ls = 0.4 it is 0.4/0.566 ≈ 0.707, so N0 =
            ' 15783.5/0.707/2 ≈ 11161 N, and L0 ≈ 0.566 m.
            Fz = b1 / Sqrt(b1 ^ 2 + ls ^ 2)
            N0 = V / Fz / 2
            L0 = Sqrt(b1 ^ 2 + ls ^ 2)
            i1 = yTable.GetModelSteelHuiZhuan(xiewanxing)
            Kz_h = yTable.GetModelSteelA(xiewanxing)
            ' Diagonal length is converted to mm and divided by the lacing radius i1 in mm. The
            ' result goes into the first stability table of GetSteelφ.
            lamda = L0 * 1000 / i1
            phi = yTable.GetSteelφ(1, lamda)
            ' Lacing stress in N/mm²: Ft*100 is the lacing area in mm² on the same scale as A0.
            B01 = N0 / (phi * Ft * 100)
        ElseIf intSt = 1 Then
            b1 = HX
            V = 2 * A0 * sigma / 85 * (Fymax / 235) ^ 0.5
            Fz = b1 / Sqrt(b1 ^ 2 + ls ^ 2)
            N0 = V / Fz / 2
            L0 = Sqrt(b1 ^ 2 + ls ^ 2)
            i1 = yTable.GetModelSteelHuiZhuan(xiewanxing)
            Kz_h = yTable.GetModelSteelA(xiewanxing)
            lamda = L0 * 1000 / i1
            phi = yTable.GetSteelφ(1, lamda)
            B01 = N0 / (phi * Ft * 100)
        ElseIf intSt = 2 Then
            b1 = Max(a1, HX)
            V = 4 * A0 * sigma / 85 * (Fymax / 235) ^ 0.5
            ' Batten bending moment in N·mm: V × l1 in mm / 4. For example, V = 15783.5 N and ls =
            ' 0.4 give 15783.5×400/4 ≈ 1578350.
            Ms = V * ls * 1000 / 4
            ' Batten shear in N: V × l1 / (2 b1), with both lengths in m, so the units cancel.
            V0 = V * ls / b1 / 2
            ' Bending stress uses the rectangle modulus T·H²/6 with T and H in mm. For example, T
            ' = 10 and H = 200 give W ≈ 66667 mm³ and σ ≈ 23.7 N/mm².
            B01 = Ms / (T * H ^ 2 / 6)
            ' Peak shear stress on a rectangle, 1.5 V0/(T·H). With V0 ≈ 7892 N, T = 10 and H = 200
            ' it gives about 5.9 N/mm².
            h_b = 3 * V0 / (2 * T * H)
        ElseIf intSt = 3 Then
            b1 = HX
            V = 2 * A0 * sigma / 85 * (Fymax / 235) ^ 0.5
            Ms = V * ls * 1000 / 4
            V0 = V * ls / b1 / 2
            B01 = Ms / (T * H ^ 2 / 6)
            h_b = 3 * V0 / (2 * T * H)
        ElseIf intSt = 4 Then
            b1 = Max(a1, HX)
            V = 4 * A0 * sigma / 85 * (Fymax / 235) ^ 0.5
            Fz = b1 / Sqrt(b1 ^ 2 + ls ^ 2)
            N0 = V / Fz / 2
            L0 = Sqrt(b1 ^ 2 + ls ^ 2)
            i1 = yTable.GetModelSteelHuiZhuan(xiewanxing)
            Kz_h = yTable.GetModelSteelA(xiewanxing)
            lamda = L0 * 1000 / i1
            phi = yTable.GetSteelφ(1, lamda)
            B01 = N0 / (phi * Ft * 100)
        Else
            b1 = HX
            V = 2 * A0 * sigma / 85 * (Fymax / 235) ^ 0.5
            Fz = b1 / Sqrt(b1 ^ 2 + ls ^ 2)
            N0 = V / Fz / 2
            L0 = Sqrt(b1 ^ 2 + ls ^ 2)
            i1 = yTable.GetModelSteelHuiZhuan(xiewanxing)
            Kz_h = yTable.GetModelSteelA(xiewanxing)
            lamda = L0 * 1000 / i1
            phi = yTable.GetSteelφ(1, lamda)
            B01 = N0 / (phi * Ft * 100)
        End If

        ' Limb slenderness between panel points: spacing in mm divided by the limb radius i in mm.
        ' For example, 0.4 m and i = 20 give 20.
        lamda1 = a2 * 1000 / i

        strTmp = "参数1"
        ' Joins the results into one comma list. The reads below count positions from 1: 1 A, 2
        ' Ft, 3 Ix0, 4 Iy0, 5 Z0, 6 a1, 7 HX, 8 D, 10 Sn, 11 Sl, 12/13 M/m1, 14/15 Imax/Imin,
        ' 20/27 the two φ values, 21 fMax, 22 Q, 28 limb name, 29 lacing name, 31 intSt, 32/33
        ' batten size in m, 34 i_h, 35 xita_h. A comma inside either section name would shift
        ' every later position.
        Call Data.SetValue(strTmp, A & "," & Ft & "," & Ix0 & "," & Iy0 & "," & Z0 & "," & a1 & _
           "," & HX & "," & D & "," & fMax & "," & Sn & "," & Sl & "," & M & "," & m1 & "," & Imax & "," & Imin & "," & Ed & "," & W & "," & sMaxX & "," & lamdax & "," & yTable.Getφ1(Imax, -1) & "," & fMax & "," & Q & "," & W0 & "," & sMaxY & "," & Txzmax & "," & LAMday & "," & yTable.Getφ1(Imin, -1) & "," & sTmp & "," & xiewanxing & "," & Txzmax2 & "," & intSt & "," & T / 1000 & "," & H / 1000 & "," & i_h & "," & xita_h)

        ' The report is filled from this string read back from Data rather than from the local
        ' variables, so the order in SetValue and these indexes must change together.
        strPara = Data.getdata(Data.FindValue("参数1", ""))

        ' All output is appended in sequence into this rich-text control. Subscripts, superscripts
        ' and pictures come from separate insert calls, so the call order is the layout.
        With frmTestMyControl.MyRechTxt1
            .SelColor = Color.Black
            .InsertLineString("", False)

            WriteT3("1. 格构柱截面的力学特性：")


            ' Starts with the section sides a1 and HX in m as the printed section size.
            sx = Val(GetSubStr(strPara, 6, ","))
            sy = Val(GetSubStr(strPara, 7, ","))

            InsertStringEx("格构柱的截面尺寸为")
            '计算截面尺寸
            If Val(GetSubStr(strPara, 31, ",")) = 1 Or Val(GetSubStr(strPara, 31, ",")) = 3 Or Val(GetSubStr(strPara, 31, ",")) = 5 Then
                ' For two-limb types the first size comes from the channel number in the limb
                ' name. The bracket, "槽钢" and a/b/c letters are stripped, and the number is
                ' multiplied by 10 and divided by 1000, so "[20a" becomes 20 and then 0.200 m.
                strTmp = GetSubStr(strPara, 28, ",")
                strTmp = Replace(strTmp, "[", "")
                strTmp = Replace(strTmp, "槽钢", "")
                strTmp = Replace(strTmp, "a", "")
                strTmp = Replace(strTmp, "b", "")
                strTmp = Replace(strTmp, "c", "")
                sx = Val(strTmp) * 10 / 1000
            End If

            InsertStringEx(Format(sx, "0.000") & "×" & Format(sy, "0.000") & "m；")
            Call WriteZW("", True)

            Call WriteZW("主肢选用:" & GetSubStr(strPara, 28, ",") & "；", True)
            ' Lacing types name the lacing section. Batten types 2 and 3 print the batten size in
            ' m from positions 32 and 33.
            If Val(GetSubStr(strPara, 31, ",")) = 0 Or Val(GetSubStr(strPara, 31, ",")) = 1 Or Val(GetSubStr(strPara, 31, ",")) = 4 Or Val(GetSubStr(strPara, 31, ",")) = 5 Then
                Call WriteZW("缀条选用:" & GetSubStr(strPara, 29, ",") & "；", True)
            Else
                Call WriteZW("缀板选用(m×m):" & Format(Val(GetSubStr(strPara, 32, ",")), "0.000") & "×" & Format(Val(GetSubStr(strPara, 33, ",")), "0.000"), True)
            End If


            ' Limb properties for the line: A from position 1, Z0 from 5, Ix0 from 3 and Iy0 from
            ' 4.
            sx = Val(GetSubStr(strPara, 1, ","))
            sy = Val(GetSubStr(strPara, 5, ","))
            I2 = Val(GetSubStr(strPara, 3, ","))
            w2 = Val(GetSubStr(strPara, 4, ","))
            InsertStringEx("主肢的截面力学参数为 A")

            WriteDownNote(0)

            InsertStringEx("=" & Format(sx, "0.000") & "cm")
            WriteUpNote(2)
            InsertStringEx("，Z")
            WriteDownNote(0)
            InsertStringEx("=" & Format(sy, "0.000") & "cm，I")
            WriteDownNote("x0")
            InsertStringEx("=" & Format(I2, "0.000") & "cm")
            WriteUpNote(4)
            InsertStringEx("，I")
            WriteDownNote("y0")
            InsertStringEx("=" & Format(w2, "0.000") & "cm")
            WriteUpNote(4)
            InsertStringEx("；")
            Call WriteZW("", True)

            sx = Val(GetSubStr(strPara, 2, ","))
            If Val(GetSubStr(strPara, 31, ",")) = 0 Or Val(GetSubStr(strPara, 31, ",")) = 1 Or Val(GetSubStr(strPara, 31, ",")) = 4 Or Val(GetSubStr(strPara, 31, ",")) = 5 Then
                InsertStringEx("缀条的截面力学参数为 A")
                WriteDownNote("t")
                InsertStringEx("=" & Format(sx, "0.000") & "cm")
                WriteUpNote("2")
                .InsertString("；")


            End If
            .InsertLineString("", False)

            ' Picks the section sketch by type: 0/4 four-limb laced, 1/5 two-limb laced, 2 and 3
            ' the batten forms. Other codes get no picture.
            If Val(GetSubStr(strPara, 31, ",")) = 0 Or Val(GetSubStr(strPara, 31, ",")) = 4 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_15.BMP", 100, 100)
            ElseIf Val(GetSubStr(strPara, 31, ",")) = 1 Or Val(GetSubStr(strPara, 31, ",")) = 5 Then

                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_12.BMP", 100, 100)
            ElseIf Val(GetSubStr(strPara, 31, ",")) = 2 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.17.BMP", 100, 100)
            ElseIf Val(GetSubStr(strPara, 31, ",")) = 3 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.16.BMP", 100, 100)
            End If
            Call SetDefault()
            InsertStringEx("格构柱截面示意图")

            ' Four-limb types show the parallel-axis formula picture for Iy. Two-limb types print
            ' Iy = 2Iy0, matching Sl = 2*Iy0.
            If Val(GetSubStr(strPara, 31, ",")) = 0 Or Val(GetSubStr(strPara, 31, ",")) = 2 Or Val(GetSubStr(strPara, 31, ",")) = 4 Then
                InsertStringEx("格构柱的y-y轴截面总惯性矩：")
                Call WriteZW("", True)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_4.BMP", 100, 100)
                Call SetDefault()
            Else
                InsertStringEx("格构柱的y-y轴截面总惯性矩：")
                Call WriteZW("", True)
                Call WriteZWL_U_D("I&y& = 2I&y0&", True)

            End If
            InsertStringEx("格构柱的x-x轴截面总惯性矩：")
            Call WriteZW("", True)
            If Val(GetSubStr(strPara, 31, ",")) = 0 Or Val(GetSubStr(strPara, 31, ",")) = 2 Or Val(GetSubStr(strPara, 31, ",")) = 4 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_5.BMP", 100, 100)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_11.BMP", 100, 100)
            End If

            Call SetDefault()

            .InsertString("经过计算得到：")
            .InsertLineString("")
            If Val(GetSubStr(strPara, 31, ",")) = 0 Or Val(GetSubStr(strPara, 31, ",")) = 2 Or Val(GetSubStr(strPara, 31, ",")) = 4 Then

                .InsertString("I")
                WriteDownNote("x")

                sx = Val(GetSubStr(strPara, 10, ","))
                ' Rebuilds the Sn expression from the stored fields. Ix uses HX (position 7) and
                ' Iy uses a1 (position 6), the same sides used in Sn and Sl. The Format result
                ' times 100 turns metres into cm for display.
                .InsertString("=4×[" & Format(Val(GetSubStr(strPara, 3, ",")), "0.000") & "+" & Format(Val(GetSubStr(strPara, 1, ",")), "0.000") & "×(" & Format(Val(GetSubStr(strPara, 7, ",")), "0.000") * 100 & "/2-" & Format(Val(GetSubStr(strPara, 5, ",")), "0.000") & ")")
                WriteUpNote("2")
                .InsertString("]")
                .InsertString("=" & Format(sx, "0.000") & "cm")
                WriteUpNote(4)
                .InsertString("；")
                .InsertLineString("")
                .InsertString("I")
                WriteDownNote("y")
                sx = Val(GetSubStr(strPara, 11, ","))
                .InsertString("=4×[" & Format(Val(GetSubStr(strPara, 4, ",")), "0.000") & "+" & Format(Val(GetSubStr(strPara, 1, ",")), "0.000") & "×(" & Format(Val(GetSubStr(strPara, 6, ",")), "0.000") * 100 & "/2-" & Format(Val(GetSubStr(strPara, 5, ",")), "0.000") & ")")
                WriteUpNote("2")
                .InsertString("]")
                .InsertString("=" & Format(sx, "0.000") & "cm")
                WriteUpNote(4)
                .InsertString("；")
                .InsertLineString("")
            Else

                .InsertString("I")
                WriteDownNote("x")

                sx = Val(GetSubStr(strPara, 10, ","))
                .InsertString("=2×[" & Format(Val(GetSubStr(strPara, 3, ",")), "0.000") & "+" & Format(Val(GetSubStr(strPara, 1, ",")), "0.000") & "×(" & Format(Val(GetSubStr(strPara, 7, ",")), "0.000") * 100 & "/2-" & Format(Val(GetSubStr(strPara, 5, ",")), "0.000") & ")")
                WriteUpNote("2")
                .InsertString("]")
                .InsertString("=" & Format(sx, "0.000") & "cm")
                WriteUpNote(4)
                .InsertString("；")
                .InsertLineString("")


                sx = Val(GetSubStr(strPara, 11, ","))
                ' The two-limb Iy line shows Iy0 doubled with the stored Sl as its result.
                Call WriteZWL_U_D("I&y&=2×" & Format(Val(GetSubStr(strPara, 4, ",")), "0.000") & "=" & Format(sx, "0.000") & "cm#4#；", True)
            End If
            .InsertLineString("")


            WriteT3("2. 格构柱的长细比计算：")
            .InsertLineString("")
            .InsertString("格构柱主肢的长细比计算公式：")
            .InsertLineString("")
            If Val(GetSubStr(strPara, 31, ",")) = 0 Or Val(GetSubStr(strPara, 31, ",")) = 2 Or Val(GetSubStr(strPara, 31, ",")) = 4 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_7.BMP", 100, 100)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_14.BMP", 100, 100)

            End If

            Call SetDefault()

            sx = Val(GetSubStr(strPara, 8, ","))
            ' Position 8 is the lengthened D from the start of the method, not the raw stored
            ' height.
            .InsertString("其中 H ── 格构柱的计算长度(取承台中心至格构柱插入桩2米的长度)，取" & Format(sx, "0.000") & "m；")
            .InsertLineString("")

            sx = Val(GetSubStr(strPara, 10, ","))
            sy = Val(GetSubStr(strPara, 11, ","))
            .InsertString("     I ── 格构柱的截面惯性矩，取,I")
            WriteDownNote("x")
            .InsertString("=" & Format(sx, "0.000") & "cm")
            WriteUpNote("4")
            .InsertString("，I")
            WriteDownNote("y")
            .InsertString("=" & Format(sy, "0.000") & "cm")
            WriteUpNote("4")
            .InsertString("；")
            .InsertLineString("")

            sx = Val(GetSubStr(strPara, 1, ","))
            .InsertString("     A")
            WriteDownNote("0")
            .InsertString(" ── 一个主肢的截面面积，取" & Format(sx, "0.000") & "cm")
            WriteUpNote("2")
            .InsertString("。")
            .InsertLineString("")

            ' Positions 12 and 13 are the unconverted slendernesses M and m1.
            sx = Val(GetSubStr(strPara, 12, ","))
            sy = Val(GetSubStr(strPara, 13, ","))
            .InsertString("经过计算得到")
            Call PowerBmp.InsertLaDing((app.path & "/"), 7)
            WriteDownNote("x")
            .InsertString("=" & Format(sx, "0.000"))
            .InsertString(",")
            Call PowerBmp.InsertLaDing((app.path & "/"), 7)
            WriteDownNote("y")
            .InsertString("=" & Format(sy, "0.000"))
            .InsertLineString("。")
            .InsertLineString("")


            ' Only batten types print how the batten radius i_h and the term xita_h = D/i_h were
            ' found.
            If Val(GetSubStr(strPara, 31, ",")) = 2 Then
                Call WriteZW("格构柱分肢对最小刚度轴1-1的长细比计算公式:", True)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.6.BMP", 100, 100)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.4.BMP", 100, 100)
                WriteZW("其中 b ── 缀板厚度，取 b=" & Format(Val(GetSubStr(strPara, 32, ",")), "0.000") & "m。", True)
                Call WSpace(7)

                Call WriteZW("h ── 缀板长度，取 h=" & Format(Val(GetSubStr(strPara, 33, ",")), "0.000") & "m。", True)
                Call WSpace(7)

                InsertStringEx("a")
                WriteDownNote("1")
                InsertStringEx("── 格构架截面长，取 a")
                WriteDownNote("1")
                WriteZW("=" & Format(Val(GetSubStr(strPara, 6, ",")), "0.000") & "m。", True)
                InsertStringEx("经过计算得 i")
                WriteDownNote("1")
                ' Reprints the type-2 formula with T and H in m (positions 32/33) and a1 (position
                ' 6), giving i_h at position 34.
                InsertStringEx("=[(" & Format(Val(GetSubStr(strPara, 32, ",")), "0.000"))
                WriteUpNote("2")
                InsertStringEx("+" & Format(Val(GetSubStr(strPara, 33, ",")), "0.000"))
                WriteUpNote("2")
                InsertStringEx(")/48+")
                InsertStringEx("5×" & Format(Val(GetSubStr(strPara, 6, ",")), "0.000"))
                WriteUpNote("2")
                InsertStringEx("/8]")
                WriteUpNote("0.5")
                WriteZW("=" & Format(Val(GetSubStr(strPara, 34, ",")), "0.000") & "m。", True)

                Call PowerBmp.InsertLaDing((app.path & "/"), 7)
                WriteDownNote("1")
                InsertStringEx("=" & Format(Val(GetSubStr(strPara, 8, ",")), "0.000"))
                InsertStringEx("/" & Format(Val(GetSubStr(strPara, 34, ",")), "0.000"))
                ' The ratio shown is D (position 8) over i_h (position 34), equal to xita_h at
                ' position 35.
                WriteZW("=" & Format(Val(GetSubStr(strPara, 35, ",")), "0.000") & "。", True)
            ElseIf Val(GetSubStr(strPara, 31, ",")) = 3 Then
                Call WriteZW("分肢对最小刚度轴1-1的长细比计算公式:", True)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.5.BMP", 100, 100)
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.6.BMP", 100, 100)
                Call WriteZW("其中 h ── 缀板长度，取 h=" & Format(Val(GetSubStr(strPara, 33, ",")), "0.000") & "m。", True)
                Call WSpace(7)
                InsertStringEx("b")
                WriteDownNote("1")
                InsertStringEx("── 格构架截面宽，取 b")
                WriteDownNote("1")
                WriteZW("=" & Format(Val(GetSubStr(strPara, 7, ",")), "0.000") & "m。", True)
                InsertStringEx("经过计算得 i")
                WriteDownNote("1")
                ' Type-3 formula with H in m and HX (position 7), matching the two-limb i_h
                ' computation.
                InsertStringEx("=(" & Format(Val(GetSubStr(strPara, 33, ",")), "0.000"))
                WriteUpNote("2")
                InsertStringEx("/12+" & Format(Val(GetSubStr(strPara, 7, ",")), "0.000"))
                WriteUpNote("2")
                InsertStringEx("/4)")
                WriteUpNote("0.5")
                WriteZW("=" & Format(Val(GetSubStr(strPara, 34, ",")), "0.000") & "m。", True)

                Call PowerBmp.InsertLaDing((app.path & "/"), 7)
                WriteDownNote("1")
                InsertStringEx("=" & Format(Val(GetSubStr(strPara, 8, ",")), "0.000"))
                InsertStringEx("/" & Format(Val(GetSubStr(strPara, 34, ",")), "0.000"))
                WriteZW("=" & Format(Val(GetSubStr(strPara, 35, ",")), "0.000") & "。", True)
            End If

            InsertStringEx("换算长细比计算公式：")
            Call WriteZW("", True)
            ' Chooses the converted-slenderness formula picture by type; types 2 and 3 share one.
            If Val(GetSubStr(strPara, 31, ",")) = 0 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_8.BMP", 100, 100)
            ElseIf Val(GetSubStr(strPara, 31, ",")) = 1 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_13.BMP", 100, 100)
            ElseIf Val(GetSubStr(strPara, 31, ",")) = 2 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.3.BMP", 100, 100)
            ElseIf Val(GetSubStr(strPara, 31, ",")) = 3 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "2.1.3.BMP", 100, 100)
            ElseIf Val(GetSubStr(strPara, 31, ",")) = 4 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_8.BMP", 100, 100)
            ElseIf Val(GetSubStr(strPara, 31, ",")) = 5 Then
                Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_13.BMP", 100, 100)
            End If


            ' The area legend is printed only for laced types: 4× limb area for 0/4, 2× for 1/5,
            ' and 2× the lacing area Ft for A1.
            If Val(GetSubStr(strPara, 31, ",")) = 0 Or Val(GetSubStr(strPara, 31, ",")) = 1 Or Val(GetSubStr(strPara, 31, ",")) = 4 Or Val(GetSubStr(strPara, 31, ",")) = 5 Then
                Call SetDefault()
                sx = Val(GetSubStr(strPara, 1, ","))
                If Val(GetSubStr(strPara, 31, ",")) = 0 Or Val(GetSubStr(strPara, 31, ",")) = 2 Or Val(GetSubStr(strPara, 31, ",")) = 4 Then
                    .InsertString("其中 A ── 格构柱横截面的毛截面面积，取4×" & Format(sx, "0.000") & "cm")
                Else
                    .InsertString("其中 A ── 格构柱横截面的毛截面面积，取2×" & Format(sx, "0.000") & "cm")


                End If
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
                sx = Val(GetSubStr(strPara, 2, ","))
                Call WSpace(5)
                .InsertString("A")
                WriteDownNote("1")
                .InsertString(" ── 横截面所截垂直于x-x轴或y-y轴的毛截面面积，取2×" & Format(sx, "0.000") & "cm")
                WriteUpNote("2")
                .InsertString("；")
                .InsertLineString("")
            End If
            ' Positions 14 and 15 are the converted slenderness values Imax and Imin.
            sx = Val(GetSubStr(strPara, 14, ","))
            sy = Val(GetSubStr(strPara, 15, ","))
            .InsertString("经过计算得到")
            Call PowerBmp.InsertLaDing((app.path & "/"), 7)
            WriteDownNote("kx")
            .InsertString("=" & Format(sx, "0.000"))
            .InsertString(",")
            Call PowerBmp.InsertLaDing((app.path & "/"), 7)
            WriteDownNote("ky")
            .InsertString("=" & Format(sy, "0.000"))
            .InsertLineString("。")
            .InsertLineString("")

            '计算格构柱的整体稳定性
            WriteT3("3. 格构柱的整体稳定性计算：")
            .InsertString("格构柱在弯矩作用平面内的整体稳定性计算公式：")
            .InsertLineString("")


            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_9.BMP", 100, 100)
            Call SetDefault()
            ' The printed N is Qmax exactly as passed. No 1.35 factor is applied in this method,
            ' even though the text names one.
            Call WriteS_U_D("其中 N ── 轴心压力的计算值(kN)；取 N=1.35Q&kmax&=" & Format(c2dbl(GetSubStr(strPara, 22, ",")), "0.000") & "kN；", True)

            sx = Val(GetSubStr(strPara, 1, ","))
            Call WSpace(5)
            If Val(GetSubStr(strPara, 31, ",")) = 0 Or Val(GetSubStr(strPara, 31, ",")) = 2 Or Val(GetSubStr(strPara, 31, ",")) = 4 Then
                InsertStringEx("A── 格构柱横截面的毛截面面积，取4×" & Format(sx, "0.000") & "cm")
            Else
                InsertStringEx("A── 格构柱横截面的毛截面面积，取2×" & Format(sx, "0.000") & "cm")
            End If
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            Call WSpace(5)
            Call PowerBmp.InsertLaDing((app.path & "/"), 5)
            InsertStringEx("── 轴心受压构件弯矩作用平面内的稳定系数；")
            .InsertLineString("")


            sx = Val(GetSubStr(strPara, 14, ","))
            ' Position 20 is φ for the x direction. Position 27, printed below, is φ for y.
            sy = Val(GetSubStr(strPara, 20, ","))
            .InsertLineString("")


            Call WriteZW_U_D("根据换算长细比 λ&0x&=" & Format(sx, "0.000"), False)
            ' Only values below 120 pass. A value of 120 or more prints the failure text and
            ' clears gblnOpt.
            If sx < 120 Then
                InsertStringEx("≤120")
                Call WriteW("    X方向长细比验算满足要求! ", True, , False)
            Else
                InsertStringEx(">120")
                Call WriteW("    X方向长细比验算不满足要求! ", False, True, True) ' 写文本
                gblnOpt = False
            End If
            Call WriteZW_U_D("                λ&0y&=" & Format(c2dbl(GetSubStr(strPara, 15, ",")), "0.000"), False)
            ' Same limit for the y converted slenderness, read from position 15.
            If c2dbl(GetSubStr(strPara, 15, ",")) < 120 Then
                InsertStringEx("≤120")
                Call WriteW("    Y方向长细比验算满足要求! ", True, , False)
            Else
                InsertStringEx(">120")
                Call WriteW("    Y方向长细比验算不满足要求! ", False, True, True) ' 写文本检查
                gblnOpt = False
            End If
            frmTestMyControl.MyRechTxt1.SelColor = Color.Black
            InsertStringEx("查《钢结构设计标准》得到")
            Call PowerBmp.InsertLaDing((app.path & "/"), 5)
            WriteDownNote("x")
            .InsertString("=" & Format(sy, "0.000"))
            .InsertString(",")
            Call PowerBmp.InsertLaDing((app.path & "/"), 5)
            WriteDownNote("y")
            .InsertString("=" & Format(c2dbl(GetSubStr(strPara, 27, ",")), "0.000"))
            .InsertString("。")
            .InsertLineString("")

            ' The stability limit is fMax from position 21, which comes from Data or the default
            ' 215.
            sx = Val(GetSubStr(strPara, 21, ","))
            B2 = Val(GetSubStr(strPara, 18, ","))
            ' Ss*100 is the gross area in mm², so the printed expression reproduces sMaxX from the
            ' earlier branch.
            Call WriteS_U_D("X方向：  N/φA=" & Format(Q * 1000, "0") & "/(" & Format(yTable.Getφ1(Imax, -1), "0.000") & "×" & CStr(Ss * 100) & ")=" & Format(sMaxX, "0"))
            ' Strict comparison: a stress equal to the limit is reported as a failure.
            If sMaxX < sx Then
                Call WriteS_U_D("≤" & Format(sx, "0.000") & " N/mm#2#")
                Call WriteW("    满足要求! ", True, , False)
            Else
                Call WriteS_U_D(">" & Format(sx, "0.000") & " N/mm#2#")
                Call WriteW("    格构柱X方向稳定性不满足要求! ", False, True, True) ' 写文本检查
                gblnOpt = False
            End If

            Call SetDefault()
            frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)
            ' The y line reuses φ from Imin and the same gross area, so sMaxY differs from sMaxX
            ' only through φ.
            Call WriteS_U_D("Y方向：  N/φA=" & Format(Q * 1000, "0") & "/(" & Format(yTable.Getφ1(Imin, -1), "0.000") & "×" & CStr(Ss * 100) & ")=" & Format(sMaxY, "0"))

            If sMaxY < sx Then
                Call WriteS_U_D("≤" & Format(sx, "0.000") & " N/mm#2#")
                Call WriteW("    满足要求! ", True, , False)
            Else
                Call WriteS_U_D(">" & Format(sx, "0.000") & " N/mm#2#")
                Call WriteW("    格构柱Ｙ方向稳定性不满足要求! ", False, True, True) ' 写文本检查
                gblnOpt = False
            End If


            .InsertLineString("")

            WriteT3("4. 格构分肢的长细比验算：")
            Call WriteZW("由于格构形式采用" & zhuzhihuizhuanxing & "，分肢选取" & sTmp & "，其回转半径i=" & i & "mm。", True)
            ' Shows the spacing in mm over the limb radius i, using the lamda1 computed before the
            ' report started.
            Call WriteZWL_U_D("   λ&1&=L/i=" & (a2 * 1000) & "/" & i & "=" & Format(lamda1, "0.00"), True)
            ' Battens require lamda1 below half the larger converted slenderness and below 40. For
            ' example, Imax = 60 and Imin = 50 give a 30 limit, so 25 passes.
            If intSt = 2 Or intSt = 3 Then
                Call WriteZWL_U_D("   0.5λ&0max& = 0.5max(λ&0x&,λ&0y&)=" & Format(0.5 * Max(Imax, Imin), "0.00"), True)
                If lamda1 < 0.5 * Max(Imax, Imin) And lamda1 < 40 Then
                    Call WriteS_U_D("   λ&1& ≤ 0.5×λ&0max&,且小于等于40", True)
                    Call WriteW("      分肢长细比验算满足要求! ", True, , False) ' 写文本检查
                Else
                    ' When the batten check fails, the text names the half-slenderness limit if
                    ' that was exceeded; otherwise it names the 40 limit.
                    If lamda1 > 0.5 * Max(Imax, Imin) Then
                        Call WriteS_U_D("   λ&1& > 0.5×λ&0max&", True)
                    Else
                        Call WriteS_U_D("   λ&1& > 40", True)
                    End If
                    Call WriteW("      分肢长细比验算不满足要求! ", False, True, True) ' 写文本检查
                    gblnOpt = False
                End If
            Else
                Call WriteZWL_U_D("   0.7λ&0max& = 0.7max(λ&0x&,λ&0y&)=" & Format(0.7 * Max(Imax, Imin), "0.00"), True)
                ' Lacing types allow equality: lamda1 up to 0.7 times the larger converted
                ' slenderness and up to 40. For example, Imax = 60 gives 42, so 40 passes and 41
                ' fails.
                If lamda1 <= 0.7 * Max(Imax, Imin) And lamda1 <= 40 Then
                    Call WriteS_U_D("   λ&1& ≤ 0.7×λ&0max&,且小于等于40", True)
                    Call WriteW("      分肢长细比验算满足要求! ", True, , False) ' 写文本检查
                Else
                    If lamda1 > 0.7 * Max(Imax, Imin) Then
                        Call WriteS_U_D("   λ&1& > 0.7×λ&0max&", True)
                    Else
                        Call WriteS_U_D("   λ&1& > 40", True)
                    End If
                    Call WriteW("      分肢长细比验算不满足要求! ", False, True, True) ' 写文本检查
                    gblnOpt = False
                End If
            End If

            '格构柱缀板验算

            WriteT2("5. 格构柱缀板(条)验算：")

            WriteZWL_U_D("格构式轴心受压构件剪力V值可认为沿构件全长不变，且由于承受该剪力的缀件面分担，其值应按下列公式计算：", True)
            WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_16.png", 100, 100)
            WriteZWL_U_D("式中：V--格构式轴心受压构件剪力(kN)；", True)
            WriteZWL_U_D("      A--格构式钢柱分肢的毛截面面积之和，四肢时A=4A&0&,双肢时A=2A&0&；", True)
            WriteZWL_U_D("      A&0&--格构式钢柱分肢的截面面积（mm#2#）；", True)
            WriteZWL_U_D("      f--钢材的抗拉、抗压和抗弯强度设计值（N/mm#2#）。", True)
            ' The shear line shows the limb count 4 for types 0, 2 and 4 and 2 otherwise, matching
            ' the factor used in V.
            If intSt = 0 Or intSt = 2 Or intSt = 4 Then
                WriteZWL_U_D("   V = 4×" & Format(A0, "0.000") & "×" & Format(sigma, "0.000") & "/85 × (" & Format(Fymax, "0.000") & "/235)^0.5 = " & Format(V, "0.000") & "N", True)
            Else
                WriteZWL_U_D("   V = 2×" & Format(A0, "0.000") & "×" & Format(sigma, "0.000") & "/85 × (" & Format(Fymax, "0.000") & "/235)^0.5 = " & Format(V, "0.000") & "N", True)
            End If

            If intSt = 2 Or intSt = 3 Then
                WriteZWL_U_D("缀板应按受弯构件设计，弯矩和剪力值应按下列公式计算：", True)
                WriteZWL_U_D("      M&0& = Vl&1&/4 ,  V&0& = Vl&1&/(2b&1&)", True)
                WriteZWL_U_D("式中：M&0&--单个缀板承受的弯矩(kN.m)；", True)
                WriteZWL_U_D("      V&0&--单个缀板承受的剪力(kN)；", True)
                WriteZWL_U_D("      b&1&--分肢型钢形心轴之间的距离(m)；", True)
                WriteZWL_U_D("      l&1&--格构柱钢柱的一个节间长度，即相邻缀板轴线距离（m）。", True)

                ' Prints the batten moment and shear from the earlier batten branch. ls is in m,
                ' so the ×1000 yields N·mm.
                WriteZWL_U_D("  M&0& = " & Format(V, "0.000") & "×" & Format(ls, "0.000") & "×1000/4 = " & Format(Ms, "0.000") & "N.mm", True)
                WriteZWL_U_D("  V&0& = " & Format(V, "0.000") & "×" & Format(ls, "0.000") & "/(2×" & Format(b1, "0.000") & ") = " & Format(V0, "0.000") & "N", True)
                ' T and H are printed as the stored millimetre values here, unlike the metre
                ' values shown in part 1.
                WriteZWL_U_D("  σ=M&0&/W = " & Format(Ms, "0.000") & "/(" & Format(T, "0.000") & "×" & Format(H, "0.000") & "#2#/6) = " & Format(B01, "0.000") & "N/mm2", True)
                WriteZWL_U_D("  τ=3V&0&/2bh = 3×" & Format(V0, "0.000") & "/(2×" & Format(T, "0.000") & "×" & Format(H, "0.000") & ") = " & Format(h_b, "0.000") & "N/mm2", True)
                ' Fixed limits of 215 for bending and 170 for shear; either failure clears gblnOpt
                ' independently.
                If B01 < 215 Then
                    Call WriteW("  σ < 215 N/mm2，缀板抗弯强度验算满足要求! ", True, , False) ' 写文本检查
                Else
                    Call WriteW("  σ > 215 N/mm2，缀板抗弯强度验算不满足要求! ", False, True, True)
                    gblnOpt = False
                End If
                If h_b < 170 Then
                    Call WriteW("  τ < 170 N/mm2，缀板抗剪强度验算满足要求! ", True, , False) ' 写文本检查
                Else
                    Call WriteW("  τ > 170 N/mm2，缀板抗剪强度验算不满足要求! ", False, True, True)
                    gblnOpt = False
                End If

            Else
                WriteZWL_U_D("斜缀条应按轴心受压构件设计，轴心压力值应按下式计算：", True)
                WriteZWL_U_D("      N&0& = V/2cosα", True)
                WriteZWL_U_D("式中：N&0&--单个斜缀条承受的轴向压力(kN)；", True)
                WriteZWL_U_D("      α--斜缀条和水平面的夹角(°)。", True)
                ' The lacing lines print N0, cos α and L0 exactly as computed earlier, so every
                ' shown step matches the values used in the check.
                WriteZWL_U_D("  N&0& = " & Format(V, "0.000") & "/(2×" & Format(Fz, "0.000") & ") = " & Format(N0, "0.000") & "N", True)
                WriteZWL_U_D("  cosα = " & Format(b1, "0.000") & "/(" & Format(b1, "0.000") & "#2# + " & Format(ls, "0.000") & "#2#)#0.5# = " & Format(Fz, "0.000") & "", True)
                WriteZWL_U_D("  L&0& = (" & Format(b1, "0.000") & "#2# + " & Format(ls, "0.000") & "#2#)#0.5# = " & Format(L0, "0.000") & "m", True)
                ' Kz_h is the table area of the lacing name without the 1/100 scaling, printed in
                ' mm².
                WriteZWL_U_D("  查表得 i = " & Format(i1, "0.000") & "mm，A=" & Format(Kz_h, "0.000") & "mm#2#", True)
                WriteZWL_U_D("  λ = " & Format(L0, "0.000") & "×1000/" & Format(i1, "0.000") & " = " & Format(lamda, "0.000") & "", True)
                WriteZWL_U_D("  查表得 φ = " & Format(phi, "0.000") & "", True)

                ' The printed denominator uses Kz_h, while B01 was computed with Ft*100. For angle
                ' lacing both come from the same table area.
                WriteZWL_U_D("  σ=N&0&/φA = " & Format(N0, "0.000") & "/(" & Format(phi, "0.000") & "×" & Format(Kz_h, "0.000") & ") = " & Format(B01, "0.000") & "N/mm2", True)
                ' Lacing stability passes only below 215, independent of fMax.
                If B01 < 215 Then
                    Call WriteW("  σ < 215 N/mm2，斜缀条受压稳定性验算满足要求! ", True, , False) ' 写文本检查
                Else
                    Call WriteW("  σ > 215 N/mm2，斜缀条受压稳定性验算不满足要求! ", False, True, True)
                    gblnOpt = False
                End If
            End If

        End With



    End Sub


End Class
