' Builds the calculation-report section for a lattice (格构) column. It reads the column geometry
' and steel section names from Data and computes section inertia, slenderness, converted
' slenderness and stability stresses. It then writes formatted text, formula images and pass/fail
' verdicts into the document through the inherited writing methods. The computed values are joined
' into one comma-separated string, stored under "参数1" and read back by position, so the computing
' half and the writing half share data mainly through that string. The layout code s1 selects
' four-limb or two-limb, laced or battened formulas, and both halves must agree on that mapping.
' Any failed check sets gblnOpt to False.
Imports TXTextControl
Imports TxWriteTab
Imports System.Runtime.InteropServices
Imports DevExpress.Tutorials
Imports Microsoft.VisualBasic.Compatibility
Imports DevExpress.Utils.About

Partial Public Class clsTowerOutPut
    Inherits ClsBK
    ''' <summary>
    ''' Runs in two halves: first it computes everything from Data and yTable and stores it under
    ''' "参数1", then it writes report sections 1 to 4. The writing half reads the string this method
    ''' has just stored, so the computing half must run first and must keep the field order intact.
    ''' </summary>
    Private Sub WriteSection_bak()
        '定义格构式塔机基础的相关参数
        Dim A, B, zA, bb, StrA, Ac, x, StrBAO, Cb, ya, yA1, h0, fcw As Double
        Dim Rx, Ry, Rx1 As Single
        Dim Lx1, Lox1, Lmaax, Lmayx, iyx, LmaFNx, LmaFNy, h2, hz, C As Double
        Dim dbfZH2, fdy, fyZKH, fydm, eyd, ZKoccu As Double
        Dim Ix, Iy As Double
        Dim Ixx, Iyy As Double
        Dim Rxx, Ryy As Single
        Dim iz1, Rxzh1 As Double
        Dim yQ, B1, P8, M6, M9 As Double
        Dim dbfKbx As String

        ' fN is used as the axial force N in kN. It is multiplied by 1000 to get newtons in the
        ' stress formulas and is printed as N from field 22.
        Dim fN As Double = Data.getdata(Data.FindValue("格构柱强度设计", ""))
        ' fcw is the design strength in N/mm² that the section 3 stresses are compared against. It
        ' is stored at fields 9 and 21, and field 21 is the one compared.
        fcw = 215.0#
        Dim s1 As Integer
        Dim straB, straA As String
        Dim qgjdxs As String
        ' s1 drives every branch below. Codes 0, 2 and 4 use four limbs and any other value uses
        ' two. Codes 0, 1, 4 and 5 are printed as laced (缀条), and the other codes as battened
        ' (缀板).
        s1 = Data.getdata(Data.FindValue("格构柱的主肢类型", ""))
        qgjdxs = Data.getdata(Data.FindValue("格构柱的主肢类型s", ""))
        straA = Data.getdata(Data.FindValue("格构柱的主肢截面", ""))
        straB = Data.getdata(Data.FindValue("格构柱的缀条截面", ""))
        ' Height, section sizes, batten sizes and spacing are in metres. They are multiplied by
        ' 100 where they meet centimetre table values and by 1000 in the section 4 limb check.
        h0 = c2dbl(Data.getdata(Data.FindValue("格构柱格构柱高", "")))
        A = c2dbl(Data.getdata(Data.FindValue("格构柱截面尺寸a", "")))
        B = c2dbl(Data.getdata(Data.FindValue("格构柱截面尺寸b", "")))
        bb = c2dbl(Data.getdata(Data.FindValue("格构柱的缀板宽", "")))
        h2 = c2dbl(Data.getdata(Data.FindValue("格构柱的缀板高", "")))
        hz = c2dbl(Data.getdata(Data.FindValue("格构柱缀板间距", "")))

        ' x is the limb's radius of gyration from yTable. Section 4 prints it in mm and divides
        ' the batten spacing in mm by it.
        x = yTable.GetModelSteelHuiZhuanY(straA)  '主肢的回转半径
        ' Dividing by 100 gives cm², the unit printed for field 1. The stress formulas multiply it
        ' by 100 again to get mm².
        StrA = yTable.GetModelSteelA(straA) / 100  '主肢的截面面积

        ' For codes 4 and 5 straB holds a round-bar diameter in mm after "Ф", and π·d²/400 gives
        ' cm². For example, "Ф20" gives π·400/400 ≈ 3.14 cm². Text left over after removing "Ф"
        ' fails the implicit numeric conversion.
        If s1 = 4 Or s1 = 5 Then
            StrBAO = PI * Replace(straB, "Ф", "") * Replace(straB, "Ф", "") / 400
        Else
            StrBAO = yTable.GetModelSteelA(straB) / 100  '缀条的截面面积
        End If

        ' Dividing by 10000 gives cm⁴. For codes 1, 3 and 5 the two table inertias are swapped, so
        ' Ix takes the table's Y value. For codes 0, 2 and 4, Iy is set equal to Ix inside the
        ' branches below.
        Ix = yTable.GetModelSteelGuanXinJu(straA) / 10000
        If s1 = 1 Or s1 = 3 Or s1 = 5 Then
            Ix = yTable.GetModelSteelGuanXinJuY(straA) / 10000
            Iy = yTable.GetModelSteelGuanXinJu(straA) / 10000
        End If
        ' Cb is the limb centroid distance, divided by 10 into cm. It is subtracted from half the
        ' column width to give each limb's offset for the parallel-axis term.
        Cb = yTable.GetModelSteelZhongXin(straA) / 10  '主肢重心距离

        If s1 = 0 Then  'a
            Iy = Ix
            ' Parallel-axis sum over four limbs, with B used for the x axis and A for the y axis.
            ' Example: StrA = 10 cm², Ix = 50 cm⁴, B = 0.4 m and Cb = 2 cm give 4×(50 +
            ' 10×(20−2)²) = 13160 cm⁴.
            Ixx = 4 * (Ix + StrA * (B * 100 / 2 - Cb) ^ 2)
            Iyy = 4 * (Iy + StrA * (A * 100 / 2 - Cb) ^ 2)

            ' Slenderness is H/i, with H = h0 in cm and i = √(I / total limb area). In the
            ' example, h0 = 5 m and i = √(13160/40) ≈ 18.14 cm, so λx ≈ 500/18.14 ≈ 27.57.
            Lx1 = h0 * 100 / (Ixx / (4 * StrA)) ^ 0.5
            Lox1 = h0 * 100 / (Iyy / (4 * StrA)) ^ 0.5

            ' Converted slenderness for laced four-limb columns is √(λ² + 40·A/A1), with A =
            ' 4·StrA and A1 = 2·StrBAO. With StrBAO = 3 cm², the example becomes √(760.1 + 266.7)
            ' ≈ 32.04.
            Lmaax = (Lx1 ^ 2 + 40 * 4 * StrA / (2 * StrBAO)) ^ 0.5
            Lmayx = (Lox1 ^ 2 + 40 * 4 * StrA / (2 * StrBAO)) ^ 0.5

            iyx = 21000
            ' The stress is N/(φA) in N/mm²: kN×1000 gives N, cm²×100 gives mm², and φ is looked
            ' up by yTable.Getφ1 from the converted slenderness.
            LmaFNx = fN * 1000 / (yTable.Getφ1(Lmaax, -1) * 4 * StrA * 100)
            LmaFNy = fN * 1000 / (yTable.Getφ1(Lmayx, -1) * 4 * StrA * 100)
        ElseIf s1 = 1 Then
            ' In the two-limb layout only the x axis gets the offset term. Iyy is simply twice the
            ' limb's own Iy.
            Ixx = 2 * (Ix + StrA * (B * 100 / 2 - Cb) ^ 2)
            Iyy = 2 * Iy

            Lx1 = h0 * 100 / (Ixx / (2 * StrA)) ^ 0.5
            Lox1 = h0 * 100 / (Iyy / (2 * StrA)) ^ 0.5
            ' Two-limb laced columns use 27 instead of 40 in the same formula, with the total area
            ' A = 2·StrA.
            Lmaax = (Lx1 ^ 2 + 27 * 2 * StrA / (2 * StrBAO)) ^ 0.5
            Lmayx = (Lox1 ^ 2 + 27 * 2 * StrA / (2 * StrBAO)) ^ 0.5

            iyx = 21000
            LmaFNx = fN * 1000 / (yTable.Getφ1(Lmaax, -1) * 2 * StrA * 100)
            LmaFNy = fN * 1000 / (yTable.Getφ1(Lmayx, -1) * 2 * StrA * 100)
        ElseIf s1 = 2 Then
            Iy = Ix
            Ixx = 4 * (Ix + StrA * (B * 100 / 2 - Cb) ^ 2)
            Iyy = 4 * (Iy + StrA * (A * 100 / 2 - Cb) ^ 2)

            Lx1 = h0 * 100 / (Ixx / (4 * StrA)) ^ 0.5
            Lox1 = h0 * 100 / (Iyy / (4 * StrA)) ^ 0.5

            ' Four-limb battened case: instead of the area-ratio term, h0/i1 is added in
            ' quadrature to both directions. i1 is built from bb, h2 and A, all in metres, so
            ' Rxzh1 is dimensionless.
            iz1 = ((bb ^ 2 + h2 ^ 2) / 48 + 5 * A ^ 2 / 8) ^ 0.5
            Rxzh1 = h0 / iz1
            Lmaax = (Lx1 ^ 2 + Rxzh1 ^ 2) ^ 0.5
            Lmayx = (Lox1 ^ 2 + Rxzh1 ^ 2) ^ 0.5
            iyx = 21000
            LmaFNx = fN * 1000 / (yTable.Getφ1(Lmaax, -1) * 4 * StrA * 100)
            LmaFNy = fN * 1000 / (yTable.Getφ1(Lmayx, -1) * 4 * StrA * 100)
        ElseIf s1 = 3 Then
            Ixx = 2 * (Ix + StrA * (B * 100 / 2 - Cb) ^ 2)
            Iyy = 2 * Iy
            Lx1 = h0 * 100 / (Ixx / (2 * StrA)) ^ 0.5
            Lox1 = h0 * 100 / (Iyy / (2 * StrA)) ^ 0.5
            ' Two-limb battened case: i1 uses batten height h2 and section width B, and only the x
            ' direction receives the added term.
            iz1 = (h2 ^ 2 / 12 + B ^ 2 / 4) ^ 0.5
            Rxzh1 = h0 / iz1
            Lmaax = (Lx1 ^ 2 + Rxzh1 ^ 2) ^ 0.5
            ' The y direction gets no added term here, so the converted value equals the plain λy.
            Lmayx = Lox1
            iyx = 21000
            LmaFNx = fN * 1000 / (yTable.Getφ1(Lmaax, -1) * 2 * StrA * 100)
            LmaFNy = fN * 1000 / (yTable.Getφ1(Lmayx, -1) * 2 * StrA * 100)
        ElseIf s1 = 4 Then
            Iy = Ix
            Ixx = 4 * (Ix + StrA * (B * 100 / 2 - Cb) ^ 2)
            Iyy = 4 * (Iy + StrA * (A * 100 / 2 - Cb) ^ 2)

            Lx1 = h0 * 100 / (Ixx / (4 * StrA)) ^ 0.5
            Lox1 = h0 * 100 / (Iyy / (4 * StrA)) ^ 0.5

            Lmaax = (Lx1 ^ 2 + 40 * 4 * StrA / (2 * StrBAO)) ^ 0.5
            Lmayx = (Lox1 ^ 2 + 40 * 4 * StrA / (2 * StrBAO)) ^ 0.5

            iyx = 21000
            LmaFNx = fN * 1000 / (yTable.Getφ1(Lmaax, -1) * 4 * StrA * 100)
            LmaFNy = fN * 1000 / (yTable.Getφ1(Lmayx, -1) * 4 * StrA * 100)
        Else   'b
            Ixx = 2 * (Ix + StrA * (B * 100 / 2 - Cb) ^ 2)
            Iyy = 2 * Iy

            Lx1 = h0 * 100 / (Ixx / (2 * StrA)) ^ 0.5
            Lox1 = h0 * 100 / (Iyy / (2 * StrA)) ^ 0.5

            Lmaax = (Lx1 ^ 2 + 27 * 2 * StrA / (2 * StrBAO)) ^ 0.5
            Lmayx = (Lox1 ^ 2 + 27 * 2 * StrA / (2 * StrBAO)) ^ 0.5
            iyx = 21000
            LmaFNx = fN * 1000 / (yTable.Getφ1(Lmaax, -1) * 2 * StrA * 100)
            LmaFNy = fN * 1000 / (yTable.Getφ1(Lmayx, -1) * 2 * StrA * 100)
        End If

        Dim zbjj As Double
        Ac = StrA
        ya = 215.0#
        yA1 = 235.0#
        zbjj = hz
        If s1 = 0 Then    'a
            B1 = 4 * Ac * ya / 85 * (yA1 / 235) ^ 0.5
            C = yQ / Math.Sqrt(yQ ^ 2 + zbjj ^ 2)
            P8 = B1 / C / 2
        ElseIf s1 = 1 Then
            B1 = 2 * Ac * ya / 85 * (yA1 / 235) ^ 0.5
            C = yQ / Math.Sqrt(yQ ^ 2 + zbjj ^ 2)
            P8 = B1 / C / 2
        ElseIf s1 = 2 Then
            B1 = 4 * Ac * ya / 85 * (yA1 / 235) ^ 0.5
            M6 = B1 * zbjj / 4
            M9 = B1 * zbjj / yQ / 2
        ElseIf s1 = 3 Then
            B1 = 2 * Ac * ya / 85 * (yA1 / 235) ^ 0.5
            M6 = B1 * zbjj / 4
            M9 = B1 * zbjj / yQ / 2
        ElseIf s1 = 4 Then    'c
            B1 = 4 * Ac * ya / 85 * (yA1 / 235) ^ 0.5
            C = yQ / Math.Sqrt(yQ ^ 2 + zbjj ^ 2)
            P8 = B1 / C / 2
        Else    'd
            B1 = 2 * Ac * ya / 85 * (yA1 / 235) ^ 0.5
            C = yQ / Math.Sqrt(yQ ^ 2 + zbjj ^ 2)
            P8 = B1 / C / 2
        End If



        Dim str, strKey, stb As String
        strKey = "参数1"
        ' The fields are read back by position: 1 StrA, 2 StrBAO, 3 Ix, 4 Iy, 5 Cb, 6 A, 7 B, 8
        ' h0, 10 Ixx, 11 Iyy, 12–13 λx/λy, 14–15 converted λx/λy, 18 x stress, 20 φx, 21 fcw, 22
        ' fN, 24 y stress, 27 φy, 28–29 section names, 31 s1, 32 bb, 33 h2, 34 i1, 35 λ1. A comma
        ' inside a section name, or any change to this order, shifts every later read.
        stb = StrA & "," & StrBAO & "," & Ix & "," & Iy & "," & Cb & "," & A & "," & B & "," & h0 & "," & fcw & "," & _
              Ixx & "," & Iyy & "," & Lx1 & "," & Lox1 & "," & Lmaax & "," & Lmayx & "," & iyx & "," & dbfZH2 & "," & _
              LmaFNx & "," & ZKoccu & "," & yTable.Getφ1(Lmaax, -1) & "," & fcw & "," & fN & "," & fdy & "," & LmaFNy & "," & _
              fyZKH & "," & fydm & "," & yTable.Getφ1(Lmayx, -1) & "," & straA & "," & straB & "," & eyd & "," & s1 & "," & _
              bb & "," & h2 & "," & iz1 & "," & Rxzh1
        Data.SetValue(strKey, stb, "")

        ' Sections 1 to 3 take their numbers from str. Section 4 uses x, hz, s1, straA and Lmayx
        ' directly.
        str = Data.getdata(Data.FindValue("参数1", ""))

        '输出格构柱截面参数
        WriteT2("1. 格构柱截面的力学特性：", False)
        ' Rx and Ry are Single, so values read back are rounded to single precision before
        ' formatting. Fields 6 and 7 give the section size A×B in metres.
        Rx = Val(GetSubStr(str, 6, ","))
        Ry = Val(GetSubStr(str, 7, ","))
        Me.InsertStringEx("格构柱的截面尺寸为", False)
        ' For codes 1, 3 and 5 the printed width comes from the main-limb name. Brackets, "槽钢" and
        ' the letters a, b and c are stripped, and the number ×10/1000 gives metres; for example,
        ' "[20a" becomes 20, which prints 0.20 m.
        If Val(GetSubStr(str, 31, ",")) = 1 Or Val(GetSubStr(str, 31, ",")) = 3 Or Val(GetSubStr(str, 31, ",")) = 5 Then
            dbfKbx = GetSubStr(str, 28, ",")  '获取槽钢等截面A值的截面
            dbfKbx = Replace(dbfKbx, "[", "")
            dbfKbx = Replace(dbfKbx, "槽钢", "")
            dbfKbx = Replace(dbfKbx, "a", "")
            dbfKbx = Replace(dbfKbx, "b", "")
            dbfKbx = Replace(dbfKbx, "c", "")
            Rx = dbfKbx * 10 / 1000
        End If
        Me.InsertStringEx(Format(Rx, "###0.00") + "×" & Format(Ry, "###0.00") & "m；", False)
        Me.InsertLineStringEx("", False)
        Me.InsertLineStringEx("主肢选用:" + GetSubStr(str, 28, ",") & "；", False)
        ' Codes 0, 1, 4 and 5 print the lacing section name. Any other code prints the batten
        ' width × height from fields 32 and 33.
        If Val(GetSubStr(str, 31, ",")) = 0 Or Val(GetSubStr(str, 31, ",")) = 1 Or Val(GetSubStr(str, 31, ",")) = 4 Or Val(GetSubStr(str, 31, ",")) = 5 Then
            Me.InsertLineStringEx("缀条选用:" & GetSubStr(str, 29, ",") + "；", False)
        Else
            '缀板
            Me.InsertLineStringEx("缀板选用(m×m):" & Format(c2dbl(GetSubStr(str, 32, ",")), "0.00") + "×" + Format(c2dbl(GetSubStr(str, 33, ",")), "0.00"), False)
        End If

        ' Field 5 (Cb) is printed as Z0. WriteDownNote and WriteUpNote attach the subscript or
        ' superscript that follows each symbol.
        Rx = Val(GetSubStr(str, 1, ","))
        Ry = Val(GetSubStr(str, 5, ","))
        Rxx = Val(GetSubStr(str, 3, ","))
        Ryy = Val(GetSubStr(str, 4, ","))
        Me.InsertStringEx("主肢的截面力学参数为 A", False)
        Me.WriteDownNote(0, False)
        Me.InsertStringEx("=" & Format(Rx, "###0.00") & "cm", False)
        Me.WriteUpNote(2, False)
        Me.InsertStringEx("，Z", False)
        Me.WriteDownNote(0, False)
        Me.InsertStringEx("=" & Format(Ry, "###0.00") & "cm，I", False)
        Me.WriteDownNote("x0", False)
        Me.InsertStringEx("=" & Format(Rxx, "###0.00") & "cm", False)
        Me.WriteUpNote(4, False)
        Me.InsertStringEx("，I", False)
        Me.WriteDownNote("y0", False)
        Me.InsertStringEx("=" & Format(Ryy, "###0.00") & "cm", False)
        Me.WriteUpNote(4, False)
        Me.InsertStringEx("；", False)
        Me.InsertLineStringEx("", False)
        ' Field 2, the lacing area, is printed only for laced codes.
        Rx = Val(GetSubStr(str, 2, ","))
        '输出缀条或者缀板参数
        If Val(GetSubStr(str, 31, ",")) = 0 Or Val(GetSubStr(str, 31, ",")) = 1 Or Val(GetSubStr(str, 31, ",")) = 4 Or Val(GetSubStr(str, 31, ",")) = 5 Then
            Me.InsertStringEx("缀条的截面力学参数为 A", False)
            Me.WriteDownNote("t", False)
            Me.InsertStringEx("=" & Format(Rx, "###0.00") & "cm", False)
            Me.WriteUpNote("2", False)
            Me.InsertStringEx("；", False)
        End If

        Me.InsertLineStringEx("", False)
        Call WriteSpace(16, False)

        ' Each code picks its section sketch, and a code outside 0–5 inserts no image.
        If Val(GetSubStr(str, 31, ",")) = 0 Or Val(GetSubStr(str, 31, ",")) = 4 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_15.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(str, 31, ",")) = 1 Or Val(GetSubStr(str, 31, ",")) = 5 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_12.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(str, 31, ",")) = 2 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.17.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(str, 31, ",")) = 3 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "3.0.16.BMP", 100, 100, True, False)
        End If

        Call WriteSpace(20, False)
        Me.InsertStringEx("格构柱截面示意图", False)
        Me.InsertLineStringEx("", False)


        ' Four-limb codes show the y-axis inertia formula as an image. Two-limb codes write Iy =
        ' 2Iy0 as text, where &…& encloses what other lines write with WriteDownNote.
        If Val(GetSubStr(str, 31, ",")) = 0 Or Val(GetSubStr(str, 31, ",")) = 2 Or Val(GetSubStr(str, 31, ",")) = 4 Then  ' 格构柱的y-y轴截面总惯性矩

            Me.InsertStringEx("格构柱的y-y轴截面总惯性矩：", False)
            Me.InsertLineStringEx("", False)
            Call WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_4.BMP", 100, 100, True, False)
        Else
            Me.InsertStringEx("格构柱的y-y轴截面总惯性矩：", False)
            Me.InsertLineStringEx("", False)
            Call WriteSpace(16, False)
            Call Me.WriteZWL_U_D("I&y& = 2I&y0&", True, False)
        End If

        Me.InsertStringEx("格构柱的x-x轴截面总惯性矩：", False)
        Me.InsertLineStringEx("", False)
        Call WriteSpace(16, False)

        If Val(GetSubStr(str, 31, ",")) = 0 Or Val(GetSubStr(str, 31, ",")) = 2 Or Val(GetSubStr(str, 31, ",")) = 4 Then  ' 格构柱截面
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_5.BMP", 100, 100, True, False)
        Else
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_11.BMP", 100, 100, True, False)

        End If

        Me.InsertStringEx("经过计算得到：", False)
        Me.InsertLineStringEx("", False)


        ' The worked lines rebuild the computed inertia from the stored inputs. The width in
        ' metres is formatted to two decimals and then multiplied by 100, so it prints in cm. Ix
        ' uses field 7 (B) and Iy uses field 6 (A), matching the computation.
        If Val(GetSubStr(str, 31, ",")) = 0 Or Val(GetSubStr(str, 31, ",")) = 2 Or Val(GetSubStr(str, 31, ",")) = 4 Then  ' 格构柱的x-x轴截面总惯性矩

            Call WriteSpace(12, False)
            Me.InsertStringEx("I", False)
            Me.WriteDownNote("x", False)
            Rx = Val(GetSubStr(str, 10, ","))
            InsertStringEx("=4×[" & Format(c2dbl(GetSubStr(str, 3, ",")), "0.00") & "+" & Format(c2dbl(GetSubStr(str, 1, ",")), "0.00") & "×(" & _
                         Format(c2dbl(GetSubStr(str, 7, ",")), "0.00") * 100 & "/2-" & Format(c2dbl(GetSubStr(str, 5, ",")), "0.00") & ")", False)
            Me.WriteUpNote("2", False)
            Me.InsertStringEx("]", False)
            Me.InsertStringEx("=" & Format(Rx, "###0.00") & "cm", False)
            Me.WriteUpNote(4, False)
            Me.InsertStringEx("；", False)
            Me.InsertLineStringEx("", False)
            Call WriteSpace(12, False)

            Me.InsertStringEx("I", False)
            Me.WriteDownNote("y", False)
            Rx = Val(GetSubStr(str, 11, ","))
            InsertStringEx("=4×[" & Format(c2dbl(GetSubStr(str, 4, ",")), "###0.00") & "+" & Format(c2dbl(GetSubStr(str, 1, ",")), "###0.00") & "×(" & _
                        Format(c2dbl(GetSubStr(str, 6, ",")), "###0.00") * 100 & "/2-" & Format(c2dbl(GetSubStr(str, 5, ",")), "###0.00") & ")", False)
            Me.WriteUpNote("2", False)
            Me.InsertStringEx("]", False)
            Me.InsertStringEx("=" & Format(Rx, "###0.00") & "cm", False)
            Me.WriteUpNote(4, False)
            Me.InsertStringEx("；", False)
            Me.InsertLineStringEx("", False)

        Else
            Call WriteSpace(12, False)

            Me.InsertStringEx("I", False)
            Me.WriteDownNote("x", False)
            Rx = Val(GetSubStr(str, 10, ","))
            InsertStringEx("=2×[" & Format(c2dbl(GetSubStr(str, 3, ",")), "###0.00") & "+" & Format(c2dbl(GetSubStr(str, 1, ",")), "###0.00") & "×(" & _
                        Format(c2dbl(GetSubStr(str, 7, ",")), "###0.00") * 100 & "/2-" & Format(c2dbl(GetSubStr(str, 5, ",")), "###0.00") & ")", False)
            Me.WriteUpNote("2", False)
            Me.InsertStringEx("]", False)
            Me.InsertStringEx("=" & Format(Rx, "###0.00") & "cm", False)
            Me.WriteUpNote(4, False)
            Me.InsertStringEx("；", False)
            Me.InsertLineStringEx("", False)

            ' For two-limb codes Iy is printed as 2 × field 4, matching Iyy = 2·Iy. "#4#" encloses
            ' what other lines write with WriteUpNote.
            Rx = Val(GetSubStr(str, 11, ","))
            Me.WriteZWL_U_D("I&y&=2×" & Format(Val(GetSubStr(str, 4, ",")), "0.000") & "=" & Format(Rx, "0.000") & "cm#4#；", True, False)
        End If

        Me.InsertLineStringEx("", False)
        Me.WriteT2("2. 格构柱的长细比计算：", False)

        Me.InsertLineStringEx("", False)
        Me.InsertStringEx("格构柱主肢的长细比计算公式：", False)
        Me.InsertLineStringEx("", False)
        Call WriteSpace(16, False)
        If Val(GetSubStr(str, 31, ",")) = 0 Or Val(GetSubStr(str, 31, ",")) = 2 Or Val(GetSubStr(str, 31, ",")) = 4 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_7.BMP", 100, 100, True, False)

        Else
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_14.BMP", 100, 100, True, False)
        End If
        ' Field 8 is h0 in metres, printed as the effective length H.
        Rx = Val(GetSubStr(str, 8, ","))
        Me.InsertStringEx("其中 H ── 格构柱的计算长度，取" & Format(Rx, "###0.00") & "m；", False)

        Me.InsertLineStringEx("", False)

        Rx = Val(GetSubStr(str, 10, ","))
        Ry = Val(GetSubStr(str, 11, ","))
        Me.InsertStringEx("     I ── 格构柱的截面惯性矩，取,I", False)
        Me.WriteDownNote("x", False)
        Me.InsertStringEx("=" + Format(Rx, "###0.00") + "cm", False)
        Me.WriteUpNote("4", False)
        Me.InsertStringEx("，I", False)
        Me.WriteDownNote("y", False)
        Me.InsertStringEx("=" & Format(Ry, "###0.00") & "cm", False)
        Me.WriteUpNote("4", False)
        Me.InsertStringEx("；", False)
        Me.InsertLineStringEx("", False)

        Rx = Val(GetSubStr(str, 1, ","))
        Me.InsertStringEx("     A", False)
        Me.WriteDownNote("0", False)
        Me.InsertStringEx(" ── 一个主肢的截面面积，取" & Format(Rx, "###0.00") & "cm", False)
        Me.WriteUpNote("2", False)
        Me.InsertStringEx("。", False)
        Me.InsertLineStringEx("", False)


        ' Fields 12 and 13 are the plain slendernesses before the lacing or batten term is added.
        Rx = Val(GetSubStr(str, 12, ","))
        Ry = Val(GetSubStr(str, 13, ","))
        Me.InsertStringEx("经过计算得到", False)
        Call PowerBmp.InsertLaDing(app.path() + "/", 7, False)
        Me.WriteDownNote("x", False)
        Me.InsertStringEx("=" + Format(Rx, "###0.00"), False)
        Me.InsertStringEx(",", False)
        Call PowerBmp.InsertLaDing(app.path() + "/", 7, False)
        Me.WriteDownNote("y", False)
        Me.InsertStringEx("=" + Format(Ry, "###0.00"), False)
        Me.InsertLineStringEx("。", False)
        Me.InsertLineStringEx("", False)

        ' Battened codes show the limb slenderness about axis 1-1. Code 2 prints √((b²+h²)/48 +
        ' 5a1²/8) from fields 32, 33 and 6, and code 3 prints √(h²/12 + b1²/4) from fields 33 and
        ' 7. Both then print λ1 = H/i1 from fields 8, 34 and 35.
        If Val(GetSubStr(str, 31, ",")) = 2 Then
            Me.InsertLineStringEx("格构柱分肢对最小刚度轴1-1的长细比计算公式:", False)
            Call WriteSpaceEx(14, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.1.6.BMP", 100, 100, True, False)
            Call WriteSpaceEx(14, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.1.4.BMP", 100, 100, True, False)
            Me.InsertLineStringEx("其中 b ── 缀板厚度，取 b=" + Format(c2dbl(GetSubStr(str, 32, ",")), "###0.00") + "m。", False)
            Call WriteSpace(13, False)
            Me.InsertLineStringEx("h ── 缀板长度，取 h=" + Format(c2dbl(GetSubStr(str, 33, ",")), "###0.00") + "m。", False)
            Call WriteSpace(13, False)
            Me.InsertStringEx("a", False)
            Me.WriteDownNote("1", False)
            Me.InsertStringEx("── 格构架截面长，取 a", False)
            Me.WriteDownNote("1", False)
            Me.InsertLineStringEx("=" & Format(Val(GetSubStr(str, 6, ",")), "###0.00") & "m。", False)
            Me.InsertStringEx("经过计算得 i", False)
            Me.WriteDownNote("1", False)
            Me.InsertStringEx("=[(" + Format(Val(GetSubStr(str, 32, ",")), "0.00"), False)
            Me.WriteUpNote("2", False)
            Me.InsertStringEx("+" & Format(Val(GetSubStr(str, 33, ",")), "0.00"), False)
            Me.WriteUpNote("2", False)
            Me.InsertStringEx(")/48+", False)
            Me.InsertStringEx("5×" & Format(Val(GetSubStr(str, 6, ",")), "0.00"), False)
            Me.WriteUpNote("2", False)
            Me.InsertStringEx("/8]", False)
            Me.WriteUpNote("0.5", False)
            Me.InsertLineStringEx("=" & Format(Val(GetSubStr(str, 34, ",")), "0.00") & "m。", False)
            Call WriteSpace(20, False)
            Call PowerBmp.InsertLaDing(app.path() + "/", 7, False)
            Me.WriteDownNote("1", False)
            Me.InsertStringEx("=" & Format(Val(GetSubStr(str, 8, ",")), "0.00"), False)
            Me.InsertStringEx("/" & Format(Val(GetSubStr(str, 34, ",")), "0.00"), False)
            Me.InsertLineStringEx("=" & Format(Val(GetSubStr(str, 35, ",")), "0.00") & "。", False)
        ElseIf Val(GetSubStr(str, 31, ",")) = 3 Then
            Me.InsertLineStringEx("分肢对最小刚度轴1-1的长细比计算公式:", False)
            Call WriteSpaceEx(14, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.1.5.BMP", 100, 100, True, False)
            Call WriteSpaceEx(14, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.1.6.BMP", 100, 100, True, False)
            Me.InsertLineStringEx("其中 h ── 缀板长度，取 h=" + Format(Val(GetSubStr(str, 33, ",")), "###0.00") + "m。", False)
            Call WriteSpace(13, False)
            Me.InsertStringEx("b", False)
            Me.WriteDownNote("1", False)
            Me.InsertStringEx("── 格构架截面宽，取 b", False)
            Me.WriteDownNote("1", False)
            Me.InsertLineStringEx("=" & Format(Val(GetSubStr(str, 7, ",")), "###0.00") & "m。", False)

            Me.InsertStringEx("经过计算得 i", False)

            Me.WriteDownNote("1", False)
            Me.InsertStringEx("=(" + Format(Val(GetSubStr(str, 33, ",")), "0.00"), False)
            Me.WriteUpNote("2", False)
            Me.InsertStringEx("/12+" & Format(Val(GetSubStr(str, 7, ",")), "0.00"), False)
            Me.WriteUpNote("2", False)
            Me.InsertStringEx("/4)", False)
            Me.WriteUpNote("0.5", False)
            Me.InsertLineStringEx("=" & Format(Val(GetSubStr(str, 34, ",")), "0.00") & "m。", False)
            Call WriteSpace(20, False)
            Call PowerBmp.InsertLaDing(app.path() + "/", 7, False)
            Me.WriteDownNote("1", False)
            Me.InsertStringEx("=" & Format(c2dbl(GetSubStr(str, 8, ",")), "0.00"), False)
            Me.InsertStringEx("/" & Format(c2dbl(GetSubStr(str, 34, ",")), "0.00"), False)
            Me.InsertLineStringEx("=" & Format(c2dbl(GetSubStr(str, 35, ",")), "0.00") & "。", False)
        End If

        ' The converted-slenderness image follows the computation's grouping: 0 and 4 share one
        ' image, 1 and 5 share another, and 2 and 3 share a third.
        Me.InsertStringEx("换算长细比计算公式：", False)
        Me.InsertLineStringEx("", False)
        Call WriteSpace(16, False)

        If Val(GetSubStr(str, 31, ",")) = 0 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath & "GEGOU_8.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(str, 31, ",")) = 1 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "GEGOU_13.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(str, 31, ",")) = 2 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.1.3.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(str, 31, ",")) = 3 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "2.1.3.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(str, 31, ",")) = 4 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "GEGOU_8.BMP", 100, 100, True, False)
        ElseIf Val(GetSubStr(str, 31, ",")) = 5 Then
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "GEGOU_13.BMP", 100, 100, True, False)

        End If
        '/////  换算长细比
        If Val(GetSubStr(str, 31, ",")) = 0 Or Val(GetSubStr(str, 31, ",")) = 1 Or Val(GetSubStr(str, 31, ",")) = 4 Or Val(GetSubStr(str, 31, ",")) = 5 Then

            Rx = Val(GetSubStr(str, 1, ","))
            If Val(GetSubStr(str, 31, ",")) = 0 Or Val(GetSubStr(str, 31, ",")) = 2 Or Val(GetSubStr(str, 31, ",")) = 4 Then
                Me.InsertStringEx("其中 A ── 格构柱横截面的毛截面面积，取4×" + Format(Rx, "###0.00") + "cm", False)
            Else
                Me.InsertStringEx("其中 A ── 格构柱横截面的毛截面面积，取2×" + Format(Rx, "###0.00") + "cm", False)
            End If

            Me.WriteUpNote(2, False)
            Me.InsertStringEx("；", False)
            Me.InsertLineStringEx("", False)
            Rx = Val(GetSubStr(str, 2, ","))
            Me.InsertStringEx("     A", False)
            Me.WriteDownNote("1", False)
            Me.InsertStringEx(" ── 格构柱横截面所截垂直于x-x轴或y-y轴的毛截面面积，取2×" + Format(Rx, "###0.00") + "cm", False)
            Me.WriteUpNote(2, False)
            Me.InsertStringEx("；", False)
            Me.InsertLineStringEx("", False)
        End If
        ' Fields 14 and 15 are the converted slendernesses, the ones used to look up φ.
        Rx = Val(GetSubStr(str, 14, ","))
        Ry = Val(GetSubStr(str, 15, ","))
        Me.InsertStringEx("经过计算得到", False)
        Call PowerBmp.InsertLaDing(app.path() + "/", 7, False)
        Me.WriteDownNote("kx", False)
        Me.InsertStringEx("=" + Format(Rx, "###0.00"), False)
        Me.InsertStringEx(",", False)
        Call PowerBmp.InsertLaDing(app.path() + "/", 7, False)
        Me.WriteDownNote("ky", False)
        Me.InsertStringEx("=" + Format(Ry, "###0.00"), False)
        Me.InsertLineStringEx("。", False)
        Me.InsertLineStringEx("", False)

        Me.WriteT2("3. 格构柱的整体稳定性计算：", False)

        Me.InsertLineStringEx("", False)
        Me.InsertStringEx("格构柱在弯矩作用平面内的整体稳定性计算公式：", False)

        Me.InsertLineStringEx("", False)

        Call WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "GEGOU_9.BMP", 100, 100, True, False)
        ' N is printed from field 22, the same fN that was divided by φA.
        Me.InsertStringEx("其中 N ── 轴心压力的计算值(kN)；取 N=" + Format(c2dbl(GetSubStr(str, 22, ",")), "###0.00") + "kN", False)
        Me.InsertLineStringEx("；", False)
        Rx = Val(GetSubStr(str, 1, ","))
        Call WSpace(3, False)
        If Val(GetSubStr(str, 31, ",")) = 0 Or Val(GetSubStr(str, 31, ",")) = 2 Or Val(GetSubStr(str, 31, ",")) = 4 Then
            Me.WriteS_U_D("A── 格构柱横截面的毛截面面积，取4×" + Format(Rx, "###0.00") + "cm#2#；", True, False)
        Else
            Me.WriteS_U_D("A── 格构柱横截面的毛截面面积，取2×" + Format(Rx, "###0.00") + "cm#2#；", True, False)
        End If
        Call WSpace(3, False)
        Call PowerBmp.InsertLaDing(app.path() + "/", 5, False)
        Me.InsertStringEx("── 轴心受压构件弯矩作用平面内的稳定系数；", False)
        Me.InsertLineStringEx("", False)

        ' Ry holds φx from field 20 and is printed after the two slenderness checks.
        Rx = Val(GetSubStr(str, 14, ","))
        Ry = Val(GetSubStr(str, 20, ","))
        Me.InsertLineStringEx("", False)
        Me.InsertStringEx("根据换算长细比 ", False)
        Call PowerBmp.InsertLaDing(app.path() + "/", 7, False)
        ' Lmaax now holds the value parsed back from field 14. Section 4 uses it together with the
        ' in-memory Lmayx.
        Lmaax = Val(GetSubStr(str, 14, ","))
        Me.WriteDownNote("0x", False)
        Me.InsertStringEx("=" + Format(Rx, "###0.00"), False)
        ' The limit of 120 is tested with a strict less-than, so exactly 120 takes the failing
        ' branch. A failure sets gblnOpt to False, and nothing in this method sets it back.
        If Rx < 120 Then
            Me.InsertStringEx("≤120", False)
            Me.WriteW("    X方向长细比验算满足要求! ", True, True, False)
        Else
            Me.InsertStringEx(">120", False)
            Me.WriteW("    X方向长细比验算不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        ' The y check reads field 15 directly rather than through a Single variable and prints it
        ' to three decimals.
        Me.WriteZW_U_D("                λ&0y&=" & Format(c2dbl(GetSubStr(str, 15, ",")), "0.000"), False, False)
        If c2dbl(GetSubStr(str, 15, ",")) < 120 Then
            Me.InsertStringEx("≤120", False)
            Me.WriteW("    Y方向长细比验算满足要求! ", True, True, False)
        Else
            Me.InsertStringEx(">120", False)
            Me.WriteW("    Y方向长细比验算不满足要求! ", False, True, True)
            gblnOpt = False
        End If
        Call Me.InsertStringEx("查《钢结构设计标准》得到", False)
        Call PowerBmp.InsertLaDing(app.path() + "/", 5, False)
        Me.WriteDownNote("x", False)
        Me.InsertStringEx("=" & Format(Ry, "###0.00"), False)
        Me.InsertStringEx(",", False)
        Call PowerBmp.InsertLaDing(app.path() + "/", 5, False)
        Me.WriteDownNote("y", False)
        Me.InsertStringEx("=" + Format(c2dbl(GetSubStr(str, 27, ",")), "###0.00"), False)
        Me.InsertStringEx("。", False)
        Me.InsertLineStringEx("", False)

        ' Rx is the design strength from field 21 and Rx1 is the x-direction stress from field 18.
        ' Only a stress strictly greater than the strength fails, so equality passes.
        Rx = Val(GetSubStr(str, 21, ","))
        Rx1 = Val(GetSubStr(str, 18, ","))

        If c2dbl(CStr(Rx1)) > c2dbl(CStr(Rx)) Then
            Me.WriteW("经过计算得到 X方向的强度值为 N/φA=" + Format(Rx1, "0.00") & "N/mm#2#，大于设计强度" + CStr(Rx) & "N/mm#2#,所以不满足要求!", False, True, True)
            gblnOpt = False
        Else

            Me.WriteW("经过计算得到 X方向的强度值为 N/φA=" + Format(Rx1, "0.00") & "N/mm#2#，不大于设计强度" + CStr(Rx) & "N/mm#2#,所以满足要求!", True, True, False)
        End If

        ' The same check for y uses field 24. The strength is printed through CStr rather than a
        ' "0.00" format.
        If c2dbl(GetSubStr(str, 24, ",")) > c2dbl(CStr(Rx)) Then
            Me.WriteW("Y方向的强度值为 N/φA=" + Format(c2dbl(GetSubStr(str, 24, ",")), "0.00") + "N/mm#2#，大于设计强度" + CStr(Rx) + "N/mm#2#,所以不满足要求! ", False, True, True)
            gblnOpt = False
        Else

            Me.WriteW("Y方向的强度值为 N/φA=" + Format(c2dbl(GetSubStr(str, 24, ",")), "0.00") + "N/mm#2#，不大于设计强度" + CStr(Rx) + "N/mm#2#,,所以满足要求! ", True, True, False)
        End If
        Me.InsertLineStringEx("", False)

        '格构柱分肢的长度验算

        zA = hz * 1000 / x

        Me.WriteT2("4. 格构分肢的长细比验算：", False)
        Me.WriteZW("由于格构形式采用" & qgjdxs & "，分肢选取" & straA & "，其回转半径i=" & x & "mm。", True, False)
        Me.WriteZWL_U_D("   λ&1&=L/i=" & hz * 1000 & "/" & x & "=" & Format(zA, "0.00"), True, False)

        ' Codes 2 and 3 require λ1 to be strictly below 0.5·max(λ0x, λ0y) and strictly below 40.
        ' Example: with λ0max = 32.04 and λ1 = 20, the 16.02 limit fails here, while the laced
        ' rule below passes (20 ≤ 22.43).
        If s1 = 2 Or s1 = 3 Then
            Me.WriteZWL_U_D("   0.5λ&0max& = 0.5max(λ&0x&,λ&0y&)=" & Format(0.5 * Max(Lmaax, Lmayx), "0.00"), True, False)
            If zA < 0.5 * Max(Lmaax, Lmayx) And zA < 40 Then
                Me.WriteS_U_D("   λ&1& ≤ 0.5×λ&0max&,且小于等于40", True, False)
                Me.WriteW("      分肢长细比验算满足要求! ", True, True, False)
            Else
                ' Only one reason is printed. If λ1 is not above the ratio limit, the failure is
                ' reported as "> 40".
                If zA > 0.5 * Max(Lmaax, Lmayx) Then
                    Me.WriteS_U_D("   λ&1& > 0.5×λ&0max&", True, False)
                Else
                    Me.WriteS_U_D("   λ&1& > 40", True, False)
                End If
                Me.WriteW("      分肢长细比验算不满足要求! ", False, True, True)
                gblnOpt = False
            End If
        Else

            ' Other codes allow λ1 up to and including 0.7·max(λ0x, λ0y) and up to and including
            ' 40.
            Me.WriteZWL_U_D("   0.7λ&0max& = 0.7max(λ&0x&,λ&0y&)=" & Format(0.7 * Max(Lmaax, Lmayx), "0.00"), True, False)
            If zA <= 0.7 * Max(Lmaax, Lmayx) And zA <= 40 Then
                Me.WriteS_U_D("   λ&1& ≤ 0.7×λ&0max&,且小于等于40", True, False)
                Me.WriteW("      分肢长细比验算满足要求! ", True, True, False)
            Else
                ' As in the battened branch, the 40 message is printed whenever the ratio limit
                ' itself was not exceeded.
                If zA > 0.7 * Max(Lmaax, Lmayx) Then
                    Me.WriteS_U_D("   λ&1& > 0.7×λ&0max&", True, False)
                Else
                    Me.WriteS_U_D("   λ&1& > 40", True, False)
                End If
                Me.WriteW("      分肢长细比验算不满足要求! ", False, True, True)
                gblnOpt = False
            End If
        End If

    End Sub
End Class
