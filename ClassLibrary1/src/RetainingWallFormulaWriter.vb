''' <summary>
''' Writes the formula-reference part of a calculation report for sheet-pile retaining walls: a
''' title, then five numbered sections covering earth pressure at the bottom of soil layer n,
''' vertical load passed down from surcharges, the cantilever wall method, the single strut or
''' tie-back method, and the multi-level strut method. All output goes through the text calls
''' inherited from ReportWriterBase, plus the PowerBmp field, which inserts formula and figure
''' bitmaps from the "bmp" folder under the caller's path. Control runs WriteJiSuanShu, then
''' JSS_Title, then Write_Jing_Book, which calls WriteText1 through WriteText5 in fixed order. That
''' order matters because section three labels formulas (1) to (3), and sections three and four cite
''' them by number. PowerBmp is shared by every section and set to Nothing at the end, so an
''' instance produces one report.
''' </summary>
Public Class RetainingWallFormulaWriter
    Inherits ReportWriterBase

    ''' <summary>
    ''' Single image inserter shared by all five sections. It is created by this initializer rather
    ''' than in the constructor, and released at the end of Write_Jing_Book.
    ''' </summary>
    Private PowerBmp As New InsertBmp

    ''' <summary>
    ''' Does no work, because the only state, PowerBmp, is already set by its field initializer when
    ''' construction runs.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Full entry point: the title must come first, then the body. Calling Write_Jing_Book directly
    ''' produces the sections with no title.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        Call JSS_Title()
        Call Write_Jing_Book(strPath, strWork)
    End Sub

    ''' <summary>
    ''' Emits the five sections in document order. strPath must end with a path separator, because
    ''' every image path is built by plain concatenation: a strPath of "root\" yields
    ''' "root\bmp\2_1.bmp", while "root" would yield "rootbmp\2_1.bmp".
    ''' </summary>
    Public Sub Write_Jing_Book(ByRef strPath As String, ByRef strWork As String)

        ' Keep this order. WriteText3 prints the labels "(公式1)", "(公式2)" and "公式(3)", and
        ' WriteText4 refers back to formulas (1) to (3) by number.
        Call WriteText1(strPath)
        Call WriteText2(strPath)
        Call WriteText3(strPath)
        Call WriteText4(strPath)
        Call WriteText5(strPath)
        ' From here on PowerBmp is Nothing, so every later image insert would dereference Nothing.
        ' A new instance is needed for another report.
        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' Writes the report title with WriteT1, then calls SetDefault so the first section starts from
    ''' the default settings rather than those the title used.
    ''' </summary>
    Private Sub JSS_Title()
        Call WriteT1("挡土桩(墙)支撑规范计算公式")
        Call SetDefault()
    End Sub

    ''' <summary>
    ''' Section one: the active and passive pressure formulas for the bottom of layer n, followed by
    ''' a legend of symbols. In this file prose is indented 8 spaces, bitmaps 16 and legend entries
    ''' 12.
    ''' </summary>
    Private Sub WriteText1(ByRef strPath As String)
        Call WriteZWL("", True)
        Call SetHead_2()
        Call WriteZW("一、第n层土底面对板桩墙的压力计算", False)
        Call WriteZWL("", True)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("第n层土底面对板桩墙的主动压力为：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        ' Same bitmap that WriteText3 labels formula (1). Here it is printed without a label.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\JGJ2012_3.4.2-1.bmp", 100, 100, True, False)
        Call WriteZWL("", True)
        ' Each bitmap insert in this file is followed by SetDefault before more text is written.
        ' Keep that pairing when adding images.
        Call SetDefault()
        Call WriteSpace(8)
        Call WriteZW("第n层土底面对板桩墙的被动压力为：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\JGJ2012_3.4.2-3.bmp", 100, 100, True, False)

        Call SetDefault()
        Call WriteSpace(8)
        Call WriteZW("其中：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        ' Legend entries are built in pieces: the base symbol as text, WriteDownNote for its
        ' subscript, then the dash and meaning. "p" followed by "ak" prints p with subscript ak.
        Call WriteSpace(12)
        Call WriteZW("p", False)
        Call WriteDownNote("ak")
        Call WriteZW("——支护结构外侧，第i层土中计算点的主动土压力强度标准值；", False)
        Call WriteZWL("", True)

        Call WriteSpace(12)
        Call WriteZW("p", False)
        Call WriteDownNote("pk")
        Call WriteZW("——支护结构内侧，第i层土中计算点的被动土压力强度标准值；", False)
        Call WriteZWL("", True)

        Call WriteSpace(12)
        Call WriteZW("q", False)
        Call WriteDownNote("n ")
        ' A unit with an exponent is split around WriteUpNote: "kN/m", then superscript 2, then
        ' ")" gives kN/m², followed by the full-width semicolon.
        Call WriteZW("——地面附加荷载传递到第n层土底面的垂直荷载(kN/m", False)
        Call WriteUpNote(2)
        Call WriteZW(")；", False)
        Call WriteZWL("", True)


        Call WriteSpace(12)
        ' The symbol for these two stress entries is inserted by InsertLaDing from strPath rather
        ' than written as text. The same argument 6 is passed for both the outer and the inner
        ' entry, and only the subscript differs.
        Call PowerBmp.InsertLaDing(strPath, 6, False)
        Call WriteDownNote("ak")
        Call WriteSpace(1)
        Call PowerBmp.InsertLaDing(strPath, 6, False)
        Call WriteDownNote("pk")
        Call WriteZW("——分别为支护结构外侧、内侧计算点的土中竖向应力标准值(kPa);", False)
        Call WriteZWL("", True)

        Call WriteSpace(12)
        ' Same mechanism as the stress symbols, with argument 5, for the entry whose subscript is
        ' i.
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        Call WriteDownNote("i")
        Call WriteZW("——i层土调整后的内摩擦角(°)；", False)
        Call WriteZWL("", True)


        Call WriteSpace(12)
        Call WriteZW("C", False)
        Call WriteDownNote("i ")
        Call WriteZW("——i层土调整后的内聚力(kN/m", False)
        Call WriteUpNote(2)
        Call WriteZW(")。", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)

        Call SetDefault()
    End Sub
    ''' <summary>
    ''' Section two: how surface surcharge reaches the bottom of layer n, given for three load
    ''' cases. Only the first case is written entirely as text; the other two rely on bitmaps.
    ''' </summary>
    Private Sub WriteText2(ByRef strPath As String)
        Call SetHead_2()
        Call WriteZW("二、地面附加荷载、邻近建筑物基础底面附加荷载；对n层土底面传递的垂直荷载的计算", False)
        Call SetDefault()
        Call WriteZWL("", True)

        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("根据地面附加荷载情况分别计算:", False)
        Call WriteZWL("", True)
        Call WriteSpace(8)
        ' Case one, uniform load over the whole surface: q_n equals q_0 at every layer, built from
        ' text and subscripts alone.
        Call WriteZW("1.地面满铺均布荷载q", False)
        Call WriteDownNote(0)
        Call WriteZW("时，任何土层底面处q", False)
        Call WriteDownNote("n")
        Call WriteZW("=q", False)
        Call WriteDownNote(0)
        Call WriteZWL("", True)
        Call WriteSpace(8)
        ' Case two, a strip load of width B at distance a. Two depth conditions follow, each an
        ' image, with q_n given for each.
        Call WriteZW("2.与板桩墙平行的宽度为B的条形荷载q", False)
        Call WriteDownNote(0)
        Call WriteZW("，离开板桩墙距离a,", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("当n层土底面深度满足：", False)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        ' Depth condition under which q_n is 0. The same bitmap is reused for case three.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\2_1.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteSpace(12)
        Call WriteZW("则q", False)
        Call WriteDownNote("n")
        Call WriteZW("=0；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("当n层土底面深度满足：", False)
        Call WriteZWL("", True)

        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\2_2.bmp", 100, 100, True, False)
        Call SetDefault()

        Call WriteSpace(12)
        Call WriteZW("则", False)
        Call WriteZWL("", True)

        Call WriteSpace(16)
        ' Result formula for the strip case. Case three pairs the same two conditions with a
        ' different result, 2_4.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\2_3.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)
        ' Case three, a load on a b1×b2 area. WriteDownNote is passed integers here and strings
        ' elsewhere, so both argument kinds must remain accepted.
        Call WriteZW("3.作用在面积为b", False)
        Call WriteDownNote(1)
        Call WriteZW("×b", False)
        Call WriteDownNote(2)
        Call WriteZW("(b", False)
        Call WriteDownNote(2)
        Call WriteZW("与板桩墙平行)的荷载q", False)
        Call WriteDownNote("0")
        Call WriteZW(",离开板桩墙距离a,", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("当n层土底面深度满足", False)
        Call WriteZWL("", True)


        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\2_1.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteSpace(12)
        Call WriteZW("时，q", False)
        Call WriteDownNote("n")
        Call WriteZW("=0；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("当", False)
        Call WriteZWL("", True)


        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\2_2.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteSpace(16)


        Call WriteZW("时,", False)
        Call WriteZWL("", True)

        Call WriteSpace(16)
        ' Area-load result. This is the only line where case three differs from case two in its
        ' images.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\2_4.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call SetDefault()

    End Sub

    ''' <summary>
    ''' Section three: the step-by-step numeric method for a cantilever sheet pile. Formulas (1) and
    ''' (2) are labelled here, the figure legend refers back to them, and step 3 ends with formula
    ''' (3).
    ''' </summary>
    Private Sub WriteText3(ByRef strPath As String)
        Call SetHead_2()
        Call WriteZW("三、悬臂板桩墙计算数解法的方法和步骤", False)
        Call WriteZWL("", True)
        Call SetDefault()


        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("1.计算板桩墙后主动土压力E", False)
        Call WriteDownNote("a")
        ' A symbol can take a subscript and then a superscript in turn: E, "a", "(3)" prints E
        ' with subscript a and superscript (3). Per the legend, (1) means evaluated at point d,
        ' (2) at the pile toe, and (3) over the full depth.
        Call WriteUpNote("(3)")
        Call WriteZW(",板桩墙前被动土压力E", False)
        Call WriteDownNote("p")
        Call WriteUpNote("(3)")
        Call WriteZW(",分别下列公式计算", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)

        Call WriteSpace(16)
        ' Reuses the active-pressure bitmap from section one. The label written 34 spaces in, just
        ' after it, is what later text cites as formula (1).
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\JGJ2012_3.4.2-1.bmp", 100, 100, True, False)
        Call SetDefault()

        Call WriteSpace(34)
        Call WriteZW("(公式1)", False)
        Call WriteZWL("", True)
        Call WriteSpace(16)

        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\JGJ2012_3.4.2-3.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteSpace(34)
        Call WriteZW("(公式2)", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("然后进行迭加，寻找第一个土压力为零的点d。", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        ' Figure of the cantilever pressure diagram. The legend below defines every symbol that
        ' appears in it.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\T3_1.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("图中：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("a  ")
        Call WriteZW("——墙后主动土压力合力(kN/m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("p  ")
        Call WriteZW("——墙前被动土压力合力(kN/m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("p")
        ' This entry and the following ones say which formula and depth reference each
        ' superscripted force uses, for example formula (2) computed at depth h+d below ground for
        ' E_p^(1).
        Call WriteUpNote("(1)")
        Call WriteZW("——墙后被动土压力合力(kN/m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("h  ", False)
        Call WriteZW("——基坑开挖深度(m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("d  ", False)
        Call WriteZW("——土压力为零的点在基坑面下深度(m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("t  ", False)
        Call WriteZW("——板桩嵌入d点以下的需要深度(m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)

        Call WriteZW("z  ", False)
        Call WriteZW("——被动土压力墙前墙后转折点高度(m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("a")
        Call WriteUpNote("(1)")
        Call WriteZW("——d点处板桩前主动土压力，按坑底下d深度计算，用公式(1)计算；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("p")
        Call WriteUpNote("(1)")
        Call WriteZW("——d点处板桩后被动土压力，按照地面下h+d深度计算，用公式(2)计算；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("a")
        Call WriteUpNote("(3)")
        Call WriteZW("——板桩后主动土压力，按全深计算，用公式(1)计算；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("p")
        Call WriteUpNote("(3)")
        Call WriteZW("——板桩前被动土压力，按坑底面下深度计算，用公式(2)计算；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("a")
        Call WriteUpNote("(2)")
        Call WriteZW("——板桩底处板桩前主动土压力，按坑底面下深度计算，用公式(1)计算；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("p")
        Call WriteUpNote("(2)")
        Call WriteZW("——板桩底处板桩后被动土压力，按全深计算，用公式(2)计算；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("y  ", False)

        Call WriteZW("——主动土压力合力E", False)
        Call WriteDownNote("a")
        Call WriteZW("到d点的距离(m)。", False)

        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("2.计算d点以上土压力合力E", False)
        Call WriteDownNote("a")
        Call WriteZW("，计算E", False)
        Call WriteDownNote("a")
        Call WriteZW("至d点的距离y。", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("3.根据作用在板桩墙上水平力平衡，各水平力对板桩底力矩平衡条件，建立联立方程，求解板桩嵌入d点以下深度t值。", False)
        Call WriteZWL("", True)

        Call WriteSpace(8)
        Call WriteZW("如果嵌入d点以下部分处于同一层土层时，联立方程解得的结果为：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        ' Closed-form result for embedment t, valid only when the part below d lies in a single
        ' soil layer, as the preceding text states.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\3_2.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteSpace(8)
        Call WriteZW("其中：", False)
        Call WriteZWL("", True)

        Call WriteSpace(16)
        ' Labelled formula (3). WriteText4 tells the reader to compute B with it, so its label
        ' must stay "公式(3)".
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\3_3.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteSpace(34)
        Call WriteZW("公式(3)", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        ' The text applies a factor of 1.2 to t: a computed t of 2.5 m becomes 3.0 m of embedment
        ' below d before the total-length bitmap.
        Call WriteZW("为安全起见，实际用嵌入d点下的深度应为1.2t，即板桩的总长度为：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)

        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\3_4.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)

        ' The last step, maximum moment where shear is zero, is text only, with no bitmap.
        Call WriteZW("4.计算板桩最大弯矩，最大弯矩在剪力等于零处，从上往下计算。", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)


        Call SetDefault()
    End Sub

    ''' <summary>
    ''' Section four: a single strut or tie-back level. It starts with a figure and legend, then
    ''' eight steps, and images S4_1 to S4_5 hold the formulas for steps 4 to 7.
    ''' </summary>
    Private Sub WriteText4(ByRef strPath As String)
        Call SetHead_2()
        Call WriteZW("四、单层支撑和单层拉锚板桩计算方法和步骤", False)
        Call WriteZWL("", True)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(14)
        ' The figure is indented 14 spaces, unlike the 16 used for formula bitmaps.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\T4_1.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("图中：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(12)

        Call WriteZW("h  ", False)
        Call WriteZW("——基坑开挖深度(m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("h", False)
        Call WriteDownNote("1  ")
        Call WriteZW("——支撑或拉锚设置深度(m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("d  ", False)
        Call WriteZW("——土压力迭加为零的d点在坑底面下深度(m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("t  ", False)
        Call WriteZW("——板桩在d点下嵌入深度(m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)


        Call WriteZW("E", False)
        Call WriteDownNote("a")
        Call WriteUpNote("(3)")
        Call WriteZW("——板桩后主动土压力，按公式(1)计算；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)


        Call WriteZW("E", False)
        Call WriteDownNote("p")
        Call WriteUpNote("(3)")
        Call WriteZW("——板桩前被动土压力，从坑底面下起计算，按公式(2)计算；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("a ")
        Call WriteZW(" ——板桩后土压力合力(kN/m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("1 ")
        Call WriteZW(" ——支撑或拉锚对板桩每延长米的反力(kN/m)；", False)
        Call WriteZWL("", True)

        Call WriteSpace(12)
        Call WriteZW("E", False)
        Call WriteDownNote("d ")
        Call WriteZW(" ——假设支座d处板桩前土压力对板桩每延长米的反力(kN/m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)

        Call WriteZW("a  ", False)
        Call WriteZW("——支撑或拉锚到d点的距离(m)。", False)

        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(8)

        Call WriteZW("1.计算各土层处的板桩后主动土压力E", False)
        Call WriteDownNote("a")
        Call WriteUpNote("(3)")
        Call WriteZW("，板桩前被动土压力E", False)
        Call WriteDownNote("p")
        Call WriteUpNote("(3)")
        Call WriteZW("，两者进行迭加，找出土压力为零的d点在坑底面下的深度d；", False)
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("2.计算d点以上板桩后土压力合力E", False)
        Call WriteDownNote("a")
        Call WriteZW("；", False)
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("3.计算d点以上板桩后土压力对d点的力矩M", False)
        Call WriteDownNote("a")
        Call WriteZW("；", False)
        Call WriteZWL("", True)

        Call WriteSpace(8)
        Call WriteZW("4.计算支撑或拉锚时板桩的反力E", False)
        Call WriteDownNote(1)
        Call WriteZW("；", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)

        Call WriteSpace(16)
        ' Strut or anchor reaction E_1, step four.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S4_1.bmp", 100, 100, True, False)
        Call SetDefault()

        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("5.计算d点的反力E", False)
        Call WriteDownNote("d")
        Call WriteZW("；", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S4_2.bmp", 100, 100, True, False)
        Call SetDefault()


        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("6.计算d点以下板桩需要嵌入深度t，在该段深度的板桩前土压力E", False)
        Call WriteDownNote("p")
        Call WriteUpNote("(3)")
        Call WriteZW("-E", False)
        Call WriteDownNote("a")
        Call WriteUpNote("(3)")
        Call WriteZW("对板桩底的力矩M", False)
        Call WriteDownNote("p")
        Call WriteZW("应满足：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        ' General moment condition for embedment t. The bitmap that follows is the single-layer
        ' special case.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S4_3.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("如果该段深度是在同一个土层内时，", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S4_4.bmp", 100, 100, True, False)
        Call SetDefault()


        Call WriteZWL("", True)
        Call WriteSpace(12)
        ' Cross-reference into WriteText3's formula (3), which is why section three must be
        ' written before this one.
        Call WriteZW("其中B用公式(3)计算；", False)
        Call WriteZWL("", True)


        Call WriteSpace(8)
        Call WriteZW("7.计算板桩长度L，", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S4_5.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("8.计算板桩最大弯矩M", False)
        Call WriteDownNote("max")
        Call WriteZW("，其位置在剪力为零处。", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call SetDefault()
    End Sub

    ''' <summary>
    ''' Section five: multi-level struts. Each stage is computed on the premise that a strut's
    ''' force, once taken, does not change when later struts are installed and digging continues.
    ''' Steps 3 to 8 are then repeated for each level.
    ''' </summary>
    Private Sub WriteText5(ByRef strPath As String)
        Call SetHead_2()
        ' The heading is written as two full lines. The second line gets SetHead_2 again after
        ' SetDefault, plus a 3-space indent, so both lines share the heading style.
        Call WriteZWL("五、多层支撑板桩墙的计算，可按每层支撑受力后不因下阶段支撑设置及开挖而", True)
        Call SetDefault()
        Call SetHead_2()
        Call WriteSpace(3)
        Call WriteZWL("改变数值的原理进行，其方法和步骤如下：", True)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)

        Call WriteZW("1.第一层支撑阶段，其挖土深度需满足第二层支撑安装需要，第一层支撑反力为E", False)
        Call WriteDownNote(1)
        Call WriteZW("；", False)
        Call WriteZWL("", True)
        Call WriteSpace(8)

        Call WriteZW("2.第二层支撑阶段，其挖土深度需满足第三层支撑安装需要，计算板桩后主动土压力、", False)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        Call WriteZW("板桩前被动土压力，寻找土压力为零的点d，其位置在挖土面下d处；", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)

        ' The two figures carry text captions, (a) for two struts and (b) for many, indented 34
        ' spaces like the formula labels in WriteText3.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\T5_1.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(34)

        Call WriteZW("图(a)　二层支撑", False)
        Call WriteZWL("", True)

        Call WriteZWL("", True)
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\T5_2.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(34)

        Call WriteZW("图(b)　多层支撑", False)
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("图中：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(12)

        Call WriteZW("h  ", False)
        Call WriteZW("——计算相应阶段时基坑开挖总深度(m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)

        Call WriteZW("d  ", False)
        Call WriteZW("——相应阶段土压力为零时开挖面下的深度(m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(12)

        Call WriteZW("t  ", False)
        Call WriteZW("——相应阶段板桩嵌入土压力为零点以下需要深度(m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(5)

        ' The indexed series E_1, E_2 ... E_n is built by alternating text and subscripts, mixing
        ' integer and string subscripts.
        Call WriteZW("E", False)
        Call WriteDownNote(1)
        Call WriteZW("、E", False)
        Call WriteDownNote(2)
        Call WriteZW("...E", False)
        Call WriteDownNote("n")
        Call WriteZW("——自上而下各层支撑的反力(kN/m)；", False)
        Call WriteZWL("", True)
        Call WriteSpace(5)

        Call WriteZW("a", False)
        Call WriteDownNote(1)
        Call WriteZW("、a", False)
        Call WriteDownNote(2)
        Call WriteZW("...a", False)
        Call WriteDownNote("n")
        Call WriteZW("——自上而下各层支撑到土压力为零点以的距离(m)；", False)
        Call WriteZWL("", True)

        Call WriteZWL("", True)
        Call WriteSpace(8)

        Call WriteZW("3.计算d点以上板桩后土压力对d点的力矩M", False)
        Call WriteDownNote("ａ")
        Call WriteZW(",和土压力合力E", False)
        Call WriteDownNote("a")
        Call WriteZW("；", False)
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("4.计算第一层支撑反力E", False)
        Call WriteDownNote(1)
        Call WriteZW("对d的力矩M", False)
        Call WriteDownNote(1)
        Call WriteZW("；", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)

        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S5_1.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)

        Call WriteZW("5.计算第二层支撑到d点的距离a", False)
        Call WriteDownNote(2)
        Call WriteZW("；", False)
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("6.计算第二层支撑反力E", False)
        Call WriteDownNote(2)
        Call WriteZW("；", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S5_2.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)

        Call WriteZW("7.计算本阶段d点的反力E", False)
        Call WriteDownNote("d")
        Call WriteZW("；", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)

        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S5_3.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("8.计算本阶段板桩在d点下需嵌入深度t，按该段板桩前净土压力合力大于等于E", False)
        Call WriteDownNote("d")
        Call WriteZW("计算，", False)


        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("如果该段范围处在同一层土层时", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        ' Single-layer form of the embedment condition for the current stage, the counterpart of
        ' S4_4 in section four.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S5_4.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("9.按3、4、5、6、、7、8步骤逐层往下计算各层支撑反力，如第i层支撑的反力为：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        ' General reaction formula for strut i, obtained by repeating the earlier steps level by
        ' level. The next three bitmaps give the final stage at design depth: reaction of strut n,
        ' support d, and embedment t.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S5_5.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("挖至基坑设计底面时，第n层支撑的反力为：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S5_6.bmp", 100, 100, True, False)
        Call SetDefault()


        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("假设支点d的反力为：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S5_7.bmp", 100, 100, True, False)
        Call SetDefault()

        Call WriteZWL("", True)
        Call WriteSpace(12)
        Call WriteZW("嵌入深度t为：", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S5_8.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("10.计算板桩总长度L", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(16)
        ' Total pile length for the multi-level case. After it, only the text step for checking
        ' moments remains before formatting is reset.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "bmp\S5_9.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("11.逐段验算板桩的最大弯矩，验算强度。", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)


        Call SetDefault()
    End Sub
End Class
