' Writes the attachment-rod and embedded-part sections of the calculation report as formula text,
' glyph images, subscripts, superscripts and pass/fail lines. Each method looks up its inputs by
' name through Data.FindValue and Data.getdata. Most values come from one comma-separated
' parameter string whose numbered fields hold precomputed forces, areas, slenderness ratios,
' stability coefficients and stresses. The calls are made in print order, so the order of Insert,
' note and glyph calls is the layout of each formula. Any failed check sets gblnOpt to False, and
' these methods never set it back to True.
Imports Microsoft.VisualBasic.PowerPacks
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Drawing.Imaging
Imports GarlaVik
Imports System.Runtime.InteropServices
Imports System.Web.Script.Serialization

Partial Public Class clsTowerOutPut
    Inherits ClsBK

    ''' <summary>
    ''' 附着验算输出
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteClingYinLi()

        ' Allowable steel strength f in N/mm²; both the tensile and the compressive stress checks
        ' compare against this one value.
        Dim dblCoupling As Double
        dblCoupling = c2dbl(Data.getdata(Data.FindValue("附着杆钢材强度", "")))

        '强度验算参数 N0 A NL A  V1 V2 V3 
        Dim strP As String = Data.getdata(Data.FindValue("强度验算参数", ""))


        ' Fields of strP read below, by the number passed to GetSubStr: 1 tensile force N in kN, 2
        ' area A in mm², 3 tensile stress, 4 section name, 6 to 8 compressive forces of rods 1 to
        ' 3, 9 to 11 slenderness ratios, 12 to 14 stability coefficients, 15 compressive stress.
        WriteT3("1．杆件轴心受拉强度验算", False)
        InsertStringEx("验算公式:", False)
        WSpace(3, False)
        ' Glyph 6 is the symbol that the following text defines as the member stress, and the same
        ' index is reused wherever that symbol appears.
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        InsertStringEx("=N/A", False)
        WriteDownNote("n", False)
        InsertLineStringEx("≤f", False)
        InsertLineStringEx("其中  N──为杆件的最大轴向拉力,取N=" & Format(c2dbl(GetSubStr(strP, 1, ",")), "####0.00") & "kN；", False)
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        InsertLineStringEx("──为杆件的受拉应力；", False)

        WSpace(3, False)
        InsertStringEx("A", False)
        WriteDownNote("n", False)
        ' Section types 5 and 6 print only the area symbol. Any other type also prints the section
        ' name from field 4 as a table lookup. The compression part repeats the same test.
        If Val(Data.getdata(Data.FindValue("附着截面特征", ""))) = 5 Or Val(Data.getdata(Data.FindValue("附着截面特征", ""))) = 6 Then
            InsertStringEx("──为杆件的的截面面积, A", False)
        Else
            InsertStringEx("──为杆件的的截面面积，本工程选取的是" & GetSubStr(strP, 4, ",") & ",查表可知 A", False)
        End If

        WriteDownNote("n", False)
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 2, ",")), "0.00") & "mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("；", False)

        InsertStringEx("经计算，杆件的最大受拉应力 ", False)
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        ' The quotient N×1000/A is printed as text only, and the result that follows is field 3
        ' times 1000, not recomputed. For example, N=50 and A=2000 print 50.00×1000/2000.00,
        ' followed by 25.00 only if field 3 holds 0.025.
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 1, ",")), "0.00") & "×1000/" & Format(c2dbl(GetSubStr(strP, 2, ",")), "0.00"), False)
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 3, ",")) * 1000, "0.00") & "N/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("。", False)

        ' A stress equal to f passes. For example, 25 N/mm² against f=215 writes the pass line and
        ' leaves gblnOpt unchanged.
        If Val(GetSubStr(strP, 3, ",")) * 1000 <= dblCoupling Then
            WriteW("最大拉应力不大于拉杆的允许拉应力" & dblCoupling & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("最大拉应力大于拉杆的允许拉应力" & dblCoupling & "N/mm#2#,不满足要求!", False, True, True)
            ' A failure clears the shared gblnOpt flag, so one failed check stays recorded for the
            ' rest of the report.
            gblnOpt = False
        End If

        ' Blank line separating the tension part from the compression part.
        InsertLineStringEx("", False)
        WriteT3("2．杆件轴心受压强度验算", False)
        InsertLineStringEx("验算公式:", False)
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        InsertStringEx("=N/", False)
        ' Glyph 5 is the symbol later described as the compressive stability coefficient, so the
        ' formula reads N divided by that coefficient times A.
        PowerBmp.InsertLaDing(app.Path + "/", 5, False)
        InsertStringEx("A", False)
        WriteDownNote("n", False)

        InsertLineStringEx("≤f", False)
        InsertStringEx("其中 ", False)
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        InsertLineStringEx("──为杆件的受压应力；", False)
        WSpace(3, False)
        ' The three rods' compressive forces come from fields 6, 7 and 8 in kN, each with two
        ' decimals.
        InsertStringEx("N──为杆件的轴向压力,杆1:取N=" & Format(c2dbl(GetSubStr(strP, 6, ",")), "0.00") & "kN", False)
        InsertStringEx("；杆2:取N=" & Format(c2dbl(GetSubStr(strP, 7, ",")), "0.00") & "kN", False)
        InsertLineStringEx("；杆3:取N=" & Format(c2dbl(GetSubStr(strP, 8, ",")), "0.00") & "kN；", False)
        WSpace(3, False)
        InsertStringEx("A", False)
        WriteDownNote("n", False)

        If Val(Data.getdata(Data.FindValue("附着截面特征", ""))) = 5 Or Val(Data.getdata(Data.FindValue("附着截面特征", ""))) = 6 Then
            InsertStringEx("──为杆件的的截面面积， A", False)
        Else
            InsertStringEx("──为杆件的的截面面积，本工程选取的是" & GetSubStr(strP, 4, ",") & ",查表可知 A", False)
        End If

        WriteDownNote("n", False)
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 2, ",")), "0.00") & "mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("；", False)
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.Path + "/", 5, False)
        InsertStringEx(" ──为杆件的受压稳定系数,是根据", False)
        ' Glyph 7 is the symbol defined further down as slenderness. The coefficients for rods 1
        ' to 3 come from fields 12 to 14 with three decimals.
        PowerBmp.InsertLaDing(app.Path + "/", 7, False)
        InsertStringEx(" 查表计算得:", False)
        InsertStringEx(" 杆1:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 5, False)
        InsertStringEx(" =" & Format(c2dbl(GetSubStr(strP, 12, ",")), "0.000"), False)
        InsertStringEx(",杆2:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 5, False)
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 13, ",")), "0.000"), False)
        InsertStringEx(" ,杆3:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 5, False)
        InsertLineStringEx(" =" & Format(c2dbl(GetSubStr(strP, 14, ",")), "0.000") & "；", False)
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.Path + "/", 7, False)
        InsertStringEx(" ──杆件长细比,杆1:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 7, False)
        InsertStringEx(" =" & Format(c2dbl(GetSubStr(strP, 9, ",")), "0.000"), False)
        InsertStringEx(",杆2:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 7, False)
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 10, ",")), "0.000"), False)
        InsertStringEx(",杆3:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 7, False)
        InsertLineStringEx("=" & Format(c2dbl(GetSubStr(strP, 11, ",")), "0.000") & "。", False)

        Dim lngAllow As Double
        ' Allowable slenderness ratio, compared against the largest of the three rod values.
        lngAllow = c2dbl(Data.getdata(Data.FindValue("附着杆允许长细比", "")))
        Dim b1 As Double
        Dim b2 As Double
        Dim b3 As Double
        b1 = c2dbl(GetSubStr(strP, 9, ","))
        b2 = c2dbl(GetSubStr(strP, 10, ","))
        b3 = c2dbl(GetSubStr(strP, 11, ","))
        ' Only the largest slenderness is checked. For example, 80, 95 and 110 against an
        ' allowance of 150 pass, but any single value above 150 fails the whole check.
        If Max(Max(b1, b2), b3) <= lngAllow Then
            WriteW("杆件长细比计算值不大于允许长细比" & lngAllow & ",满足要求!", True, True, False)
        Else
            WriteW("杆件长细比计算值大于允许长细比" & lngAllow & ",不满足要求!", False, True, True)
            gblnOpt = False
        End If

        InsertStringEx("经计算，杆件的最大压应力 ", False)
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        ' The compressive stress is field 15 times 1000. It is precomputed, not derived from the
        ' printed N, coefficient and A.
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 15, ",")) * 1000, "0.00") & "N/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("。", False)

        ' Equality passes here as well, and a failure clears gblnOpt.
        If Val(GetSubStr(strP, 15, ",")) * 1000 <= dblCoupling Then
            WriteW("最大压应力不大于杆件的允许压应力" & dblCoupling & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("最大压应力大于杆件的允许压应力" & dblCoupling & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If
    End Sub

    ''' <summary>
    ''' Lattice-member variant of the check above, with the same fields, order and pass rules. Here
    ''' the area is printed as the raw text of field 2, with no section-type branch, and no blank
    ''' line precedes part 2.
    ''' </summary>
    Private Sub WriteClingYinLi_GeGou()

        Dim dblCoupling As Double
        dblCoupling = c2dbl(Data.getdata(Data.FindValue("附着杆钢材强度", "")))

        '强度验算参数 N0 A NL A  V1 V2 V3 
        Dim strP As String = Data.getdata(Data.FindValue("强度验算参数", ""))


        WriteT3("1．杆件轴心受拉强度验算", False)
        InsertStringEx("验算公式:", False)
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        InsertStringEx("=N/A", False)
        WriteDownNote("n", False)
        InsertLineStringEx("≤f", False)
        InsertLineStringEx("其中  N──为杆件的最大轴向拉力,取N=" & Format(c2dbl(GetSubStr(strP, 1, ",")), "0.00") & "kN；", False)
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        InsertLineStringEx("──为杆件的受拉应力；", False)

        WSpace(3, False)
        InsertStringEx("A", False)
        WriteDownNote("n", False)
        InsertStringEx("──为格构杆件的的截面面积,计算得 A", False)
        WriteDownNote("n", False)
        ' Field 2 is printed verbatim rather than formatted, so its digits appear exactly as
        ' stored in strP.
        InsertStringEx("=" & GetSubStr(strP, 2, ",") & "mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("；", False)

        InsertStringEx("经计算，杆件的最大受拉应力 ", False)
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        ' As in the solid-member version, the shown quotient is text only; the stress value that
        ' follows comes from field 3.
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 1, ",")), "0.00") & "×1000/" & GetSubStr(strP, 2, ","), False)
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 3, ",")) * 1000, "0.00") & "N/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("。", False)

        ' The tensile stress (field 3 × 1000) passes when it is at most f; otherwise the failure
        ' line is written and gblnOpt is cleared.
        If Val(GetSubStr(strP, 3, ",")) * 1000 <= dblCoupling Then
            WriteW("最大拉应力不大于拉杆的允许拉应力" & dblCoupling & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("最大拉应力大于拉杆的允许拉应力" & dblCoupling & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If

        WriteT3("2．杆件轴心受压强度验算", False)
        InsertStringEx("验算公式:", False)
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        InsertStringEx("=N/", False)
        PowerBmp.InsertLaDing(app.Path + "/", 5, False)
        InsertStringEx("A", False)
        WriteDownNote("n", False)

        InsertLineStringEx("≤f", False)
        InsertStringEx("其中 ", False)
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        InsertLineStringEx("──为杆件的受压应力；", False)
        WSpace(3, False)
        InsertStringEx("N──为杆件的轴向压力,杆1:取N=" & Format(c2dbl(GetSubStr(strP, 6, ",")), "0.00") & "kN", False)
        InsertStringEx("；杆2:取N=" & Format(c2dbl(GetSubStr(strP, 7, ",")), "0.00") & "kN", False)
        InsertLineStringEx("；杆3:取N=" & Format(c2dbl(GetSubStr(strP, 8, ",")), "0.00") & "kN；", False)
        WSpace(3, False)
        InsertStringEx("A", False)
        WriteDownNote("n", False)

        InsertStringEx("──为格构杆件的的截面面积,计算得 A", False)
        WriteDownNote("n", False)

        InsertStringEx("=" & GetSubStr(strP, 2, ",") & "mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("；", False)
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.Path + "/", 5, False)
        InsertStringEx(" ──为杆件的受压稳定系数,是根据", False)
        PowerBmp.InsertLaDing(app.Path + "/", 7, False)
        InsertLineStringEx(" 查表计算得:", False)
        InsertStringEx(" 杆1:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 5, False)
        InsertStringEx(" =" & Format(c2dbl(GetSubStr(strP, 12, ",")), "0.000"), False)
        InsertStringEx(",杆2:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 5, False)
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 13, ",")), "0.000"), False)
        InsertStringEx(" ,杆3:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 5, False)
        InsertLineStringEx(" =" & Format(c2dbl(GetSubStr(strP, 14, ",")), "0.000") & "；", False)
        WSpace(3, False)
        PowerBmp.InsertLaDing(app.Path + "/", 7, False)
        InsertStringEx(" ──杆件长细比,杆1:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 7, False)
        InsertStringEx(" =" & Format(c2dbl(GetSubStr(strP, 9, ",")), "0.000"), False)
        InsertStringEx(",杆2:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 7, False)
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 10, ",")), "0.000"), False)
        InsertStringEx(",杆3:取", False)
        PowerBmp.InsertLaDing(app.Path + "/", 7, False)
        InsertLineStringEx("=" & Format(c2dbl(GetSubStr(strP, 11, ",")), "0.000") & "。", False)

        Dim lngAllow As Double
        lngAllow = c2dbl(Data.getdata(Data.FindValue("附着杆允许长细比", "")))
        Dim b1 As Double
        Dim b2 As Double
        Dim b3 As Double
        b1 = c2dbl(GetSubStr(strP, 9, ","))
        b2 = c2dbl(GetSubStr(strP, 10, ","))
        b3 = c2dbl(GetSubStr(strP, 11, ","))
        ' Only the largest of the slenderness values in fields 9 to 11 must not exceed the
        ' allowance.
        If Max(Max(b1, b2), b3) <= lngAllow Then
            WriteW("杆件长细比计算值不大于允许长细比" & lngAllow & ",满足要求!", True, True, False)
        Else
            WriteW("杆件长细比计算值大于允许长细比" & lngAllow & ",不满足要求!", False, True, True)
            gblnOpt = False
        End If

        InsertStringEx("经计算，杆件的最大压应力 ", False)
        PowerBmp.InsertLaDing(app.Path + "/", 6, False)
        InsertStringEx("=" & Format(c2dbl(GetSubStr(strP, 15, ",")) * 1000, "0.00") & "N/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("。", False)

        ' The compressive stress from field 15 × 1000 is compared with the same f used for
        ' tension.
        If Val(GetSubStr(strP, 15, ",")) * 1000 <= dblCoupling Then
            WriteW("最大压应力不大于拉杆的允许压应力" & dblCoupling & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("最大压应力大于拉杆的允许压应力" & dblCoupling & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If
    End Sub

    ''' <summary>
    ''' lngNo is ByRef and is incremented before the heading, so the caller's section numbering
    ''' advances. When lngT is 0, forces are read from 强度验算参数; any other value reads 参数11, which
    ''' uses different field positions.
    ''' </summary>
    Private Sub WriteYuMaiJian(ByRef lngNo As Integer, Optional lngT As Long = 0)

        '预埋件验算
        Dim d As Double = c2dbl(Data.getdata(Data.FindValue("预埋件最外层锚筋间距", "")))
        ' Bar diameter dd is used both in the total bar area and in the plate bending factor. t is
        ' the anchor plate thickness.
        Dim dd As Double = c2dbl(Data.getdata(Data.FindValue("预埋件锚筋直径", "")))
        Dim t As Double = c2dbl(Data.getdata(Data.FindValue("预埋件锚板厚度", "")))
        Dim n As Double = c2dbl(Data.getdata(Data.FindValue("预埋件锚筋层数", "")))
        Dim strs As String
        Dim dblAst As Double
        Dim dblNv As Double
        Dim dblAs As Double
        Dim dblFy As Double
        Dim dblAlpha_r As Double
        Dim dblAlpha_b As Double

        Dim lngCud As Integer
        lngCud = c2dbl(Data.getdata(Data.FindValue("预埋件锚筋级别", "")))

        Dim lngWay As Integer
        lngWay = c2dbl(Data.getdata(Data.FindValue("预埋件采用防止锚板弯曲变形的措施", "")))

        ' The stored layer code becomes a layer count: 0 gives 2, 1 gives 3, and any other code
        ' gives 4.
        If n = 0 Then
            n = 2
        ElseIf n = 1 Then
            n = 3
        Else
            n = 4
        End If
        ' Selects which parameter string supplies the forces for both checks below.
        If lngT = 0 Then
            strs = Data.getdata(Data.FindValue("强度验算参数", ""))
        Else
            strs = Data.getdata(Data.FindValue("参数11", ""))
        End If


        ' Grade code 0 gives fy=210 N/mm², and any other code gives 300.
        If lngCud = 0 Then '锚筋级别
            dblFy = 210
        Else
            dblFy = 300
        End If

        If n = 2 Then
            '锚筋层数的影响系数，双层取1.0,三层取0.9，四层取0.85
            dblAlpha_r = 1
        ElseIf n = 3 Then
            dblAlpha_r = 0.9
        Else
            dblAlpha_r = 0.85
        End If


        ' Without the anti-bending measure, α_b = 0.6+0.25t/d, so t=10 and d=20 give 0.725. With
        ' the measure, α_b is 1.
        If lngWay = 0 Then '锚板的弯曲变折减系数
            dblAlpha_b = 0.6 + 0.25 * t / dd
        Else
            dblAlpha_b = 1
        End If


        Dim dblN As Double

        ' Provided bar area is n layers × 2 bars × πd²/4, with π taken as 3.142. For example, d=20
        ' and n=2 give 1256.80 mm². Both checks compare their required area against it.
        dblAst = n * 2 * 3.142 * dd * dd / 4 '计算抗剪锚筋的总截面面积

        lngNo = lngNo + 1
        ' The heading number comes from the already incremented lngNo, followed by the design code
        ' citation.
        WriteT2(Change2Num(lngNo) & ". 预埋件计算", False)
        InsertLineStringEx("    依据《混凝土结构设计规范》GB 50010-2010第9.7条。", False)

        ' Tension force in N: field 1 when lngT is 0, field 10 otherwise, multiplied by 1000 to
        ' convert from kN.
        If lngT = 0 Then
            dblNv = Val(GetSubStr(strs, 1, ",")) * 1000
        Else
            dblNv = Val(GetSubStr(strs, 10, ",")) * 1000
        End If

        ' Required area As = |N/(0.8 α_b fy)|; Abs makes a negative force count by its size. For
        ' example, 50000 N with α_b 0.725 and fy 300 gives 50000/174 = 287.36 mm².
        dblAs = Abs(dblNv / (0.8 * dblAlpha_b * dblFy))

        WriteT3("1．杆件轴心受拉时，预埋件验算", False)
        InsertLineStringEx("验算公式:", False)
        WSpace(3, False)
        ' Formula image for the tension check, loaded from the report bitmap folder.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.16.bmp", 100, 100, True, False)
        InsertStringEx("式中 A", False)
        WriteDownNote("s", False)
        InsertStringEx("──预埋件锚钢的总截面面积：A", False)
        WriteDownNote("s", False)
        InsertStringEx("=3.14×" & dd, False)
        WriteUpNote("2", False)
        InsertStringEx("×" & n & "×2/4=" & Format(dblAst, "0.00") & "mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("", False)

        WSpace(3, False)
        InsertLineStringEx("N──为杆件的最大轴向拉力,取N=" & Format(dblNv, "0.00") & "N", False)
        WSpace(3, False)
        InsertStringEx("α", False)
        WriteDownNote("b", False)
        InsertStringEx("──锚板的弯曲变折减系数，", False)
        ' A nonzero lngWay prints the fixed α_b of 1.00; zero prints the thickness-based formula
        ' with the value computed above.
        If lngWay <> 0 Then
            '由于采取防止锚板弯曲变形的措施，所以取α
            InsertStringEx("由于采取防止锚板弯曲变形的措施，所以取 α", False)
            WriteDownNote("b", False)
            InsertLineStringEx("=1.00", False)
        Else
            InsertStringEx("取 α", False)
            WriteDownNote("b", False)
            InsertLineStringEx("=0.6+0.25t/d=" & Format(dblAlpha_b, "0.00"), False)
        End If

        '经计算:
        InsertStringEx("经计算: ", False)
        InsertStringEx("As=" & Format(dblNv, "0.00") & "/(0.8×" & Format(dblAlpha_b, "0.00"), False)
        InsertStringEx("×" & Format(dblFy, "0.00") & ")=" & Format(dblAs, "0.00") & "mm", False)
        WriteUpNote("2", False)
        ' A required area equal to or above the provided area fails. Only a strictly smaller As
        ' passes, so 287.36 < 1256.80 passes.
        If dblAs >= dblAst Then
            InsertStringEx("≥" & Format(dblAst, "0.00") & "mm", False)
            WriteUpNote("2", False)
            WriteW(" 轴心受拉，预埋件验算不满足要求!", False, True, True)
            gblnOpt = False
        Else
            InsertStringEx("≤" & Format(dblAst, "0.00") & "mm", False)
            WriteUpNote("2", False)
            ' Sets the rich-text selection colour to red before the pass line; only the tension
            ' branch does this.
            frmTestMyControl.MyRechTxt1.SelColor = RGB(255, 0, 0)
            WriteW("    满足要求!", True, True, False)
        End If

        ' When lngT is 0, dblN is the largest signed value of fields 6 to 8. Otherwise it is the
        ' largest magnitude of fields 5 to 8. Either result is multiplied by 1000 to give N.
        If lngT = 0 Then
            dblN = Max(GetSubStr(strs, 6, ","), GetSubStr(strs, 7, ","))
            dblN = Max(dblN, GetSubStr(strs, 8, ",")) * 1000
        Else
            dblN = Max(Abs(GetSubStr(strs, 5, ",")), Abs(GetSubStr(strs, 6, ",")))
            dblN = Max(dblN, Abs(GetSubStr(strs, 7, ",")))
            dblN = Max(dblN, Abs(GetSubStr(strs, 8, ","))) * 1000
        End If

        ' The two 0.4 factors cancel, so As = |N/(α_b α_r fy)|, which matches the printed formula.
        ' For example, 60000 N with 0.725, 1.0 and 300 gives 275.86 mm².
        dblAs = Abs(0.4 * dblN / (0.4 * dblAlpha_b * dblAlpha_r * dblFy))

        WriteT3("2．杆件轴心受压时，预埋件验算", False)
        InsertLineStringEx("验算公式:", False)
        WSpace(3, False)
        ' Formula image for the compression check, from the same bitmap folder.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "1.1.17.bmp", 100, 100, True, False)
        InsertStringEx("式中 N", False)
        InsertLineStringEx(" ──为杆件的最大轴向压力,取N=" & Format(dblN, "0.00") & "N", False)
        WSpace(3, False)
        InsertLineStringEx(" z──沿剪力作用方向最外层锚筋中心线之间的距离", False)

        WSpace(3, False)
        InsertStringEx(" α", False)
        WriteDownNote("r", False)
        InsertLineStringEx("──锚筋层数的影响系数，双层取1.0,三层取0.9，四层取0.85", False)

        '经计算:
        InsertStringEx("经计算: ", False)
        InsertStringEx("As=" & Format(dblN, "0.00") & "/(" & Format(dblAlpha_b, "0.00") & "×" & Format(dblAlpha_r, "0.00"), False)
        InsertStringEx("×" & Format(dblFy, "0.00") & ")=" & Format(dblAs, "0.00") & "mm", False)
        WriteUpNote("2", False)
        ' The same pass rule as tension: the required area must be strictly below the provided bar
        ' area.
        If dblAs >= dblAst Then
            InsertStringEx("≥" & Format(dblAst, "0.00") & "mm", False)
            WriteUpNote("2", False)

            WriteW("轴心受压，预埋件验算不满足要求!", False, True, True)
            gblnOpt = False
        Else
            InsertStringEx("≤" & Format(dblAst, "0.00") & "mm", False)
            WriteUpNote("2", False)
            WriteW("    满足要求!", True, True, False)
        End If
        ' A blank line closes the embedded-part section before whatever the caller writes next.
        InsertLineStringEx("", False)
    End Sub
End Class
