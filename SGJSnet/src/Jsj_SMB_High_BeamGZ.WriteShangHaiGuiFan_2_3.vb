' Renders the Shanghai-code sections of a formwork-support calculation report by reading
' precomputed numbers from an open sequential file and writing them, with fixed Chinese labels and
' formula text, into frmTestMyControl.MyRechTxt1. WriteShangHaiGuiFan_2 covers the overturning
' check and WriteShangHaiGuiFan_3 covers the vertical deformation of the standing poles. Nothing
' is calculated here: each block calls Input for the result first and then its operands, so the
' Input calls must match, in count and order, what the file's producer wrote. Each section ends
' with a pass/fail flag read from the file, then a SetDefault(False) call.
Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK
#Region "上海"


    ''' <summary>
    ''' Reads six formula blocks (frame weight, 1% installation force, its moment, wind moment,
    ''' overturning moment Mo, resisting moment Mr) and then a pass flag. Every value comes from
    ''' file nFileNum as written, and every Single is shown with three decimals.
    ''' </summary>
    Public Sub WriteShangHaiGuiFan_2(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)
        Dim Mz As Single
        Dim Fkb1 As Single
        Dim Fkb2, SupportA As Single
        Dim FKb As Single
        Dim StepA As Single
        Dim Value As Integer
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("没有浇铸混凝土前，单计算跨度内钢筋与模板的重量为", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' FKb is read before its operands, so in the file each block's result comes first. Reading
        ' out of this order would print the result in an operand's place.
        Input(nFileNum, FKb)
        Input(nFileNum, Fkb1)
        Input(nFileNum, Fkb2)
        Input(nFileNum, SupportA)
        WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("F=" & Format(Fkb1, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(Fkb2, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(SupportA, "###0.000"), False)
        ' The line reads "F=a×b×c×2.5=FKb kN"; the 2.5 is literal text and the total is the value
        ' read from the file, not a product computed here.
        frmTestMyControl.MyRechTxt1.InsertString("×2.5=" + Format(FKb, "###0.000") + "kN", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("安装偏差水平力按照上面荷载的1%取值", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' FKb and Fkb1 are reused for the 1% block. The shown ×0.01 is only text, so with Fkb1 =
        ' 12.000 the line reads "Fc=12.000×0.01=" followed by whatever FKb the file holds.
        Input(nFileNum, FKb)
        Input(nFileNum, Fkb1)
        WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("Fc=" & Format(Fkb1, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×0.01=" & Format(FKb, "###0.000") + "kN", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("安装偏差水平力作用于支架顶部的弯矩为", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The moment block reads three values: the result, the force and its lever arm, printed as
        ' "Mc=force×arm=result".
        Input(nFileNum, FKb)
        Input(nFileNum, Fkb1)
        Input(nFileNum, Fkb2)
        WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("Mc=" & Format(Fkb1, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(Fkb2, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(FKb, "###0.000") + "kN.m", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("水平风荷载作用于支架的弯矩为", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Four values are read here, and StepA appears twice in the printed text,
        ' "Mm=a×StepA+b×StepA/2=result".
        Input(nFileNum, FKb)
        Input(nFileNum, Fkb1)
        Input(nFileNum, Fkb2)
        Input(nFileNum, StepA)
        WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("Mm=" & Format(Fkb1, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(StepA, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("+" & Format(Fkb2, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(StepA, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("/2=" + Format(FKb, "###0.000") + "kN.m", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("在设计风荷载作用下支架的倾覆力矩为", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The second value goes into Mz so that Mo can be printed as the sum Mz+Fkb1. Fkb2 and
        ' StepA keep their earlier values but are not printed in this block.
        Input(nFileNum, FKb)
        Input(nFileNum, Mz)
        Input(nFileNum, Fkb1)
        WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("Mo=" & Format(Mz, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("+" & Format(Fkb1, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(FKb, "###0.000") + "kN.m", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("支架结构的抗倾覆力矩为", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Mz and Fkb1 are reused with new meanings and printed as the product "Mr=Mz×Fkb1".
        Input(nFileNum, FKb)
        Input(nFileNum, Mz)
        Input(nFileNum, Fkb1)
        WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("Mr=" & Format(Mz, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" & Format(Fkb1, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(FKb, "###0.000") + "kN.m", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Only a stored value of exactly 1 counts as satisfied; 0 or any other integer takes the
        ' failure branch. The two WriteW calls differ only in their message and first argument.
        Input(nFileNum, Value)
        If Value = 1 Then
            WriteW("支架结构的抗倾覆计算满足要求!", True, True, True)
        Else
            WriteW("支架结构的抗倾覆计算不满足要求!", False, True, True)
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Called once at the end of the section, after its last line break.
        SetDefault(False)
    End Sub

    ''' <summary>
    ''' Prints the variable and permanent load standards, then the deformation check △=△1+△2+△3≤[△]
    ''' with each term's inputs. Q1k, Q2k, Fc and StepA are reloaded for each block and change
    ''' meaning from block to block.
    ''' </summary>
    Public Sub WriteShangHaiGuiFan_3(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)
        Dim Q1k, Q2k As Single
        Dim StepA, Fc, FKb As Single
        Dim Value As Integer
        frmTestMyControl.MyRechTxt1.InsertString("可变荷载标准值为", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Five values follow the result: the two load terms, a multiplier and StepA, printed as
        ' "(Q1k+Q2k)×Fc×StepA".
        Input(nFileNum, FKb)
        Input(nFileNum, Q1k)
        Input(nFileNum, Q2k)
        Input(nFileNum, Fc)
        Input(nFileNum, StepA)
        WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("N", False)
        WriteDownNote("QK", False)
        frmTestMyControl.MyRechTxt1.InsertString("=(" + Format(Q1k, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("+" + Format(Q2k, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString(")×" + Format(Fc, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" + Format(StepA, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(FKb, "###0.000") + "kN", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("永久荷载标准值为", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The permanent-load block reads only four values, so StepA keeps the previous block's
        ' number but is not printed.
        Input(nFileNum, FKb)
        Input(nFileNum, Q1k)
        Input(nFileNum, Q2k)
        Input(nFileNum, Fc)
        WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("N", False)
        WriteDownNote("GK", False)
        frmTestMyControl.MyRechTxt1.InsertString("=(" + Format(Q1k, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("+" + Format(Q2k, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString(")×" + Format(Fc, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(FKb, "###0.000") + "kN", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("支撑立杆竖向变形计算公式为", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        WriteSpace(16, False)
        frmTestMyControl.MyRechTxt1.InsertString("△＝△1+△2+△3≤[△]", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("其中 △1 —— 支撑立杆弹性压缩变形，△1=N", False)
        WriteDownNote("K", False)
        frmTestMyControl.MyRechTxt1.InsertString("H/EA；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Block order here is result NK, then its two summands.
        Input(nFileNum, FKb)
        Input(nFileNum, Q1k)
        Input(nFileNum, Q2k)
        frmTestMyControl.MyRechTxt1.InsertString("     N", False)
        WriteDownNote("K", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 支撑系统永久荷载与可变荷载产生的轴向力和，取", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(Q1k, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("+" + Format(Q2k, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(FKb, "###0.000") + "kN；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The meanings in this block are FKb = △1 in mm, Q1k = height H in m, Q2k = modulus E in
        ' N/mm², Fc = net area A in cm², and StepA = axial force NK in kN.
        Input(nFileNum, FKb)
        Input(nFileNum, Q1k)
        Input(nFileNum, Q2k)
        Input(nFileNum, Fc)
        Input(nFileNum, StepA)
        frmTestMyControl.MyRechTxt1.InsertString("     H —— 支撑立杆实际高度，取" + Format(Q1k, "###0.000") + "m；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("     E —— 支撑立杆钢材弹性模量，取" + Format(Q2k, "###0") + "N/mm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("     A —— 立杆净截面面积，取" + Format(Fc, "###0.000") + "cm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The factors are converted for display only. For example, StepA 12.5 kN shows as 12500,
        ' Q1k 4.2 m as 4200, and Fc 4.89 cm² as 489, so the shown quotient is in N·mm/(N/mm²·mm²)
        ' = mm. The "###0" format rounds to whole numbers.
        frmTestMyControl.MyRechTxt1.InsertString("经过计算得到△1=" + Format(StepA * 1000, "###0"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" + Format(Q1k * 1000, "###0"), False)
        frmTestMyControl.MyRechTxt1.InsertString("/(" + Format(Q2k, "#####0"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" + Format(Fc * 100, "###0"), False)
        frmTestMyControl.MyRechTxt1.InsertString(")=" + Format(FKb, "###0.000") + "mm", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("     △2 —— 支撑立杆接头处的非弹性变形，△2=n×v；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The values are △2, then H, then the joint count n. The "/6" and "×0.5" in the following
        ' text are literals, and n is printed without decimals.
        Input(nFileNum, FKb)
        Input(nFileNum, Q1k)
        Input(nFileNum, Q2k)
        frmTestMyControl.MyRechTxt1.InsertString("     n —— 支撑立杆实际高度内接头数量，钢管按照6m计算，n", False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(Q1k, "###0.000") + "/6", False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(Q2k, "###0") + "；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("     v —— 每个支撑立杆接头处的非弹性变形，取0.5mm；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' With n = 1 the line reads "1×0.5=" and then the stored △2. This code does not multiply.
        frmTestMyControl.MyRechTxt1.InsertString("经过计算得到△2=" + Format(Q2k, "###0"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×0.5=" + Format(FKb, "###0.000") + "mm", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("     △3 —— 支撑立杆由于温度作用而产生的线弹性变形，△3=H×a×△t；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The values are △3, H in metres and the temperature difference △t. The 1.2×10⁻⁵
        ' coefficient appears only as text.
        Input(nFileNum, FKb)
        Input(nFileNum, Q1k)
        Input(nFileNum, Q2k)
        frmTestMyControl.MyRechTxt1.InsertString("     a —— 支撑立杆钢材的线膨胀系数，取1.2×10", False)
        WriteUpNote("-5", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("     △t —— 钢管的计算温差，取" + Format(Q2k, "###0.000") + "；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' H is multiplied by 1000 so the formula shows millimetres, e.g. 4.2 m as 4200, consistent
        ' with △3 being reported in mm.
        frmTestMyControl.MyRechTxt1.InsertString("经过计算得到△3=" + Format(Q1k * 1000, "###0") + "×1.2×10", False)
        WriteUpNote("-5", False)
        frmTestMyControl.MyRechTxt1.InsertString("×" + Format(Q2k, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(FKb, "###0.000") + "mm", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' The values are the total and then its three terms △1, △2 and △3, in that order.
        Input(nFileNum, FKb)
        Input(nFileNum, Q1k)
        Input(nFileNum, Q2k)
        Input(nFileNum, Fc)
        frmTestMyControl.MyRechTxt1.InsertString("经过计算得到支撑立杆变形总量△=" + Format(Q1k, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("+" + Format(Q2k, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("+" + Format(Fc, "###0.000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(FKb, "###0.000") + "mm", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' A single value, the allowable deformation, is read here. The code does not derive it
        ' from H/1000.
        Input(nFileNum, FKb)
        frmTestMyControl.MyRechTxt1.InsertString("     [△] —— 支撑立杆允许的变形量；可取≤H/1000=", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(FKb, "###0.000") + "mm。", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' As in the overturning section, only a stored 1 prints the satisfied message.
        Input(nFileNum, Value)
        If Value = 1 Then
            WriteW("支架立杆的竖向变形计算满足要求!", True, True, True)
        Else
            WriteW("支架立杆的竖向变形计算不满足要求!", False, True, True)
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        SetDefault(False)
    End Sub
#End Region
End Class
