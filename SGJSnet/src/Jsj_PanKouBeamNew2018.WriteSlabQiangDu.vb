' Reads slab-strength results from a sequential file the caller has opened, and writes them as a
' formatted calculation report into the rich text control on frmTestMyControl. Reads and text
' output are interleaved in one fixed order, so each Input call must match the order in which the
' values were written; adding or dropping a read shifts every later value. First it prints the
' span, the reinforcement, the section and the casting interval, then inserts a diagram. Then, for
' each of n stages, it prints loads, the design moment, the converted concrete strength, the
' section capacity and whether the supports below can be removed.
Imports TXTextControl
Imports DevExpress.XtraEditors
Imports CfgFileSystem
Imports System
Imports DevExpress.XtraBars

Partial Public Class Jsj_PanKouBeamNew2018
    Inherits ClsBK

#Region " --> 写文件 "
    ''' <summary>
    ''' nFileNum must already be open for sequential input. strPath is joined directly to
    ''' "BMP\CAL_SLAB.BMP" and is also passed to InsertLaDing, so it needs a trailing path
    ''' separator.
    ''' </summary>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        ' A, Gs, q and L are reused as scratch holders for successive file values, so their
        ' meaning changes from block to block. n4 first holds the steel grade and later the
        ' pass/fail flag.
        Dim q, A, L, L0, Ratio As Single, G1, n4, n3 As Integer
        Dim b As Integer, Gs As Single, i As Integer, j As Integer, n As Integer, temp As String
        temp = ""
        ' The first record is read into temp and never used. It is skipped so that the span is the
        ' next value read.
        Input(nFileNum, temp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            SetBlackBold(False)
            .InsertString("1.计算楼板强度说明")
            .InsertLineString("")
            SetDefault()

            .InsertLineString("")
            ' L is the design span in metres, printed with two decimals.
            Input(nFileNum, L)
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取")
            .InsertString(Format(L, "###0.00") & "m，楼板承受的荷载按照线均布考虑。")
            .InsertLineString("")
            ' The next three reads are the steel grade (n4), the steel area A in mm² and the yield
            ' strength Gs in N/mm².
            Input(nFileNum, n4)
            Input(nFileNum, A)
            Input(nFileNum, Gs)
            .InsertString("宽度范围内配筋" & Format(n4, "###0") & "级钢筋，")
            .InsertString("配筋面积A")
            WriteDownNote("s")
            .InsertString("=" & Format(A, "###0.0") & "mm")
            WriteUpNote("2")
            .InsertString("，f")
            WriteDownNote("y")
            .InsertString("=" & Format(Gs, "###0.0") & "N/mm")
            WriteUpNote("2")
            .InsertString("。")
            .InsertLineString("")
            ' A, Gs and q are reused here for the section width, depth and effective depth in mm,
            ' printed as whole numbers.
            Input(nFileNum, A)
            Input(nFileNum, Gs)
            Input(nFileNum, q)
            .InsertString("板的截面尺寸为 b×h=")
            .InsertString(Format(A, "###0") & "mm×")
            .InsertString(Format(Gs, "###0") & "mm，截面有效高度 h")
            WriteDownNote("0")
            .InsertString("=" & Format(q, "###0") & "mm。")
            .InsertLineString("")
            .InsertLineString("")
            ' n3 is the number of days per cast floor. The stage ages are its multiples, so n3 = 7
            ' prints 7, 14, 21...
            Input(nFileNum, n3)
            .InsertString("按照楼板每" & Format(n3, "###0") & "天浇筑一层，所以需要验算")
            .InsertString(Format(n3, "###0") & "天、")
            .InsertString(Format(2 * n3, "###0") & "天、")
            .InsertString(Format(3 * n3, "###0") & "天...的")
            .InsertLineString("")
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100.0, 100.0, True, False)
            SetDefault()
            ' n is the number of stages. Headings are numbered i+1 because section 1 is the
            ' description, so for i = 1 the heading reads "2." and covers n3 days.
            Input(nFileNum, n)
            For i = 1 To n
                SetBlackBold(False)
                .InsertString(Format(i + 1, "###0") & ".计算楼板混凝土")
                .InsertString(Format(i * n3, "###0") & "天的强度是否满足承载力要求")
                .InsertLineString("")
                SetDefault()
                .InsertLineString("")

                ' Three values for the calculation strip dimensions are read here.
                Input(nFileNum, A)
                Input(nFileNum, Gs)
                Input(nFileNum, q)
                .InsertString("楼板计算长边" & Format(A, "###0.00") & "m，")
                .InsertString("短边" & Format(A, "###0.00"))
                .InsertString("×" & Format(Gs, "###0.00"))
                .InsertString("=" & Format(q, "###0.00") & "m，")
                .InsertLineString("")
                ' b and G1 are the scaffold row counts in the two directions. Both are reused in
                ' the scaffold load line below.
                Input(nFileNum, b)
                Input(nFileNum, G1)
                .InsertString("楼板计算范围内摆放" & Format(b, "#0"))
                .InsertString("×" & Format(G1, "#0") & "排脚手架，")
                .InsertString("将其荷载转换为计算宽度内均布荷载。")
                .InsertLineString("")
                .InsertString("第" & Format(i + 1, "###0") & "层楼板所需承受的荷载为")
                .InsertLineString("")
                ' Four values are read. q is used for the slab cast on top, and L0 is used for the
                ' earlier slabs when i > 1.
                Input(nFileNum, A)
                Input(nFileNum, Gs)
                Input(nFileNum, q)
                Input(nFileNum, L0)
                WriteSpace(12)
                .InsertString("q=" & Format(1, "###0") & "×")
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                .InsertString(Format(A, "###0.00") & "+")
                .InsertString(Format(Gs, "###0.00") & "×")
                .InsertString(Format(q, "###0.00") & ")+")
                .InsertLineString("")
                ' At the first stage there are no earlier slabs, so this line is written only from
                ' the second stage on, with a multiplier of i-1.
                If i > 1 Then
                    WriteSpace(12)
                    .InsertString("  " & Format(i - 1, "###0") & "×")
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                    .InsertString(Format(A, "###0.00") & "+")
                    .InsertString(Format(Gs, "###0.00") & "×")
                    .InsertString(Format(L0, "###0.00") & ")+")
                    .InsertLineString("")
                End If
                ' This scaffold load term scales A by the b×G1 row counts and divides by Gs and q.
                ' It is multiplied by i.
                Input(nFileNum, A)
                Input(nFileNum, Gs)
                Input(nFileNum, q)
                WriteSpace(12)
                .InsertString("  " & Format(i, "###0") & "×")
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                .InsertString(Format(A, "###0.00") & "×")
                .InsertString(Format(b, "###0") & "×")
                .InsertString(Format(G1, "###0") & "/")
                .InsertString(Format(Gs, "###0.00") & "/")
                .InsertString(Format(q, "###0.00") & ")+")
                .InsertLineString("")
                ' L receives the total line load. It is printed here and reused as the multiplier
                ' for the strip load.
                Input(nFileNum, A)
                Input(nFileNum, Gs)
                Input(nFileNum, L)
                WriteSpace(12)
                .InsertString("  ")
                .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×")
                .InsertString(Format(Gs, "###0.00") & " = ")
                .InsertString(Format(L, "###0.00") & "kN/m")
                WriteUpNote("2")
                .InsertString("")
                .InsertLineString("")
                ' A is the strip width. Unlike most results, the strip load is computed here as
                ' L*A rather than read from the file, so L = 10.00 and A = 1.00 print 10.00.
                Input(nFileNum, A)
                .InsertString("计算单元板带所承受均布荷载q=")
                .InsertString(Format(A, "###0.00") & "×")
                .InsertString(Format(L, "###0.00") & "=")
                .InsertString(Format(L * A, "###0.00") & "kN/m")
                .InsertLineString("")
                ' Ratio picks the moment formula. Below 0.5 the slab is treated as a one-way slab
                ' fixed at two edges using ql²/12; otherwise it is treated as a two-way slab fixed
                ' at four edges with a coefficient taken from the file.
                Input(nFileNum, Ratio)
                If Ratio < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算")
                    .InsertLineString("")
                    ' This branch reads three values and the two-way branch reads four, so the
                    ' file contents differ by branch and must follow the same Ratio test.
                    Input(nFileNum, A)
                    Input(nFileNum, Gs)
                    Input(nFileNum, L)
                    WriteSpace(12)
                    .InsertString("M")
                    WriteDownNote("max")
                    .InsertString("=ql")
                    WriteUpNote("2")
                    .InsertString("/12=" & Format(A, "###0.00") & "×")
                    .InsertString(Format(Gs, "###0.00"))
                    WriteUpNote("2")
                    .InsertString("/12=" & Format(L, "###0.00") & "kN.m")
                    .InsertLineString("")
                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算")
                    .InsertLineString("")
                    Input(nFileNum, A)
                    Input(nFileNum, Gs)
                    Input(nFileNum, q)
                    Input(nFileNum, L)
                    WriteSpace(12)
                    .InsertString("M")
                    WriteDownNote("max")
                    .InsertString("=" & Format(A, "###0.0000") & "×ql")
                    WriteUpNote("2")
                    .InsertString("=" & Format(A, "###0.0000") & "×")
                    .InsertString(Format(Gs, "###0.00") & "×")
                    .InsertString(Format(q, "###0.00"))
                    WriteUpNote("2")
                    .InsertString("=" & Format(L, "###0.00") & "kN.m")
                    .InsertLineString("")
                End If
                .InsertLineString("")
                ' Gs is the percentage of strength reached at this age. The next pair gives the
                ' original concrete grade and its equivalent grade.
                Input(nFileNum, A)
                Input(nFileNum, Gs)
                WriteSpace(12)
                .InsertString("按照混凝土的强度换算")
                .InsertLineString("")
                .InsertString("得到" & Format(i * n3, "###0"))
                .InsertString("天后混凝土强度达到")
                .InsertString(Format(Gs, "###0.00") & "%，C")
                Input(nFileNum, A)
                Input(nFileNum, Gs)
                .InsertString(Format(A, "###0.0") & "混凝土强度近似等效为C")
                .InsertString(Format(Gs, "###0.0") & "。")
                .InsertLineString("")
                ' A is the design axial compressive strength fc in N/mm² used in the formulas
                ' below.
                Input(nFileNum, A)
                .InsertString("混凝土轴心抗压强度设计值为f")
                WriteDownNote("c")
                .InsertString("=" & Format(A, "###0.00") & "N/mm")
                WriteUpNote("2")
                .InsertLineString("")
                .InsertLineString("")
                .InsertString("则可以得到矩形截面相对受压区高度：")
                .InsertLineString("")
                WriteSpace(12)
                ' The index selects which symbol picture is inserted from strPath. Index 10 stands
                ' before the relative compression height formula.
                PowerBmp.InsertLaDing(strPath, 10)
                .InsertString("= A")
                WriteDownNote("s")
                .InsertString("f")
                WriteDownNote("y")
                .InsertString("/bh")
                WriteDownNote("0")
                .InsertString("f")
                WriteDownNote("c")
                .InsertString(" = ")
                ' Numerator values (As, fy) are read first, then b, h0, fc and the result. The
                ' result is read from the file, not computed.
                Input(nFileNum, A)
                Input(nFileNum, Gs)
                .InsertString(Format(A, "###0.00") & "×")
                .InsertString(Format(Gs, "###0.00") & "/(")
                Input(nFileNum, A)
                Input(nFileNum, Gs)
                Input(nFileNum, q)
                Input(nFileNum, L)
                .InsertString(Format(A, "###0.00") & "×")
                .InsertString(Format(Gs, "###0.00") & "×")
                .InsertString(Format(q, "###0.00") & ")=")
                .InsertString(Format(L, "###0.00"))
                .InsertLineString("")
                .InsertLineString("")
                ' The coefficient is read before the explanatory sentence is written but printed
                ' after it.
                Input(nFileNum, A)
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True)
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("s")
                .InsertString("=" & Format(A, "###0.000"))
                .InsertLineString("")
                ' These are the coefficient, b and h0, followed by fc and the capacity L. The
                ' ×10⁻⁶ factor turns N·mm into kN·m; for example 0.2×1000×100²×10×10⁻⁶ = 20 kN·m.
                Input(nFileNum, A)
                Input(nFileNum, Gs)
                Input(nFileNum, q)
                .InsertLineString("")
                .InsertString("此层楼板所能承受的最大弯矩为：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("M")
                WriteDownNote(Format(i, "###0"))
                .InsertString("=")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("s")
                .InsertString("bh")
                WriteDownNote("0")
                WriteUpNote("2")
                .InsertString("f")
                WriteDownNote("c")
                .InsertString(" = " & Format(A, "###0.000") & "×")
                .InsertString(Format(Gs, "###0.000") & "×")
                .InsertString(Format(q, "###0.000"))
                WriteUpNote("2")
                Input(nFileNum, A)
                Input(nFileNum, L)
                .InsertString("×" & Format(A, "###0.0") & "×10")
                WriteUpNote("-6")
                .InsertString("=" & Format(L, "###0.0") & "kN.m")
                .InsertLineString("")
                .InsertLineString("")
                .InsertString("结论：由于")
                PowerBmp.InsertLaDing(strPath, 9)
                .InsertString("M")
                WriteDownNote("i")
                .InsertString(" = ")
                ' The inner loop reads i moments, one per slab carrying load at this stage, and
                ' joins them with "+". The file therefore holds 1+2+…+n such values across all
                ' stages.
                For j = 1 To i
                    Input(nFileNum, A)
                    If j <> 1 Then
                        .InsertString("+")
                    End If
                    .InsertString(Format(A, "###0.00"))
                Next j
                ' The sum is read from the file rather than added up here.
                Input(nFileNum, L)
                .InsertString("=" & Format(L, "###0.00"))
                ' A is the maximum moment. n4 is overwritten with a flag where 0 means the summed
                ' capacity is below the demand, so the supports must be kept; any other value
                ' means they can be removed.
                Input(nFileNum, A)
                Input(nFileNum, n4)
                If n4 = 0 Then
                    .InsertString(" < M")
                    WriteDownNote("max")
                    .InsertString("=" & Format(A, "###0.00"))
                    .InsertLineString("")
                    .InsertString("所以第" & Format(i * n3, "###0"))
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。")
                    .InsertLineString("")
                    .InsertString("第" & Format(i + 1, "###0"))
                    .InsertString("层以下的模板支撑必须保存。")
                    .InsertLineString("")
                Else
                    .InsertString(" > M")
                    WriteDownNote("max")
                    .InsertString("=" & Format(A, "###0.00"))
                    .InsertLineString("")
                    .InsertString("所以第" & Format(i * n3, "###0"))
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。")
                    .InsertLineString("")
                    .InsertString("第" & Format(i + 1, "###0"))
                    .InsertString("层以下的模板支撑可以拆除。")
                    .InsertLineString("")
                End If
                ' A blank line separates each stage from the next heading.
                .InsertLineString("")
            Next i
            .InsertLineString("")
        End With
    End Sub
#End Region
End Class
