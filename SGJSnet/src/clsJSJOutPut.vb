' Builds a wood scaffold calculation report and two construction-requirement texts in a rich-text
' output. It uses the writing helpers inherited from ClsBK for titles, inline and line strings,
' sub- and superscripts and spacing, and the bitmap inserter held in PowerBmp for figures.
' WriteBook and WriteBook1 are the entry points: each first stores the picture and work paths,
' then picks a writer by a form name or a number string. The wood scaffold writer computes the
' board, small crossbar, large crossbar and pole checks in that order, and each stage's load feeds
' the next. It clears the shared flag gblnOpt on any failed check, and WriteBook reads that flag
' afterwards to decide whether to add the overall pass line.
Option Strict Off
Option Explicit On

Imports System.math
Partial Public Class clsJSJOutPut
    Inherits ClsBK
    ''' <summary>
    ''' Inserts picture files into the report; every call in this class passes strBmpPath plus a
    ''' file name and the same arguments 100, 100, True, False.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Private strDataPath As String
    ''' <summary>
    ''' Set by both entry points before any writer runs. File names are appended by plain
    ''' concatenation, so the path passed in must already end with a separator for the pictures to
    ''' be found.
    ''' </summary>
    Private strBmpPath As String

    Dim DJSGtem As Integer
    Dim strFileName As String
    Dim intFileNum As Integer
    Dim strPara As String
    Dim mclsForm As Object
    ''' <summary>
    ''' Seven-decimal approximation, used only for the round pole section area and section modulus.
    ''' </summary>
    Const PI = 3.1415926
    Dim nMark_SB As Integer
    Private m_JsControl As Control
    ''' <summary>
    ''' Dispatches on the upper-cased Name of the passed form object, so matching ignores case. The
    ''' call is late-bound because clsForm is typed Object and Option Strict is off. Only the wood
    ''' scaffold form name produces output; any other name just stores the two paths and returns.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        strBmpPath = strCFG_Path  '计算中需用到图片的源文件路径 
        strDataPath = strWork_Path

        Select Case UCase(clsForm.Name)
            Case "FRMWOODSUPORTJS" '竹木脚手架计算 
                WriteWoodSuport() '竹木脚手架计算
                ' The overall pass sentence is written only if gblnOpt is still True.
                ' WriteWoodSuport only ever sets the flag to False, so this line relies on it
                ' being True on entry.
                If gblnOpt = True Then WriteW("竹木脚手架计算满足要求！", True, True, True)
        End Select
    End Sub

    ''' <summary>
    ''' Same path setup as WriteBook, but selects by a number string: "20028" writes the first
    ''' requirement part, "20029" the second, and any other value writes nothing. UCase has no
    ''' effect on these digit strings.
    ''' </summary>
    Public Sub WriteBook1(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal strNum As String)
        strBmpPath = strCFG_Path  '计算中需用到图片的源文件路径 
        strDataPath = strWork_Path
        Select Case UCase(strNum)
            Case "20028"
                WriteGouZhaoYaoQiu1()
            Case "20029"
                WriteGouZhaoYaoQiu2()

        End Select
    End Sub

    ''' <summary>
    ''' Writes fixed text and figures only, with no input or calculation. Each paragraph is preceded
    ''' by an 8-space step and each section heading by a 4-space step. The section numbering here
    ''' continues from five, after the four sections of WriteGouZhaoYaoQiu1.
    ''' </summary>
    Private Sub WriteGouZhaoYaoQiu2()
        WriteTitle("扣件式钢管脚手架构造要求二", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("本要求依据规范<<建筑施工扣件式钢管脚手架安全技术规范>>（JGJ 130－2001)。", False)
        WriteSpaceEx(4, False)
        ' The heading style is set on the control's selection just before the heading is inserted
        ' directly into the control, not through InsertLineStringEx, so the size 12 and blue
        ' colour apply to that heading. The same three steps open every section heading in both
        ' requirement writers.
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("五.门洞", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("简图如下：", False)
        WriteSpaceEx(8, False)
        ' Placed directly under the "diagram below" line; the clauses that follow refer to this
        ' figure.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.0.5.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("5.1 单，双排脚手架门洞宜采用上升斜杆，平行弦杆桁架结构型式(图6.5.1)，斜杆与地面的倾角α应在45度～60之间。门洞桁架的型式宜按下列要求确定：", False)
        WriteSpaceEx(8, False)
        ' A subscripted symbol takes three calls: InsertStringEx writes text without ending the
        ' line, WriteDownNote appends the subscript a, and InsertLineStringEx finishes the line.
        ' The output reads the step compared with l subscript a.
        InsertStringEx("1，当步距(h)小于纵距(l", False)
        WriteDownNote("a", False)
        InsertLineStringEx(")时，应采用A型；", False)
        WriteSpaceEx(8, False)
        InsertStringEx("2，当步距(h)大于纵距(l", False)
        WriteDownNote("a", False)
        InsertLineStringEx(")时，应采用B型,并应符合下列规定：", False)
        WriteSpaceEx(8, False)
        InsertStringEx("1)　h=1.8m时，纵距不应大于1.5m；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2)　h=2.0m时，纵距不应大于1.2m；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("5.2 单，双排脚手架门洞桁架的构造应符合下列规定： ", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 单排脚手架门洞处，应在平面桁架(图6.5.1中的ABCD)的每一节间设置一根斜腹杆；双排脚手架门洞处的空间桁架，除下弦平面外，应在其余5个平面内的图示节间设置一根斜腹杆(图6.5.1中的1-1,2-2,3-3剖面)；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 斜腹杆宜采用旋转扣件固定在与之相交的横向水平杆的伸出端上，旋转扣件中心线至主节点的距离不宜大于150mm。当斜腹杆在1跨内跨越2个步距(图6.5.1A型)时，宜在相交的纵向水平杆处增设一根横向水平杆，将斜腹杆固定在其伸出端上；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3 斜腹杆宜采用通长杆件，当必须接长使用时，宜采用对接扣件连接，也可采用搭接，搭接构造应符合本规范第3.5条的规定。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("5.3 单排脚手架过窗洞时应增设立杆或增设一根纵向水平杆,如下图:", False)
        WriteSpaceEx(8, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.0.6.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("5.4 门洞桁架下的两侧立杆应为双管立杆，副立杆高度应高于门洞口1～2步。 ", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("5.5 门洞桁架中伸出上下弦杆的杆件端头，均应增设一个防滑扣件，如下图，该扣件宜紧靠主节点处的扣件。", False)
        WriteSpaceEx(4, False)
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("六.剪刀撑与横向斜撑", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("6.1 双排脚手架应设剪刀撑与横向斜撑，单排脚手架应设剪刀撑。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("6.2 剪刀撑的设置应符合下列规定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 每道剪刀撑跨越立杆的根数宜按表四的规定确定。每道剪刀撑宽度不应小于4跨，且不应小于6m，斜杆与地面的倾角宜在45度～60度之间；", False)
        WriteSpaceEx(8, False)
        ' Table four is a bitmap, not generated text, so changing its contents means replacing the
        ' image file in the picture folder.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "Table4.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 高度在24m以下的d单，双排脚手架，均必须在外侧立面的两端各设置一道剪刀撑，并应由底至顶连续设置；中间各道剪刀撑之间的净距不应大于15m，如下图：", False)
        WriteSpaceEx(8, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.0.7.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3 高度在24m以上的双排脚手架应在外侧立面整个长度和高度上连续设置剪刀撑；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4 剪刀撑斜杆的接长宜采用搭接，搭接应符合本规范第3.5条的规定；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("5 剪刀撑斜杆应用旋转扣件固定在与之相交的横向水平杆的伸出端或立杆上，旋转扣件中心线至主节点的距离不宜大于150mm。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("6.3 横向斜撑的设置应符合下列规定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 横向斜撑应在同一节间，由底至顶层呈之字型连续布置，斜撑的固定应符合规范第5.2条第2款的规定；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 一字型，开口型双排脚手架的两端均必须设置横向斜撑，中间宜每隔6跨设置一道；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3 高度在24m以下的封闭型脚手架可不设横向斜撑，高度在24m以上的封闭型脚手架，除拐角应设置横向斜撑外，中间应每隔6跨设置一道", False)
        WriteSpaceEx(4, False)
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("七.斜道", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("7.1 人行并兼作材料运输的斜道的形式宜按下列要求确定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 高度不大于6m的脚手架，宜采用一字型斜道；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 高度大于6m的脚手架，宜采用之字型斜道。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("7.2 斜道的构造应符合下列规定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 斜道宜附着外脚手架或建筑物设置；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 运料斜道宽度不宜小于1.5m，坡度宜采用1:6；人行斜道宽度不宜小于1m，坡度宜采用1：3；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3 拐弯处应设置平台，其宽度不应小于斜道宽度；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4 斜道两侧及平台外围均应设置栏杆及挡脚板。栏杆高度应为1.2m，挡脚板高度不应小于180mm；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("5 运料斜道两侧，平台外围和端部均应按本规范第4.1～4.6条规定设置连墙件；每两步应加设水平斜杆；应按本规范第6.2和6.3条的规定设置剪刀撑和横向斜撑。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("7.3 斜道脚手板构造应符合下列规定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 脚手板横铺时，应在横向水平杆下增设纵向支托杆，纵向支托杆间距不应大于500mm；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 脚手板横铺时，接头宜采用搭接；下面的板头应压住上面的板头，板头的凸棱处宜采用三角木填顺；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3 人行斜道和运料斜道的脚手板上应每隔250～300mm设置一根防滑木条，木条厚度宜为20～30mm。", False)
        WriteSpaceEx(4, False)
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("八.模板支架", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("8.1 模板支架立杆的构造应符合下列规定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 模板支架立杆的构造应符合本规范的第3.1条,3.2条,3.3条,3.5条的规定；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 支架立杆应竖直设置，2m高度的垂直允许偏差为15mm；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3 设在支架立杆根部的可调底座，当其伸出长度超过300mm时，应采用可靠措施固定。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4 当梁模板支架立杆采用单根立杆时，立杆应设在梁模板中心线处，其偏心距不应大于25mm。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("8.2 满堂模板支架的支撑设置应符合下列规定： ", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 满堂模板支架四边与中间每隔四排支架应设置一道纵向剪刀撑，由底至顶连续设置；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 高于4m的模板支架，其两端与中间每隔4排立杆从顶层开始向下每隔2步设置一道水平剪刀撑；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3 剪刀撑的构造应符合本规范第6.2条的规定。", False)
    End Sub

    ''' <summary>
    ''' Writes sections one to four of the requirements in the same heading, paragraph and figure
    ''' pattern as WriteGouZhaoYaoQiu2. The design-size tables and the wall-tie table are inserted
    ''' as the bitmaps Table1, Table2 and Table3.
    ''' </summary>
    Private Sub WriteGouZhaoYaoQiu1()
        WriteTitle("扣件式钢管脚手架构造要求一", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("本要求依据规范<<建筑施工扣件式钢管脚手架安全技术规范>>（JGJ 130－2001)。", False)
        WriteSpaceEx(4, False)
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("一.常用脚手架设计尺寸", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1.1　在符合本规范第4.3.2条规定时，常用敞开式单，双排脚手架结构设计尺寸，宜按下面两表采用。", False)
        WriteSpaceEx(8, False)
        ' The two design-size tables go in back to back, with only an 8-space step between them
        ' and no text.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "Table1.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "Table2.bmp", 100, 100, True, False)
        WriteSpaceEx(4, False)
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("二.纵向水平杆，横向水平杆，脚手板", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2.1 纵向水平杆的构造应符合下列规定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 纵向水平杆宜设置在立杆内侧，其长度不宜小于3跨；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 纵向水平杆接长宜采用对接扣件连接，也可采用搭接。对接，搭应符合下列规定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1) 纵向水平杆的对接扣件应交错布置：两根相邻纵向水平杆的接头不宜设置在同步或同跨内；不同步或不同跨两个相邻接头在水平方向错开的距离不应小于500mm；各接头中心至最近主节点的距离不宜大于纵距的1/3，如下图：", False)
        WriteSpaceEx(8, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.0.1.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2) 搭接长度不应小于1m，应等间距设置3个旋转扣件固定，端部扣件盖板边缘至搭接纵向水平杆杆端的距离不应小于100mm；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3) 当使用冲压钢脚手板,木脚手板，竹串片脚手板时，纵向水平杆应作为横向水平杆的支座，用直角扣件固定在立杆上；当使用竹笆脚手板时，纵向水平杆应采用直角扣件固定在横向水平杆上，并应等间距设置，间距不应大于400mm,如下图:", False)
        WriteSpaceEx(8, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.0.2.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2.2 横向水平杆的构造应符合下列规定： ", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 主节点处必须设置一根横向水平杆，用直角扣件扣接且严禁拆除。主节点处两个直角扣件的中心距不应大于150mm。在双排脚手架中，靠墙一端的外伸长度a如下图所示，不应大于0.4l,且不应大于500mm；", False)
        WriteSpaceEx(8, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.0.8.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 作业层上非主节点处的横向水平杆，宜根据支承脚手板的需要等间距设置，最大间距不应大于纵距1/2；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3 当使用冲压钢脚手板，木脚手板，竹串片脚手板时，双排脚手架的横向水平杆两端均应采用直角扣件固定在纵向水平杆上；单排脚手架的横向水平杆一端，应用直角扣件固定在纵向水平杆上，另一端插入墙内，插入长度不应小于180mm。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4 使用竹笆脚手板时，双排脚手架的横向水平杆两端，应用直角扣件固定在立杆上；单排脚手架的横向水平杆的一端，应用直角扣件固定在立杆上，另一端应插入墙内，插入长度亦不应小于180mm。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2.3 脚手板的设置应符合下列规定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 作业层脚手板应铺满，铺稳，离开墙面120～150mm；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 冲压钢脚手板，木脚手板，竹串片脚手板等，应设置在三根横向水平杆上。当脚手板长度小于2m时，可采用两根横向水平杆支承，但应将脚手板两端与其可靠固定，严防倾翻。此三种脚手板的铺设可采用对接平铺，亦可采用塔接铺设。脚手板对接平铺时，接头处必须设两根横向水平杆，脚手板外伸长应取130～150mm,两块脚手板外伸长度的和不应大于300mm，如下图；脚手板搭接铺设时，接头必须支在横向水平杆上，搭接长度应大于200mm，其伸出横向水平杆的长度不应小于100mm，如下图：", False)
        WriteSpaceEx(8, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.0.3.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3 竹笆脚手板应按其主竹筋垂直于纵向水平杆方向铺设，且采用对接平铺，四个角应用直径1.2mm的镀锌钢丝固定在纵向水平杆", False)
        WriteSpaceEx(10, False)
        InsertLineStringEx("上。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4 作业层端部脚手板探头长度应取150mm,其板长两端均应与支承杆可靠地固定。 ", False)
        WriteSpaceEx(4, False)
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("三.立杆", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3.1 每根立杆底部应设置底座或垫板。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3.2 脚手架必须设置纵，横向扫地杆。纵向扫地杆应采用直角扣件固定在距底座上皮不大于200mm处的立杆上。横向扫地杆应采用直角扣件固定在紧靠纵向扫地杆下方的立杆上。当立杆基础不在同一高度上时，必须将高处的纵向扫地杆向低处延长两跨与立杆固定，高低差不应大于1m。靠边坡上方的立杆轴线到边坡的距离不应小于500mm，如下图：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3.3 脚手架底层步距不应大于2m,如下图：", False)
        WriteSpaceEx(8, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "19.0.4.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3.4 立杆必须用连墙件与建筑物可靠连接，连墙件布置间距宜按本规范的表三采用。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3.5 立杆接长除顶层顶步可采用搭接外，其余各层各步接头必须采用对接扣件连接。对接，搭接应符合下列规定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 立杆上的对接扣件应交错布置：两根相邻立杆的接头不应设置在同步内，同步内隔一根立杆的两个相隔接头在高度方向错开的距离不宜小于500mm；各接头中心在主节点的距离不宜大于步距的1/3；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 搭接长度不应小于1m，应采用不少于2个旋转扣件固定，端部扣件盖板的边缘距离不应小于100mm。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3.6 立杆顶端宜高出女儿墙上皮1m，高出檐口上皮1.5m。 ", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3.7 双管立杆中副立杆的高度不应低于3步，钢管长度不应小于6m。", False)
        WriteSpaceEx(4, False)
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        frmTestMyControl.MyRechTxt1.InsertLineString("四.连墙件", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4.1 连墙件数量的设置除应满足本规范第5.3节，第5.4.1，5.4.2条计算要求外，尚应符合表三的规定。", False)
        WriteSpaceEx(8, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "Table3.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4.2 连墙件的布置应符合下列规定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 宜靠近主节点设置，偏离主节点的距离不应大于300mm； ", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 应从底层第一步纵向水平杆处开始设置，当该处设置有困难时，应采用其它可靠措施固定；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3 宜优先采用菱形布置，也可采用方形，矩形布置；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4 一字型，开口型　脚手架的两端必须设置连墙件，连墙件的垂直间距不应大于建筑物的高层，并不应大于4m(2步)。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4.3 对高度在24m以下的单，双排脚手架，宜采用刚性连墙件与建筑物可靠连接，亦可采用拉筋和顶撑配合使用的附墙连接方式。严禁使用仅有拉筋的柔性连墙件。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4.4 对高度24m以上的双排脚手架，必须采用刚性连墙件与建筑物可靠连接。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4.5 连墙件的构造应符合下式规定：", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("1 连墙件中的连墙杆或拉筋宜呈水平设置，当不能水平设置时，与脚手架连接的一端应下斜连接，不应采用斜连接；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2 连墙件必须采用可承受拉力和压力的构造，采用拉筋必须配用顶撑，顶撑应可靠地顶在混凝土圈梁，柱等结构部位。拉筋应采用两根以上直径4mm的钢丝拧成一股，使用时不应少于2股，亦可采用直径不小于6mm的钢筋。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4.6 当脚手架下部暂不能设连墙件时可搭设抛撑。抛撑应采用通长杆与脚手架可靠连接，与地面的倾角应在45度～60度之间；连接点中心至主节点的距离不应大于300mm。抛撑应在连墙件搭设后方可拆除。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("4.7 架高超过40m且有风涡流作用时，应采取抗上升翻流作用的连墙措施。", False)
    End Sub

    ''' <summary>
    ''' Reads its inputs by label through Data.FindValue and Data.getdata, and a non-numeric string
    ''' throws at the CDbl conversion before anything is written. Spans and spacings are in m, loads
    ''' in kN, section sizes in mm, and strengths and moduli in N/mm²; the code multiplies by 1000
    ''' or 1e6 where these meet. Locals such as m_E, m_width, m_high, m_mmax, m_l, p, m_myd, m_qyd,
    ''' m_wmaxq and m_Mm are reused by each member stage, so each stage must reassign them before
    ''' use.
    ''' </summary>
    Private Sub WriteWoodSuport()

        Dim m_lgks, m_width As Double '立杆的净截面积，截面的宽度
        Dim m_mark As Integer
        Dim m_jsbwidth, m_jsbhigh As Double '脚手板的宽度，厚度
        Dim m_Weight_Jsb As Double = CDbl(Data.getdata(Data.FindValue("木脚手架脚手板自重", ""))) '脚手板自重
        Dim m_dhgwidth, m_w1maxq, m_Ldd, m_dhghigh As Double
        Dim m_Weight_Dhg As Double = CDbl(Data.getdata(Data.FindValue("木脚手架大横杆自重", ""))) '大横杆的自重
        Dim m_E, m_kml, m_P, m_Myd_bbwlgpmnwdx, m_Mmax_bbwlgpmnlay As Double
        Dim m_dhgrfklyd, m_Fsy, m_Fsk As Double '木材抗压强度，抗弯强度，顺纹抗剪强度设计值
        Dim m_gangE, m_gangFm, m_gangFv, m_centerH, m_centerW As Double '钢的弹性模量，抗弯强度，抗剪强度，惯性矩，截面抵抗矩
        Dim m_high, m_aluli, m_mmax, m_lgmc, m_rect, m_l, mlmg, m_D1, m_lgyhq As Double
        Dim m_ady, m_lgxz, m_Weight_Li, m_dqjjzgd, m_gclyd, m_myd, m_Lldds, m_dhgE, m_Distance1 As Double
        Dim p, m_qyd, m_wmaxq, m_Mm, m_xhgwidth, m_wgqlh, m_xhghigh As Double
        Dim m_Weight_Xhg As Double = CDbl(Data.getdata(Data.FindValue("木脚手架小横杆自重", ""))) '小横杆的自重
        m_Weight_Li = CDbl(Data.getdata(Data.FindValue("木脚手架立杆自重", ""))) '立杆的自重
        m_Distance1 = CDbl(Data.getdata(Data.FindValue("木脚手架内立杆离墙距离", ""))) '内立杆与墙的距离
        m_ady = CDbl(Data.getdata(Data.FindValue("木脚手架立杆横距", ""))) '立杆横距
        m_dqjjzgd = CDbl(Data.getdata(Data.FindValue("木脚手架立杆纵距", ""))) '立杆纵距
        m_Ldd = CDbl(Data.getdata(Data.FindValue("木脚手架大横杆步距", ""))) '大横杆的步距
        m_wgqlh = CDbl(Data.getdata(Data.FindValue("木脚手架操作层小横杆间距", ""))) '小横杆的间距
        m_aluli = CDbl(Data.getdata(Data.FindValue("木脚手架均布活荷载", ""))) '均布活荷载
        m_dhgE = CDbl(Data.getdata(Data.FindValue("木脚手架木材的弹性模量", ""))) '木材的弹性模量
        m_jsbwidth = CDbl(Data.getdata(Data.FindValue("木脚手架脚手板截面宽度", "")))
        m_jsbhigh = CDbl(Data.getdata(Data.FindValue("木脚手架脚手板截面高度", "")))
        m_xhgwidth = CDbl(Data.getdata(Data.FindValue("木脚手架小横杆截面宽度", "")))
        m_xhghigh = CDbl(Data.getdata(Data.FindValue("木脚手架小横杆截面高度", "")))
        m_dhgwidth = CDbl(Data.getdata(Data.FindValue("木脚手架大横杆截面宽度", "")))
        m_dhghigh = CDbl(Data.getdata(Data.FindValue("木脚手架大横杆截面高度", "")))
        m_D1 = CDbl(Data.getdata(Data.FindValue("木脚手架立杆截面直径", "")))
        m_lgyhq = CDbl(Data.getdata(Data.FindValue("木脚手架立杆截面高度", "")))
        m_Fsy = CDbl(Data.getdata(Data.FindValue("木脚手架木材抗弯强度设计值", "")))
        m_Fsk = CDbl(Data.getdata(Data.FindValue("木脚手架木材顺纹抗剪强度设计值", "")))
        m_dhgrfklyd = CDbl(Data.getdata(Data.FindValue("木脚手架木材抗压强度设计值", "")))
        m_lgxz = CDbl(Data.getdata(Data.FindValue("木脚手架立杆截面形状", "")))
        Dim m_maxW, m_tau, m_Lbnd As Double '最大弯应力，剪应力，稳定系数

        ' m_mark selects the material for the board stage. At 0 the wood modulus is used; any
        ' other value reads the steel modulus, strengths and section properties, and the board
        ' stress then uses the steel section modulus.
        If m_mark = 0 Then
            m_E = m_dhgE
        Else
            m_gangE = CDbl(Data.getdata(Data.FindValue("木脚手架钢弹性模量", "")))
            m_gangFm = CDbl(Data.getdata(Data.FindValue("木脚手架钢抗弯强度设计值", "")))
            m_gangFv = CDbl(Data.getdata(Data.FindValue("木脚手架钢抗剪强度设计值", "")))
            m_centerW = CDbl(Data.getdata(Data.FindValue("木脚手架钢抗弯截面抵抗矩", "")))
            m_centerH = CDbl(Data.getdata(Data.FindValue("木脚手架钢抗弯截面惯性矩", "")))
            m_E = m_gangE
        End If

        m_rect = 0.6

        ' Factored line load on a board strip one transverse spacing wide, with 1.4 on live load
        ' and 1.2 on self-weight. Example: live 3, spacing 1.0 m and board weight 0.35 give
        ' 1.4×3×1.0 + 0.35×1.0×1.2 = 4.62 kN/m.
        p = 1.4 * m_aluli * m_ady + m_Weight_Jsb * m_ady * 1.2 '作用在脚手板上的荷载
        m_l = m_wgqlh
        m_width = m_jsbwidth
        m_high = m_jsbhigh
        ' Board second moment b·h³/12 in mm⁴; for example 200×50³/12 ≈ 2,083,333 mm⁴.
        m_mmax = m_width * (m_high ^ 3) / 12 '脚手板的惯性矩

        ' Simple-span results, with the span equal to the small crossbar spacing in m: M = ql²/8
        ' in kN·m and V = ql/2 in kN. With q = 4.62 and l = 0.75, M ≈ 0.325 kN·m and V ≈ 1.73 kN.
        m_myd = 0.125 * p * (m_l ^ 2) 'g（活载）1.4,m自重1.2
        m_qyd = 0.5 * p * m_l
        m_wmaxq = 5 * p * ((m_l * 1000) ^ 4) / (384 * m_E * m_mmax)
        ' The simple-span deflection is saved here because the two-span block below overwrites
        ' m_wmaxq; the board deflection check reads this saved value.
        m_w1maxq = m_wmaxq

        WriteT1("竹木脚手架计算书", False)
        SetHead_2(False)
        Me.InsertLineStringEx("依据规范:", False)
        SetDefault(False)
        InsertLineStringEx("《木结构设计规范》GB50005-2003", False)
        InsertLineStringEx("《建筑结构荷载规范》GB50009-2012", False)
        InsertLineStringEx("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)


        Call WriteT2("一.脚手板计算", False)

        InsertLineStringEx("    脚手架支承在小横杆上，视支承情况可按单跨简支梁或双跨连续梁考虑。作用在脚手板的荷载包括脚手板自重，活荷载等，按均布荷载考虑。", False)

        WriteT3("1.按简支梁计算：", False)
 
        InsertLineStringEx("作用在脚手板上的荷载：　q=1.4×" & Format(m_aluli, "####0.00") & "×" & Format(m_ady, "####0.00") & "+1.2×" & Format(m_Weight_Jsb, "####0.00") & "×" & Format(m_ady, "####0.00") & "=" & Format(p, "####0.00") & "kN/m", False)
        ' Formula lines are built piecewise: InsertStringEx writes inline, WriteDownNote and
        ' WriteUpNote add subscripts and superscripts such as max and 2, and the closing
        ' InsertLineStringEx carries the numbers and ends the line.
        InsertStringEx("最大弯矩　M", False)
        WriteDownNote("max", False)
        InsertStringEx("=ql", False)
        WriteUpNote("2", False)
        InsertLineStringEx("/8=" & Format(p, "####0.00") & "×" & Format(m_l, "####0.00") & "×" & Format(m_l, "####0.00") & "/8=" & Format(m_myd, "####0.00") & "kN.m", False)

        InsertStringEx("最大剪力　V", False)
        WriteDownNote("max", False)
        InsertLineStringEx("=ql/2=" & Format(p, "####0.00") & "×" & Format(m_l, "####0.00") & "/2=" & Format(m_qyd, "####0.00") & "kN", False)

        InsertStringEx("最大挠度　W", False)
        WriteDownNote("max", False)
        InsertStringEx("=5ql", False)
        WriteUpNote("4", False)
        InsertStringEx("/384EI=5×" & Format(p, "####0.00") & "×" & Format(m_l * 1000, "####0.00"), False)
        WriteUpNote("4", False)
        InsertLineStringEx("/(384×" & m_E & "×" & Format(m_mmax, "0.000") & ")=" & Format(m_wmaxq, "####0.00") & "mm", False)


        WriteT3("2.按双跨连续梁计算：", False)
        ' Two-span values: the moment keeps the ql²/8 form, shear becomes 0.625ql and deflection
        ' 0.521ql⁴/(100EI). The later shear check uses this shear, for example 0.625×4.62×0.75 ≈
        ' 2.17 kN, while the deflection check still uses the saved simple-span value.
        m_myd = 0.125 * p * (m_l ^ 2)
        m_qyd = 0.625 * p * m_l
        m_wmaxq = 0.521 * p * ((m_l * 1000) ^ 4) / (100 * m_E * m_mmax)

        InsertStringEx("最大弯矩　M", False)
        WriteDownNote("max", False)
        InsertStringEx("=ql", False)
        WriteUpNote("2", False)
        InsertLineStringEx("/8=" & Format(p, "####0.00") & "×" & Format(m_l, "####0.00") & "×" & Format(m_l, "####0.00") & "/8=" & Format(m_myd, "####0.00") & "kN.m", False)

        InsertStringEx("最大剪力　V", False)
        WriteDownNote("max", False)
        InsertLineStringEx("=0.625ql=0.625×" & Format(p, "####0.00") & "×" & Format(m_l, "####0.00") & "=" & Format(m_qyd, "####0.00") & "kN", False)

        InsertStringEx("最大挠度　W", False)
        WriteDownNote("max", False)
        InsertStringEx("=0.521ql", False)
        WriteUpNote("4", False)
        InsertStringEx("/100EI=0.521×" & Format(p, "####0.00") & "×" & Format(m_l * 1000, "####0.00"), False)
        WriteUpNote("4", False)
        InsertLineStringEx("/(100×" & m_E & "×" & Format(m_mmax, "0.000") & ")=" & Format(m_wmaxq, "####0.00") & "mm", False)


        ' The strength check uses m_myd from the two-span block, which equals the simple-span
        ' value because both use ql²/8.
        WriteT3("3.脚手板的验算：", False)
        Call InsertLineStringEx("(1) 强度验算:", False)
        If m_mark = 0 Then
            ' Section modulus b·h²/6 in mm³; for example 200×50²/6 ≈ 83,333 mm³.
            m_Mm = m_width * (m_high ^ 2) / 6 'Wn
            InsertStringEx("脚手板截面抵抗矩:  W", False)
            WriteDownNote("n", False)
            InsertStringEx("=" & m_width & "×" & m_high, False)
            WriteUpNote("2", False)
            InsertStringEx("/6=" & Format(m_Mm, "0.000") & "mm", False)
            WriteUpNote("3", False)
            InsertLineStringEx("", False)
        Else
            ' The steel section modulus is used only for the board stress; the shear check below
            ' still uses the board's own width and height.
            m_Mm = m_centerW
            InsertStringEx("脚手板截面抵抗矩:  Wn 取钢的抵抗矩" & m_centerW & "mm", False)
            WriteUpNote("3", False)
            InsertLineStringEx("", False)
        End If
            ' The moment in kN·m times 1e6 gives N·mm, so the stress comes out in N/mm², for
            ' example 0.325e6/83,333 ≈ 3.9 N/mm².
            m_maxW = m_myd * 1000000 / m_Mm
            WSpace(3, False)
            InsertStringEx("σ", False)
            WriteDownNote("m", False)
            InsertStringEx("=M/W", False)
            WriteDownNote("n", False)
            InsertStringEx("=" & m_myd * 1000000 & "/" & Format(m_Mm, "0.000") & "=" & Format(m_maxW, "0.000") & "N/mm", False)

        WriteUpNote("2", False)
        InsertLineStringEx("", False)


        ' Every check follows the same pattern. A failing value writes its message with the flags
        ' False, True, True and clears gblnOpt. A passing value writes it with True, True, False
        ' and leaves the flag unchanged.
        If m_maxW > m_Fsy Then
            WriteW("经过计算脚手板强度" & Format(m_maxW, "####0.00") & "N/mm#2#,大于允许强度" & m_Fsy & "N/mm#2#，所以不满足条件!", False, True, True)
            gblnOpt = False
        Else
            WriteW("经过计算脚手板强度" & Format(m_maxW, "####0.00") & "N/mm#2#,不大于允许强度" & m_Fsy & "N/mm，所以满足条件!", True, True, False)
        End If



        Call InsertLineStringEx("(2) 抗剪验算:", False)

        ' Rectangular-section shear stress 1.5V/(bh), with V converted to N. Using the two-span
        ' shear above: 3×2165/(2×200×50) ≈ 0.32 N/mm².
        m_tau = m_qyd * 1000 * 3 / (2 * m_width * m_high)
        WSpace(3, False)
        InsertLineStringEx("τ=3V/2bh=3×" & Format(m_qyd * 1000, "####0.00") & "/(2×" & m_width & "×" & m_high & ")=" & Format(m_tau, "0.000") & "N/mm", False)
 
        If m_tau > m_Fsk Then
            WriteW("经过计算脚手板受剪强度" & Format(m_tau, "####0.00") & "N/mm#2#,大于允许强度" & m_Fsk & "N/mm#2#，所以不满足条件！", False, True, True)
            gblnOpt = False
        Else
            WriteW("经过计算脚手板受剪强度" & Format(m_tau, "####0.00") & "N/mm#2#,不大于允许强度" & m_Fsk & "N/mm#2#，所以满足条件！", True, True, False)
        End If
        Call InsertLineStringEx("(3) 挠度验算:", False)
        ' The limit is the span in mm divided by 250, so a 0.75 m spacing allows 3.00 mm.
        If m_w1maxq > m_l * 1000 / 250 Then
            WriteW("经过计算得的最大挠度" & Format(m_w1maxq, "0.00") & "mm,大于允许挠度值 l/250=" & Format(m_l * 1000 / 250, "0.00") & "mm，所以不满足条件!", False, True, True)
            gblnOpt = False
        Else
            WriteW("经过计算得的最大挠度" & Format(m_w1maxq, "0.00") & "mm,不大于允许挠度值 l/250=" & Format(m_l * 1000 / 250, "0.00") & "mm，所以满足条件!", True, True, False)
        End If

        WriteT2("二.小横杆计算", False)
 
        InsertLineStringEx("    小横杆承受脚手板传来的荷载，按支承在大横杆上的单跨简支梁考虑。", False)
 
        WriteT3("1.按简支梁计算：", False)

        ' The small crossbar is always checked as wood: the modulus is reset here, whatever m_mark
        ' chose for the board.
        m_E = m_dhgE '木材的弹性模量
        m_width = m_xhgwidth
        m_high = m_xhghigh
        m_mmax = m_width * (m_high ^ 3) / 12 '小横杆的惯性矩
        m_l = m_dqjjzgd
        ' m_w1maxq now holds the board line load, so the load line below can print it before p is
        ' rescaled; it no longer holds a deflection.
        m_w1maxq = p
        ' Converts the board load into a line load along a small crossbar spanning the
        ' longitudinal spacing: q × crossbar spacing / span. Example: 4.62 kN/m with a 0.75 m
        ' spacing and a 1.5 m span gives 4.62×0.75/1.5 = 2.31 kN/m.
        p = p * m_wgqlh / m_dqjjzgd

        ' Simple span over m_l: with 2.31 kN/m over 1.5 m, M = 2.31×2.25/8 ≈ 0.65 kN·m and V =
        ' 2.31×1.5/2 ≈ 1.73 kN.
        m_myd = 0.125 * p * (m_l ^ 2) '计算最大弯矩
        m_qyd = 0.5 * p * m_l
        m_wmaxq = 5 * p * ((m_l * 1000) ^ 4) / (384 * m_E * m_mmax) '小横杆挠度
        ' Prints the unscaled board load saved in m_w1maxq, then the spacing and span, then the
        ' rescaled p.
        InsertLineStringEx("作用在小横杆上的荷载　q=" & Format(m_w1maxq, "####0.00") & "×" & Format(m_wgqlh, "####0.00") & "/" & Format(m_dqjjzgd, "####0.00") & "=" & Format(p, "####0.00") & "kN/m", False)

        InsertStringEx("最大弯矩　M", False)
        WriteDownNote("max", False)
        InsertStringEx("=ql", False)
        WriteUpNote("2", False)
        InsertLineStringEx("/8=" & Format(p, "####0.00") & "×" & Format(m_l, "####0.00") & "×" & Format(m_l, "####0.00") & "/8=" & Format(m_myd, "####0.00") & "kN.m", False)

        InsertStringEx("最大剪力　V", False)
        WriteDownNote("max", False)
        InsertLineStringEx("=ql/2=" & Format(p, "####0.00") & "×" & Format(m_l, "####0.00") & "/2=" & Format(m_qyd, "####0.00") & "kN", False)

        InsertStringEx("最大挠度　W", False)
        WriteDownNote("max", False)
        InsertStringEx("=5ql", False)
        WriteUpNote("4", False)
        InsertStringEx("/384EI=5×" & Format(p, "####0.00") & "×" & Format(m_l * 1000, "####0.00"), False)
        WriteUpNote("4", False)
        InsertLineStringEx("/(384×" & Format(m_E, "0.00") & "×" & Format(m_mmax, "0.00") & ")=" & Format(m_wmaxq, "####0.00") & "mm", False)

        WriteT3("2.小横杆验算：", False)
        Call InsertLineStringEx("(1) 强度验算：", False)
        ' Wood section modulus of the small crossbar; this stage has no steel alternative.
        m_Mm = m_width * (m_high ^ 2) / 6 'Wn
        m_maxW = m_myd * 1000000 / m_Mm
        InsertStringEx("小横杆截面抵抗矩:  W", False)
        WriteDownNote("n", False)
        InsertStringEx("=" & m_width & "×" & m_high, False)
        WriteUpNote("2", False)
        InsertStringEx("/6=" & Format(m_Mm, "0.000") & "mm", False)
        WriteUpNote("3", False)
        InsertLineStringEx("", False)
 
            WSpace(3, False)
            InsertStringEx("σ", False)
            WriteDownNote("m", False)
            InsertStringEx("=M/W", False)
            WriteDownNote("n", False)
            InsertStringEx("=" & Format(m_myd * 1000000, "0.00") & "/" & Format(m_Mm, "0.00") & "=" & Format(m_maxW, "0.00") & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("", False)
            If m_maxW > m_Fsy Then
                WriteW("经过计算小横杆强度" & Format(m_maxW, "####0.00") & "N/mm#2#,大于允许强度" & m_Fsy & "N/mm#2#，所以不满足条件!", False, True, True)
                gblnOpt = False
            Else
                WriteW("经过计算小横杆强度" & Format(m_maxW, "####0.00") & "N/mm#2#,不大于允许强度" & m_Fsy & "N/mm#2#，所以满足条件!", True, True, False)
            End If
            Call InsertLineStringEx("(2) 抗剪验算：", False)
            m_tau = m_qyd * 3 * 1000 / (2 * m_width * m_high)
            WSpace(3, False)
            InsertStringEx("τ=3V/2bh=3×1000×" & Format(m_qyd, "0.00") & "/(2×" & m_width & "×" & m_high & ")=" & Format(m_tau, "0.00") & "N/mm", False)
            WriteUpNote("2", False)
            InsertLineStringEx("", False)
            If m_tau > m_Fsk Then
                WriteW("经过计算小横杆受剪强度" & Format(m_tau, "####0.00") & "N/mm#2#,大于允许强度" & m_Fsk & "N/mm#2#，所以不满足条件！", False, True, True)
                gblnOpt = False
        Else
                WriteW("经过计算小横杆受剪强度" & Format(m_tau, "####0.00") & "N/mm#2#,不大于允许强度" & m_Fsk & "N/mm，所以满足条件！", True, True, False)
            End If
            Call InsertLineStringEx("(3) 挠度验算：", False)
            ' The deflection limit uses the crossbar span, for example 1500/250 = 6.00 mm.
            If m_wmaxq > m_l * 1000 / 250 Then
                WriteW("经过计算得的最大挠度" & Format(m_wmaxq, "####0.00") & "mm,大于允许挠度值 l/250=" & Format(m_l * 1000 / 250, "0.00") & "mm，所以不满足条件!", False, True, True)
                gblnOpt = False
            Else
                WriteW("经过计算得的最大挠度" & Format(m_wmaxq, "####0.00") & "mm,不大于允许挠度值 l/250=" & Format(m_l * 1000 / 250, "0.00") & "mm，所以满足条件!", True, True, False)
            End If
            InsertLineStringEx("", False)

            WriteT2("三.大横杆计算 ", False)
   
            InsertLineStringEx("    大横杆承受小横杆传来的集中荷载，它支承在立杆上，一般按两跨或三跨连续梁考虑。", False)
            WriteT3("1.当按两跨连续梁考虑时：", False)
            ' The large crossbar dimensions replace the small crossbar ones, while m_E stays the
            ' wood modulus set for the small crossbar.
            m_width = m_dhgwidth
            m_high = m_dhghigh
            m_mmax = m_width * (m_high ^ 3) / 12
            ' The large crossbar spans the transverse spacing, and the point load it receives is
            ' the small crossbar line load times that span, for example 2.31 kN/m × 1.0 m = 2.31
            ' kN.
            m_l = m_ady
            m_P = p * m_ady
            ' Two-span point-load coefficients: M = 0.333Pl, V = 1.333P and w = 1.466Pl³/(100EI).
            ' In the deflection, P is multiplied by 1000 to give N. Example: M = 0.333×2.31×1.0 ≈
            ' 0.77 kN·m.
            m_myd = 0.333 * m_P * m_l
            m_qyd = 1.333 * m_P
            m_wmaxq = 1.466 * m_P * 1000 * ((m_l * 1000) ^ 3) / (100 * m_E * m_mmax)
            InsertLineStringEx("小横杆作用的集中荷载　P=" & Format(p, "####0.00") & "×" & Format(m_ady, "####0.00") & "=" & Format(m_P, "####0.00") & "kN", False)

            InsertStringEx("最大弯矩　M", False)
            WriteDownNote("max", False)
            InsertLineStringEx("=0.333Pl=0.333×" & Format(m_P, "####0.00") & "×" & Format(m_l, "####0.00") & "=" & Format(m_myd, "####0.00") & "kN.m", False)
            InsertStringEx("最大剪力　V", False)
            WriteDownNote("max", False)
            InsertLineStringEx("=1.333P=1.333×" & Format(m_P, "####0.00") & "=" & Format(m_qyd, "####0.00") & "kN", False)
            InsertStringEx("最大挠度　W", False)
            WriteDownNote("max", False)
            InsertStringEx("=1.466Pl", False)
            WriteUpNote("3", False)
            InsertStringEx("/100EI=1.466×1000×" & Format(m_P, "####0.00") & "×" & Format(m_l * 1000, "####0.00"), False)
            WriteUpNote("3", False)
            InsertLineStringEx("/(100×" & Format(m_E, "0.00") & "×" & Format(m_mmax, "0.00") & ")=" & Format(m_wmaxq, "####0.00") & "mm", False)

            WriteT3("2.当按三跨连续梁考虑时：", False)

            ' Three-span coefficients: M = 0.267Pl, V = 1.267P, w = 1.833Pl³/(100EI). These
            ' overwrite the two-span results, so the checks below use them, except for moment and shear.
            m_myd = 0.267 * m_P * m_l
            m_qyd = 1.267 * m_P
            m_wmaxq = 1.833 * m_P * 1000 * ((m_l * 1000) ^ 3) / (100 * m_E * m_mmax)
            ' Uses the same P as the two-span case; only the coefficients change.
            InsertLineStringEx("小横杆作用的集中荷载　P=" & Format(p, "####0.00") & "×" & Format(m_ady, "####0.00") & "=" & Format(m_P, "####0.00") & "kN", False)


            InsertStringEx("最大弯矩　M", False)
            WriteDownNote("max", False)
            InsertLineStringEx("=0.267Pl=0.267×" & Format(m_P, "####0.00") & "×" & Format(m_l, "####0.00") & "=" & Format(m_myd, "####0.00") & "kN.m", False)
            InsertStringEx("最大剪力　V", False)
            WriteDownNote("max", False)
            InsertLineStringEx("=1.267P=1.267×" & Format(m_P, "####0.00") & "=" & Format(m_qyd, "####0.00") & "kN", False)
            InsertStringEx("最大挠度　W", False)
            WriteDownNote("max", False)
            InsertStringEx("=1.833Pl", False)
            WriteUpNote("3", False)
            InsertStringEx("/100EI=1.833×1000×" & Format(m_P, "####0.00") & "×" & Format(m_l * 1000, "####0.00"), False)
            WriteUpNote("3", False)
            InsertLineStringEx("/(100×" & Format(m_E, "0.00") & "×" & Format(m_mmax, "0.00") & ")=" & Format(m_wmaxq, "####0.00") & "mm", False)

            WriteT3("3.大横杆验算：", False)


            Call InsertLineStringEx("(1) 强度验算：", False)

            ' Worked stress with the two-span moment restored on the next line: an 80×100 section
            ' gives W = 80×100²/6 ≈ 133,333 mm³, and 0.77e6/133,333 ≈ 5.8 N/mm².
            m_Mm = m_width * (m_high ^ 2) / 6
            m_myd = 0.333 * m_P * m_l
            m_maxW = m_myd * 1000000 / m_Mm
            InsertStringEx("脚手板截面抵抗矩:  W", False)
            WriteDownNote("n", False)
            InsertStringEx("=" & m_width & "×" & m_high, False)
            WriteUpNote("2", False)
            InsertStringEx("/6=" & Format(m_Mm, "0.00") & "mm", False)
            WriteUpNote("3", False)
            InsertLineStringEx("", False)
        WSpace(3, False)


        InsertStringEx("σ", False)
        WriteDownNote("m", False)
        InsertStringEx("=M/W", False)
        WriteDownNote("n", False)
        InsertStringEx("=" & Format(m_myd * 1000000, "0.00") & "/" & Format(m_Mm, "0.00") & "=" & Format(m_maxW, "0.000") & "kN/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("", False)
        If m_maxW > m_Fsy Then
            WriteW("经过计算大横杆强度" & Format(m_maxW, "####0.00") & "N/mm#2#,大于允许强度" & m_Fsy & "N/mm#2#，所以不满足条件!", False, True, True)
            gblnOpt = False
        Else

            WriteW("经过计算大横杆强度" & Format(m_maxW, "####0.00") & "N/mm#2#,不大于允许强度" & m_Fsy & "N/mm#2#，所以满足条件!", True, True, False)

        End If

        Call InsertLineStringEx("(2) 抗剪验算：", False)

        ' Shear is reset to the two-span value 1.333P, which is larger than the three-span 1.267P.
        ' Deflection keeps the three-span value from the block above, because it
        ' was the last one assigned.
        m_qyd = 1.333 * m_P
        ' Example with P = 2.31 kN: V = 1.333×2.31 ≈ 3.08 kN, and τ = 3×3079/(2×80×100) ≈ 0.58
        ' N/mm².
        m_tau = m_qyd * 3 * 1000 / (2 * m_width * m_high)
        WSpace(3, False)
        InsertStringEx("τ=3V/2bh=3×1000×" & Format(m_qyd, "0.00") & "/(2×" & m_width & "×" & m_high & ")=" & Format(m_tau, "0.000") & "N/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("", False)
        If m_tau > m_Fsk Then
            WriteW("经过计算大横杆受剪强度" & Format(m_tau, "####0.00") & "N/mm#2#,大于允许强度" & m_Fsk & "N/mm#2#，所以不满足条件！", False, True, True)
            gblnOpt = False

        Else
            WriteW("经过计算大横杆受剪强度" & Format(m_tau, "####0.00") & "N/mm#2#,不大于允许强度" & m_Fsk & "N/mm#2#，所以满足条件！", True, True, False)
        End If


        Call InsertLineStringEx("(3) 挠度验算：", False)

        ' The three-span deflection is compared with span/250, for example 1000/250 = 4.00 mm.
        If m_wmaxq > m_l * 1000 / 250 Then
            WriteW("经过计算得的最大挠度" & Format(m_wmaxq, "####0.00") & "mm,大于允许挠度值 l/250=" & Format(m_l * 1000 / 250, "0.00") & "mm，所以不满足条件!", False, True, True)
            gblnOpt = False
        Else
            WriteW("经过计算得的最大挠度" & Format(m_wmaxq, "####0.00") & "mm,不大于允许挠度值 l/250=" & Format(m_l * 1000 / 250, "0.00") & "mm，所以满足条件!", True, True, False)
        End If

        InsertLineStringEx("", False)
   

        WriteT2("四.立杆计算", False)
        ' When this call returns True, the routine exits right after the pole heading. The pole
        ' checks are then not written, and gblnOpt keeps whatever the earlier checks left.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then Exit Sub
        InsertLineStringEx("    立杆承受大横杆传来的荷载，按压杆稳定验算，分别验算立杆平面内和平面外的稳定性。", False)

        WriteT3("1.稳定性的计算参数如下:", False)

        ' The axial force on the pole is taken as the single large crossbar point load P from the
        ' stage above.
        m_Lldds = m_P
        ' m_lgxz = 0 means a round section of diameter m_D1: i = D/4, W = πD³/32 and A = πD²/4.
        ' Any other value means a rectangle m_D1 wide and m_lgyhq high: i = 0.289h, W = bh²/6 and
        ' A = bh. Format rounds each value to three decimals before it is stored back as a number.
        ' Example D = 100 mm: i = 25 mm, A ≈ 7853.98 mm² and W ≈ 98174.77 mm³.
        If m_lgxz = 0 Then
            m_lgmc = m_D1 / 4
            m_Mm = Format(PI * m_D1 ^ 3 / 32, "0.000")
            m_lgks = Format(PI * m_D1 ^ 2 / 4, "0.000")
        Else
            m_lgmc = 0.289 * m_lgyhq
            m_Mm = Format(m_D1 * (m_lgyhq ^ 2) / 6, "0.000")
            m_lgks = Format(m_D1 * m_lgyhq, "0.000")
        End If


        ' The effective length is the large crossbar step in m, converted to mm inside the
        ' slenderness ratio.
        mlmg = m_Ldd
        ' Slenderness is the step in mm divided by i, so 1.8 m with i = 25 mm gives 72. The
        ' stability factor φ comes from yTable.Getφ1 called with that ratio.
        m_Lbnd = yTable.Getφ1(mlmg * 1000 / m_lgmc, -1)
        ' The eccentricity in mm is half the sum of pole diameter and large crossbar width, for
        ' example (100+80)/2 = 90 mm. The moment is then N·e with e in m: 2.31×0.09 ≈ 0.208 kN·m.
        m_kml = (m_D1 + m_dhgwidth) / 2

        m_gclyd = Format(m_Lldds * m_kml * 0.001, "0.000")
        ' In-plane stability is N/(φA) + M·fc/(Wn·fm), with N in N and M in N·mm. The out-of-plane
        ' value on the next line is the first term alone, and both are rounded to three decimals
        ' through Format.
        m_Myd_bbwlgpmnwdx = Format(m_Lldds * 1000 / (m_Lbnd * m_lgks) + m_gclyd * m_dhgrfklyd * 1000000 / (m_Mm * m_Fsy), "0.000")
        m_Mmax_bbwlgpmnlay = Format(m_Lldds * 1000 / (m_Lbnd * m_lgks), "0.000")
        InsertLineStringEx("立杆的轴心压力　N=" & Format(m_Lldds, "####0.00") & "kN", False)
        InsertStringEx("立杆的计算长度　l", False)
        WriteDownNote("0", False)
        InsertLineStringEx("取大横杆之间的距离:  " & Format(mlmg, "####0.00") & "m", False)
        InsertLineStringEx("截面的回转半径　i=" & m_lgmc & "mm", False)
        InsertStringEx("轴心受压构件稳定系数φ 由λ=l", False)
        WriteDownNote("0", False)
        InsertLineStringEx("/i 查附表得" & Format(m_Lbnd, "0.000"), False)
        InsertStringEx("截面的净截面面积　A", False)
        WriteDownNote("0", False)
        InsertStringEx("=" & Format(m_lgks, "0.000") & "mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("", False)
        InsertStringEx("偏心距　e", False)
        WriteDownNote("0", False)
        InsertLineStringEx("=(" & Format(m_D1, "0.00") & "+" & Format(m_dhgwidth, "0.00") & ")/2=" & Format(m_kml, "0.00") & "mm", False)
        InsertStringEx("截面的计算弯矩 M=Ne", False)
        WriteDownNote("0", False)
        InsertLineStringEx("=" & Format(m_Lldds, "0.00") & "×" & Format(m_kml * 0.001, "0.00") & "=" & Format(m_gclyd, "0.000") & "kN.m", False)
        InsertStringEx("木材顺纹抗压强度值　f", False)
        WriteDownNote("c", False)
        InsertStringEx("=" & Format(m_dhgrfklyd, "0.00") & "N/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("", False)
        InsertStringEx("立杆的截面抵抗矩　Wn=" & Format(m_Mm, "0.000") & "mm", False)
        WriteUpNote("3", False)
        InsertLineStringEx("", False)
        InsertStringEx("立杆的抗弯强度设计值　f", False)
        WriteDownNote("m", False)
        InsertStringEx("=" & m_Fsy & "N/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("", False)


        WriteT3("2.弯矩作用平面内的稳定性计算：", False)
        WSpace(3, False)
        InsertStringEx("N/φA", False)
        WriteDownNote("0", False)
        InsertStringEx("+Mf", False)
        WriteDownNote("c", False)
        InsertStringEx("/W", False)
        WriteDownNote("n", False)
        InsertStringEx("f", False)
        WriteDownNote("m", False)
        InsertStringEx("=" & Format(m_Lldds, "0.000") & "×1000/(" & Format(m_Lbnd, "0.000") & "×" & Format(m_lgks, "0.000") & ")+" & Format(m_gclyd, "0.000"), False)
        InsertStringEx("×" & Format(m_dhgrfklyd, "0.00") & "×1000000/(" & Format(m_Mm, "0.000") & "×" & Format(m_Fsy, "0.000") & ")", False)
        InsertStringEx("=" & Format(m_Myd_bbwlgpmnwdx, "0.000") & "N/mm", False)

        WriteUpNote("2", False)
        InsertLineStringEx("。", False)
        ' Both stability results are compared with the compression strength m_dhgrfklyd, not with
        ' the bending strength.
        If m_Myd_bbwlgpmnwdx > m_dhgrfklyd Then
            WriteW("经过计算立杆平面内稳定性" & Format(m_Myd_bbwlgpmnwdx, "####0.00") & "N/mm#2#,大于允许强度" & m_dhgrfklyd & "N/mm#2#，所以不满足条件!", False, True, True)
            gblnOpt = False
        Else
            WriteW("经过计算立杆平面内稳定性" & Format(m_Myd_bbwlgpmnwdx, "####0.00") & "N/mm#2#,不大于允许强度" & m_dhgrfklyd & "N/mm#2#，所以满足条件!", True, True, False)
        End If
        InsertLineStringEx("3.弯矩作用平面外的稳定性计算：", False)

        WSpace(3, False)
        InsertStringEx("N/φA", False)
        WriteDownNote("0", False)
        InsertStringEx("=" & Format(m_Lldds, "0.000") & "×1000/(" & Format(m_Lbnd, "0.000") & "×" & Format(m_lgks, "0.000") & ")=" & Format(m_Mmax_bbwlgpmnlay, "0.000") & "N/mm", False)
        WriteUpNote("2", False)
        InsertLineStringEx("。", False)
        If m_Mmax_bbwlgpmnlay > m_dhgrfklyd Then
            WriteW("经过计算立杆平面外稳定性" & Format(m_Mmax_bbwlgpmnlay, "####0.00") & "N/mm#2#,大于允许强度" & m_dhgrfklyd & "N/mm#2#，所以不满足条件!", False, True, True)
            gblnOpt = False
        Else
            WriteW("经过计算立杆平面外稳定性" & Format(m_Mmax_bbwlgpmnlay, "####0.00") & "N/mm#2#,不大于允许强度" & m_dhgrfklyd & "N/mm#2#，所以满足条件!", True, True, False)
        End If

        InsertLineStringEx("", False)
   

    End Sub
End Class
