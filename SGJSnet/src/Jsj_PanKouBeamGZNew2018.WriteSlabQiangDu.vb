' Writes the slab strength check section of a calculation report into frmTestMyControl.MyRechTxt1.
' It reads values one at a time from the open sequential file nFileNum and places them into fixed
' Chinese text and formulas. Apart from multiples of the pour interval and one load product, every
' printed number comes from the file, so the order, count and type of the Input calls must match
' exactly how the file was written. After an introduction giving the span, reinforcement, section
' size and pour interval, it loops once per checked floor, printing load, moment, concrete
' strength, compression zone, capacity and a conclusion. The style helpers and PowerBmp are called
' between insertions to add bold text, subscripts, superscripts, indents and pictures.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports TxTextControl
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Jsj_PanKouBeamGZNew2018
    Inherits ClsBK

    '输出楼板强度计算
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim DataLine As String = ""

        ' Consumes the first value of this section into DataLine, which is never printed, so that
        ' the file position reaches the span value read below.
        Input(nFileNum, DataLine)


        ' All text goes into the rich text control in call order. Each InsertLineString with an
        ' empty string ends the current line, and each style helper affects whatever is inserted
        ' after it.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            SetBlackBold(False) ''新段落格式


            .InsertString("1.计算楼板强度说明", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)

            ' The locals below are reused as generic slots for successive file values, and their
            ' names fit only their first use; for example, AsB later holds a section width and
            ' per3 a section height.
            Dim LinkLong As Single
            Dim LinkShort As Single

            Dim Template As Integer
            Dim AsB As Single '配筋面积

            Dim per3 As Single '抗拉强度设计值

            Dim Width As Single
            Dim Height As Integer

            Dim B0 As Single

            Dim nDate As Integer '天数
            Dim nBeeTime As Integer

            Dim LevelGang As Integer

            ' Span length in metres, shown with two decimals; for example, 4.5 prints as 4.50.
            Input(nFileNum, LinkLong)


            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
            .InsertString(Format(LinkLong, "###0.00") + "m，楼板承受的荷载按照线均布考虑。", False)
            .InsertLineString("", False)

            ' Steel grade, reinforcement area and design strength are read in this order. The
            ' grade prints with no decimals and the other two with one.
            Input(nFileNum, Template)
            Input(nFileNum, AsB)
            Input(nFileNum, per3)

            .InsertString("宽度范围内配筋" + Format(Template, "###0") + "级钢筋，", False)
            .InsertString("配筋面积A", False)
            WriteDownNote("s", False)
            .InsertString("=" + Format(AsB, "###0.0") + "mm", False)
            WriteUpNote("2", False)
            .InsertString("，f", False)
            WriteDownNote("y", False)
            .InsertString("=" + Format(per3, "###0.0") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)

            .InsertLineString("", False)

            ' AsB and per3 are reused here for the section width b and height h, and B0 for the
            ' effective depth h0, all printed as whole millimetres.
            Input(nFileNum, AsB)
            Input(nFileNum, per3)
            Input(nFileNum, B0)

            .InsertString("板的截面尺寸为 b×h=", False)
            .InsertString(Format(AsB, "###0") + "mm×", False)
            .InsertString(Format(per3, "###0") + "mm，截面有效高度 h", False)
            WriteDownNote("0", False)
            .InsertString("=" + Format(B0, "###0") + "mm。", False)

            .InsertLineString("", False)
            .InsertLineString("", False)

            ' nDate is the pour interval in days, and the text lists its first three multiples;
            ' for example, 7 gives 7天、14天、21天.
            Input(nFileNum, nDate)

            .InsertString("按照楼板每" + Format(nDate, "###0") + "天浇筑一层，所以需要验算", False)

            .InsertString(Format(nDate, "###0") + "天、", False)
            .InsertString(Format(2 * nDate, "###0") + "天、", False)
            .InsertString(Format(3 * nDate, "###0") + "天...的", False)


            .InsertLineString("", False)

            .InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Indents 16 spaces before the diagram. strPath is joined directly to the relative
            ' picture path, so it must end with a path separator.
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_SLAB.BMP", 100, 100, True, False)
            SetDefault(False)

            Input(nFileNum, nBeeTime)

            Dim I As Integer
            ' Heading numbers start at 2 because section 1 is the introduction, and the concrete
            ' age is I*nDate. For example, with nDate = 7 the third pass prints "4." and 21 days.
            For I = 1 To nBeeTime
                SetBlackBold(False)
                .InsertString(Format(I + 1, "###0") + ".计算楼板混凝土", False)
                .InsertString(Format(I * nDate, "###0") + "天的强度是否满足承载力要求", False)
                .InsertLineString("", False)

                SetDefault(False)
                .InsertLineString("", False)

                Input(nFileNum, AsB)
                Input(nFileNum, per3)
                Input(nFileNum, B0)

                .InsertString("楼板计算长边" + Format(AsB, "###0.00") + "m，", False)
                .InsertString("短边" + Format(AsB, "###0.00"), False)
                .InsertString("×" + Format(per3, "###0.00"), False)
                .InsertString("=" + Format(B0, "###0.00") + "m，", False)

                .InsertLineString("", False)

                Input(nFileNum, LevelGang)
                Input(nFileNum, Height)

                .InsertString("楼板计算范围内摆放" + Format(LevelGang, "#0"), False)
                .InsertString("×" + Format(Height, "#0") + "排脚手架，", False)
                .InsertString("将其荷载转换为计算宽度内均布荷载。", False)

                .InsertLineString("", False)

                .InsertString("第" + Format(I + 1, "###0") + "层楼板所需承受的荷载为", False)

                .InsertLineString("", False)

                ' These four values are read on every pass, even when I = 1 and LinkLong is not
                ' printed, which keeps each floor's record the same length in the file.
                Input(nFileNum, AsB)
                Input(nFileNum, per3)
                Input(nFileNum, B0)
                Input(nFileNum, LinkLong)


                WriteSpace(12, False)
                ' The first load term always has coefficient 1. The dead load factor comes from
                ' the shared field gfDeadL_XiShu, not from the file.
                .InsertString("q=" + Format(1, "###0") + "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(", False)
                .InsertString(Format(AsB, "###0.00") + "+", False)
                .InsertString(Format(per3, "###0.00") + "×", False)
                .InsertString(Format(B0, "###0.00") + ")+", False)
                .InsertLineString("", False)

                ' From the second floor on, a term with coefficient I - 1 is added; for example, I
                ' = 3 prints 2×. It reuses AsB and per3, with LinkLong in place of B0.
                If I > 1 Then
                    WriteSpace(12, False)
                    .InsertString("  " + Format(I - 1, "###0") + "×", False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(", False)

                    .InsertString(Format(AsB, "###0.00") + "+", False)

                    .InsertString(Format(per3, "###0.00") + "×", False)

                    .InsertString(Format(LinkLong, "###0.00") + ")+", False)
                    .InsertLineString("", False)
                End If

                Input(nFileNum, AsB)
                Input(nFileNum, per3)
                Input(nFileNum, B0)


                WriteSpace(12, False)
                ' The scaffold term multiplies AsB by the two counts read earlier in this pass
                ' (LevelGang × Height) and divides by per3 and B0, with coefficient I.
                .InsertString("  " + Format(I, "###0") + "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(", False)

                .InsertString(Format(AsB, "###0.00") + "×", False)

                .InsertString(Format(LevelGang, "###0") + "×", False)

                .InsertString(Format(Height, "###0") + "/", False)

                .InsertString(Format(per3, "###0.00") + "/", False)

                .InsertString(Format(B0, "###0.00") + ")+", False)
                .InsertLineString("", False)


                ' LinkShort receives the total area load. It is printed after the live load factor
                ' gfLiveL_XiShu and per3, and it is kept for the strip load below.
                Input(nFileNum, AsB)
                Input(nFileNum, per3)
                Input(nFileNum, LinkShort)

                WriteSpace(12, False)
                .InsertString("  ", False)
                .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×", False)

                .InsertString(Format(per3, "###0.00") + " = ", False)

                .InsertString(Format(LinkShort, "###0.00") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("", False)

                .InsertLineString("", False)

                ' The strip load is computed here rather than read: strip width AsB times area
                ' load LinkShort, e.g. 1.00 × 12.50 = 12.50 kN/m.
                Input(nFileNum, AsB)
                .InsertString("计算单元板带所承受均布荷载q=", False)
                .InsertString(Format(AsB, "###0.00") + "×", False)
                .InsertString(Format(LinkShort, "###0.00") + "=", False)
                .InsertString(Format(LinkShort * AsB, "###0.00") + "kN/m", False)

                .InsertLineString("", False)

                ' Width chooses the moment case: below 0.5 the one-way formula ql²/12 is printed,
                ' otherwise the two-way formula with a coefficient. The two branches read three
                ' and four values respectively, so the file must follow the same case or every
                ' later read shifts.
                Input(nFileNum, Width)
                If Width < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                    .InsertLineString("", False)

                    Input(nFileNum, AsB)
                    Input(nFileNum, per3)
                    Input(nFileNum, LinkShort)

                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=ql", False)
                    WriteUpNote("2", False)

                    .InsertString("/12=" + Format(AsB, "###0.00") + "×", False)
                    .InsertString(Format(per3, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("/12=" + Format(LinkShort, "###0.00") + "kN.m", False)
                    .InsertLineString("", False)

                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                    .InsertLineString("", False)

                    ' In the two-way case, AsB is the moment coefficient shown with four decimals,
                    ' per3 the load, B0 the span and LinkShort the resulting moment.
                    Input(nFileNum, AsB)
                    Input(nFileNum, per3)
                    Input(nFileNum, B0)
                    Input(nFileNum, LinkShort)

                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" + Format(AsB, "###0.0000") + "×ql", False)
                    WriteUpNote("2", False)

                    .InsertString("=" + Format(AsB, "###0.0000") + "×", False)
                    .InsertString(Format(per3, "###0.00") + "×", False)
                    .InsertString(Format(B0, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("=" + Format(LinkShort, "###0.00") + "kN.m", False)
                    .InsertLineString("", False)

                End If


                .InsertLineString("", False)

                ' Two values are read here. per3 is printed as the strength percentage reached at
                ' age I*nDate days.
                Input(nFileNum, AsB)
                Input(nFileNum, per3)

                WriteSpace(12, False)
                .InsertString("按照混凝土的强度换算", False)
                .InsertLineString("", False)

                .InsertString("得到" + Format(I * nDate, "###0"), False)

                .InsertString("天后混凝土强度达到", False)
                .InsertString(Format(per3, "###0.00") + "%，C", False)

                ' Original and equivalent concrete grades, each printed after a leading C with one
                ' decimal.
                Input(nFileNum, AsB)
                Input(nFileNum, per3)
                .InsertString(Format(AsB, "###0.0") + "混凝土强度近似等效为C", False)
                .InsertString(Format(per3, "###0.0") + "。", False)

                .InsertLineString("", False)

                Input(nFileNum, AsB)
                .InsertString("混凝土轴心抗压强度设计值为f", False)
                WriteDownNote("c", False)
                .InsertString("=" + Format(AsB, "###0.00") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)


                .InsertLineString("", False)


                .InsertString("则可以得到矩形截面相对受压区高度：", False)

                .InsertLineString("", False)

                WriteSpace(12, False)
                ' The formula A_s f_y / b h0 f_c is written as text after the symbol image. Its
                ' numbers follow as six reads: two numerator values, three denominator values and
                ' the result.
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

                Input(nFileNum, AsB)
                Input(nFileNum, per3)
                .InsertString(Format(AsB, "###0.00") + "×", False)
                .InsertString(Format(per3, "###0.00") + "/(", False)

                Input(nFileNum, AsB)
                Input(nFileNum, per3)
                Input(nFileNum, B0)
                Input(nFileNum, LinkShort)
                .InsertString(Format(AsB, "###0.00") + "×", False)
                .InsertString(Format(per3, "###0.00") + "×", False)
                .InsertString(Format(B0, "###0.00") + ")=", False)
                .InsertString(Format(LinkShort, "###0.00"), False)

                .InsertLineString("", False)
                .InsertLineString("", False)

                ' Read before the heading is written, then printed below with three decimals after
                ' the symbol and subscript s named in the heading.
                Input(nFileNum, AsB)
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
                .InsertLineString("", False)

                WriteSpace(12, False)

                .InsertString("", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("=" + Format(AsB, "###0.000"), False)
                .InsertLineString("", False)

                ' The coefficient, b and h0 are read ahead of the heading and printed with three
                ' decimals in the capacity formula.
                Input(nFileNum, AsB)
                Input(nFileNum, per3)
                Input(nFileNum, B0)

                .InsertLineString("", False)

                .InsertString("此层楼板所能承受的最大弯矩为：", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                .InsertString("M", False)
                WriteDownNote(Format(I, "###0"), False)
                .InsertString("=", False)
                PowerBmp.InsertLaDing(strPath, 1, False)

                WriteDownNote("s", False)
                .InsertString("bh", False)
                WriteDownNote("0", False)
                WriteUpNote("2", False)

                .InsertString("f", False)
                WriteDownNote("c", False)
                .InsertString(" = " + Format(AsB, "###0.000") + "×", False)
                .InsertString(Format(per3, "###0.000") + "×", False)
                .InsertString(Format(B0, "###0.000"), False)
                WriteUpNote("2", False)

                ' AsB is the concrete strength and LinkShort the capacity. The ×10⁻⁶ factor turns
                ' N·mm, from mm, mm² and N/mm², into kN·m.
                Input(nFileNum, AsB)
                Input(nFileNum, LinkShort)

                .InsertString("×" + Format(AsB, "###0.0") + "×10", False)
                WriteUpNote("-6", False)
                .InsertString("=" + Format(LinkShort, "###0.0") + "kN.m", False)

                .InsertLineString("", False)

                .InsertLineString("", False)

                .InsertString("结论：由于", False)

                PowerBmp.InsertLaDing(strPath, 9, False)
                .InsertString("M", False)
                WriteDownNote("i", False)
                .InsertString(" = ", False)
                Dim J As Integer
                ' Reads one moment per floor checked so far and joins them with plus signs; for
                ' example, I = 3 prints a+b+c. The sum that follows is read from the file, not
                ' added here.
                For J = 1 To I
                    Input(nFileNum, AsB)
                    If J <> 1 Then .InsertString("+", False)

                    .InsertString(Format(AsB, "###0.00"), False)
                Next
                Input(nFileNum, LinkShort)
                .InsertString("=" + Format(LinkShort, "###0.00"), False)

                ' AsB is the required maximum moment, and Template, reused as a flag, selects the
                ' conclusion. A value of 0 prints "less than" and states that supports below floor
                ' I + 1 must stay; any other value prints "greater than" and states that they may
                ' be removed.
                Input(nFileNum, AsB)
                Input(nFileNum, Template)
                If Template = 0 Then
                    .InsertString(" < M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" + Format(AsB, "###0.00"), False)

                    .InsertLineString("", False)
                    .InsertString("所以第" + Format(I * nDate, "###0"), False)
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)

                    .InsertString("第" + Format(I + 1, "###0"), False)
                    .InsertString("层以下的模板支撑必须保存。", False)
                    .InsertLineString("", False)

                Else
                    .InsertString(" > M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" + Format(AsB, "###0.00"), False)

                    .InsertLineString("", False)
                    .InsertString("所以第" + Format(I * nDate, "###0"), False)
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)


                    .InsertString("第" + Format(I + 1, "###0"), False)
                    .InsertString("层以下的模板支撑可以拆除。", False)
                    .InsertLineString("", False)

                End If
                .InsertLineString("", False)
            Next

            .InsertLineString("", False)
        End With
    End Sub

End Class
