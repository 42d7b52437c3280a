' Turns a sequential stream of precomputed values from an open file into a formatted report,
' written into a shared rich-text control, on whether floor slabs at successive concrete ages can
' carry the loads of the floors above. WriteSlabQiangDu reads each value with Input in a fixed
' order and places it between fixed Chinese text, subscripts, superscripts and inserted symbol
' images. Apart from day counts and one product, it computes nothing, so nearly every number shown
' comes from the file. The read order is therefore a contract with whatever produced the file: one
' extra or missing value shifts every later field. A few scratch variables are reused for
' unrelated quantities throughout, so their names say nothing about what they hold at a given
' point.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Data.SQLite
Imports TXTextControl
Imports System.Math
Imports ZalvaNo.Core

Imports Xceed.Words.NET
Imports Xceed.Document.NET

Imports PKPM.Core

Partial Public Class Jsj_SMB_Jia
    Inherits ClsBK
#Region "计算楼板强度"


    ''' <summary>
    ''' nFileNum must be a file opened for sequential input and positioned at this section's record.
    ''' strPath is a folder prefix to which image paths are appended directly, so it must end with a
    ''' path separator.
    ''' </summary>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strDummy As String = ""
        Dim i As Integer, j As Integer, k As Integer, SlabnSpan As Integer
        Dim b As Single, fyd As Single, A As Single, h0 As Single, SlabL As Single, n As Integer
        Dim RowNum As Integer, ColNum As Integer, SumSlabNum As Integer, SwellTime As Integer
        Dim ForceS As Single, AveForce As Single
        Dim Jiao As Single
        Dim MaxM As Single, AveM As Single, Cnfn As Single, SlabM As Single, SlabM2 As Single
        Dim KeKao_XS As Single
        ' Consumes the record's leading value without using it, so the next read lands on the span
        ' length.
        Input(nFileNum, strDummy)
        ' Every insertion goes to the same control in call order, so the order of these calls is
        ' the order of the text in the report.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.计算楼板强度说明", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)

            ' Format with ###0.00 always gives at least one integer digit and two decimals, e.g.
            ' 3.456 prints as 3.46.
            Input(nFileNum, SlabL)
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
            .InsertString(Format(SlabL, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)
            .InsertLineString("", False)

            ' SumSlabNum here holds the reinforcement grade printed before 级钢筋. The same variable
            ' later holds the layer count and then a per-layer result flag.
            Input(nFileNum, SumSlabNum)
            Input(nFileNum, A)
            Input(nFileNum, fyd)
            .InsertString("宽度范围内配筋" & Format(SumSlabNum, "###0") & "级钢筋，", False)
            .InsertString("配筋面积A", False)
            WriteDownNote("s", False)
            .InsertString("=" & Format(A, "###0.0") & "mm", False)
            WriteUpNote("2", False)
            .InsertString("，f", False)
            WriteDownNote("y", False)
            .InsertString("=" & Format(fyd, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' A and fyd are reused for section width b and height h; they are only echoed, never
            ' used in a calculation.
            Input(nFileNum, A)
            Input(nFileNum, fyd)
            Input(nFileNum, h0)
            .InsertString("板的截面尺寸为 b×h=", False)
            .InsertString(Format(A, "###0") & "mm×", False)
            .InsertString(Format(fyd, "###0") & "mm，截面有效高度 h", False)
            WriteDownNote("0", False)
            .InsertString("=" & Format(h0, "###0") & "mm。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' SwellTime is the pour interval in days, and every checked age is a multiple of it,
            ' e.g. 7 prints 7, 14 and 21 days.
            Input(nFileNum, SwellTime)
            .InsertString("按照楼板每" & Format(SwellTime, "###0") & "天浇筑一层，所以需要验算", False)
            .InsertString(Format(SwellTime, "###0") & "天、", False)
            .InsertString(Format(2 * SwellTime, "###0") & "天、", False)
            .InsertString(Format(3 * SwellTime, "###0") & "天...的", False)
            .InsertLineString("", False)
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100.0, 100.0, True, False)
            SetDefault(False)
            ' Reads the number of layers to check. VB.NET evaluates a For loop's upper bound once
            ' on entry, so overwriting SumSlabNum with the result flag inside the loop does not
            ' change how many layers are reported.
            Input(nFileNum, SumSlabNum)
            For i = 1 To SumSlabNum
                SetBlackBold(False)
                ' Headings start at 2 because section 1 is the explanation above. Layer i is
                ' checked at age i×SwellTime, e.g. i=2 with 7-day pours gives heading 3 at 14
                ' days.
                .InsertString(Format(i + 1, "###0") & ".计算楼板混凝土", False)
                .InsertString(Format(i * SwellTime, "###0") & "天的强度是否满足承载力要求", False)
                .InsertLineString("", False)
                SetDefault(False)
                .InsertLineString("", False)

                Input(nFileNum, A)
                Input(nFileNum, fyd)
                Input(nFileNum, h0)
                .InsertString("楼板计算长边" & Format(A, "###0.00") & "m，", False)
                .InsertString("短边" & Format(A, "###0.00"), False)
                .InsertString("×" & Format(fyd, "###0.00"), False)
                .InsertString("=" & Format(h0, "###0.00") & "m，", False)
                .InsertLineString("", False)

                ' RowNum and ColNum are reprinted in the scaffold load term further down, so they
                ' must stay unchanged until then.
                Input(nFileNum, RowNum)
                Input(nFileNum, ColNum)
                .InsertString("楼板计算范围内摆放" & Format(RowNum, "#0"), False)
                .InsertString("×" & Format(ColNum, "#0") & "排脚手架，", False)
                .InsertString("将其荷载转换为计算宽度内均布荷载。", False)
                .InsertLineString("", False)

                .InsertString("第" & Format(i + 1, "###0") & "层楼板所需承受的荷载为", False)
                .InsertLineString("", False)

                ' The load expression is printed term by term from file values. AveForce is read
                ' for every layer to keep the read position fixed, but it is printed only when
                ' i>1, in the term for the i-1 layers already cast.
                Input(nFileNum, A)
                Input(nFileNum, fyd)
                Input(nFileNum, h0)
                Input(nFileNum, AveForce)
                WriteSpace(12, False)
                .InsertString("q=" & Format(1, "###0") & "×", False)
                ' gfDeadL_XiShu and gfLiveL_XiShu are object fields rather than file values, so
                ' they appear in the text without consuming any input.
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(A, "###0.00") & "+", False)
                .InsertString(Format(fyd, "###0.00") & "×", False)
                .InsertString(Format(h0, "###0.00") & ")+", False)
                .InsertLineString("", False)
                If i > 1 Then
                    WriteSpace(12, False)
                    .InsertString("  " & Format(i - 1, "###0") & "×", False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    .InsertString(Format(A, "###0.00") & "+", False)
                    .InsertString(Format(fyd, "###0.00") & "×", False)
                    .InsertString(Format(AveForce, "###0.00") & ")+", False)
                    .InsertLineString("", False)
                End If
                ' This term scales the scaffold load by i layers and spreads it using
                ' RowNum×ColNum divided by the two file dimensions.
                Input(nFileNum, A)
                Input(nFileNum, fyd)
                Input(nFileNum, h0)
                WriteSpace(12, False)
                .InsertString("  " & Format(i, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(A, "###0.00") & "×", False)
                .InsertString(Format(RowNum, "###0") & "×", False)
                .InsertString(Format(ColNum, "###0") & "/", False)
                .InsertString(Format(fyd, "###0.00") & "/", False)
                .InsertString(Format(h0, "###0.00") & ")+", False)
                .InsertLineString("", False)
                ' SlabL receives the total surface load after the live-load term and is kept for
                ' the strip load on the next lines.
                Input(nFileNum, A)
                Input(nFileNum, fyd)
                Input(nFileNum, SlabL)
                WriteSpace(12, False)
                .InsertString("  ", False)
                .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(fyd, "###0.00") & " = ", False)
                .InsertString(Format(SlabL, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("", False)
                .InsertLineString("", False)

                ' The strip load is the one product computed here: A × SlabL, e.g. 1.00 × 12.50
                ' prints 12.50 kN/m.
                Input(nFileNum, A)
                .InsertString("计算单元板带所承受均布荷载q=", False)
                .InsertString(Format(A, "###0.00") & "×", False)
                .InsertString(Format(SlabL, "###0.00") & "=", False)
                .InsertString(Format(SlabL * A, "###0.00") & "kN/m", False)
                .InsertLineString("", False)
                ' Jiao selects the moment model: below 0.5, a one-way slab fixed on two edges
                ' (ql²/12); otherwise, a two-way slab fixed on four edges with a coefficient from
                ' the file. The branches read three and four values respectively, so the file must
                ' hold the set for the branch this threshold picks.
                Input(nFileNum, Jiao)
                If Jiao < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                    .InsertLineString("", False)

                    Input(nFileNum, A)
                    Input(nFileNum, fyd)
                    Input(nFileNum, SlabL)
                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=ql", False)
                    WriteUpNote("2", False)
                    ' Only q, l and the file's Mmax are numbers here; the division by 12 exists
                    ' only in the printed text.
                    .InsertString("/12=" & Format(A, "###0.00") & "×", False)
                    .InsertString(Format(fyd, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("/12=" & Format(SlabL, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)

                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                    .InsertLineString("", False)
                    Input(nFileNum, A)
                    Input(nFileNum, fyd)
                    Input(nFileNum, h0)
                    Input(nFileNum, SlabL)
                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    ' The two-way coefficient is printed with four decimals because it is small,
                    ' while q, l and the result keep two.
                    .InsertString("=" & Format(A, "###0.0000") & "×ql", False)
                    WriteUpNote("2", False)
                    .InsertString("=" & Format(A, "###0.0000") & "×", False)
                    .InsertString(Format(fyd, "###0.00") & "×", False)
                    .InsertString(Format(h0, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("=" & Format(SlabL, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)
                ' fyd receives the percentage of strength reached at age i×SwellTime. The next
                ' reads receive the design grade and the equivalent lower grade it is treated as.
                Input(nFileNum, A)
                Input(nFileNum, fyd)
                WriteSpace(12, False)
                .InsertString("按照混凝土的强度换算", False)
                .InsertLineString("", False)
                .InsertString("得到" & Format(i * SwellTime, "###0"), False)
                .InsertString("天后混凝土强度达到", False)
                .InsertString(Format(fyd, "###0.00") & "%，C", False)
                Input(nFileNum, A)
                Input(nFileNum, fyd)
                .InsertString(Format(A, "###0.0") & "混凝土强度近似等效为C", False)
                .InsertString(Format(fyd, "###0.0") & "。", False)
                .InsertLineString("", False)

                ' fc is printed here and read again as part of the denominator below rather than
                ' reused.
                Input(nFileNum, A)
                .InsertString("混凝土轴心抗压强度设计值为f", False)
                WriteDownNote("c", False)
                .InsertString("=" & Format(A, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("则可以得到矩形截面相对受压区高度：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                PowerBmp.InsertLaDing(strPath, 10, False)
                .InsertString("= A", False)
                WriteDownNote("s", False)
                .InsertString("f", False)
                WriteDownNote("y", False)
                .InsertString("/bh", False)
                WriteDownNote("0", False)
                .InsertString("f", False)
                WriteDownNote("c", False)
                .InsertString(" = ", False)
                ' The numerator values are read and printed before the denominator values, and
                ' SlabL then receives the relative compression height itself from the file rather
                ' than from this division.
                Input(nFileNum, A)
                Input(nFileNum, fyd)
                .InsertString(Format(A, "###0.00") & "×", False)
                .InsertString(Format(fyd, "###0.00") & "/(", False)
                Input(nFileNum, A)
                Input(nFileNum, fyd)
                Input(nFileNum, h0)
                Input(nFileNum, SlabL)
                .InsertString(Format(A, "###0.00") & "×", False)
                .InsertString(Format(fyd, "###0.00") & "×", False)
                .InsertString(Format(h0, "###0.00") & ")=", False)
                .InsertString(Format(SlabL, "###0.00"), False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                ' A is αs from the file, printed with three decimals. By the quoted formula, ξ=0.2
                ' gives 0.2×(1-0.5×0.2)=0.180.
                Input(nFileNum, A)
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("=" & Format(A, "###0.000"), False)
                .InsertLineString("", False)

                ' The capacity is αs·b·h0²·fc, and the printed 10⁻⁶ converts N·mm to kN·m. For
                ' example, 0.180×1000×100²×14.3×10⁻⁶ gives 25.74, printed as 25.7 with one
                ' decimal.
                Input(nFileNum, A)
                Input(nFileNum, fyd)
                Input(nFileNum, h0)
                .InsertLineString("", False)
                .InsertString("此层楼板所能承受的最大弯矩为：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("M", False)
                WriteDownNote(Format(i, "###0"), False)
                .InsertString("=", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("bh", False)
                WriteDownNote("0", False)
                WriteUpNote("2", False)
                .InsertString("f", False)
                WriteDownNote("c", False)
                .InsertString(" = " & Format(A, "###0.000") & "×", False)
                .InsertString(Format(fyd, "###0.000") & "×", False)
                .InsertString(Format(h0, "###0.000"), False)
                WriteUpNote("2", False)
                Input(nFileNum, A)
                Input(nFileNum, SlabL)
                .InsertString("×" & Format(A, "###0.0") & "×10", False)
                WriteUpNote("-6", False)
                .InsertString("=" & Format(SlabL, "###0.0") & "kN.m", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("结论：由于", False)
                PowerBmp.InsertLaDing(strPath, 9, False)
                .InsertString("M", False)
                WriteDownNote("i", False)
                .InsertString(" = ", False)
                ' Reads exactly i per-layer capacities, one for each cast layer, joined by '+',
                ' e.g. i=3 prints a+b+c.
                For j = 1 To i
                    Input(nFileNum, A)
                    If j <> 1 Then
                        .InsertString("+", False)
                    End If
                    .InsertString(Format(A, "###0.00"), False)
                Next j
                ' The sum is read from the file, not added up from the values just printed.
                Input(nFileNum, SlabL)
                .InsertString("=" & Format(SlabL, "###0.00"), False)
                ' A receives the required moment Mmax, and SumSlabNum receives a flag. The sign
                ' and the conclusion come from that flag, not from comparing the printed numbers.
                Input(nFileNum, A)
                Input(nFileNum, SumSlabNum)
                ' A flag of 0 reports that the combined capacity falls short, so the supports
                ' below layer i+1 must be kept. Any other value reports that they can be removed.
                If SumSlabNum = 0 Then
                    .InsertString(" < M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(A, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(i * SwellTime, "###0"), False)
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(i + 1, "###0"), False)
                    .InsertString("层以下的模板支撑必须保存。", False)
                    .InsertLineString("", False)
                Else
                    .InsertString(" > M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(A, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(i * SwellTime, "###0"), False)
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(i + 1, "###0"), False)
                    .InsertString("层以下的模板支撑可以拆除。", False)
                    .InsertLineString("", False)
                End If
                ' A blank line separates one layer's check from the next.
                .InsertLineString("", False)
            Next i
            .InsertLineString("", False)
        End With
    End Sub

#End Region
End Class
