' Renders two sections of a formwork-support calculation report, an overturning check and a pole
' vertical-deformation check, as formula text in the shared rich text control
' frmTestMyControl.MyRechTxt1. Neither method computes anything: every number shown is read with
' Input from the already-open file nFileNum, in a fixed sequence that has to match the order the
' producer wrote them, because one missing or extra value shifts every later field. Each block
' that reads values reads its result first and its operands after it. Each section ends by reading
' an integer flag, where 1 selects the passing message for WriteW and any other value the failing
' one.
Imports System.Math
Imports WCFNet
Imports SGJSnet.ClsBK
Imports PKPM.Ribbon

Partial Public Class Jsj_SMB_High_ManTang
    Inherits ClsBK

    ''' <summary>
    ''' Writes the overturning check: weight before pouring, the 1% installation-deviation force and
    ''' its moment at the top, the wind moment, the overturning and resisting moments, then the
    ''' verdict. F, F_Hr, W_Hr and Fvs are scratch slots reused by every block, so each block must
    ''' print its values before the next Input overwrites them.
    ''' </summary>
    Public Sub WriteShangHaiGuiFan_2(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)
        Dim F As Single, F_Hr As Single, W_Hr As Single, Fvs As Single
        Dim MyHzy As MyRechTxt2
        Dim IsOK As Integer

        MyHzy = frmTestMyControl.MyRechTxt1

        MyHzy.InsertLineString("")

        MyHzy.InsertString("没有浇铸混凝土前，单计算跨度内钢筋与模板的重量为")
        MyHzy.InsertLineString("")
        ' The result F is read before its factors F_Hr, W_Hr and Fvs; the text shows
        ' F_Hr×W_Hr×Fvs×2.5=F, so factors 2, 3 and 0.5 print as 2.000×3.000×0.500×2.5, followed by
        ' whatever F the file holds.
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        Input(nFileNum, Fvs)
        WriteSpace(16)
        MyHzy.InsertString("F=" & Format(F_Hr, "###0.000"))
        MyHzy.InsertString("×" & Format(W_Hr, "###0.000"))
        MyHzy.InsertString("×" & Format(Fvs, "###0.000"))
        MyHzy.InsertString("×2.5=" & Format(F, "###0.000") & "kN")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("安装偏差水平力按照上面荷载的1%取值")
        MyHzy.InsertLineString("")
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        WriteSpace(16)
        ' Only the factor 0.01 is fixed here; F_Hr=7.5 prints Fc=7.500×0.01= followed by the F
        ' read from the file, 0.075 if the producer multiplied the same way.
        MyHzy.InsertString("Fc=" & Format(F_Hr, "###0.000") & "×0.01=" & Format(F, "###0.000") & "kN")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("安装偏差水平力作用于支架顶部的弯矩为")
        MyHzy.InsertLineString("")
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        WriteSpace(16)
        MyHzy.InsertString("Mc=" & Format(F_Hr, "###0.000") & "×" & Format(W_Hr, "###0.000") & "=" & Format(F, "###0.000") & "kN.m")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("水平风荷载作用于支架的弯矩为")
        MyHzy.InsertLineString("")
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        Input(nFileNum, Fvs)
        WriteSpace(16)
        ' Fvs appears in both terms, F_Hr×Fvs plus W_Hr×Fvs/2, so it is read once and printed
        ' twice.
        MyHzy.InsertString("Mm=" & Format(F_Hr, "###0.000") & "×" & Format(Fvs, "###0.000") & "+" & Format(W_Hr, "###0.000") & "×" & Format(Fvs, "###0.000") & "/2=" & Format(F, "###0.000") & "kN.m")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("在设计风荷载作用下支架的倾覆力矩为")
        MyHzy.InsertLineString("")
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        WriteSpace(16)
        MyHzy.InsertString("Mo=" & Format(F_Hr, "###0.000") & "+" & Format(W_Hr, "###0.000") & "=" & Format(F, "###0.000") & "kN.m")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("支架结构的抗倾覆力矩为")
        MyHzy.InsertLineString("")
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        WriteSpace(16)
        MyHzy.InsertString("Mr=" & Format(F_Hr, "###0.000") & "×" & Format(W_Hr, "###0.000") & "=" & Format(F, "###0.000") & "kN.m")
        MyHzy.InsertLineString("")

        ' The verdict is not recomputed from Mo and Mr; only this flag from the file decides which
        ' message is printed.
        Input(nFileNum, IsOK)
        If IsOK = 1 Then
            WriteW("支架结构的抗倾覆计算满足要求!", True, True, True)
        Else
            WriteW("支架结构的抗倾覆计算不满足要求!", False, True, True)
        End If
        MyHzy.InsertLineString("")
        SetDefault(False)

        MyHzy = Nothing
    End Sub

    ''' <summary>
    ''' Writes the vertical deformation check: variable and permanent load standard values, then the
    ''' elastic compression △1, the joint deformation △2 and the thermal deformation △3, their sum,
    ''' the H/1000 limit and the verdict.
    ''' </summary>
    Public Sub WriteShangHaiGuiFan_3(ByVal nFileNum As Integer, ByVal nType_SB As Long, ByVal strPath As String)
        Dim F As Single, F_Hr As Single, W_Hr As Single, Fm As Single, Fvs As Single
        Dim q_Hr As Single
        Dim MyHzy As MyRechTxt2
        Dim IsOK As Integer

        MyHzy = frmTestMyControl.MyRechTxt1

        MyHzy.InsertString("可变荷载标准值为")
        MyHzy.InsertLineString("")
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        Input(nFileNum, Fm)
        Input(nFileNum, Fvs)
        WriteSpace(16)
        MyHzy.InsertString("N")
        WriteDownNote("QK")
        MyHzy.InsertString("=(" & Format(F_Hr, "###0.000"))
        MyHzy.InsertString("+" & Format(W_Hr, "###0.000"))
        MyHzy.InsertString(")×" & Format(Fm, "###0.000"))
        MyHzy.InsertString("×" & Format(Fvs, "###0.000"))
        MyHzy.InsertString("=" & Format(F, "###0.000") & "kN")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("永久荷载标准值为")
        MyHzy.InsertLineString("")
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        Input(nFileNum, Fm)
        WriteSpace(16)
        MyHzy.InsertString("N")
        WriteDownNote("GK")
        MyHzy.InsertString("=(" & Format(F_Hr, "###0.000"))
        MyHzy.InsertString("+" & Format(W_Hr, "###0.000"))
        MyHzy.InsertString(")×" & Format(Fm, "###0.000"))
        MyHzy.InsertString("=" & Format(F, "###0.000") & "kN")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("支撑立杆竖向变形计算公式为")
        MyHzy.InsertLineString("")
        WriteSpace(16)
        MyHzy.InsertString("△＝△1+△2+△3≤[△]")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("其中 △1 —— 支撑立杆弹性压缩变形，△1=N")
        WriteDownNote("K")
        MyHzy.InsertString("H/EA；")
        MyHzy.InsertLineString("")
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        MyHzy.InsertString("     N")
        WriteDownNote("K")
        MyHzy.InsertString(" —— 支撑系统永久荷载与可变荷载产生的轴向力和，取")
        MyHzy.InsertString(Format(F_Hr, "###0.000"))
        MyHzy.InsertString("+" & Format(W_Hr, "###0.000"))
        MyHzy.InsertString("=" & Format(F, "###0.000") & "kN；")
        MyHzy.InsertLineString("")

        ' Five values arrive together and feed the next four printed lines: F is △1, F_Hr is H in
        ' m, W_Hr is E in N/mm², q_Hr is A in cm² and Fm is Nk in kN.
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        Input(nFileNum, q_Hr)
        Input(nFileNum, Fm)
        MyHzy.InsertString("     H —— 支撑立杆实际高度，取" & Format(F_Hr, "###0.000") & "m；")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("     E —— 支撑立杆钢材弹性模量，取" & Format(W_Hr, "###0") & "N/mm")
        WriteUpNote("2")
        MyHzy.InsertString("；")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("     A —— 立杆净截面面积，取" & Format(q_Hr, "###0.000") & "cm")
        WriteUpNote("2")
        MyHzy.InsertString("；")
        MyHzy.InsertLineString("")

        ' Units are converted only for display so the fraction reads in N, mm and mm²: Nk=20 kN,
        ' H=5 m, E=206000 and A=4.89 cm² print 20000×5000/(206000×489), which is about 0.993 mm.
        MyHzy.InsertString("经过计算得到△1=" & Format(Fm * 1000!, "###0"))
        MyHzy.InsertString("×" & Format(F_Hr * 1000!, "###0"))
        MyHzy.InsertString("/(" & Format(W_Hr, "#####0"))
        MyHzy.InsertString("×" & Format(q_Hr * 100!, "###0"))
        MyHzy.InsertString(")=" & Format(F, "###0.000") & "mm")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("     △2 —— 支撑立杆接头处的非弹性变形，△2=n×v；")
        MyHzy.InsertLineString("")
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        MyHzy.InsertString("     n —— 支撑立杆实际高度内接头数量，钢管按照6m计算，n")
        ' W_Hr, the joint count, comes from the file and the "###0" format rounds it, so H=8 m
        ' prints 8.000/6=1.
        MyHzy.InsertString("=" & Format(F_Hr, "###0.000") & "/6")
        MyHzy.InsertString("=" & Format(W_Hr, "###0") & "；")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("     v —— 每个支撑立杆接头处的非弹性变形，取0.5mm；")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("经过计算得到△2=" & Format(W_Hr, "###0"))
        MyHzy.InsertString("×0.5=" & Format(F, "###0.000") & "mm")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("     △3 —— 支撑立杆由于温度作用而产生的线弹性变形，△3=H×a×△t；")
        MyHzy.InsertLineString("")
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        MyHzy.InsertString("     a —— 支撑立杆钢材的线膨胀系数，取1.2×10")
        WriteUpNote("-5")
        MyHzy.InsertString("；")
        MyHzy.InsertLineString("")

        MyHzy.InsertString("     △t —— 钢管的计算温差，取" & Format(W_Hr, "###0.000") & "；")
        MyHzy.InsertLineString("")

        ' H is shown in mm again; H=5 m and △t=30 print 5000×1.2×10^-5×30, which is 1.8 mm, beside
        ' the F read from the file.
        MyHzy.InsertString("经过计算得到△3=" & Format(F_Hr * 1000!, "###0"))
        MyHzy.InsertString("×1.2×10")
        WriteUpNote("-5")
        MyHzy.InsertString("×" & Format(W_Hr, "###0.000"))
        MyHzy.InsertString("=" & Format(F, "###0.000") & "mm")
        MyHzy.InsertLineString("")

        ' The total F comes first, then the three parts in the order △1, △2, △3.
        Input(nFileNum, F)
        Input(nFileNum, F_Hr)
        Input(nFileNum, W_Hr)
        Input(nFileNum, q_Hr)
        MyHzy.InsertString("经过计算得到支撑立杆变形总量△=" & Format(F_Hr, "###0.000"))
        MyHzy.InsertString("+" & Format(W_Hr, "###0.000"))
        MyHzy.InsertString("+" & Format(q_Hr, "###0.000"))
        MyHzy.InsertString("=" & Format(F, "###0.000") & "mm")
        MyHzy.InsertLineString("")

        ' The allowed limit is read as a finished number; with H=5 m, H/1000 gives 5 mm.
        Input(nFileNum, F)
        MyHzy.InsertString("     [△] —— 支撑立杆允许的变形量；可取≤H/1000=")
        MyHzy.InsertString(Format(F, "###0.000") & "mm。")
        MyHzy.InsertLineString("")

        ' As in the overturning section, only this flag chooses the message; the sum and the limit
        ' are not compared here.
        Input(nFileNum, IsOK)
        If IsOK = 1 Then
            WriteW("支架立杆的竖向变形计算满足要求!", True, True, True)
        Else
            WriteW("支架立杆的竖向变形计算不满足要求!", False, True, True)
        End If
        MyHzy.InsertLineString("")
        SetDefault(False)

        ' Clearing the local variable does not release the control, which stays reachable through
        ' frmTestMyControl.
        MyHzy = Nothing
    End Sub

End Class
