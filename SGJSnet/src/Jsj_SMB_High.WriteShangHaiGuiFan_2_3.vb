' Reads precomputed results of a formwork support check from an open sequential file and writes
' them, with the formulas they came from, into the rich text control on frmTestMyControl.
' WriteShangHaiGuiFan_2 covers overturning: self weight, the 1% installation horizontal force, the
' installation and wind moments, the overturning and resisting moments, then a pass flag.
' WriteShangHaiGuiFan_3 covers the vertical deformation of the support poles as the sum of elastic
' compression, joint slip and thermal expansion. Neither method computes a value; each calls Input
' in a fixed sequence from the file's current position, so the file must hold the values in
' exactly that order.
Option Strict Off
Option Explicit On

Partial Public Class Jsj_SMB_High
    Inherits ClsBK

    '上海地方规范简单计算书
    Public Sub WriteShangHaiGuiFan_2(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)
        ' Under VB.NET rules all four variables are Single. They are reused in every block:
        ' VerticalForce always receives the block's result, which is read first and printed after
        ' "=", and the others receive the operands in the order they were written.
        Dim area, VerticalForce, length1, length2 As Single
        Dim Flag As Integer
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("") '空一行
            .InsertString("没有浇铸混凝土前，单计算跨度内钢筋与模板的重量为", False)
            .InsertLineString("") '空一行
            ' The file must hold the result, then area, length1 and length2. The line printed
            ' below shows F = area×length1×length2×2.5, but F is the stored value and is not
            ' recalculated.
            Input(nFileNum, VerticalForce)
            Input(nFileNum, area)
            Input(nFileNum, length1)
            Input(nFileNum, length2)
            WriteSpace(16, False)
            .InsertString("F=" & Format(area, "###0.000"), False)
            .InsertString("×" & Format(length1, "###0.000"), False)
            .InsertString("×" & Format(length2, "###0.000"), False)
            .InsertString("×2.5=" & Format(VerticalForce, "###0.000") & "kN", False)
            .InsertLineString("") '空一行

            .InsertString("安装偏差水平力按照上面荷载的1%取值", False)
            .InsertLineString("") '空一行
            ' Only the printed text fixes the factor at 0.01. An area of 10.000 is expected to
            ' show 0.100 kN, though the stored value is printed as is.
            Input(nFileNum, VerticalForce)
            Input(nFileNum, area)
            WriteSpace(16, False)
            .InsertString("Fc=" & Format(area, "###0.000"), False)
            .InsertString("×0.01=" & Format(VerticalForce, "###0.000") & "kN", False)
            .InsertLineString("") '空一行

            .InsertString("安装偏差水平力作用于支架顶部的弯矩为", False)
            .InsertLineString("") '空一行
            ' Mc is printed as the product of the horizontal force and length1, which are the
            ' second and third values read.
            Input(nFileNum, VerticalForce)
            Input(nFileNum, area)
            Input(nFileNum, length1)
            WriteSpace(16, False)
            .InsertString("Mc=" & Format(area, "###0.000"), False)
            .InsertString("×" & Format(length1, "###0.000"), False)
            .InsertString("=" & Format(VerticalForce, "###0.000") & "kN.m", False)
            .InsertLineString("") '空一行

            .InsertString("水平风荷载作用于支架的弯矩为", False)
            .InsertLineString("") '空一行
            ' length2 is printed twice, giving Mm = area×length2 + length1×length2/2, so the file
            ' stores it only once.
            Input(nFileNum, VerticalForce)
            Input(nFileNum, area)
            Input(nFileNum, length1)
            Input(nFileNum, length2)
            WriteSpace(16, False)
            .InsertString("Mm=" & Format(area, "###0.000"), False)
            .InsertString("×" & Format(length2, "###0.000"), False)
            .InsertString("+" & Format(length1, "###0.000"), False)
            .InsertString("×" & Format(length2, "###0.000"), False)
            .InsertString("/2=" & Format(VerticalForce, "###0.000") & "kN.m", False)
            .InsertLineString("") '空一行

            .InsertString("在设计风荷载作用下支架的倾覆力矩为", False)
            .InsertLineString("") '空一行
            ' Mo is printed as the sum of the two stored moments that follow the result.
            Input(nFileNum, VerticalForce)
            Input(nFileNum, area)
            Input(nFileNum, length1)
            WriteSpace(16, False)
            .InsertString("Mo=" & Format(area, "###0.000"), False)
            .InsertString("+" & Format(length1, "###0.000"), False)
            .InsertString("=" & Format(VerticalForce, "###0.000") & "kN.m", False)
            .InsertLineString("") '空一行

            .InsertString("支架结构的抗倾覆力矩为", False)
            .InsertLineString("") '空一行
            Input(nFileNum, VerticalForce)
            Input(nFileNum, area)
            Input(nFileNum, length1)
            WriteSpace(16, False)
            .InsertString("Mr=" & Format(area, "###0.000"), False)
            .InsertString("×" & Format(length1, "###0.000"), False)
            .InsertString("=" & Format(VerticalForce, "###0.000") & "kN.m", False)
            .InsertLineString("") '空一行

            ' Only a flag of exactly 1 prints the pass message through the four-argument WriteW
            ' call. Every other value, including 0, prints the failure message.
            Input(nFileNum, Flag)
            If Flag = 1 Then
                WriteW("支架结构的抗倾覆计算满足要求!", True, True, True)
            Else
                WriteW("支架结构的抗倾覆计算不满足要求!", False)
            End If
            .InsertLineString("") '空一行
            Call SetDefault(False)
        End With

    End Sub

    Public Sub WriteShangHaiGuiFan_3(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)
        Dim height As Single
        Dim Ments_Pledge, Momnets_Wind, Ments_Out, Ments_Plan As Single
        Dim Flag As Integer
        With frmTestMyControl.MyRechTxt1
            ' Five values are read here: the result, the two addends, the multiplier and a second
            ' factor. The text shows N_QK = (a+b)×c×height.
            .InsertString("可变荷载标准值为", False)
            .InsertLineString("") '空一行
            Input(nFileNum, Ments_Plan)
            Input(nFileNum, Ments_Pledge)
            Input(nFileNum, Momnets_Wind)
            Input(nFileNum, Ments_Out)
            Input(nFileNum, height)
            Call WriteSpace(16, False)
            .InsertString("N", False)
            WriteDownNote("QK", False)
            .InsertString("=(" & Format(Ments_Pledge, "###0.000"), False)
            .InsertString("+" & Format(Momnets_Wind, "###0.000"), False)
            .InsertString(")×" & Format(Ments_Out, "###0.000"), False)
            .InsertString("×" & Format(height, "###0.000"), False)
            .InsertString("=" & Format(Ments_Plan, "###0.000") & "kN", False)

            .InsertLineString("") '空一行

            .InsertString("永久荷载标准值为", False)
            .InsertLineString("") '空一行
            ' Four values are read, with no height. N_GK is printed as (a+b)×c.
            Input(nFileNum, Ments_Plan)
            Input(nFileNum, Ments_Pledge)
            Input(nFileNum, Momnets_Wind)
            Input(nFileNum, Ments_Out)
            Call WriteSpace(16, False)
            .InsertString("N", False)
            WriteDownNote("GK", False)
            .InsertString("=(" & Format(Ments_Pledge, "###0.000"), False)
            .InsertString("+" & Format(Momnets_Wind, "###0.000"), False)
            .InsertString(")×" & Format(Ments_Out, "###0.000"), False)
            .InsertString("=" & Format(Ments_Plan, "###0.000") & "kN", False)

            .InsertLineString("") '空一行

            .InsertString("支撑立杆竖向变形计算公式为", False)
            .InsertLineString("") '空一行
            Call WriteSpace(16, False)

            .InsertString("△＝△1+△2+△3≤[△]", False)
            .InsertLineString("") '空一行

            .InsertString("其中 △1 —— 支撑立杆弹性压缩变形，△1=N", False)
            WriteDownNote("K", False)
            .InsertString("H/EA；", False)
            .InsertLineString("") '空一行

            ' The result is read before its two addends, unlike the formula printed at 141, which
            ' shows N_K = permanent + variable axial force.
            Input(nFileNum, Ments_Plan)
            Input(nFileNum, Ments_Pledge)
            Input(nFileNum, Momnets_Wind)
            .InsertString("     N", False)
            WriteDownNote("K", False)
            .InsertString(" —— 支撑系统永久荷载与可变荷载产生的轴向力和，取", False)
            .InsertString(Format(Ments_Pledge, "###0.000"), False)
            .InsertString("+" & Format(Momnets_Wind, "###0.000"), False)
            .InsertString("=" & Format(Ments_Plan, "###0.000") & "kN；", False)
            .InsertLineString("") '空一行

            ' All five values of the △1 block are read here, before the three description lines
            ' that use them, so the later unit-converted line at 175 can reuse them.
            Input(nFileNum, Ments_Plan)
            Input(nFileNum, Ments_Pledge)
            Input(nFileNum, Momnets_Wind)
            Input(nFileNum, Ments_Out)
            Input(nFileNum, height)
            .InsertString("     H —— 支撑立杆实际高度，取" & Format(Ments_Pledge, "###0.000") & "m；", False)
            .InsertLineString("") '空一行

            .InsertString("     E —— 支撑立杆钢材弹性模量，取" & Format(Momnets_Wind, "###0") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("") '空一行

            .InsertString("     A —— 立杆净截面面积，取" & Format(Ments_Out, "###0.000") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("") '空一行

            ' Display units are converted inline. height×1000 (e.g. 12.5 → 12500), H in metres
            ' ×1000 (4.5 → 4500 mm) and A in cm² ×100 (4.89 → 489 mm²) match E in N/mm². Format
            ' "###0" rounds these to whole numbers, while the result keeps three decimals.
            .InsertString("经过计算得到△1=" & Format(height * 1000, "###0"), False)
            .InsertString("×" & Format(Ments_Pledge * 1000, "###0"), False)
            .InsertString("/(" & Format(Momnets_Wind, "#####0"), False)
            .InsertString("×" & Format(Ments_Out * 100, "###0"), False)
            .InsertString(")=" & Format(Ments_Plan, "###0.000") & "mm", False)
            .InsertLineString("") '空一行

            .InsertString("     △2 —— 支撑立杆接头处的非弹性变形，△2=n×v；", False)
            .InsertLineString("") '空一行

            ' The first value is △2 and the second is H. The third is the joint count n, which is
            ' printed as a whole number with "###0" (e.g. H 13.000 → n shown as 2 or 3, whatever
            ' the file holds).
            Input(nFileNum, Ments_Plan)
            Input(nFileNum, Ments_Pledge)
            Input(nFileNum, Momnets_Wind)
            .InsertString("     n —— 支撑立杆实际高度内接头数量，钢管按照6m计算，n", False)
            .InsertString("=" & Format(Ments_Pledge, "###0.000") & "/6", False)
            .InsertString("=" & Format(Momnets_Wind, "###0") & "；", False)
            .InsertLineString("") '空一行

            .InsertString("     v —— 每个支撑立杆接头处的非弹性变形，取0.5mm；", False)
            .InsertLineString("") '空一行

            ' △2 is printed as n×0.5. The 0.5 mm slip per joint is fixed in the text, and the
            ' stored result is shown.
            .InsertString("经过计算得到△2=" & Format(Momnets_Wind, "###0"), False)
            .InsertString("×0.5=" & Format(Ments_Plan, "###0.000") & "mm", False)
            .InsertLineString("") '空一行

            .InsertString("     △3 —— 支撑立杆由于温度作用而产生的线弹性变形，△3=H×a×△t；", False)
            .InsertLineString("") '空一行

            ' The values read are △3, H in metres and the temperature difference. The expansion
            ' coefficient 1.2×10⁻⁵ appears only as printed text.
            Input(nFileNum, Ments_Plan)
            Input(nFileNum, Ments_Pledge)
            Input(nFileNum, Momnets_Wind)
            .InsertString("     a —— 支撑立杆钢材的线膨胀系数，取1.2×10", False)
            WriteUpNote("-5", False)
            .InsertString("；", False)
            .InsertLineString("") '空一行

            .InsertString("     △t —— 钢管的计算温差，取" & Format(Momnets_Wind, "###0.000") & "；", False)
            .InsertLineString("") '空一行


            ' H is converted to millimetres for display, e.g. 4.5 → 4500, so 4500×1.2×10⁻⁵×30
            ' would read 1.620 mm.
            .InsertString("经过计算得到△3=" & Format(Ments_Pledge * 1000, "###0") & "×1.2×10", False)
            WriteUpNote("-5", False)
            .InsertString("×" & Format(Momnets_Wind, "###0.000"), False)
            .InsertString("=" & Format(Ments_Plan, "###0.000") & "mm", False)
            .InsertLineString("") '空一行

            ' The file holds the total first, then △1, △2 and △3. The printed sum relies on them
            ' being the same values already shown above.
            Input(nFileNum, Ments_Plan)
            Input(nFileNum, Ments_Pledge)
            Input(nFileNum, Momnets_Wind)
            Input(nFileNum, Ments_Out)
            .InsertString("经过计算得到支撑立杆变形总量△=" & Format(Ments_Pledge, "###0.000"), False)
            .InsertString("+" & Format(Momnets_Wind, "###0.000"), False)
            .InsertString("+" & Format(Ments_Out, "###0.000"), False)
            .InsertString("=" & Format(Ments_Plan, "###0.000") & "mm", False)
            .InsertLineString("") '空一行

            ' A single stored value is the limit, printed as H/1000 with the number taken from the
            ' file as is.
            Input(nFileNum, Ments_Plan)
            .InsertString("     [△] —— 支撑立杆允许的变形量；可取≤H/1000=", False)
            .InsertString(Format(Ments_Plan, "###0.000") & "mm。", False)
            .InsertLineString("") '空一行

            ' As in WriteShangHaiGuiFan_2, only a flag of 1 reports that the deformation check
            ' passes.
            Input(nFileNum, Flag)
            If Flag = 1 Then
                WriteW("支架立杆的竖向变形计算满足要求!", True, True, True)
            Else
                WriteW("支架立杆的竖向变形计算不满足要求!", False)
            End If
            .InsertLineString("") '空一行
            Call SetDefault(False)
        End With
    End Sub
End Class
