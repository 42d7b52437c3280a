''' <summary>
''' Writes a mass-concrete calculation report into MyRechTxt1 on frmTestMyControl. The report type
''' comes from the Name of the form passed to show (FRMSLITCONTROL, FRMSLITWYSQCONTROL,
''' FRMTEMPLATECONTROL, FRMSLOTSPACE or FRMDISPLACECALCU), with glngSign selecting the variant where
''' checked. Every value shown is read back from stored calculation data. The only arithmetic here
''' is the ΔT1 subtraction and the sign of the combined temperature difference.
''' </summary>
Public Class clsBigConcreteOutPut
    Inherits ClsBK

    ''' <summary>
    ''' One instance inserts every bitmap in the report.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim strDataPath As String
    ''' <summary>
    ''' Configuration folder assigned by show and prefixed to every Pow_InsertBmpFile path in the
    ''' formula and parameter sections. The InsertLaDing symbol images do not use it. The section
    ''' subs are private and reached only through show, so this field is always assigned before any
    ''' bitmap is inserted.
    ''' </summary>
    Dim strBmpPath As String
    Dim DJSGtem As Integer
    Dim strFileName As String
    Dim strPara As String

    ''' <summary>
    ''' Declared As Object, so Name is resolved late, at run time. An object without a Name member
    ''' fails when the report sections read it.
    ''' </summary>
    Dim mclsForm As Object


    ''' <summary>
    ''' Entry point. strCFG_Path is joined directly to bitmap names such as "6.1.0.bmp" with no
    ''' separator added, so it must already end with one. The report content is chosen from
    ''' clsForm's Name and glngSign only; output always goes to MyRechTxt1 on frmTestMyControl, not
    ''' to clsForm.
    ''' </summary>
    Public Sub show(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)  '输出前处理

        ' All three fields are assigned before WriteConcreteCalcu runs, because every section
        ' reads mclsForm and two sections read strBmpPath. Calling show again overwrites them, so
        ' a second report uses only the new arguments.
        strBmpPath = strCFG_Path
        strDataPath = strWork_Path
        ' The object itself is kept, not a copy of its Name string. Each of the four sections
        ' looks up Name again on this stored reference.
        mclsForm = clsForm


        ' Runs to completion before show returns. By then the whole report, from the two leading
        ' blank lines to the last result line, has been appended to MyRechTxt1.
        WriteConcreteCalcu()
    End Sub

    '混凝土计算
    Private Sub WriteConcreteCalcu()  '混凝土计算

        ' The two blank lines separate this report from whatever MyRechTxt1 already holds.
        With frmTestMyControl
            .MyRechTxt1.InsertLineString("")
            .MyRechTxt1.InsertLineString("")
        End With

        ' Each section reads mclsForm.Name and glngSign on its own, so both must stay unchanged
        ' until Concrete_Output returns. Otherwise the title and body could belong to different
        ' reports. The calls must also stay in this order, since each one appends after the
        ' previous one.
        Concrete_Title()
        Concrete_Equation()
        Concrete_Parameter()
        Concrete_Output()
    End Sub

    '自约束裂缝控制计算书 标题
    Private Sub Concrete_Title()  '自约束裂缝控制计算书 标题
        With frmTestMyControl.MyRechTxt1
            ' Form names are compared after UCase, so the Case labels must stay upper-case, while
            ' the casing of the real form name does not matter. A name that matches no Case writes
            ' no title.
            Select Case UCase(mclsForm.Name)
                ' These Case labels must stay in step with the ones in Concrete_Equation,
                ' Concrete_Parameter and Concrete_Output. A label added in only one sub gives a
                ' report with that section filled and the others empty under their headings.
                Case "FRMSLITCONTROL"
                    ' This title is written only when glngSign is 1. The formula, parameter and
                    ' result sections for this form do not check glngSign, so with another value
                    ' the body is written without a title.
                    If glngSign = 1 Then
                        WriteT1("自约束裂缝控制计算书")
                    End If
                Case "FRMSLITWYSQCONTROL"
                    ' This title is unconditional. No section checks glngSign for the
                    ' external-restraint form, so its whole report is written whatever glngSign
                    ' holds.
                    WriteT1("外约束浇筑前裂缝控制施工计算书")
                Case "FRMTEMPLATECONTROL"
                    ' Only glngSign 4 (insulation method) or 5 (water-storage method) gets a
                    ' title. The later sections select their content by the same two values, so
                    ' any other value leaves all three sections empty below their headings.
                    If glngSign >= 4 And glngSign <= 5 Then
                        Select Case glngSign
                            Case 4
                                WriteT1("保温法温度控制计算书")
                            Case 5
                                WriteT1("蓄水法温度控制计算书")
                        End Select
                    End If
                Case "FRMSLOTSPACE"
                    ' As with the external-restraint form, the joint-spacing title and the
                    ' displacement title below are written without checking glngSign.
                    WriteT1("底板或长墙的伸缩缝间距计算书")
                Case "FRMDISPLACECALCU"
                    WriteT1("结构位移值计算计算书")
            End Select


            ' Resets formatting after the title so the title style does not carry into the formula
            ' section.
            Call SetDefault()

        End With

    End Sub


    ''' <summary>
    ''' Writes the source line, the blue "一、计算公式" heading and, per form, the formula bitmaps and a
    ''' symbol legend. The heading is written for every form, so an unmatched form name gets the
    ''' heading and nothing under it.
    ''' </summary>
    Private Sub Concrete_Equation()  '计算书 计算公式
        With frmTestMyControl.MyRechTxt1
            ' The source line is written before the Select, so it appears for every form,
            ' including a name that matches no Case. It uses the Ex helpers, while the heading
            ' below uses the control's own InsertLineString.
            WriteSpaceEx(9)
            InsertLineStringEx("依据<<建筑施工计算手册>>。")

            ' The heading is 12-point blue. The SetDefault after it restores the default format
            ' before the body.
            With frmTestMyControl.MyRechTxt1
                .SelFontSize = 12
                .SelColor = RGB(0, 0, 255)
            End With
            WriteSpace(4)
            .InsertLineString("一、计算公式:")
            Call SetDefault()
            .InsertLineString("")

            ' Same UCase comparison as the title, so the same casing rule holds. Every branch here
            ' writes only fixed text and bitmaps, except the K value in the water-storage branch.
            Select Case UCase(mclsForm.Name)
                Case "FRMSLITCONTROL"

                    ' Each plain text run is preceded by SetDefault, and subscripts and
                    ' superscripts are written as separate WriteDownNote/WriteUpNote calls between
                    ' plain runs. The SetDefault that follows such a call keeps its formatting
                    ' from spilling into the next text. Keep this pattern when adding symbols.
                    Call SetDefault()
                    WriteSpace(12)
                    Call SetDefault()
                    ' The paragraph is broken into lines by hand, each preceded by WriteSpace(12),
                    ' so the wrapping is part of the text. Editing the wording means re-breaking
                    ' these lines and keeping the indent call before each one.
                    .InsertLineString("  浇筑大体积混凝土时，由于水化热的作用，中心温度高，与外界")
                    WriteSpace(12)
                    .InsertLineString("接触的表面温度低,当混凝土表面受外界气温影响急剧冷却收缩时，外部混")
                    WriteSpace(12)
                    .InsertLineString("凝土质点与混凝土内部各质点之间相互约束，使表面产生拉应力，内部降温")
                    WriteSpace(12)
                    .InsertLineString("慢受到自约束产生压应力。则由于温差产生的最大拉应力和压应力可由下式")
                    WriteSpace(12)
                    .InsertLineString("计算：")
                    Call SetDefault()
                    .InsertLineString("")

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    ' The (1) and (2) labels pair the tension formula with bitmap 6.1.0 and the
                    ' compression formula with bitmap 6.1.1. Each bitmap is inserted after a
                    ' WriteSpace(25) indent and followed by a one-space line.
                    .InsertLineString("(1)  混凝土的拉应力计算公式：")

                    Call SetDefault()
                    .InsertLineString(" ")

                    Call SetDefault()
                    WriteSpace(25)
                    Call SetDefault()
                    ' Formula bitmaps are read from the configuration folder given to show. The
                    ' file names are fixed literals, so renaming a bitmap file means changing them
                    ' here.
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.1.0.bmp", 100, 100, True) 't

                    Call SetDefault()
                    .InsertLineString(" ")

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertLineString("(2)  混凝土的压应力计算公式：")

                    Call SetDefault()
                    .InsertLineString(" ")

                    Call SetDefault()
                    WriteSpace(25)
                    Call SetDefault()
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.1.1.bmp", 100, 100, True) 'c

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertLineString("")
                    Call SetDefault()

                    ' The first legend entry uses WriteSpace(15) plus the 式中 prefix, and each
                    ' later entry uses WriteSpace(21) with no prefix. Keep that pairing when
                    ' adding entries so new lines match the existing ones.
                    WriteSpace(15)
                    Call SetDefault()
                    ' σt and σc are built as σ plus a separate subscript call. The unit N/mm² is
                    ' made of text, a superscript 2 and a closing bracket, and only the bracket is
                    ' written with InsertLineString, which ends the legend line.
                    .InsertString("式中  σ")
                    Call SetDefault()
                    WriteDownNote("t")
                    Call SetDefault()
                    .InsertString(",σ")
                    Call SetDefault()
                    WriteDownNote("c")
                    Call SetDefault()
                    .InsertString("----分别为混凝土的拉应力，压应力(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    ' The subscript "(t)" is passed as one string, brackets included, so it is set
                    ' entirely in subscript format.
                    .InsertString("E")
                    Call SetDefault()
                    WriteDownNote("(t)")
                    Call SetDefault()
                    .InsertString("----混凝土的弹性模量(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    ' The expansion coefficient is fixed text, not a stored value. The parameter
                    ' section prints the same fixed 1.0×10^-5.
                    .InsertString("α----混凝土的热膨胀系数，取1.0×10")
                    Call SetDefault()
                    WriteUpNote("-5")
                    .InsertLineString("；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()

                    .InsertString("△T")
                    Call SetDefault()

                    WriteDownNote("1")
                    Call SetDefault()

                    .InsertLineString("----混凝土截面中心与表面之间的温差(℃)；")
                    Call SetDefault()

                    WriteSpace(21)
                    Call SetDefault()
                    ' Poisson's ratio is given here only as the text range 0.15－0.20. The value
                    ' actually printed comes later, in the parameter section, from 泊松比.
                    .InsertLineString("ν----混凝土的泊松比 ,取0.15－0.20。")
                    Call SetDefault()
                    .InsertLineString("")
                ' The external-restraint legend also explains T0, T(t), Ty(t) and Th. No stored
                ' value for any of these four is printed in the parameter or result sections of
                ' this report. E(t), ΔT, S(t), R and ν do appear again with values.
                Case "FRMSLITWYSQCONTROL"

                    Call SetDefault()
                    WriteSpace(12)
                    Call SetDefault()
                    .InsertLineString("  大体积混凝土基础或结构贯穿性或深进的裂缝，主要是由平均降")
                    WriteSpace(12)
                    .InsertLineString("温差和收缩差引起过大的温度收缩应力而造成的。混凝土因外约束引起的温")
                    WriteSpace(12)
                    .InsertLineString("度（包括收缩）应力，一般用约束系数法来计算约束应力，按以下简化公式")
                    WriteSpace(12)
                    .InsertLineString("计算：")

                    ' Two single-space lines separate the introduction from the first bitmap here,
                    ' where the self-restraint branch uses a numbered caption instead.
                    Call SetDefault()
                    .InsertLineString(" ")

                    Call SetDefault()
                    .InsertLineString(" ")

                    Call SetDefault()
                    WriteSpace(25)
                    Call SetDefault()
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.2.0.bmp", 100, 100, True)

                    Call SetDefault()
                    .InsertLineString(" ")

                    Call SetDefault()
                    WriteSpace(25)
                    Call SetDefault()
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.2.2.bmp", 100, 100, True)

                    Call SetDefault()
                    .InsertLineString("")

                    Call SetDefault()
                    .InsertLineString("")

                    Call SetDefault()
                    WriteSpace(15)
                    Call SetDefault()
                    .InsertString("式中  σ----为混凝土的温度（包括收缩）应力(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("E")
                    Call SetDefault()
                    WriteDownNote("(t)")
                    Call SetDefault()
                    .InsertString("----混凝土浇筑后至计算时的弹性模量(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString("),一般取平均值；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("α----混凝土的热膨胀系数，取1.0×10")
                    Call SetDefault()
                    WriteUpNote("-5")
                    .InsertLineString("；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertLineString("△T----混凝土的最大综合温差(℃)绝对值,降温取负值；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("T")
                    Call SetDefault()
                    WriteDownNote("0")
                    Call SetDefault()
                    .InsertLineString("----混凝土的浇筑入模温度；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("T")
                    Call SetDefault()
                    WriteDownNote("(t)")
                    Call SetDefault()

                    .InsertLineString("----浇筑完一段时间t，混凝土的绝热温升值(℃)；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("T")
                    Call SetDefault()
                    WriteDownNote("y(t)")
                    Call SetDefault()
                    .InsertLineString("----混凝土的收缩当量温差(℃)；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("T")
                    Call SetDefault()
                    WriteDownNote("h")
                    Call SetDefault()
                    .InsertLineString("----混凝土浇筑完后达到稳定时的温度，一般取当年平均气温(℃)；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("S")
                    Call SetDefault()
                    WriteDownNote("(t)")
                    Call SetDefault()
                    .InsertLineString("----徐变影响的松弛系数，一般取0.3-0.5；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertLineString("R----混凝土的外约束系数；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("ν")
                    Call SetDefault()
                    WriteDownNote("c")
                    Call SetDefault()
                    .InsertLineString("----混凝土的泊松比 ,取0.15－0.20。")
                    Call SetDefault()
                    .InsertLineString("")
                Case "FRMTEMPLATECONTROL"

                    ' Only glngSign 4 and 5 have formulas. Any other value writes nothing under
                    ' the heading.
                    Select Case glngSign
                        ' Insulation method, with one formula bitmap, 6.6.1. Some legend symbols
                        ' are inserted as images through InsertLaDing instead of being typed, and
                        ' each is followed by its subscript written as text.
                        Case 4

                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertLineString("保温材料所需厚度计算公式：")

                            Call SetDefault()
                            .InsertLineString(" ")

                            Call SetDefault()
                            WriteSpace(25)
                            Call SetDefault()
                            PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.6.1.bmp", 100, 100, True)

                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertLineString("")
                            Call SetDefault()

                            WriteSpace(15)
                            Call SetDefault()
                            .InsertString("式中  ")
                            ' These symbol images are located from app.path plus "/", not from
                            ' strBmpPath. They depend on the application folder rather than on the
                            ' configuration path passed to show. The numeric argument is passed
                            ' through unchanged.
                            PowerBmp.InsertLaDing(app.path & "/", 24)
                            .InsertLineString("----混凝土表面的保温层厚度(m)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertLineString("h----混凝土结构的实际厚度(m)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            ' The same InsertLaDing argument 7 is used here and for the next
                            ' symbol. Only the subscript written after it, i here and 0 on the
                            ' next entry, tells the two conductivity entries apart.
                            PowerBmp.InsertLaDing(app.path & "/", 7)
                            Call SetDefault()

                            WriteDownNote("i")
                            Call SetDefault()
                            .InsertLineString("----第i层保温材料的导热系数(W/m.K)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            PowerBmp.InsertLaDing(app.path & "/", 7)
                            Call SetDefault()

                            WriteDownNote("0")
                            Call SetDefault()
                            .InsertLineString("----混凝土的导热系数；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertString("T")
                            Call SetDefault()
                            WriteDownNote("max")
                            Call SetDefault()
                            .InsertLineString("---混凝土浇筑体内的最高温度(℃)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertString("T")
                            Call SetDefault()
                            WriteDownNote("b")
                            Call SetDefault()
                            .InsertLineString("---混凝土浇筑体表面温度(℃)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertString("T")
                            Call SetDefault()
                            WriteDownNote("q")
                            Call SetDefault()

                            .InsertLineString("---混凝土达到最高温度（浇筑后3d-5d）的大气平均温度(℃)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertLineString("Kb---传热系数修正值。")
                            Call SetDefault()
                            .InsertLineString("")
                        ' Water-storage method. The (1) and (2) captions pair the
                        ' thermal-resistance formula with bitmap 6.6.2 and the water-depth formula
                        ' with bitmap 6.6.3.
                        Case 5

                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertLineString("(1)   混凝土表面所需的热阻系数计算公式：")

                            Call SetDefault()
                            .InsertLineString(" ")

                            Call SetDefault()
                            WriteSpace(25)
                            Call SetDefault()
                            PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.6.2.bmp", 100, 100, True)

                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertLineString("(2)   蓄水深度计算公式：")

                            Call SetDefault()
                            .InsertLineString(" ")

                            Call SetDefault()
                            WriteSpace(25)
                            Call SetDefault()
                            PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.6.3.bmp", 100, 100, True)

                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertLineString("")
                            Call SetDefault()

                            WriteSpace(15)
                            Call SetDefault()
                            .InsertLineString("式中  R----混凝土表面的热阻系数(k/W)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertLineString("X----混凝土维持到预定温度的延续时间（h）；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertLineString("M----混凝土结构物表面系数（1/m）；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertString("T")
                            Call SetDefault()
                            WriteDownNote("max")
                            Call SetDefault()
                            .InsertLineString("---混凝土中心最高温度(℃)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertString("T")
                            Call SetDefault()
                            WriteDownNote("b")
                            Call SetDefault()
                            .InsertLineString("---混凝土表面温度(℃)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()

                            ' This is the only value in the formula section taken from the data. K
                            ' is printed with two decimals inside the legend, so 1.3 becomes
                            ' K=1.30. It reads 透风系数1, a different entry from the 透风系数 printed in
                            ' the insulation-method parameters.
                            .InsertLineString("K----传热系数修正值,取 K=" & Format(c2dbl(getdata(FindValue("透风系数1", ""))), "##,##0.00") & "；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            ' 700 is fixed text in the legend, not a value read from data.
                            ' Changing the heat capacity shown in the report means editing this
                            ' string.
                            .InsertString("700----混凝土的热容量，即比热与密度之乘积(kJ/m")
                            Call SetDefault()
                            WriteUpNote("3")
                            Call SetDefault()
                            .InsertLineString(".K)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertString("T")
                            Call SetDefault()
                            WriteDownNote("0")
                            Call SetDefault()
                            .InsertLineString("---混凝土浇筑、振捣完毕开始养护时的温度(℃)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertString("T")
                            Call SetDefault()
                            WriteDownNote("c")
                            Call SetDefault()
                            .InsertString("---每立方米混凝土的水泥用量（kg/m")
                            Call SetDefault()
                            WriteUpNote("3")
                            Call SetDefault()
                            .InsertLineString(")；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertString("Q")
                            Call SetDefault()
                            WriteDownNote("(t)")
                            Call SetDefault()
                            .InsertLineString("---混凝土在规定龄期内水泥的水化热(kJ/kg)；")
                            Call SetDefault()
                            WriteSpace(21)
                            Call SetDefault()
                            .InsertString("λ")
                            Call SetDefault()
                            WriteDownNote("w")
                            Call SetDefault()
                            ' Case 5 ends without the blank line that case 4 writes. The
                            ' parameters heading therefore follows this legend line directly.
                            .InsertLineString("---水导热系数，取0.58W/m.k。")
                    End Select

                ' Joint-spacing formula, one bitmap, 7.0.0. The legend repeats the C_x, H, L and
                ' E_t entries of the displacement legend as separate literal text, so a wording
                ' change must be made in both branches.
                Case "FRMSLOTSPACE"

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertLineString("  伸缩缝间距计算公式：")

                    Call SetDefault()
                    .InsertLineString(" ")

                    Call SetDefault()
                    WriteSpace(25)
                    Call SetDefault()
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "7.0.0.bmp", 100, 100, True)

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertLineString("")
                    Call SetDefault()

                    WriteSpace(15)
                    Call SetDefault()
                    .InsertString("式中  L")
                    Call SetDefault()
                    WriteDownNote("max")
                    Call SetDefault()
                    .InsertLineString("----板或墙允许最大伸缩缝间距(m)；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertLineString("H----板厚或墙高计算厚度或高度(m)；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertLineString("L----底板或长墙的的全长(m)；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("E")
                    Call SetDefault()
                    WriteDownNote("t")
                    Call SetDefault()
                    .InsertString("----底板或长墙的混凝土龄期内的弹性模量(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("C")
                    Call SetDefault()
                    WriteDownNote("x")
                    Call SetDefault()
                    .InsertString("----反映地基对结构约束程度的地基水平阻力系数(N/mm")
                    Call SetDefault()
                    WriteUpNote("3")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertLineString("T----结构相对地基的综合温差,包括水化热温差，气温差和收缩当量温差(℃)；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    ' Argument 11 is also used for the limit-strain symbol in the parameter
                    ' section, and both places follow it with subscript p. The legend and the
                    ' parameter line therefore show the same image.
                    PowerBmp.InsertLaDing(app.path & "/", 11)
                    Call SetDefault()
                    WriteDownNote("p")
                    Call SetDefault()
                    .InsertLineString("----混凝土的极限变形值；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    ' Argument 1 is also used for the expansion-coefficient symbol in the
                    ' joint-spacing parameter list. The coefficient value after it is fixed text
                    ' in both places.
                    PowerBmp.InsertLaDing(app.path & "/", 1)

                    .InsertString("----混凝土或钢筋混凝土的线膨胀系数,取1.0×10")
                    Call SetDefault()
                    WriteUpNote("-5")
                    Call SetDefault()
                    .InsertLineString("。")

                ' Displacement formula, with bitmaps 8.0.0 and 8.0.1 inserted the same way as the
                ' two external-restraint bitmaps. The legend ends on a full-stop line with no
                ' blank line after it.
                Case "FRMDISPLACECALCU"

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertLineString("  结构位移值计算公式：")

                    Call SetDefault()
                    .InsertLineString(" ")

                    Call SetDefault()
                    WriteSpace(25)
                    Call SetDefault()
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "8.0.0.bmp", 100, 100, True)

                    Call SetDefault()
                    .InsertLineString(" ")

                    Call SetDefault()
                    WriteSpace(25)
                    Call SetDefault()
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "8.0.1.bmp", 100, 100, True)

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertLineString("")
                    Call SetDefault()

                    WriteSpace(15)
                    Call SetDefault()
                    .InsertLineString("式中  U----地下结构任意一点的位移(mm)；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertLineString("x----任意一点的距离(mm)；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("C")
                    Call SetDefault()
                    WriteDownNote("x")
                    Call SetDefault()
                    .InsertString("----反映地基对结构约束程度的地基水平阻力系数(N/mm")
                    Call SetDefault()
                    WriteUpNote("3")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertLineString("H----板厚或墙高计算厚度或高度(m)；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertLineString("L----底板或长墙的的全长(m)；")
                    Call SetDefault()
                    WriteSpace(21)
                    Call SetDefault()
                    .InsertString("E")
                    Call SetDefault()
                    WriteDownNote("t")
                    Call SetDefault()
                    .InsertString("----底板或长墙的混凝土龄期内的弹性模量(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")。")

            End Select

        End With

    End Sub


    ''' <summary>
    ''' Writes the "二、计算参数" heading and the inputs for the selected form. Every value comes from
    ''' getdata(FindValue(key, "")) with a literal key, and each form uses its own key set (龄期, 龄期1,
    ''' 龄期2, 龄期3 and so on). A key here must match exactly the name under which the value was
    ''' stored.
    ''' </summary>
    Private Sub Concrete_Parameter()  '计算书  计算参数
        With frmTestMyControl.MyRechTxt1

            ' SetHead_2 formats this heading and the results heading. The formula heading instead
            ' sets size and colour directly.
            SetHead_2()
            .InsertLineString("二、计算参数 ")
            Call SetDefault()
            .InsertLineString("")

            ' Same form dispatch as the other sections. ##,##0 rounds to a whole number and
            ' ##,##0.00 to two decimals, and both group thousands, so 12345.678 prints as
            ' 12,345.68 in the two-decimal pattern.
            Select Case UCase(mclsForm.Name)
                Case "FRMSLITCONTROL"

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(1)  龄期t")
                    Call SetDefault()
                    ' The age is rounded to whole days for display only: 28.6 prints as 29.
                    .InsertLineString(" = " & Format(c2dbl(getdata(FindValue("龄期", ""))), "##,##0") & "(天)；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()

                    ' The self-restraint grade is read from 混凝土标号3. The external-restraint branch
                    ' uses 混凝土标号1 and the displacement branch 结构位移值混凝土标号, so each form has its own
                    ' grade entry.
                    .InsertString("(2)  混凝土标号")
                    Call SetDefault()
                    ' The grade text is cut to its first 50 characters and then trimmed of
                    ' surrounding spaces.
                    .InsertLineString(" ： " & Trim(Left(getdata(FindValue("混凝土标号3", "")), 50)) & "；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(3)  混凝土截面中心与表面之间的温差△T")
                    Call SetDefault()
                    WriteDownNote("1")
                    Call SetDefault()
                    ' ΔT1 is worked out here as centre temperature minus surface temperature
                    ' rather than read as a stored result. For example, 62.4 and 38.1 give 24.30.
                    ' A surface warmer than the centre prints a negative difference.
                    .InsertLineString(" = " & Format(c2dbl(getdata(FindValue("混凝土截面中心温度", ""))) - c2dbl(getdata(FindValue("混凝土截面表面温度", ""))), "##,##0.00") & "(℃)；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    ' Both "####,0.00" and "##,##0.00" give two decimals, so 0.2 prints as 0.20.
                    .InsertLineString("(4)  泊松比ν =" & Format(c2dbl(getdata(FindValue("泊松比", ""))), "####,0.00") & "；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    ' α is fixed text here, as in the legend. No stored expansion coefficient is
                    ' read in any branch.
                    .InsertString("(5)  混凝土的线膨胀系数α =1.0×10")
                    Call SetDefault()
                    WriteUpNote("-5")
                    Call SetDefault()
                    .InsertLineString("。")
                    Call SetDefault()
                    .InsertLineString("")

                Case "FRMSLITWYSQCONTROL"

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    ' External-restraint inputs use keys ending in 1, such as 龄期1, 混凝土标号1, 最大综合温差1
                    ' and 泊松比1. The result section reads 龄期1 again for the E and f_t ages, so both
                    ' sections print the same day count.
                    .InsertString("(1)  龄期t")
                    Call SetDefault()
                    .InsertLineString(" = " & Format(c2dbl(getdata(FindValue("龄期1", ""))), "##,##0") & "(天)；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()

                    .InsertString("(2)  混凝土标号")
                    Call SetDefault()
                    ' Same 50-character cut and trim as the self-restraint grade.
                    .InsertLineString(" ： " & Trim(Left(getdata(FindValue("混凝土标号1", "")), 50)) & "；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    ' The legend says cooling is taken as negative, so a positive stored
                    ' difference is printed negated: 18.5 is shown as -18.50. Zero and negative
                    ' values are printed unchanged, so -3 stays -3.00. The sign flip affects only
                    ' the report text, not the stored value.
                    If c2dbl(getdata(FindValue("最大综合温差1", ""))) > 0 Then
                        .InsertLineString("(2)  混凝土的最大综合温差△T=" & Format(-1 * c2dbl(getdata(FindValue("最大综合温差1", ""))), "##,##0.00") & "℃；")
                    Else

                        .InsertLineString("(2)  混凝土的最大综合温差△T=" & Format(c2dbl(getdata(FindValue("最大综合温差1", ""))), "##,##0.00") & "℃；")
                    End If
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertLineString("(3)  泊松比ν =" & Format(c2dbl(getdata(FindValue("泊松比1", ""))), "####,0.00") & "；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(4)  混凝土的应力松弛系数S")
                    Call SetDefault()
                    WriteDownNote("(t)")
                    Call SetDefault()
                    ' S(t) is printed with two decimals, so a stored 0.4 appears as 0.40. The
                    ' range 0.3-0.5 appears only as legend text and is not checked against the
                    ' value.
                    .InsertLineString("=" & Format(c2dbl(getdata(FindValue("混凝土的应力松弛系数1", ""))), "##,##0.00") & "；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertLineString("(5)  混凝土的外约束系数R =" & Format(c2dbl(getdata(FindValue("混凝土的外约束系数1", ""))), "####,0.00") & "；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(6)  混凝土的线膨胀系数α =1.0×10")
                    Call SetDefault()
                    WriteUpNote("-5")
                    Call SetDefault()
                    ' No blank line follows this item, unlike the self-restraint list. The results
                    ' heading comes directly after it.
                    .InsertLineString("。")
                Case "FRMTEMPLATECONTROL"
                    ' Only glngSign 4 and 5 have parameters, matching the title and formula
                    ' sections.
                    Select Case glngSign
                        ' Insulation-method inputs use unsuffixed keys such as 结构厚度, 表面温度 and
                        ' 最高温度, while case 5 uses keys ending in 1. The two variants read no
                        ' stored entry in common in this section.
                        Case 4
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertString("(1)  混凝土的导热系数")
                            ' Argument 7 is the same one used for the conductivity symbols in the
                            ' insulation legend. The parameter line therefore shows the same
                            ' image, followed here by subscript 0.
                            PowerBmp.InsertLaDing(app.path & "/", 7)
                            Call SetDefault()
                            WriteDownNote("0")
                            Call SetDefault()
                            ' The 2.3 here is fixed text. The stored concrete conductivity is
                            ' printed separately on the following lines.
                            .InsertLineString("=2.3(W/m.k)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            ' The ampersands inside the quoted text are literal characters passed
                            ' to WriteZW_U_D, not VB concatenation.
                            WriteZW_U_D("(2)  保温材料的导热系数λ&i&=" & Format(c2dbl(getdata(FindValue("保温材料的导热系数", ""))), "##,##0.00") & "(W/m.K)；")
                            ' WriteZWL_U_D takes a second argument, here 1, which WriteZW_U_D on
                            ' the line above does not. Both receive the full text with the value
                            ' already formatted to two decimals.
                            WriteZWL_U_D("混凝土导热系数λ=" & Format(c2dbl(getdata(FindValue("混凝土导热系数", ""))), "##,##0.00") & "(W/m.K)；", 1)
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertLineString("(3)  混凝土结构的实际厚度h=" & Format(c2dbl(getdata(FindValue("结构厚度", ""))), "##,##0.00") & "(m)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertString("(4)  混凝土浇筑体表面温度T")
                            Call SetDefault()
                            WriteDownNote("b")
                            Call SetDefault()
                            .InsertLineString("=" & Format(c2dbl(getdata(FindValue("表面温度", ""))), "##,##0.00") & "(℃)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertString("(5)  混凝土浇筑体内的最高温度T")
                            Call SetDefault()
                            WriteDownNote("max")
                            Call SetDefault()
                            .InsertLineString("=" & Format(c2dbl(getdata(FindValue("最高温度", ""))), "##,##0.00") & "(℃)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertString("(6)  混凝土达到最高温度时，大气平均温度T")
                            Call SetDefault()
                            WriteDownNote("q")
                            Call SetDefault()
                            .InsertLineString("=" & Format(c2dbl(getdata(FindValue("天空气的平均温度", ""))), "##,##0.00") & "(℃)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            ' Reads 透风系数. The water-storage legend reads 透风系数1.
                            .InsertLineString("(7)  转热系数修正值 Kb=" & Format(c2dbl(getdata(FindValue("透风系数", ""))), "##,##0.00") & "。")
                            Call SetDefault()
                            .InsertLineString("")
                        Case 5
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            ' Length a, width b and thickness c are printed with two decimals, so
                            ' 30 appears as 30.00. None of the three letters appears in the
                            ' water-storage legend.
                            .InsertLineString("(1)  大体积混凝土结构长a=" & Format(c2dbl(getdata(FindValue("结构长1", ""))), "##,##0.00") & "(m)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertLineString("(2)  大体积混凝土结构宽b=" & Format(c2dbl(getdata(FindValue("结构宽1", ""))), "##,##0.00") & "(m)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertLineString("(3)  大体积混凝土结构厚c=" & Format(c2dbl(getdata(FindValue("结构厚1", ""))), "##,##0.00") & "(m)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertString("(4)  混凝土表面温度T")
                            Call SetDefault()
                            WriteDownNote("b")
                            Call SetDefault()
                            .InsertLineString("=" & Format(c2dbl(getdata(FindValue("表面温度1", ""))), "##,##0.00") & "(℃)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertString("(5)  混凝土中心温度T")
                            Call SetDefault()
                            WriteDownNote("max")
                            Call SetDefault()
                            .InsertLineString("=" & Format(c2dbl(getdata(FindValue("中心温度1", ""))), "##,##0.00") & "(℃)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertString("(6)  开始养护时的温度T")
                            Call SetDefault()
                            WriteDownNote("0")
                            Call SetDefault()
                            .InsertLineString("=" & Format(c2dbl(getdata(FindValue("养护时温度1", ""))), "##,##0.00") & "(℃)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertLineString("(7)  维持到预定温度的延续时间X=" & Format(c2dbl(getdata(FindValue("温度控制时间1", ""))), "##,##0.00") & "（d）；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertString("(8)  每立方米混凝土的水泥用量m")
                            Call SetDefault()
                            WriteDownNote("c")
                            Call SetDefault()
                            ' The unit is built in three parts: text ending in kg/m, a superscript
                            ' 3, and a closing bracket written with InsertLineString, which also
                            ' ends the line.
                            .InsertString("=" & Format(c2dbl(getdata(FindValue("水泥用量1", ""))), "##,##0.00") & "（kg/m")
                            Call SetDefault()
                            WriteUpNote("3")
                            Call SetDefault()
                            .InsertLineString(")；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertString("(9)  在规定龄期内水泥的水化热Q")
                            Call SetDefault()
                            WriteDownNote("(t)")
                            Call SetDefault()
                            .InsertLineString("=" & Format(c2dbl(getdata(FindValue("水化热1", ""))), "##,##0.00") & "（kJ/kg)。")
                    End Select

                ' Joint-spacing inputs. The shrinkage and hydration-heat items each insert formula
                ' bitmaps in the middle of the list, then print the stored result on a line that
                ' starts with 计算所得.
                Case "FRMSLOTSPACE"

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertLineString("(1)  计算高度或厚度H=" & Format(c2dbl(getdata(FindValue("高度或厚度", ""))), "##,##0.00") & "(m)；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(3)  地基水平阻力系数C")
                    Call SetDefault()
                    WriteDownNote("x")
                    Call SetDefault()
                    .InsertLineString("=" & Format(c2dbl(getdata(FindValue("地基水平阻力系数", ""))), "##,##0.00") & "；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(4)  混凝土或钢筋混凝土的线膨胀系数")
                    ' Argument 1 matches the expansion-coefficient symbol in the joint-spacing
                    ' legend. The value after it, 1.0 × 10^-5, is typed text.
                    PowerBmp.InsertLaDing(app.path & "/", 1)
                    .InsertString(" =1.0 × 10")
                    Call SetDefault()
                    WriteUpNote("-5")
                    .InsertLineString("；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(5)  收缩当量温差T")
                    Call SetDefault()
                    WriteDownNote("y")
                    Call SetDefault()
                    .InsertLineString("，按下式计算")
                    ' This branch indents bitmap lines with WriteSpaceEx and puts no SetDefault
                    ' between them, unlike the formula section, which pairs each WriteSpace with
                    ' SetDefault calls.
                    WriteSpaceEx(25)
                    ' The bitmaps 6.5.0 and 6.5.1, and 6.4.0 further on, are shared with the
                    ' displacement branch. Changing those files changes both reports.
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.5.0.bmp", 100, 100, True)

                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.5.1.bmp", 100, 100, True)

                    WriteSpaceEx(15)
                    InsertStringEx("计算所得，收缩当量温差T")
                    WriteDownNote("y")
                    ' 收缩当量温差 is printed with two decimals after the two formula pictures. The
                    ' formulas themselves are not evaluated in this class, so the printed number
                    ' is whatever was stored.
                    .InsertLineString("=" & Format(c2dbl(getdata(FindValue("收缩当量温差", ""))), "##,##0.00") & "(℃)；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(6)  水化热温差T")
                    WriteDownNote("2")
                    .InsertLineString("，按下式计算：")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.4.0.bmp", 100, 100, True)

                    WriteSpaceEx(15)
                    InsertStringEx("计算所得，绝热温升值T")
                    Call SetDefault()
                    WriteDownNote("2")
                    ' The hydration-heat difference is inserted as the stored text, without c2dbl
                    ' or Format. It appears with whatever digits were stored, unlike the
                    ' neighbouring values, which are rounded to two decimals.
                    InsertLineStringEx("=" & getdata(FindValue("水化热温差", "")) & "度")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(7)  气温差T")
                    Call SetDefault()
                    WriteDownNote("3")
                    Call SetDefault()
                    ' This branch reads 气温差 with no suffix, while the displacement branch reads
                    ' 气温差1. The two reports can therefore show different air-temperature
                    ' differences.
                    .InsertLineString("=" & Format(c2dbl(getdata(FindValue("气温差", ""))), "##,##0.00") & "(℃)；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(8)  混凝土的极限变形值")
                    PowerBmp.InsertLaDing(app.path & "/", 11)
                    Call SetDefault()
                    WriteDownNote("p")
                    Call SetDefault()
                    ' Six decimals are used because the limit strain is a very small number.
                    ' 0.0001 prints as 0.000100, whereas the two-decimal pattern used elsewhere
                    ' would show 0.00.
                    .InsertLineString("=" & Format(c2dbl(getdata(FindValue("混凝土的极限变形值", ""))), "##,##0.000000") & "。")

                ' Displacement inputs mostly use keys ending in 1, such as 高度或厚度1, 地基水平阻力系数1,
                ' 收缩当量温差1, 水化热温差1 and 气温差1. 底板或长墙的全长 and 任意一点的距离 are read only in this branch.
                Case "FRMDISPLACECALCU"

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertLineString("(1)  底板或长墙的全长L=" & Format(c2dbl(getdata(FindValue("底板或长墙的全长", ""))), "##,##0.00") & "(m)；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertLineString("(2)  计算高度或厚度H=" & Format(c2dbl(getdata(FindValue("高度或厚度1", ""))), "##,##0.00") & "(m)；")
                    Call SetDefault()
                    WriteSpace(10)

                    .InsertString("(3)  混凝土标号")
                    Call SetDefault()
                    ' Unlike the other grade lines, this one prints the stored text as is, with no
                    ' length limit or trimming.
                    .InsertLineString(" ： " & getdata(FindValue("结构位移值混凝土标号", "")) & "；")

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(4)  地基水平阻力系数C")
                    Call SetDefault()
                    WriteDownNote("x")
                    Call SetDefault()
                    .InsertLineString("=" & Format(c2dbl(getdata(FindValue("地基水平阻力系数1", ""))), "##,##0.00") & "；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(5)  混凝土或钢筋混凝土的线膨胀系数α =1.0 × 10")
                    Call SetDefault()
                    WriteUpNote("-5")
                    .InsertLineString("；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(6)  收缩当量温差T")
                    Call SetDefault()
                    WriteDownNote("y")
                    Call SetDefault()
                    .InsertLineString("，按下式计算")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.5.0.bmp", 100, 100, True)

                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.5.1.bmp", 100, 100, True)

                    WriteSpaceEx(15)
                    InsertStringEx("计算所得，收缩当量温差T")
                    WriteDownNote("y")
                    .InsertLineString("=" & Format(c2dbl(getdata(FindValue("收缩当量温差1", ""))), "##,##0.00") & "(℃)；")

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(7)  水化热温差T")
                    WriteDownNote("2")
                    .InsertLineString("，按下式计算：")
                    WriteSpaceEx(25)
                    PowerBmp.Pow_InsertBmpFile(strBmpPath & "6.4.0.bmp", 100, 100, True)

                    WriteSpaceEx(15)
                    InsertStringEx("计算所得，绝热温升值T")
                    Call SetDefault()
                    WriteDownNote("2")
                    ' As in the joint-spacing branch, this value goes in as stored text with no
                    ' rounding; only the unit text after it differs.
                    InsertLineStringEx("=" & getdata(FindValue("水化热温差1", "")) & "(℃)")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(8)  气温差T")
                    Call SetDefault()
                    WriteDownNote("3")
                    Call SetDefault()
                    .InsertLineString("=" & Format(c2dbl(getdata(FindValue("气温差1", ""))), "##,##0.00") & "(℃)；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()

                    ' The distance is the last input. The blank line after it separates the list
                    ' from the results heading.
                    .InsertLineString("(9)  任意一点的距离X=" & Format(c2dbl(getdata(FindValue("任意一点的距离", ""))), "##,##0.00") & "(m)。")
                    Call SetDefault()
                    .InsertLineString("")


            End Select

        End With

    End Sub


    ''' <summary>
    ''' Writes "三、计算结果" and the results for the selected form. The two crack-control forms end with
    ''' a conclusion chosen from the stored 结论 entry; the other forms print values only.
    ''' </summary>
    Private Sub Concrete_Output()  '计算书  计算结果
        With frmTestMyControl.MyRechTxt1

            SetHead_2()
            .InsertLineString("三、计算结果")
            Call SetDefault()
            .InsertLineString("")

            ' Several inserts in this section pass a second argument True: the conclusion text,
            ' and the main result line of the template, joint-spacing and displacement branches.
            ' The other lines use the one-argument form.
            Select Case UCase(mclsForm.Name)
                Case "FRMSLITCONTROL"

                    Call SetDefault()
                    WriteSpace(10)
                    .InsertString("(1)  混凝土的弹性模量E")
                    Call SetDefault()
                    ' E's age subscript is built from three WriteDownNote calls: "(", the rounded
                    ' age and ")". It uses the same age key as the parameter section, so both show
                    ' the same day count.
                    WriteDownNote("(")
                    Call SetDefault()
                    ' The value is rounded to whole days as in the parameter section, so 28.6
                    ' appears as 29.
                    WriteDownNote(Format(c2dbl(getdata(FindValue("龄期", ""))), "##,##0"))
                    Call SetDefault()
                    WriteDownNote(")")
                    Call SetDefault()

                    ' The modulus is read from 混凝土的弹性模量, while the other forms use 混凝土的弹性模量1,
                    ' 混凝土弹性模量2 and 结构位移混凝土弹性模量. Each is printed with two decimals and grouping, so
                    ' 30000 appears as 30,000.00.
                    .InsertString(" = " & Format(c2dbl(getdata(FindValue("混凝土的弹性模量", ""))), "##,##0.00") & "(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(2)  因内部温差引起的拉应力σ")
                    Call SetDefault()
                    WriteDownNote("t")
                    Call SetDefault()
                    ' σt and σc are read as stored results, not computed here. They print as
                    ' stored, apart from rounding to two decimals, including any negative sign.
                    .InsertString(" = " & Format(c2dbl(getdata(FindValue("拉应力", ""))), "##,##0.00") & "(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(3)  因内部温差引起的压应力σ")
                    Call SetDefault()
                    WriteDownNote("c")
                    Call SetDefault()
                    .InsertString(" = " & Format(c2dbl(getdata(FindValue("压应力", ""))), "##,##0.00") & "(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(4)  该龄期内混凝土的抗拉强度值f")
                    Call SetDefault()
                    WriteDownNote("t")
                    Call SetDefault()

                    ' Here the age after f_t is written as plain text, not as a subscript like the
                    ' E line above.
                    .InsertString("(")
                    Call SetDefault()
                    .InsertString(Format(c2dbl(getdata(FindValue("龄期", ""))), "##,##0"))
                    Call SetDefault()
                    .InsertString(")")

                    ' 该龄期的抗拉强度 has no suffix and is also read by the external-restraint branch.
                    ' Both crack-control reports therefore print the tensile strength from the
                    ' same entry.
                    .InsertString(" = " & Format(c2dbl(getdata(FindValue("该龄期的抗拉强度", ""))), "##,##0.00") & "(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")。")
                    Call SetDefault()
                    .InsertLineString("")
                    Call SetDefault()
                    WriteSpace(10)

                    ' The conclusion colour is set again before each text run instead of relying
                    ' on it carrying over from the previous call.
                    frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)

                    ' Only the exact stored text "1" selects the no-crack wording. Any other
                    ' value, including an empty one, prints the conclusion that surface cracks
                    ' will appear.
                    If getdata(FindValue("结论", "")) = "1" Then
                        ' The two conclusion variants differ only in 不大于 versus 大于 and 不会 versus
                        ' 会. The σ symbol, the subscript t and the WriteSpace(18) continuation
                        ' indent are the same in both.
                        .InsertString("结论: 因内部温差引起的拉应力σ", True)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)

                        WriteDownNote("t", True)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)

                        .InsertLineString("不大于该龄期内混凝土的抗拉强度值，", True)
                        WriteSpace(18)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)

                        .InsertLineString("所以不会出现表面裂缝。", True)
                    Else
                        .InsertString("结论: 因内部温差引起的拉应力σ", True)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)

                        WriteDownNote("t", True)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)

                        .InsertLineString("大于该龄期内混凝土的抗拉强度值，", True)
                        WriteSpace(18)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)

                        .InsertLineString("所以会出现表面裂缝。", True)
                    End If

                    ' Black is set back at the end of the conclusion so later text written into
                    ' MyRechTxt1 is not green.
                    frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 0, 0)

                ' Results for the external-restraint form reuse 龄期1 for the age shown after E and
                ' f_t. A stored age of 7.4 therefore prints as 7 in the parameter line and in both
                ' result lines.
                Case "FRMSLITWYSQCONTROL"

                    Call SetDefault()
                    WriteSpace(10)
                    .InsertString("(1)  混凝土的弹性模量E")
                    Call SetDefault()
                    WriteDownNote("(")
                    Call SetDefault()
                    WriteDownNote(Format(c2dbl(getdata(FindValue("龄期1", ""))), "##,##0"))
                    Call SetDefault()
                    WriteDownNote(")")
                    Call SetDefault()

                    .InsertString(" = " & Format(c2dbl(getdata(FindValue("混凝土的弹性模量1", ""))), "##,##0.00") & "(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    ' The shrinkage stress σ is printed with no subscript, like the σ in this
                    ' form's legend. Its value comes from 混凝土收缩应力.
                    .InsertString("(2)  浇筑前混凝土的收缩应力值σ")
                    Call SetDefault()

                    .InsertString(" = " & Format(c2dbl(getdata(FindValue("混凝土收缩应力", ""))), "##,##0.00") & "(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(3)  该龄期内混凝土的抗拉强度值f")
                    Call SetDefault()
                    WriteDownNote("t")
                    Call SetDefault()

                    .InsertString("(")
                    Call SetDefault()
                    .InsertString(Format(c2dbl(getdata(FindValue("龄期1", ""))), "##,##0"))
                    Call SetDefault()
                    .InsertString(")")

                    .InsertString(" = " & Format(c2dbl(getdata(FindValue("该龄期的抗拉强度", ""))), "##,##0.00") & "(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")。")
                    Call SetDefault()
                    .InsertLineString("")

                    Call SetDefault()
                    WriteSpace(10)

                    frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)

                    ' Same rule as the self-restraint conclusion. Only the exact value "1" prints
                    ' that the shrinkage stress stays within the tensile strength; anything else
                    ' prints that cracks will appear.
                    If getdata(FindValue("结论", "")) = "1" Then
                        ' Each variant writes the first half of the sentence as a full line and
                        ' the second half after WriteSpace(18). The first half carries 不大于 or 大于,
                        ' and the second half carries 不会 or 会.
                        .InsertLineString("结论: 混凝土浇筑后可能产生的最大温度收缩应力σ，不大于该龄期内混凝", True)
                        WriteSpace(18)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)

                        .InsertLineString("土的抗拉强度值，所以不会出现表面裂缝。", True)
                    Else
                        .InsertLineString("结论: 混凝土浇筑后可能产生的最大温度收缩应力σ，大于该龄期内混凝", True)
                        WriteSpace(18)
                        frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 225, 0)

                        .InsertLineString("土的抗拉强度值，所以会出现表面裂缝。", True)
                    End If

                    ' Resets the colour to black for the same reason as the self-restraint branch.
                    frmTestMyControl.MyRechTxt1.SelColor = RGB(0, 0, 0)
                Case "FRMTEMPLATECONTROL"

                    ' As in the other sections, only glngSign 4 and 5 write results.
                    Select Case glngSign
                        Case 4

                            Call SetDefault()

                            WriteSpace(10)
                            Call SetDefault()
                            ' Case 4 prints a single result, the insulation thickness, in cm. The
                            ' structure thickness input above is in m, and both units are fixed
                            ' text next to the formatted value.
                            .InsertString("    保温材料所需厚度", True)
                            .InsertLineString(" δ= " & Format(c2dbl(getdata(FindValue("保温材料所需厚度", ""))), "##,##0.00") & "(cm)。", True)


                        Case 5

                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            ' R is read from 热阻系数 and printed with two decimals in k/W, the same
                            ' unit text as the legend entry for R.
                            .InsertLineString("(1)  混凝土表面的热阻系数R=" & Format(c2dbl(getdata(FindValue("热阻系数", ""))), "##,##0.00") & "(k/W)；")
                            Call SetDefault()
                            WriteSpace(10)
                            Call SetDefault()
                            .InsertString("(2)  ")
                            .InsertString("混凝土表面蓄水深度h", True)
                            Call SetDefault()

                            WriteDownNote("w", True)
                            Call SetDefault()

                            .InsertLineString(" = " & Format(c2dbl(getdata(FindValue("蓄水深度", ""))), "##,##0.00") & "(cm)；", True)
                    End Select
                ' Only two results are printed, E and the maximum joint spacing. No conclusion
                ' text or colour change follows.
                Case "FRMSLOTSPACE"

                    Call SetDefault()
                    WriteSpace(10)
                    .InsertString("(1)  混凝土的弹性模量E")
                    Call SetDefault()
                    WriteDownNote("(")
                    Call SetDefault()
                    ' 龄期2 is read only here. The joint-spacing parameter section prints no age
                    ' line.
                    WriteDownNote(Format(c2dbl(getdata(FindValue("龄期2", ""))), "##,##0"))
                    Call SetDefault()
                    WriteDownNote(")")
                    Call SetDefault()

                    ' The joint-spacing branch reads 龄期2 and 混凝土弹性模量2. The displacement branch
                    ' below reads 龄期3 and its own modulus key.
                    .InsertString(" =" & Format(c2dbl(getdata(FindValue("混凝土弹性模量2", ""))), "##,##0.00") & "(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(2)  ")
                    .InsertString("伸缩缝间距L", True)
                    Call SetDefault()
                    WriteDownNote("max", True)
                    Call SetDefault()

                    ' 伸缩缝间距 is printed with two decimals in metres, so a stored 24.357 appears as
                    ' 24.36.
                    .InsertLineString("=" & Format(c2dbl(getdata(FindValue("伸缩缝间距", ""))), "##,##0.00") & "(m)；", True)

                ' Displacement results follow the joint-spacing layout: E with an age subscript,
                ' then one value line.
                Case "FRMDISPLACECALCU"

                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    .InsertString("(1)  混凝土的弹性模量E")
                    Call SetDefault()
                    WriteDownNote("(")
                    Call SetDefault()
                    ' 龄期3 is read only here. The displacement parameter section prints no age line
                    ' either.
                    WriteDownNote(Format(c2dbl(getdata(FindValue("龄期3", ""))), "##,##0"))
                    Call SetDefault()
                    WriteDownNote(")")
                    Call SetDefault()

                    .InsertString(" =" & Format(c2dbl(getdata(FindValue("结构位移混凝土弹性模量", ""))), "##,##0.00") & "(N/mm")
                    Call SetDefault()
                    WriteUpNote("2")
                    Call SetDefault()
                    .InsertLineString(")；")
                    Call SetDefault()
                    WriteSpace(10)
                    Call SetDefault()
                    WriteSpace(10)
                    .InsertString("(2)  ")
                    .InsertString("结构指定点的位移值U", True)
                    Call SetDefault()
                    ' This subscript call passes no True argument, while the label before it and
                    ' the value after it both do.
                    WriteDownNote("x")
                    ' The displacement is printed in mm with two decimals, so 3.456 appears as
                    ' 3.46. This line ends the report without a trailing blank line.
                    .InsertLineString("=" & Format(c2dbl(getdata(FindValue("结构指定点的位移值", ""))), "##,##0.00") & "(mm)。", True)
            End Select


        End With

    End Sub

    Private Sub WriteSlitWYSHControl()  '混凝土外约束后裂缝控制施工计算书
        ' Writes only a title through WriteT1. Unlike WriteConcreteCalcu, it adds no blank lines,
        ' formulas, parameters or results.
        WriteT1("混凝土浇筑后裂缝控制计算书")
    End Sub


End Class
