' Produces the printed calculation book for open-caisson (沉井) checks. It does this by replaying a
' sequential data file into the rich-text control frmTestMyControl.MyRechTxt1. WriteChenJingBook
' opens the file and reads a leading module index. It then passes the same file number and index
' to WriteBookTitle, WriteBookBase, WriteBookParam and WriteBookCalu, strictly in that order, with
' section headings written between them. Every number in the book is read from the file, not
' computed here, so each Input call must match the order in which the file's fields were written;
' a single read out of step shifts every later value. Pictures and formula images are loaded from
' the bmp folder under the application directory.
Imports VBDocuments

''' <summary>
''' The writers called without qualification (WriteTitle, WriteT2, WriteSpace, WriteS_U_D, WriteW,
''' InsertStringEx, InsertLineStringEx) are not declared in this class. They resolve through the
''' ClsBK base or imported modules, and their output lands in the same document as the MyRechTxt1
''' calls below.
''' </summary>
Public Class Szjs_JssChenjing
    Inherits ClsBK
    ''' <summary>
    ''' One picture inserter is shared by all the methods. Every bitmap path given to it is built as
    ''' strPath &amp; "bmp\...", so it relies on WriteChenJingBook having made strPath end in a
    ''' backslash.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    '根据功能选择来写入
    Public Sub WriteBook(ByVal strPath As String, ByVal strWork As String, ByVal clsForm As Object)
        ' UCase makes the match ignore case, so frmChenJingOne and FRMCHENJINGONE take the same
        ' branch; the case labels must therefore be written in upper case.
        Select Case UCase(clsForm.Name)
            Case "FRMCHENJINGONE" '沉井具体设计
                    WriteChenJingOneJSJ(strPath)
            ' The sinking-check and strength forms end the call at once. The seepage form has no
            ' statements and so also falls out of the Select without output.
            Case "FRMCHENJINGDOWNCHECKING" '沉井下沉验算
                Exit Sub
            Case "FRMCHENJINGSTRENGTH" '沉井垫架拆除井壁强度验算
                Exit Sub
            Case "FRMCHENJINGWATERCAL" '沉井渗透水量计算
        End Select
    End Sub

    Private Sub WriteChenJingOneJSJ(ByVal strPath As String)

    End Sub
    ''' <summary>
    ''' Top-level writer for the whole book. The strPath argument is overwritten below, while
    ''' strWork prefixes the data file name. The file is opened for sequential input here and closed
    ''' only at the end, so the section writers share one read position and must neither close nor
    ''' reopen it.
    ''' </summary>
    Public Sub WriteChenJingBook(ByVal strPath As String, ByVal strWork As String, ByVal clsForm As Object)

        ' The image folder is always taken from the application's own directory, whatever path the
        ' caller passed in.
        strPath = My.Application.Info.DirectoryPath

        '扩展到整个模型
        '读入一些参数
        Dim nFileNum As Integer, strFileName As String
        Dim index As Short
        ' Normalises the directory to end in a backslash so that strPath & "bmp\..." forms a valid
        ' path. For example, C:\App becomes C:\App\, while C:\App\ is left as it is.
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath & "\"
        End If
        ' The data file name is strWork followed by the fixed suffix. A strWork of D:\Job\Pit1_
        ' gives D:\Job\Pit1_Cal_XXXX.dat. The name is not joined to strPath, so strWork must
        ' already carry any folder part.
        strFileName = strWork & "Cal_XXXX.dat"
        ' FreeFile hands out a file number not currently in use, so this read does not collide
        ' with any other file the program has open.
        nFileNum = FreeFile()
        '打开文件
        FileOpen(nFileNum, strFileName, OpenMode.Input)
        ' The first field is the module index. Values 1 to 8 select one check and 0 the full-model
        ' book. WriteBookTitle, WriteBookParam and WriteBookCalu all branch on this same value, so
        ' a wrong index derails every later section.
        Input(nFileNum, index)
        ' Neither the title nor the basis text reads from the file. The read position therefore
        ' still sits just after the index when WriteBookParam starts.
        Call WriteBookTitle(nFileNum, strPath, strWork, index)
        Call WriteBookBase(nFileNum, strPath, strWork, index)
        ' The section headings are written here, between the calls, so WriteBookParam and
        ' WriteBookCalu only emit body text under them.
        WriteT2("一. 参数信息", False)
        Call WriteBookParam(nFileNum, strPath, strWork, index)
        WriteT2("二. 沉井计算", False)
        ' When the test-account call returns True, the calculation body is left out. The parameter
        ' section is already written by then, and the remaining fields are not read before the
        ' file is closed.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = True Then
        Else
            Call WriteBookCalu(nFileNum, strPath, strWork, index)
        End If
        '关闭文件
        FileClose(nFileNum)

    End Sub
    ''' <summary>
    ''' Maps the module index to the book title: 1 bedding timbers and sand cushion, 2 sinking
    ''' check, 3 wall strength after support removal, 4 seepage, 5 sinking stability, 6 bottom
    ''' sealing, 7 anti-flotation, 8 subgrade bearing, 0 the complete book. The file arguments are
    ''' not used; only Index matters.
    ''' </summary>
    Private Sub WriteBookTitle(nFileNum As Integer, strPath As String, strWork As String, Index As Short)
        Dim strWrite$
        If Index = 1 Then
            strWrite = "沉井承垫木和砂垫层铺设计算书"
            WriteTitle(strWrite, False)
        ElseIf Index = 2 Then
            strWrite = "沉井下沉验算计算书"
            WriteTitle(strWrite, False)
        ElseIf Index = 3 Then
            strWrite = "沉井垫架拆除井壁强度验算计算书"
            WriteTitle(strWrite, False)
        ElseIf Index = 4 Then
            strWrite = "沉井渗透水量计算书"
            WriteTitle(strWrite, False)
        ElseIf Index = 5 Then
            strWrite = "沉井下沉稳定性验算计算书"
            WriteTitle(strWrite, False)
        ElseIf Index = 6 Then
            strWrite = "沉井封底计算书"
            WriteTitle(strWrite, False)
        ElseIf Index = 7 Then
            strWrite = "沉井抗浮稳定性验算计算书"
            WriteTitle(strWrite, False)
        ElseIf Index = 8 Then
            strWrite = "地基承载力验算计算书"
            WriteTitle(strWrite, False)
        ElseIf Index = 0 Then
            strWrite = "沉井全模块完整计算书"
            WriteTitle(strWrite, False)
        Else
            ' Any index outside 0 to 8 gets a title saying the data is incomplete or wrong. This
            ' is the only place such a value shows up in the text, since the later sections have
            ' no branch for it.
            WriteTitle("沉井计算数据不完整或错误，请检查！", False)
        End If
    End Sub
    ''' <summary>
    ''' Writes the fixed basis paragraph: a blank line, a four-space indent, then the statement of
    ''' the handbook and municipal codes relied on. No field is read, so the file position is
    ''' unchanged when WriteBookParam begins.
    ''' </summary>
    Private Sub WriteBookBase(nFileNum As Integer, strPath As String, strWork As String, Index As Short)
        '概述
        InsertLineStringEx("", False)
        WriteSpace(4, False)
        InsertStringEx("依据《建筑施工计算手册》(江正荣 编著)以及市政相关规范等。 ", False)
        InsertLineStringEx("", False)

    End Sub

    ''' <summary>
    ''' Writes the input-parameter paragraph for the chosen module. Each branch reads its inputs in
    ''' a fixed order and echoes them with "###0.00", so 3.456 shows as 3.46 and 0.5 as 0.50.
    ''' Variables are reused as slots across branches and even inside one branch. The trailing
    ''' comment on each Input, not the variable name, tells which quantity is being read.
    ''' </summary>
    Private Sub WriteBookParam(nFileNum As Integer, strPath As String, strWork As String, Index As Short)
        Dim D1 As Single, Beta1 As Single, a11 As Single, b11 As Single, h0 As Single, f0 As Single, bc As Single, l3 As Single
        Dim D0 As Single, h1 As Single, C As Single, f1 As Single, Q1 As Single, B1 As Single
        Dim nIs As Integer, nSupport As Integer
        Dim L1 As Single, L2 As Single, B As Single, q As Single, i As Single
        Dim temp_a As Single
        Dim lngN As Short
        Dim strLine1 As String = ""
        ' Consumes one leading field before the parameters. The data file must carry such a field
        ' at the start of this section, or every value below shifts by one.
        Input(nFileNum, strLine1)


        ' All text in this section goes to MyRechTxt1 through the With block, interleaved with
        ' pictures from PowerBmp and spaces from WriteSpace in call order.
        With frmTestMyControl.MyRechTxt1
            If Index = 1 Then
                ' Branch 1 opens with its picture and descriptive text. It then reads ten fields
                ' in this order: outer diameter, wall thickness, concrete volume, density,
                ' subgrade bearing, sand-cushion bearing, spread angle, and timber width, height
                ' and length.
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingbmp00.bmp", 100, 100, True, False)
                .InsertString("沉井制作为使地基均匀承受沉井筒身重量，不致在混凝土浇筑过程中突然下沉或倾斜，", False)
                .InsertLineString("导致筒身刃脚裂缝破坏和便于支设模板，", False)
                .InsertString("一般在沉井下部铺设垫木。", False)
                .InsertString("当地基承载力较低，一般在垫木下加设砂垫层，提高垫木底部地基承载力，避免发生不均匀沉降。", False)
                .InsertLineString("", False)
                Input(nFileNum, f0) '沉井外径
                Input(nFileNum, temp_a) '壁厚
                Input(nFileNum, l3) '一节井身混凝土量
                Input(nFileNum, bc) '混凝土密度
                Input(nFileNum, h0) '地基承载力设计值
                Input(nFileNum, h1) '砂垫层承载力设计值
                Input(nFileNum, Beta1) '砂垫层压力扩散角
                Input(nFileNum, a11) '垫木宽度
                Input(nFileNum, b11) '垫木高度
                Input(nFileNum, D1) '垫木长度
                .InsertString("沉井外径为" & Format(f0, "###0.00") & "m,", False)
                .InsertLineString("壁厚为" & Format(temp_a, "###0.00") & "m,", False)
                .InsertString("该节井身混凝土量为" & Format(l3, "###0.00") & "m^3,", False)
                .InsertLineString("混凝土密度为" & Format(bc, "###0.00") & "kN/m^3,", False)
                .InsertLineString("地基承载力设计值为[f] = " & Format(h0, "###0.00") & "kN/m^2,", False)
                .InsertLineString("砂垫层承载力设计值为 f = " & Format(h1, "###0.00") & "kN/m^2,", False)
                .InsertString("压力扩散角", False)
                ' InsertLaDing writes its output between the label 压力扩散角 and the " = value" text
                ' that continues on the same line.
                PowerBmp.InsertLaDing(strPath, 4, False)
                .InsertLineString(" = " & Format(Beta1, "###0.00") & "°,", False)
                ' The timber size is printed as width×height×length. Widths 0.16 and 0.22 with
                ' length 2.5 print as 0.16×0.22×2.50m.
                .InsertString("采用垫木规格为" & Format(a11, "###0.00") & "×" & Format(b11, "###0.00") & "×", False)
                '宽 ×  高  ×  长
                .InsertString(Format(D1, "###0.00") & "m 。", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
            ElseIf Index = 2 Then
                ' Branch 2 reads eight fields: diameter, wall, full height, blade height, density,
                ' concrete volume, extra load and friction coefficient. A mode/water-level pair
                ' follows.
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingbmp06.bmp", 100, 100, True, False)
                .InsertString("沉井下沉时，应对其在自重和附加荷重的作用下能否下沉进行验算。", False)
                .InsertString("沉井相关参数如下：", False)
                .InsertLineString("", False)
                Input(nFileNum, f0) '沉井外径
                Input(nFileNum, temp_a) '壁厚
                Input(nFileNum, D0) '井深
                Input(nFileNum, h1) '刃角高度
                Input(nFileNum, bc) '混凝土密度
                Input(nFileNum, L1) '一节井身混凝土量
                Input(nFileNum, L2) '附加荷重
                Input(nFileNum, i) '土层平均摩擦系数
                .InsertString("沉井外径为 " & Format(f0, "###0.00") & "m,", False)
                .InsertString("壁厚为 " & Format(temp_a, "###0.00") & "m,", False)
                .InsertString("沉井全高为 " & Format(D0, "###0.00") & "m,", False)
                .InsertString("刃脚高度为 " & Format(h1, "###0.00") & "m,", False)
                .InsertLineString("混凝土密度为 " & Format(bc, "###0.00") & "kN/m^3,", False)
                .InsertString("井身混凝土量为 " & Format(L1, "###0.00") & "m^3,", False)
                .InsertString("附加荷重为 " & Format(L2, "###0.00") & "kN,", False)
                .InsertString("土层平均摩擦系数为 " & Format(i, "###0.00") & "kN/m^2 。", False)
                .InsertLineString("", False)
                ' The sinking mode and groundwater level are read as a pair. The level is consumed
                ' even when a non-zero (drained) mode leaves it out of the text, which keeps the
                ' next section aligned.
                Input(nFileNum, lngN) '下沉方式
                Input(nFileNum, L1) '地下水位
                If lngN = 0 Then
                    .InsertLineString("采用非排水下沉方式，地下水位为" & Format(L1, "###0.00") & "m 。", False)
                Else
                    .InsertLineString("采用排水下沉方式。", False)
                End If
                .InsertLineString("", False)
                .InsertLineString("", False)
            ElseIf Index = 3 Then
                ' Branch 3 cannot pick its picture until the plane type is known, so the text
                ' comes first and each plane type inserts its own bitmap.
                .InsertString("沉井制作达到下沉强度后，拆除刃脚垫木，抽除承垫木，在下沉前应验算井壁的竖向强度能否满足要求。", False)
                .InsertLineString("", False)
                ' The plane type decides how many fields follow: 0 (rectangle) reads six, 1
                ' (square) reads five, and any other value (circle) reads a support code plus
                ' three. WriteBookCalu reads the same type code again, so both occurrences in the
                ' file must agree.
                Input(nFileNum, nIs) '平面类型
                If nIs = 0 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingbmp02.bmp", 100, 100, True, False)
                    .InsertLineString("沉井类型为矩形沉井。", False)
                    ' Rectangle order is long side, short side, wall thickness, support spacing,
                    ' overhang and wall weight per metre; L1 carries the thickness here.
                    Input(nFileNum, B) '长边长
                    Input(nFileNum, C) '短边边长
                    Input(nFileNum, L1) '壁厚
                    Input(nFileNum, L2) '长边支座间距离
                    Input(nFileNum, B1) '长边外悬臂长度
                    Input(nFileNum, Q1) '井墙单位长度重量
                    .InsertString("沉井长边长 " & Format(B, "###0.00") & "m,", False)
                    .InsertString("短边长 " & Format(C, "###0.00") & "m,", False)
                    .InsertLineString("沉井壁厚为 " & Format(L1, "###0.00") & "m。", False)
                    .InsertString("沉井长边支座间距离为 " & Format(L2, "###0.00") & "m,", False)
                    .InsertString("长边支座外悬臂长度为 " & Format(B1, "###0.00") & "m。", False)
                    .InsertLineString("沉井井墙单位长度重量" & Format(Q1, "###0.00") & "kN/m.", False)
                ElseIf nIs = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingbmp021.bmp", 100, 100, True, False)
                    .InsertLineString("沉井类型为方形沉井。", False)
                    ' The square has no short side, so C takes the wall thickness and L1 and L2
                    ' take spacing and overhang, one field fewer than the rectangle.
                    Input(nFileNum, B) '边长
                    Input(nFileNum, C) '壁厚
                    Input(nFileNum, L1) '每一边支座间距离
                    Input(nFileNum, L2) '支座外悬臂长度
                    Input(nFileNum, Q1) '井墙单位长度重量
                    .InsertString("沉井边长 " & Format(B, "###0.00") & "m,", False)
                    .InsertLineString("沉井壁厚为 " & Format(C, "###0.00") & "m。", False)
                    .InsertString("沉井每一边支座间距离为 " & Format(L1, "###0.00") & "m,", False)
                    .InsertString("支座外悬臂长度为 " & Format(L2, "###0.00") & "m。", False)
                    .InsertLineString("沉井井墙单位长度重量" & Format(Q1, "###0.00") & "kN/m.", False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingbmp03.bmp", 100, 100, True, False)
                    .InsertLineString("沉井类型为圆形沉井。", False)
                    ' The support code is read before diameter, wall and wall weight. The circular
                    ' case therefore also takes four fields in all.
                    Input(nFileNum, nSupport) '支承点数
                    ' Codes 0, 1 and 2 print four, six and eight supports, and any other value
                    ' prints twelve. This matches the coefficient table WriteBookCalu picks with
                    ' the same code.
                    If nSupport = 0 Then
                        .InsertLineString("圆形沉井采用四点支承验算。", False)
                    ElseIf nSupport = 1 Then
                        .InsertLineString("圆形沉井采用六点支承验算。", False)
                    ElseIf nSupport = 2 Then
                        .InsertLineString("圆形沉井采用八点支承验算。", False)
                    Else
                        .InsertLineString("圆形沉井采用十二点支承验算。", False)
                    End If
                    Input(nFileNum, D1) '沉井直径
                    Input(nFileNum, C) '壁厚
                    Input(nFileNum, Q1) '井墙单位长度重量
                    .InsertString("沉井直径为 " & Format(D1, "###0.00") & "m,", False)
                    .InsertLineString("沉井壁厚为 " & Format(C, "###0.00") & "m。", False)
                    .InsertLineString("沉井井墙单位长度重量" & Format(Q1, "###0.00") & "kN/m.", False)
                End If
                .InsertLineString("", False)
            ElseIf Index = 4 Then
                ' Branch 4 reads six fields: diameter, wall, sunk depth, groundwater level, blade
                ' height and permeability. Permeability is printed in m/d.
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingbmp04.bmp", 100, 100, True, False)
                .InsertLineString("沉井采用排水下沉时，应根据已知渗透系数和沉井渗透水截面面积计算渗透入沉井内的水量，", False)
                .InsertLineString("以作为选择、设置排水设施的依据。", False)
                .InsertString("沉井相关计算参数如下：", False)
                .InsertLineString("", False)
                Input(nFileNum, f0) '沉井外径
                Input(nFileNum, temp_a) '壁厚
                Input(nFileNum, D0) '沉入深度
                Input(nFileNum, h1) '地下水位
                Input(nFileNum, L2) '刃脚高度
                Input(nFileNum, q) '土体渗透系数
                .InsertString("沉井外径为 " & Format(f0, "###0.00") & "m,", False)
                .InsertString("壁厚为 " & Format(temp_a, "###0.00") & "m,", False)
                .InsertString("沉入深度为 " & Format(D0, "###0.00") & "m,", False)
                .InsertLineString("地下水位为 " & Format(h1, "###0.00") & "m,", False)
                .InsertString("刃脚高度为 " & Format(L2, "###0.00") & "m,", False)
                .InsertString("土体渗透系数为 " & Format(q, "###0.00") & "m/d.", False)
                .InsertLineString("", False)
            ElseIf Index = 5 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingbmp01.bmp", 100, 100, True, False)
                .InsertLineString("沉井在软弱土层中下沉时，需要对沉井下沉进行稳定性验算。", False)
                .InsertLineString("", False)
                .InsertLineString("沉井相关计算参数如下：", False)
                ' Branch 5 reads seven fields. Density goes into q and the bearing value into C,
                ' unlike other branches where those names hold different quantities.
                Input(nFileNum, f0) '沉井外径
                Input(nFileNum, temp_a) '壁厚
                Input(nFileNum, D0) '井深
                Input(nFileNum, q) '混凝土密度
                Input(nFileNum, L2) '一节井身混凝土量
                Input(nFileNum, C) '地基承载力设计值
                Input(nFileNum, bc) '隔墙和底梁总支撑面积
                .InsertString("沉井外径为 " & Format(f0, "###0.00") & "m,", False)
                .InsertString("壁厚为 " & Format(temp_a, "###0.00") & "m,", False)
                .InsertLineString("井深为 " & Format(D0, "###0.00") & "m,", False)
                .InsertString("混凝土密度为 " & Format(q, "###0.00") & "kN/m^3,", False)
                .InsertLineString("沉井井身混凝土量为 " & Format(L2, "###0.00") & "m^3,", False)
                .InsertString("地基承载力设计值为 " & Format(C, "###0.00") & "kN/m^2,", False)
                .InsertLineString("隔墙和底梁总支撑面积为 " & Format(bc, "###0.00") & "m^2.", False)
                .InsertLineString("", False)
                ' As in branch 2, a zero mode code means undrained. The groundwater level in D0 is
                ' read in either case but printed only for the undrained text.
                Input(nFileNum, nIs) '下沉方式
                Input(nFileNum, D0) '地下水位
                If nIs = 1 Then
                    .InsertLineString("采用排水下沉方式，不考虑地下水浮力的作用。", False)
                Else
                    .InsertLineString("采用不排水下沉方式，需要考虑地下水浮力的作用。", False)
                    .InsertLineString("地下水位：" & Format(D0, "###0.00") & "m.", False)
                End If
                ' Six blade dimensions follow, reusing f0, temp_a, f1, h1, C and bc. They are
                ' printed indented by 16 spaces in three rows: h and h1, then C, C1 and C2, then
                ' a.
                Input(nFileNum, f0) '刃角高度h
                Input(nFileNum, temp_a) '刃角高度h1
                Input(nFileNum, f1) '刃脚尺寸C
                Input(nFileNum, h1) '刃脚尺寸C1
                Input(nFileNum, C) '刃脚尺寸C2
                Input(nFileNum, bc) '刃脚尺寸a
                .InsertLineString("刃脚尺寸数据(如图所示)：", False)

                Call WriteSpace(16, False)
                .InsertString("h=" & Format(f0, "###0.00") & "m,", False)
                .InsertLineString("h1=" & Format(temp_a, "###0.00") & "m,", False)

                Call WriteSpace(16, False)
                .InsertString("C=" & Format(f1, "###0.00") & "m,", False)
                .InsertString("C1=" & Format(h1, "###0.00") & "m,", False)
                .InsertLineString("C2=" & Format(C, "###0.00") & "m,", False)

                Call WriteSpace(16, False)
                .InsertLineString("a=" & Format(bc, "###0.00") & "m.", False)
                .InsertLineString("", False)
            ElseIf Index = 6 Then


            ElseIf Index = 7 Then '封底抗浮部分。
                ' Branch 7 writes its picture and purpose first, then reads the backfill flag that
                ' selects the wording.
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingbmp07.bmp", 100, 100, True, False)
                .InsertLineString("沉井封底后，整个沉井受到被排除地下水的向上浮力作用，应验算其抗浮系数 K 。", False)
                ' A backfill flag of 0 means no backfill and any other value means backfilled.
                ' Here the flag only changes the sentence and whether the friction coefficient is
                ' printed.
                Input(nFileNum, nIs) '是否有回填土
                If nIs = 0 Then
                    .InsertString("沉井外未回填土，不计井壁与侧面土的反摩擦力作用。沉井相关计算参数如下：", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("沉井外已回填土，考虑井壁与侧面土的反摩擦力作用。沉井相关计算参数如下：", False)
                    .InsertLineString("", False)
                End If
                ' Eight fields follow regardless of the flag: diameter, wall, depth, sealing
                ' thickness, density, water level, top load and friction coefficient.
                Input(nFileNum, f0) '沉井外径
                Input(nFileNum, temp_a) '壁厚
                Input(nFileNum, D0) '沉井深度
                Input(nFileNum, h1) '封底混凝土厚度
                Input(nFileNum, bc) '混凝土密度
                Input(nFileNum, B) '地下水位
                Input(nFileNum, L1) '上部附加荷载
                Input(nFileNum, L2) '土层平均摩擦系数
                .InsertString("沉井外径为 " & Format(f0, "###0.00") & "m,", False)
                .InsertLineString("壁厚为 " & Format(temp_a, "###0.00") & "m,", False)
                .InsertLineString("沉井深度为 " & Format(D0, "###0.00") & "m,", False)
                .InsertString("封底混凝土厚度为 " & Format(h1, "###0.00") & "m,", False)
                .InsertLineString("混凝土密度为 " & Format(bc, "###0.00") & "kN/m^3,", False)
                .InsertLineString("地下水位为 " & Format(B, "###0.00") & "m,", False)
                .InsertLineString("上部附加荷载为 " & Format(L1, "###0.00") & "kN .", False)
                ' The friction coefficient is read in every case so the file stays aligned, but it
                ' is printed only when the flag equals exactly 1.
                If nIs = 1 Then .InsertLineString("土层平均摩擦系数为 " & Format(L2, "###0.00") & "kN/m^2 。", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                '抗浮验算
            ElseIf Index = 8 Then
                ' Branch 8 writes the formula image and its symbol list before any value. It then
                ' reads nine fields, with the design bearing value last and printed on its own
                ' line.
                .InsertLineString("沉井作为深基础，应验算地基的承载力，可按下式计算：", False)
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal801.bmp", 100, 100, True, False)

                .InsertLineString("其中　F  －　沉井顶面上部荷载(kN)", False)
                .InsertLineString("　　　G  －　沉井自重及井内荷重(kN)", False)
                .InsertLineString("　　　f0 －　沉井底面持力层承载力设计值(kN/m^2)", False)
                .InsertLineString("　　　A  －　沉井底面积(m^2)", False)
                .InsertLineString("　　　T  －　沉井壁总摩阻力(kN)", False)
                .InsertLineString("", False)
                Input(nFileNum, f0) '沉井外径
                Input(nFileNum, temp_a) '壁厚
                Input(nFileNum, D0) '井深
                Input(nFileNum, i) '土层平均摩擦系数
                Input(nFileNum, L1) '上部荷载
                Input(nFileNum, L2) '井内附加荷载
                Input(nFileNum, bc) '混凝土密度
                Input(nFileNum, q) '井身混凝土量
                .InsertString("沉井外径为 " & Format(f0, "###0.00") & "m,", False)
                .InsertString("壁厚为 " & Format(temp_a, "###0.00") & "m,", False)
                .InsertString("沉井全高为 " & Format(D0, "###0.00") & "m,", False)
                .InsertLineString("土层平均摩擦系数为 " & Format(i, "###0.00") & "kN/m^2,", False)
                .InsertString("沉井上部荷载为 " & Format(L1, "###0.00") & "kN,", False)
                .InsertLineString("井内附加荷载为 " & Format(L2, "###0.00") & "kN,", False)
                .InsertString("混凝土密度为 " & Format(bc, "###0.00") & "kN/m^3,", False)
                .InsertLineString("井身混凝土量为 " & Format(q, "###0.00") & "m^3 。", False)
                Input(nFileNum, C) '地基承载力设计值
                .InsertLineString("地基承载力设计值为" & Format(C, "###0.00") & "kN/m^2 。", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
            ElseIf Index = 0 Then


            End If
            ' After any branch, or none, the section ends with a blank line before the calculation
            ' heading.
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Writes the calculation steps for the chosen module. Each step prints a formula with its
    ''' inputs substituted and then a result, but inputs and result both come from the file. Nothing
    ''' is computed here, so a printed equation is only as consistent as the stored values.
    ''' Pass/fail verdicts are likewise read as flags, not derived from the printed coefficient.
    ''' Scratch variables are reloaded before each step.
    ''' </summary>
    Private Sub WriteBookCalu(nFileNum As Integer, strPath As String, strWork As String, Index As Short)
        Dim lngPan As Short
        Dim n As Integer
        Dim l As Short, B As Single, E As Single, c0 As Double, a0 As Short
        Dim times1 As Integer
        Dim QQ1 As Single, QQ2 As Single, QQ3 As Single, QQ4 As Single, QQ5 As Single, QQ6 As Single, QQ7 As Single, QQ8 As Single
        Dim lngN As Short, QQ As Single
        Dim L1 As Single, L2 As Single, BB As Single, BB1 As Single, H As Single, i As Single, Q As Single, B1 As Single
        Dim angle1 As Single
        Dim angle As Single
        Dim strLine1 As String = ""
        ' Consumes one leading field before the calculation values, just as WriteBookParam does at
        ' the start of its section.
        Input(nFileNum, strLine1)
        With frmTestMyControl.MyRechTxt1
            If Index = 1 Then

                ' Branch 1 first shows the two formula images with their symbol lists, then reads
                ' five groups of values, one per printed equation.
                .InsertString("沿刃脚每米铺设垫木的根数n，可按下式计算：", False)
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal101.bmp", 100, 100, True, False)
                .InsertLineString("其中　G  －　沉井单位长度重力(kN/m)", False)
                .InsertLineString("　　　A  －　每根垫木与地基或砂垫层接触的底面积(m^2)", False)
                .InsertLineString("　　　f  －　地基或砂垫层的承载力设计值(kN/m^2)", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                .InsertString("砂垫层厚度 h 应满足一定条件，可按下式计算：", False)
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal102.bmp", 100, 100, True, False)
                .InsertLineString("其中　G  －　沉井单位长度重力(kN/m)", False)
                .InsertLineString("　　　f  －　地基或砂垫层的承载力设计值(kN/m^2)", False)
                .InsertLineString("　　　l  －　垫木长度(m)", False)
                .InsertLineString("　　 θ  －　砂垫层压力扩散角(度)", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                ' The unit-length weight line reads G = QQ1×QQ2 / (QQ3×QQ4) = QQ5 kN/m. With 120,
                ' 25, 3.14 and 8 read in, it prints G = 120.00×25.00 / (3.14×8.00) = followed by
                ' the stored QQ5.
                Input(nFileNum, QQ1)
                Input(nFileNum, QQ2)
                Input(nFileNum, QQ3)
                Input(nFileNum, QQ4)
                Input(nFileNum, QQ5) '沉井单位长度重力
                .InsertString("由上式可得，沉井单位长度的重力：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("G = " & Format(QQ1, "###0.00") & "×" & Format(QQ2, "###0.00") & " / (", False)
                .InsertString(Format(QQ3, "###0.00") & "×" & Format(QQ4, "###0.00") & ") =", False)
                .InsertString(Format(QQ5, "###0.00") & "kN/m", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                ' The contact area of one timber comes from three fields: two factors and their
                ' product.
                Input(nFileNum, QQ1)
                Input(nFileNum, QQ2)
                Input(nFileNum, QQ3)
                .InsertString("又 A = " & Format(QQ1, "###0.00") & "× " & Format(QQ2, "###0.00") & " = ", False)
                .InsertString(Format(QQ3, "###0.00") & "m^2", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                ' Timbers per metre follow n = G/(A×f). The count and the resulting spacing are
                ' both stored values, five fields in all.
                Input(nFileNum, QQ1) '沉井单位长度重力
                Input(nFileNum, QQ2) '承载面积
                Input(nFileNum, QQ3) '地基承载力
                Input(nFileNum, QQ4) '每米铺设垫木数量
                Input(nFileNum, QQ5) '垫木间距
                .InsertLineString("砂垫层上每米需铺设垫木数量：", False)
                Call WriteSpace(16, False)
                .InsertString("n = G/(A×f) = " & Format(QQ1, "###0.00") & "/ (", False)
                .InsertString(Format(QQ2, "###0.00") & "×" & Format(QQ3, "###0.00") & ") = ", False)
                .InsertLineString(Format(QQ4, "###0.00") & " 根        间距为" & Format(QQ5, "###0.00") & "m", False)
                .InsertLineString("", False)
                ' The total count along the blade uses "####", so the stored count prints as a
                ' whole number; 37.6 prints as 38.
                Input(nFileNum, QQ1)
                Input(nFileNum, QQ2)
                Input(nFileNum, QQ3)
                Input(nFileNum, QQ4) '刃脚垫木数量
                .InsertString("沉井刃脚需铺设垫木数量：", False)
                .InsertString(Format(QQ1, "###0.00") & "×" & Format(QQ2, "###0.00") & "/" & Format(QQ3, "###0.00") & "=", False)
                .InsertLineString(Format(QQ4, "####") & "根", False)
                .InsertLineString("", False)
                ' The sand-cushion thickness reads seven fields: G, the two divisor factors,
                ' timber length, angle, the computed h and the adopted h. Only the adopted QQ7 is
                ' repeated in the conclusion sentence.
                Input(nFileNum, QQ1) '沉井单位长度重力
                Input(nFileNum, QQ2)
                Input(nFileNum, QQ3)
                Input(nFileNum, QQ4) '垫木长度
                Input(nFileNum, QQ5) '砂垫层压力扩散角
                Input(nFileNum, QQ6) '铺砂垫层的厚度
                Input(nFileNum, QQ7)
                .InsertLineString("需铺设砂垫层厚度：", False)
                Call WriteSpace(16, False)
                ' The tangent is printed as text (tg followed by the angle in degrees). No
                ' trigonometry is evaluated here.
                .InsertString("h = (G/f - l)/(2tgθ) = (", False)
                .InsertString(Format(QQ1, "###0.00") & "/(" & Format(QQ2, "###0.00") & "×" & Format(QQ3, "###0.00") & ")-", False)
                .InsertString(Format(QQ4, "###0.00") & ") / (2×tg" & Format(QQ5, "###0.00") & ") = " & Format(QQ6, "###0.00") & " m ", False)
                .InsertLineString("取" & Format(QQ7, "###0.00") & " m", False)
                .InsertLineString("", False)
                .InsertLineString("所以沉井刃脚处需铺设砂垫层的厚度为" & Format(QQ7, "###0.00") & " m", False)
                .InsertLineString("", False)
                ' The width b = l + 2h·tgθ reads five fields. QQ5 is the widened width actually
                ' adopted, printed in the closing sentence.
                Input(nFileNum, QQ1) '垫木长度
                Input(nFileNum, QQ2) '砂垫层厚度
                Input(nFileNum, QQ3) '砂垫层压力扩散角
                Input(nFileNum, QQ4) '砂垫层宽度
                Input(nFileNum, QQ5)
                .InsertLineString("需铺砂垫层的宽度：", False)
                Call WriteSpace(16, False)
                .InsertString("b = l+2htgθ = ", False)
                .InsertString(Format(QQ1, "###0.00") & "+2×" & Format(QQ2, "###0.00") & "×tg" & Format(QQ3, "###0.00"), False)
                .InsertLineString("=" & Format(QQ4, "###0.00") & "m", False)
                .InsertLineString("", False)
                .InsertLineString("应适当加宽，可采用" & Format(QQ5, "###0.00") & " m 。", False)
            ElseIf Index = 2 Then
                ' Branch 2 shows the force-balance formula and both friction assumptions as text,
                ' then reads the values for each.
                .InsertLineString("沉井下沉力系平衡如上图，下沉安全系数可按下式计算：", False)
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal201.bmp", 100, 100, True, False)
                .InsertLineString("其中　K  －　下沉安全系数，一般应大于1.15－1.25；", False)
                .InsertLineString("　　　Q  －　沉井自重及附加荷重(kN)；", False)
                .InsertLineString("　　　B  －　被井壁排出的水量(kN)，如采取排水下沉时，则B=0；", False)
                .InsertLineString("　　　T  －　沉井与土间的摩擦力(kN)", False)
                .InsertLineString("　　　R  －　刃脚反力(kN)", False)
                .InsertLineString("", False)
                .InsertLineString("对于井壁与土间的摩擦力，通常有两种计算方法，如图所示：", False)
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingbmp05.bmp", 100, 100, True, False)
                .InsertLineString("(1) 假定摩擦力随土深而加大，并且在5m深达到最大值，5m以下，保持常值，则有：", False)
                Call WriteSpace(16, False)
                .InsertLineString("T = πD(H-2.5)f", False)
                .InsertLineString("", False)
                .InsertLineString("(2) 假定摩擦力随土深而加大，在刃脚台阶处达到最大值，以下即保持常值，则有：", False)
                Call WriteSpace(16, False)
                .InsertLineString("T = πDf(H+h)/2", False)
                .InsertLineString("", False)
                Call WriteSpace(12, False)
                .InsertLineString("其中　D  －　沉井外径；", False)
                Call WriteSpace(12, False)
                .InsertLineString("　　　H  －　沉井全高；", False)
                Call WriteSpace(12, False)
                .InsertLineString("　　　h  －　刃脚高度；", False)
                Call WriteSpace(12, False)
                .InsertLineString("　　　f  －　井壁与土间的摩擦系数.", False)
                .InsertLineString("", False)
                ' The mode and the buoyancy B are read together. Mode 1 prints the buoyancy as not
                ' counted and other values as counted, but B is printed in either case and appears
                ' as the subtrahend in both K lines below.
                Input(nFileNum, lngN) '下沉方式
                Input(nFileNum, L1) '浮力
                If lngN = 1 Then
                    .InsertLineString("不考虑浮力作用，B = " & Format(L1, "###0.00") & "kN.", False)
                Else
                    .InsertLineString("考虑浮力作用，B = " & Format(L1, "###0.00") & "kN.", False)
                End If

                ' The next field is consumed here. The blade reaction R used in both K
                ' denominators is QQ = 0 in either branch, so those denominators always print as
                ' +0.00.
                Input(nFileNum, lngPan)
                If lngN = 1 Then
                    .InsertLineString("一般采取将刃脚底面土方挖空，故不考虑刃脚反力作用，R=0 。", False)
                    QQ = 0.0!
                Else
                    .InsertLineString("一般采取将刃脚底面土方挖空，故不考虑刃脚反力作用，R=0 。", False)
                    QQ = 0.0!
                End If
                ' Self-weight plus extra load prints as Q = QQ1×QQ2 + QQ3 = QQ4, four fields.
                Input(nFileNum, QQ1)
                Input(nFileNum, QQ2)
                Input(nFileNum, QQ3)
                Input(nFileNum, QQ4) '沉井自重及附加荷重
                .InsertString("沉井自重及附加荷重为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("Q = " & Format(QQ1, "###0.00") & "×" & Format(QQ2, "###0.00") & " + " & Format(QQ3, "###0.00") & " = ", False)
                .InsertLineString(Format(QQ4, "###0.00") & "kN", False)
                .InsertLineString("", False)
                .InsertString("沉井与土间的摩阻力，按第一种假定计算为：", False)
                .InsertLineString("", False)
                ' The first friction assumption reads seven fields: D, H, f and T for the friction
                ' line, then the numerator term, T again and K. With D 10, H 8 and f 20, the line
                ' reads T = 3.14×10.00×(8.00-2.5)×20.00 = followed by QQ4.
                Input(nFileNum, QQ1)
                Input(nFileNum, QQ2)
                Input(nFileNum, QQ3)
                Input(nFileNum, QQ4)
                Input(nFileNum, QQ5)
                Input(nFileNum, QQ6) '沉井与土间的摩擦力
                Input(nFileNum, QQ7) '下沉系数
                Call WriteSpace(16, False)
                .InsertString("T = 3.14×" & Format(QQ1, "###0.00") & "×(" & Format(QQ2, "###0.00") & "-2.5)×", False)
                .InsertString(Format(QQ3, "###0.00") & " = ", False)
                .InsertString(Format(QQ4, "###0.00") & "kN", False)

                .InsertLineString("", False)
                .InsertString("则沉井的下沉系数 K = (" & Format(QQ5, "###0.00") & "-" & Format(L1, "###0.00"), False)
                .InsertString(")/(" & Format(QQ6, "###0.00") & "+" & Format(QQ, "###0.00") & ") = ", False)
                .InsertString(Format(QQ7, "###0.00"), False)
                .InsertLineString("", False)
                ' The verdict is a flag from the file. 0 prints K<1.15 and cannot sink, and any
                ' other value prints K>1.15; the K printed just above is not compared here.
                Input(nFileNum, times1) '下沉系数
                If times1 = 0 Then
                    .InsertLineString("下沉系数 K<1.15，不能下沉。", False)
                Else
                    .InsertLineString("下沉系数 K>1.15，故能下沉。", False)
                End If
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("沉井与土间的摩阻力，按第二种假定计算为：", False)
                .InsertLineString("", False)
                ' The second assumption reads eight fields: D, H, h, f and T, then the numerator
                ' term, T and K. The line shows T = 3.14×D×(H+h)/2 × f.
                Input(nFileNum, QQ1)
                Input(nFileNum, QQ2)
                Input(nFileNum, QQ3)
                Input(nFileNum, QQ4)
                Input(nFileNum, QQ5)
                Input(nFileNum, QQ6)
                Input(nFileNum, QQ7) '沉井与土间的摩擦力
                Input(nFileNum, QQ8) '下沉安全系数
                Call WriteSpace(16, False)
                .InsertString("T = 3.14×" & Format(QQ1, "###0.00") & "×(" & Format(QQ2, "###0.00") & "+" & Format(QQ3, "###0.00"), False)
                .InsertString(")/2 × " & Format(QQ4, "###0.00") & " = ", False)
                .InsertString(Format(QQ5, "###0.00") & "kN", False)

                .InsertLineString("", False)
                .InsertString("则沉井的下沉系数 K = (" & Format(QQ6, "###0.00") & "-" & Format(L1, "###0.00"), False)
                .InsertString(")/(" & Format(QQ7, "###0.00") & "+" & Format(QQ, "###0.00") & ") = ", False)
                .InsertString(Format(QQ8, "###0.00"), False)
                .InsertLineString("", False)
                ' Each assumption has its own verdict flag, read immediately after its K values.
                Input(nFileNum, times1) '下沉系数
                If times1 = 0 Then
                    .InsertLineString("下沉系数 K<1.15，不能下沉。", False)
                Else
                    .InsertLineString("下沉系数 K>1.15，故能下沉。", False)
                End If
            ElseIf Index = 3 Then
                ' The plane type is read again from this section's fields. It must match the code
                ' read in WriteBookParam for the same case.
                Input(nFileNum, times1) '平面类型

                If times1 = 0 Then
                    ' The rectangle case is printed as four-point support with four formula
                    ' images, each preceded by a 16-space indent.
                    .InsertLineString("矩形沉井四点支撑。其支座和跨中的弯矩，以及支座两侧的剪力可按下式计算：", False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal301.bmp", 100, 100, True, False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal302.bmp", 100, 100, True, False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal303.bmp", 100, 100, True, False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal304.bmp", 100, 100, True, False)

                    ' The &…& and #…# pairs in these strings are markers handled by WriteS_U_D.
                    ' They enclose the parts set off from the base symbol, such as 支 in M&支& or
                    ' the 2 in L&2&#2#.
                    Call WriteS_U_D("其中　M&支&  －　支座弯矩；", True, False)
                    Call WriteS_U_D("　　　M&中&  －　跨中弯矩；", True, False)
                    Call WriteS_U_D("　　　V&1&   －　支座外侧剪力；", True, False)
                    Call WriteS_U_D("　　　V&2&   －　支座内侧剪力.", True, False)
                    Call WriteS_U_D("　　　q    －　井墙单位长度重量；", True, False)
                    Call WriteS_U_D("　　　L    －　沉井长边的长度；", True, False)
                    Call WriteS_U_D("　　　B    －　沉井短边的长度；", True, False)
                    Call WriteS_U_D("　　　L&1&   －　长边两支座间距离；", True, False)
                    Call WriteS_U_D("　　　L&2&   －　长边支座外的悬壁长度；", True, False)
                    Call WriteS_U_D("　　　b    －　沉井壁厚。", True, False)
                    .InsertLineString("", False)
                    ' The support moment reads eight fields for M1 = 0.5×L1×L2^2 − BB×(BB1/2 −
                    ' i)×(Q − H/2) = B1, with the result in B1.
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    Input(nFileNum, BB1)
                    Input(nFileNum, i)
                    Input(nFileNum, Q)
                    Input(nFileNum, H)
                    Input(nFileNum, B1)
                    '弯矩与剪力计算
                    .InsertString("支座处弯矩为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    .InsertString("M1 = 0.5×" & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & "^2 - ", False)
                    .InsertString(Format(BB, "###0.00") & "×(" & Format(BB1, "###0.00") & "/2 - ", False)
                    .InsertString(Format(i, "###0.00") & ")×(" & Format(Q, "###0.00") & " - ", False)
                    .InsertString(Format(H, "###0.00") & "/2) = " & Format(B1, "###0.00") & " kN.m ", False)
                    .InsertLineString("", False)

                    ' The mid-span moment reads four fields: two factors, the support moment
                    ' subtracted, and the result.
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    Input(nFileNum, BB1)
                    .InsertString("跨中弯矩为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    .InsertString("M2 = 1/8×" & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & "^2 - ", False)
                    .InsertString(Format(BB, "###0.00") & " = " & Format(BB1, "###0.00") & " kN.m ", False)
                    .InsertLineString("", False)

                    ' The outer shear reads six fields for V1 = L1×L2 + BB×(BB1/2 − i) = Q.
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    Input(nFileNum, BB1)
                    Input(nFileNum, i)
                    Input(nFileNum, Q)
                    .InsertString("支座外侧剪力为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    .InsertString("V1 = " & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & " + ", False)
                    .InsertString(Format(BB, "###0.00") & "×(" & Format(BB1, "###0.00") & "/2 - ", False)
                    .InsertString(Format(i, "###0.00") & ") = " & Format(Q, "###0.00") & " kN ", False)
                    .InsertLineString("", False)

                    ' The inner shear reads three fields for V2 = 0.5×L1×L2 = BB.
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    .InsertString("支座内侧剪力为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    .InsertString("V2 = 0.5×" & Format(L1, "###0.00") & "×" & Format(L2, "###0.00"), False)
                    .InsertString(" = " & Format(BB, "###0.00") & " kN ", False)
                    .InsertLineString("", False)
                ElseIf times1 = 1 Then
                    ' For the square case the formulas are written inline with WriteS_U_D instead
                    ' of images, then the same four quantities follow with fewer fields each.
                    .InsertLineString("方形沉井八点支撑。其支座和跨中的弯矩，以及支座两侧的剪力可按下式计算：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    Call WriteS_U_D("M&支& = qL&2&#2#/2", True, False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    Call WriteS_U_D("M&中& = qL&1&#2#/2 - M&支&", True, False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    Call WriteS_U_D("V&1& = qL&2&", True, False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    Call WriteS_U_D("V&2& = qL&1&/2", True, False)
                    .InsertLineString("", False)
                    Call WriteS_U_D("其中　M&支&  －　支座弯矩；", True, False)
                    Call WriteS_U_D("　　　M&中&  －　跨中弯矩；", True, False)
                    Call WriteS_U_D("　　　V&1&   －　支座外侧剪力；", True, False)
                    Call WriteS_U_D("　　　V&2&   －　支座内侧剪力.", True, False)
                    Call WriteS_U_D("　　　q    －　井墙单位长度重量；", True, False)
                    Call WriteS_U_D("　　　L    －　沉井边长；", True, False)
                    Call WriteS_U_D("　　　L&1&   －　每边两支座间距离；", True, False)
                    Call WriteS_U_D("　　　L&2&   －　每边支座外的悬壁长度；", True, False)
                    Call WriteS_U_D("　　　b    －　沉井壁厚。", True, False)
                    .InsertLineString("", False)
                    ' The square support moment has no corner term, so only three fields are read,
                    ' against eight for the rectangle.
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    '弯矩与剪力计算
                    .InsertString("支座处弯矩为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    .InsertString("M1 = 0.5×" & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & "^2 = ", False)
                    .InsertString(Format(BB, "###0.00") & " kN.m ", False)
                    .InsertLineString("", False)
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    Input(nFileNum, BB1)
                    .InsertString("跨中弯矩为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    .InsertString("M2 = 1/8×" & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & "^2 - ", False)
                    .InsertString(Format(BB, "###0.00") & " = " & Format(BB1, "###0.00") & " kN.m ", False)
                    .InsertLineString("", False)
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    .InsertString("支座外侧剪力为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    .InsertString("V1 = " & Format(L1, "###0.00") & "×" & Format(L2, "###0.00"), False)
                    .InsertString(" = " & Format(BB, "###0.00") & " kN ", False)
                    .InsertLineString("", False)
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    .InsertString("支座内侧剪力为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    .InsertString("V2 = 0.5×" & Format(L1, "###0.00") & "×" & Format(L2, "###0.00"), False)
                    .InsertString(" = " & Format(BB, "###0.00") & " kN ", False)
                    .InsertLineString("", False)
                Else
                    ' The circle's support code picks a coefficient row. l and a0 both hold the
                    ' support count, B multiplies the mid-span moment, E the support moment
                    ' (negative), and c0 the torsion line. Codes 0, 1 and 2 give 4, 6 and 8
                    ' supports, and anything else gives 12, matching the parameter text.
                    Input(nFileNum, n) '圆形沉井N点支撑。

                    If n = 0 Then
                        l = 4
                        B = 0.03524
                        E = -0.06831
                        c0 = 0.01055
                        a0 = 4
                    ElseIf n = 1 Then
                        l = 6
                        B = 0.01502
                        E = -0.02964
                        c0 = 0.00302
                        a0 = 6
                    ElseIf n = 2 Then
                        l = 8
                        B = 0.00833
                        E = -0.01653
                        c0 = 0.00126
                        a0 = 8
                    Else
                        l = 12
                        B = 0.00366
                        E = -0.00731
                        c0 = 0.00037
                        a0 = 12
                    End If
                    ' "####" prints the support count as a plain integer, such as 6.
                    .InsertLineString("圆形沉井" & Format(l, "####") & "点支撑。", False)
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    .InsertString("两支点间的跨中弯矩为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    ' The coefficients use "###0.00000" because two decimals would hide them:
                    ' 0.00037 shows as 0.00037 instead of 0.00, and E keeps its sign, as in
                    ' -0.06831. The coefficient shown comes from the table above, while the result
                    ' BB comes from the file.
                    .InsertString("M中 = " & Format(B, "###0.00000") & "×3.14×" & Format(L1, "###0.00") & "×", False)
                    .InsertString(Format(L2, "###0.00") & "^2/4 = " & Format(BB, "###0.00") & " kN.m ", False)
                    .InsertLineString("", False)
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    .InsertString("支座处弯矩为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    .InsertString("M支 = " & Format(E, "###0.00000") & "×3.14×" & Format(L1, "###0.00") & "×", False)
                    .InsertString(Format(L2, "###0.00") & "^2/4 = " & Format(BB, "###0.00") & " kN.m ", False)
                    .InsertLineString("", False)
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    .InsertString("最大剪力为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    ' Vmax divides by a0, so the printed divisor is the support count, such as /8
                    ' for code 2.
                    .InsertString("Vmax = " & Format(L1, "###0.00") & "×3.14×" & Format(L2, "###0.00") & "/", False)
                    .InsertString(Format(a0, "####") & " = " & Format(BB, "###0.00") & " kN ", False)
                    .InsertLineString("", False)
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    .InsertString("最大扭矩为：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    ' The torsion line reuses the same three-field pattern as the two moments,
                    ' with c0 in front.
                    .InsertString("M扭 = " & Format(c0, "###0.00000") & "×3.14×" & Format(L1, "###0.00") & "×", False)
                    .InsertString(Format(L2, "###0.00") & "^2/4 = " & Format(BB, "###0.00") & " kN.m ", False)
                    .InsertLineString("", False)
                End If
            ElseIf Index = 4 Then
                ' Branch 4 shows two formula images and the symbol list, then four steps of stored
                ' values.
                .InsertLineString("沉井排水下沉时，其渗水量可按下式计算：", False)
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal401.bmp", 100, 100, True, False)
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal402.bmp", 100, 100, True, False)

                .InsertLineString("其中　Q  －　单位时间内的渗透水量(m^3/d)；", False)
                .InsertLineString("　　　K  －　土的渗透系数(m/d)；", False)
                .InsertLineString("　　　A  －　水渗流的截面积(m^2)；", False)
                .InsertLineString("　　　i  －　水力坡度.", False)
                .InsertLineString("", False)
                '水位差
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                Input(nFileNum, BB1)
                .InsertString("因此，沉井内外壁水位差为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("h' = " & Format(L1, "###0.00") & "-" & Format(L2, "###0.00") & "-", False)
                .InsertString(Format(BB, "###0.00") & "=", False)
                .InsertString(Format(BB1, "###0.00") & " m", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                '渗漏面积
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                .InsertString("水渗流的截面积为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("A = 3.14×(" & Format(L1, "###0.00") & "-2×" & Format(L2, "###0.00") & ")^2 / 4=", False)
                .InsertString(Format(BB, "###0.00") & " m^2", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                '水力坡度
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                .InsertString("水力坡度为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("i = " & Format(L1, "###0.00") & "/(" & Format(L1, "###0.00") & "+2×", False)
                .InsertString(Format(L2, "###0.00") & ") = ", False)
                .InsertString(Format(BB, "###0.00"), False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                '单位渗透量
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                Input(nFileNum, BB1)
                .InsertString("则，沉井渗水量为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("Q = " & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & "×", False)
                .InsertString(Format(BB, "###0.00") & "=", False)
                .InsertString(Format(BB1, "###0.00") & " m^3/d", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertLineString("所以得知沉井渗水量为" & Format(BB1, "###0.00") & "m^3/d", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
            ElseIf Index = 5 Then
                ' Branch 5 shows three formula images and the full symbol list, then reads the
                ' weight, buoyancy, three resistances and K in turn.
                .InsertLineString("沉井的下沉稳定性以下沉稳定系数 K 表示，可按下式验算:", False)
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal501.bmp", 100, 100, True, False)
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal502.bmp", 100, 100, True, False)
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal503.bmp", 100, 100, True, False)
                Call WriteS_U_D("其中　K  －　沉井下沉稳定系数，应小于1；", True, False)
                Call WriteS_U_D("　　　G  －　沉井的自重力；", True, False)
                Call WriteS_U_D("　　　B  －　地下水浮力，排水下沉，B=0，不排水下沉时总浮力的70%；", True, False)
                Call WriteS_U_D("　　　R&f&  －　沉井外壁有效摩擦力总和.", True, False)
                Call WriteS_U_D("　　　R&1&  －　刃脚踏面及斜面下土的支撑力.", True, False)
                Call WriteS_U_D("　　　D&0&  －　沉井的平均直径.", True, False)
                Call WriteS_U_D("　　　C   －　刃脚踏面宽度；", True, False)
                Call WriteS_U_D("　　　n   －　刃脚斜面与井内土体接触面的水平投影宽度；", True, False)
                Call WriteS_U_D("　　　R&2&  －　沉井内部隔墙和底梁下土的支撑力；", True, False)
                Call WriteS_U_D("　　　A&1&  －　隔墙和底梁的总支撑面积；", True, False)
                Call WriteS_U_D("　　　f&u&  －　土的极限承载力。", True, False)
                .InsertLineString("", False)
                '自重力
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                .InsertString("所以有，沉井的自重力为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("G = " & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & "=", False)
                .InsertString(Format(BB, "###0.00") & "kN", False)
                .InsertLineString("", False)
                ' Undrained (0) reads three more fields for B = 0.7×1.0×L1×L2. Drained reads none
                ' and prints B = 0, so the file must hold that triple only for mode 0.
                Input(nFileNum, times1) '下沉方式
                If times1 = 0 Then
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    .InsertLineString("采用不排水下沉，需要考虑地下水的浮力：", False)
                    Call WriteSpace(16, False)
                    .InsertString(" B = 0.7ρgV = 0.7×1.0×" & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & "=", False)
                    .InsertLineString(Format(BB, "###0.00") & "kN.", False)
                Else
                    .InsertLineString("采用排水下沉，不需要考虑地下水的浮力：", False)
                    Call WriteSpace(16, False)
                    .InsertLineString(" B = 0", False)
                End If
                ' The outer-wall friction reads four fields for Rf = 3.14×L1×L2×BB = BB1.
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                Input(nFileNum, BB1)
                .InsertString("沉井外壁摩擦力总和为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("Rf = 3.14×" & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & "×", False)
                .InsertString(Format(BB, "###0.00") & " = " & Format(BB1, "###0.00") & "kN", False)
                .InsertLineString("", False)
                ' The blade-tread support reads four fields in the same 3.14×a×b×c pattern; the
                ' slope soil is not counted.
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                Input(nFileNum, BB1)
                .InsertString("因沉井刃脚斜面土被掏空，不考虑斜面土的支承力，刃脚踏面支承力为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("R1 = 3.14×" & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & "×", False)
                .InsertString(Format(BB, "###0.00") & " = " & Format(BB1, "###0.00") & "kN", False)
                .InsertLineString("", False)

                ' The support from partitions and bottom beams reads three fields for R2 = L1×L2 =
                ' BB.
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                .InsertString("沉井隔墙和底梁支承力为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("R2 = " & Format(L1, "###0.00") & "×" & Format(L2, "###0.00"), False)
                .InsertString(" = " & Format(BB, "###0.00") & "kN", False)
                .InsertLineString("", False)

                ' K = (G − B)/(Rf + R1 + R2) reads six fields; angle and angle1 are reused here
                ' for R2 and K.
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                Input(nFileNum, BB1)
                Input(nFileNum, angle)
                Input(nFileNum, angle1) '下沉稳定系数
                .InsertString("则下沉稳定系数为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("K = (" & Format(L1, "###0.00") & "-" & Format(L2, "###0.00"), False)
                .InsertString(") / (" & Format(BB, "###0.00") & "+" & Format(BB1, "###0.00") & "+", False)
                .InsertString(Format(angle, "###0.00") & ") = " & Format(angle1, "###0.00"), False)
                .InsertLineString("", False)
                ' Flag 1 writes the stable verdict. Any other value writes the unstable verdict
                ' with different WriteW arguments and sets the shared gblnOpt to False, recording
                ' the failed check outside this class.
                Input(nFileNum, times1) '下沉系数
                If times1 = 1 Then
                    WriteW("下沉稳定系数 K < 1.0，沉井在自重下能够稳定。", True, True, False)
                Else
                    WriteW("下沉稳定系数 K > 1.0，沉井在自重下不能够稳定。", False, True, True)
                    gblnOpt = False
                End If
            ElseIf Index = 6 Then
            ElseIf Index = 7 Then
                ' Branch 7 reads the backfill flag again, and it selects both the formula image
                ' and whether the friction fields exist.
                Input(nFileNum, lngN) '是否有回填土
                If lngN = 0 Then
                    .InsertLineString("沉井外未回填土，其抗浮系数按下式验算：", False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal701.bmp", 100, 100, True, False)
                    Call WriteS_U_D("其中　K  －　抗浮系数；", True, False)
                    Call WriteS_U_D("　　　G  －　沉井的自重力；", True, False)
                    Call WriteS_U_D("　　　F  －　地下水向上的浮力。", True, False)
                Else
                    .InsertLineString("沉井外已回填土，其抗浮系数按下式验算：", False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath & "bmp\ChenJingCal702.bmp", 100, 100, True, False)
                    Call WriteS_U_D("其中　K  －　抗浮系数；", True, False)
                    Call WriteS_U_D("　　　G  －　沉井的自重力；", True, False)
                    Call WriteS_U_D("　　　f  －　井壁与侧面土反摩擦力；", True, False)
                    Call WriteS_U_D("　　　F  －　地下水向上的浮力。", True, False)
                End If
                .InsertLineString("", False)
                ' The weight G is printed across two groups of reads without a line break. First
                ' comes the wall term 3.14×(depth − sealing)×D×t×density, then the sealing-slab
                ' term and the total.
                Input(nFileNum, L1) '井深
                Input(nFileNum, L2) '混凝土厚度
                Input(nFileNum, BB) '沉井外径
                Input(nFileNum, BB1) '壁厚
                Input(nFileNum, i) '混凝土密度
                .InsertString("所以可得，沉井自重为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("G = 3.14×(" & Format(L1, "###0.00") & "-" & Format(L2, "###0.00") & ")×", False)
                .InsertString(Format(BB, "###0.00") & "×" & Format(BB1, "###0.00") & "×" & Format(i, "###0.00"), False)

                ' The second group of five continues the same line: 3.14/4×(a − b)^2×c×d and then
                ' the total weight in i.
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                Input(nFileNum, BB1)
                Input(nFileNum, i)
                .InsertString(" + 3.14/4×(" & Format(L1, "###0.00") & "-" & Format(L2, "###0.00") & ")^2×", False)
                .InsertString(Format(BB, "###0.00") & "×" & Format(BB1, "###0.00") & " = ", False)
                .InsertString(Format(i, "###0.00") & "kN", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                ' The four friction fields must be present only for a backfilled caisson; for flag
                ' 0 none are read.
                If lngN = 0 Then
                    .InsertLineString("沉井外未回填土，不计算抗浮的井壁与侧面土反摩擦力的作用。", False)
                Else
                    Input(nFileNum, L1)
                    Input(nFileNum, L2)
                    Input(nFileNum, BB)
                    Input(nFileNum, BB1)
                    .InsertLineString("沉井外已回填土，考虑抗浮的井壁与侧面土反摩擦力的作用。", False)
                    .InsertLineString("井壁与侧面土反摩擦力为：", False)
                    Call WriteSpace(16, False)
                    .InsertString("f = 3.14×" & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & "×", False)
                    .InsertString(Format(BB, "###0.00") & " = ", False)
                    .InsertString(Format(BB1, "###0.00") & "kN", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)
                ' The buoyancy reads five fields for F = 3.14/4×L1^2×L2×(BB − BB1) = i.
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                Input(nFileNum, BB1)
                Input(nFileNum, i)
                .InsertString("地下水向上浮力为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("F = 3.14/4×" & Format(L1, "###0.00") & "^2×" & Format(L2, "###0.00") & "×(", False)
                .InsertString(Format(BB, "###0.00") & "-" & Format(BB1, "###0.00") & ") = ", False)
                .InsertString(Format(i, "###0.00") & "kN", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                ' The anti-flotation coefficient reads three fields for K = L1/L2 = BB.
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                .InsertString("则抗浮系数为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("K = " & Format(L1, "###0.00") & "/" & Format(L2, "###0.00") & " = ", False)
                .InsertString(Format(BB, "###0.00"), False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                ' The verdict flag and its threshold are both read, so the threshold shown comes
                ' from the file, not from here. Flag 0 prints unstable and any other value prints
                ' stable.
                Input(nFileNum, times1)
                Input(nFileNum, L1)
                If times1 = 0 Then
                    .InsertLineString("抗浮系数系数 K<" & Format(L1, "###0.00") & "，沉井抗浮不稳定。", False)
                Else
                    .InsertLineString("抗浮系数系数 K>" & Format(L1, "###0.00") & "，故知沉井抗浮稳定。", False)
                End If
                .InsertLineString("", False)
                .InsertLineString("", False)
            ElseIf Index = 8 Then
                '承载力验算
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                Input(nFileNum, BB1)
                Input(nFileNum, i)
                .InsertString("沉井自重力及上部和井内附加荷载重为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("G + F = " & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & "+", False)
                .InsertString(Format(BB, "###0.00") & "+" & Format(BB1, "###0.00") & "=", False)
                .InsertLineString(Format(i, "###0.00") & "kN", False)
                .InsertLineString("", False)
                ' Seven fields fill two lines: bearing f = L1×L2 = BB, then wall friction T =
                ' 3.14×BB1×i×Q = H.
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                Input(nFileNum, BB1)
                Input(nFileNum, i)
                Input(nFileNum, Q)
                Input(nFileNum, H)
                .InsertString("沉井底面基础承载为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("f = " & Format(L1, "###0.00") & "×" & Format(L2, "###0.00") & " = ", False)
                .InsertLineString(Format(BB, "###0.00") & "kN", False)
                .InsertLineString("", False)
                .InsertString("沉井壁总摩擦力为：", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)
                .InsertString("T = 3.14×" & Format(BB1, "###0.00") & "×" & Format(i, "###0.00") & "×" & Format(Q, "###0.00"), False)
                .InsertLineString(" = " & Format(H, "###0.00") & " kN ", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                ' The bearing coefficient reads three fields for K = L1/L2 = BB.
                Input(nFileNum, L1)
                Input(nFileNum, L2)
                Input(nFileNum, BB)
                .InsertString("沉井地基承载系数 K = " & Format(L1, "###0.00") & "/" & Format(L2, "###0.00") & " = ", False)
                .InsertLineString(Format(BB, "###0.00"), False)
                .InsertLineString("", False)
                ' Flag 1 prints K < 1.0 as satisfied and other values print not satisfied. The
                ' sentence uses InsertString, so its line is closed by the blank line written
                ' after the If chain.
                Input(nFileNum, times1)
                If times1 = 1 Then
                    .InsertString("承载系数 K < 1.0 ，满足承载力要求！ ", False)
                Else
                    .InsertString("承载系数 K > 1.0 ，不满足承载力要求！ ", False)
                End If
            ElseIf Index = 0 Then

            End If
            ' Closes whatever line the last branch left open and separates the calculation section
            ' from anything written afterwards.
            .InsertLineString("", False)
        End With
    End Sub

End Class
