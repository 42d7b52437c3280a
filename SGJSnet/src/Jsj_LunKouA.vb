''' <summary>
''' Writes the calculation book for a double-row wheel-buckle steel-tube scaffold into the rich-text
''' box frmTestMyControl.MyRechTxt1, replaying numbers that were computed elsewhere and saved in a
''' sequential text file. WriteJiSuanShu prints the title, then Write_Jing_Book opens strWork &amp;
''' "CAL_XXXX.DAT" and passes the same file number to one section method after another. Each section
''' pulls its values with Input in exactly the order the file stores them, and mixes them with fixed
''' Chinese text, formula bitmaps and sub- or superscripts. Every failing check sets the shared flag
''' gblnOpt to False, and the closing "meets requirements" sentence is written only while that flag
''' stays True. The fields NGk and NQk carry the dead and live axial loads from WriteLoad to
''' WriteBaseForce, and NumBigPole carries the transverse-bar layout from WriteBasicValue to the
''' wall-tie sketch choice, so those sections must run in that order.
''' </summary>
Public Class Jsj_LunKouA
    Inherits ClsBK

    ''' <summary>
    ''' Standard dead-load and live-load axial forces on one pole, in kN. WriteLoad copies them from
    ''' the file and WriteBaseForce adds them to get the foundation pressure. Both stay 0 until
    ''' WriteLoad has run, so calling WriteBaseForce first would print a zero pressure and a pass.
    ''' </summary>
    Private NGk, NQk As Double
    ''' <summary>
    ''' Inserts formula and sketch bitmaps from strPath &amp; "BMP\" into the text. Through
    ''' InsertLaDing it also inserts a symbol chosen by index: 1 in the unloading formulas, 5 before
    ''' a stability factor, 6 before a stress and 7 before a slenderness ratio.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    ''' <summary>
    ''' In this class it is used only to turn a stored tube-type index into display text through
    ''' GetSteelTubeTypeLK.
    ''' </summary>
    Private yFunc As New Jsj_Function
    ''' <summary>
    ''' Selects the wall-tie sketch. A value of 0 picks the *_1 bitmap, and any other value chooses
    ''' between the *_2 and *_3 bitmaps according to NumBigPole.
    ''' </summary>
    Private IndexLian As Integer

    ''' <summary>
    ''' Number of extra transverse bars between main nodes, copied from the basic parameters. The
    ''' printed text covers 0 to 3. A value of exactly 1 switches the wall-tie sketch to the *_3
    ''' bitmap when IndexLian is not 0.
    ''' </summary>
    Private NumBigPole As Integer


    ''' <summary>
    ''' Entry point for the whole book. The title must be written before Write_Jing_Book because
    ''' both append to the same rich-text box in call order. strPath is the folder that holds the
    ''' BMP subfolder. strWork is joined directly to the data file name, so it has to end with a
    ''' path separator for the name to be valid.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        '计算总结
        If gblnOpt = True Then WriteW("建筑施工轮扣式钢管脚手架计算满足要求！", True, True, True)
        ' Releases the image helper after the last section has inserted its bitmaps.
        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' Writes the book heading, then the version subtitle in green, then restores default
    ''' formatting so the first section does not inherit the colour.
    ''' </summary>
    Private Sub JSS_Title()
        Dim c = frmTestMyControl.MyRechTxt1
        '书的标题
        WriteT1("建筑施工轮扣式钢管脚手架计算书", False)
        Call SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        Call SetDefault(False)
        c = Nothing
    End Sub

    '轮扣式脚手架计算书的各部分
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        ' Runs the sections in file order. Every section first reads a leading title string and
        ' then its own values. Reordering the calls below, or adding or removing an Input
        ' anywhere, shifts every later read: the book then prints wrong numbers or fails with a
        ' conversion error on a mismatched field.
        Dim nFileNum As Integer
        ' Data file produced by the calculation step. strWork is prepended without adding a
        ' separator.
        Dim sTemp2 As String = strWork & "CAL_XXXX.DAT"

        ' FreeFile returns a file number not currently in use, so this open does not collide with
        ' other files the program holds. If the data file is missing, FileOpen raises an error
        ' after the title has already been written.
        nFileNum = FreeFile()
        FileOpen(nFileNum, sTemp2, OpenMode.Input)

        ' Used to write each numbered section heading between SetHead_2 and SetDefault, so the
        ' heading style is switched on for one line and then off again.
        Dim CallRich = frmTestMyControl.MyRechTxt1

        '计算参数
        Call WriteBasicValue(nFileNum, strPath)
        '横向水平杆的计算
        Call SetHead_2(False) : CallRich.InsertLineString("一、横向水平杆的计算:", False) : Call SetDefault(False)
        ' Section one covers the transverse bars. The file stores them before the span bars and
        ' the longitudinal bars, and the printed numbering follows that storage order.
        Call CalSmallPole2(nFileNum, strPath)

        '计算跨间水平杆
        Call SetHead_2(False) : CallRich.InsertLineString("二、跨间水平杆的计算:", False) : Call SetDefault(False)
        Call CalSmallPoleKuan(nFileNum, strPath)

        '计算纵向水平杆
        Call SetHead_2(False) : CallRich.InsertLineString("三、纵向水平杆的计算:", False) : Call SetDefault(False)
        Call CalBigPole2(nFileNum, strPath)

        '轮扣节点连接盘抗剪承载力
        Call SetHead_2(False) : CallRich.InsertLineString("四、轮扣节点连接盘抗剪承载力的计算:", False) : Call SetDefault(False)
        ' The connection-disc section reads its own load-sharing count from the file instead of
        ' reusing the bar sections' values.
        Call WriteKouJian_FF(nFileNum, strPath)

        '作用于脚手架上的荷载
        Call SetHead_2(False) : CallRich.InsertLineString("五、脚手架荷载标准值:", False) : Call SetDefault(False)
        ' WriteLoad must run before WriteBaseForce because it stores NGk and NQk.
        Call WriteLoad(nFileNum, strPath)

        '立杆的稳定性计算
        Call SetHead_2(False) : CallRich.InsertLineString("六、立杆的稳定性计算:", False) : Call SetDefault(False)
        ' When yFuncTestAccount returns True for either test-account flag, sections six to nine
        ' are left out and the file is closed with their records unread. Otherwise all four run in
        ' this fixed order.
        If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
            Call WritePoleStability(nFileNum, strPath)

            '最大搭设高度的计算
            Call SetHead_2(False) : CallRich.InsertLineString("七、最大搭设高度的计算:", False) : Call SetDefault(False)
            Call WriteMaxHigh(nFileNum, strPath)

            '连墙件的计算
            Call SetHead_2(False) : CallRich.InsertLineString("八、连墙件的计算:", False) : Call SetDefault(False)
            Call WriteLianWall(nFileNum, strPath)

            '立杆的地基承载力计算
            Call SetHead_2(False) : CallRich.InsertLineString("九、立杆的地基承载力计算:", False) : Call SetDefault(False)
            Call WriteBaseForce(nFileNum, strPath)
            CallRich = Nothing
        End If

        ' FileClose takes an array of file numbers, so the single number is wrapped in a
        ' one-element array. The close runs on both branches of the account check above.
        Dim FileNums(0) As Integer
        FileNums(0) = nFileNum
        FileSystem.FileClose(FileNums)
    End Sub


    '计算参数
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reads and prints the general parameters. Several values are read into scratch variables
        ' only to keep the file position aligned, and are overwritten before anything prints them.
        Dim nTemp As Single, nTemp2 As Single, nTemp3 As Single, nTemp4 As Single, nTemp5 As Single
        Dim sTemp As String = ""

        Dim nLi, nSt_Li As Integer

        ' 总标题
        Input(nFileNum, sTemp)
        ' 钢材的抗拉、抗压和抗弯强度设计值
        Input(nFileNum, fSteelT_Str300)
        ' fSteelT_Strength is later printed as the bending-stress limit in the verdicts of all
        ' three bar sections. The value read just before it goes into fSteelT_Str300, which this
        ' class never prints.
        Input(nFileNum, fSteelT_Strength)

        ' nMark_GuiFan is set to 0 right here, so the factors fall to 1.2 for dead load and 1.4
        ' for live load. WriteLianWall tests the same variable later and, with 0, prints the
        ' capacity formulas divided by γ0.
        nMark_GuiFan = 0
        If nMark_GuiFan = 2 Then
            gfDeadL_XiShu = 1.3 : gfLiveL_XiShu = 1.5 '永久荷载分项系数,活载分项系数;
        Else
            gfDeadL_XiShu = 1.2 : gfLiveL_XiShu = 1.4 '永久荷载分项系数,活载分项系数;
        End If

        Dim CalRich = frmTestMyControl.MyRechTxt1

        Call SetHead_2(False) : CalRich.InsertLineString("依据规范:", False) : Call SetDefault(False)
        CalRich.InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
        CalRich.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
        CalRich.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
        CalRich.InsertLineString("《钢结构设计标准》GB50017-2017", False)
        CalRich.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
        CalRich.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        CalRich.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
        ' These three code references are looked up by identifier through yGuifan rather than
        ' written as literal text like the lines above.
        Call WriteZWL(yGuifan("GB55023", False), True, False)
        Call WriteZWL(yGuifan("GB55006", False), True, False)
        Call WriteZWL(yGuifan("GB55005", False), True, False)

        Call SetHead_2(False) : CalRich.InsertLineString("计算参数:", False) : Call SetDefault(False)
        Call WriteSpace(32, False)
        ' Each bitmap comes from strPath & "BMP\". WriteSpace before it indents the picture, and
        ' SetDefault after it restores text formatting for the caption line.
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "2016.12.lun.J.bmp", 100, 100, True, False)
        Call SetDefault(False)
        CalRich.InsertLineString("                  图  轮扣式脚手架示意图", False)

        Call WriteSpace(32, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "2016.12.lun.J2.bmp", 100, 100, True, False)
        Call SetDefault(False)
        CalRich.InsertLineString("                  图  轮扣式脚手架正立面简图", False)

        '钢管强度折减系数
        Input(nFileNum, nTemp)
        ' Only the strength reduction factor is read here; the 205 N/mm² figures are fixed text.
        ' Format "###0.00" keeps two decimals, so 0.9 prints as 0.90.
        CalRich.InsertString("轮扣式脚手架立杆钢管强度为205N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("，水平杆钢管强度为205.0 N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("，钢管强度折减系数取" & Format(nTemp, "###0.00") & "。", False)
        CalRich.InsertLineString("", False)

        ' 搭设高度
        CalRich.InsertString("双排脚手架", False)
        ' The erection height is shown with one decimal, so 24 prints as 24.0.
        Input(nFileNum, nTemp4)
        CalRich.InsertString("搭设高度" & Format(nTemp4, "###0.0") & "米，", False)
        ' This value and the next are read only to move past two fields. nTemp2 is overwritten by
        ' the following read, and nTemp is not used again in this method.
        Input(nFileNum, nTemp2)
        Input(nFileNum, nTemp)
        CalRich.InsertLineString("", False)
        ' The four geometry values arrive in a fixed order: longitudinal spacing, transverse
        ' spacing, distance to the structure, then step height.
        Input(nFileNum, nTemp2)
        ' 立杆纵距,立杆横距,内排架距离结构,步距
        CalRich.InsertString("立杆的纵距" & Format(nTemp2, "###0.00") & "米，", False)
        Input(nFileNum, nTemp2)
        CalRich.InsertString("立杆的横距" & Format(nTemp2, "###0.00") & "米，", False)

        Input(nFileNum, nTemp2)
        CalRich.InsertString("内排架距离结构" & Format(nTemp2, "###0.00") & "米，", False)
        Input(nFileNum, nTemp2)
        CalRich.InsertLineString("脚手架步距" & Format(nTemp2, "###0.00") & "米。", False)

        ' Tube types are stored as indexes. The second argument of GetSteelTubeTypeLK is 0 for the
        ' vertical pole and 1 for every horizontal bar type.
        Input(nFileNum, nLi)
        sTemp = yFunc.GetSteelTubeTypeLK(nLi, 0)
        CalRich.InsertLineString("立杆钢管类型选择：" & sTemp & ";", False)
        Input(nFileNum, nLi)
        sTemp = yFunc.GetSteelTubeTypeLK(nLi, 1)
        CalRich.InsertLineString("横向水平杆钢管类型选择：" & sTemp & ";", False)


        Input(nFileNum, nLi)
        sTemp = yFunc.GetSteelTubeTypeLK(nLi, 1)
        CalRich.InsertLineString("纵向水平杆钢管类型选择：" & sTemp & ";", False)

        Input(nFileNum, nLi)
        sTemp = yFunc.GetSteelTubeTypeLK(nLi, 1)
        CalRich.InsertLineString("横向跨间水平杆钢管类型选择：" & sTemp & ";", False)

        ' The first value goes into nLi and is discarded when nLi is reused. The next two are the
        ' vertical and horizontal spacings printed immediately after.
        Input(nFileNum, nLi)
        Input(nFileNum, nTemp2)
        CalRich.InsertString("竖向间距" & Format(nTemp2, "###0.00") & "米，", False)
        Input(nFileNum, nTemp2)
        CalRich.InsertLineString("水平间距" & Format(nTemp2, "###0.00") & "米。", False)
        ' 施工活载,同时考虑的层数
        Input(nFileNum, nTemp2)
        ' The layer count is formatted with "#". That pattern prints 2 as 2 but prints nothing for
        ' 0, which would leave the sentence without a number.
        Input(nFileNum, nLi)
        CalRich.InsertString("施工活荷载为" & Format(nTemp2, "###0.0") & "kN/m", False) : Call WriteUpNote("2", False) : CalRich.InsertLineString("，同时考虑" & Format(nLi, "#") & "层施工。", False)
        ' 脚手板类型,荷载,铺设的层数;
        Input(nFileNum, nLi)
        Input(nFileNum, nTemp2)
        Input(nFileNum, nSt_Li)
        If nLi = 0 Then
            CalRich.InsertString("脚手板采用冲压钢板，", False)
        ElseIf nLi = 1 Then
            CalRich.InsertString("脚手板采用竹串片，", False)
        ElseIf nLi = 2 Then
            CalRich.InsertString("脚手板采用木板，", False)
        Else
            CalRich.InsertString("脚手板采用竹笆片，", False)
        End If
        CalRich.InsertString("荷载为" & Format(nTemp2, "###0.00") & "kN/m", False) : Call WriteUpNote("2", False) : CalRich.InsertLineString("，按照铺设" & Format(nSt_Li, "#") & "层计算。", False)

        '栏杆
        Input(nFileNum, nLi) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3)
        ' Railings use the same type codes and fallback as the boards. The two loads read with the
        ' code are the railing load per metre and the safety-net load; the net load is printed
        ' with four decimals.
        If nLi = 0 Then
            CalRich.InsertString("栏杆采用冲压钢板，", False)
        ElseIf nLi = 1 Then
            CalRich.InsertString("栏杆采用竹串片，", False)
        ElseIf nLi = 2 Then
            CalRich.InsertString("栏杆采用木板，", False)
        Else
            CalRich.InsertString("栏杆采用竹笆片，", False)
        End If
        CalRich.InsertString("荷载为" & Format(nTemp2, "###0.00") & "kN/m", False) : CalRich.InsertString("，安全网荷载取" & Format(nTemp3, "###0.0000") & "kN/m", False) : Call WriteUpNote("2", False) : CalRich.InsertLineString("。", False)

        ' 脚手架跨内是否设置横向水平杆的信息
        Input(nFileNum, nSt_Li) : NumBigPole = nSt_Li
        ' The count is copied into NumBigPole before this branch so the wall-tie section can
        ' choose its sketch. Any value above 2 is described as three extra bars.
        If nSt_Li = 0 Then
            CalRich.InsertString("脚手板下横向水平杆全部在主结点。", False)
        ElseIf nSt_Li = 1 Then
            CalRich.InsertString("脚手板下主结点跨间增加一根横向水平杆。", False)
        ElseIf nSt_Li = 2 Then
            CalRich.InsertString("脚手板下主结点跨间增加两根横向水平杆。", False)
        Else
            CalRich.InsertString("脚手板下主结点跨间增加三根横向水平杆。", False)
        End If
        CalRich.InsertLineString("", False)

        ' Wind inputs, in order: basic pressure, height variation factor, shape factor.
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        CalRich.InsertString("基本风压" & Format(nTemp2, "###0.00") & "kN/m", False) : Call WriteUpNote("2", False) : CalRich.InsertString("，高度变化系数" & Format(nTemp3, "###0.0000"), False) : CalRich.InsertLineString("，体型系数" & Format(nTemp5, "###0.0000") & "。", False)

        ' Foundation inputs, in order: characteristic bearing value (no decimals), spread base
        ' area (three decimals), adjustment factor. WriteBaseForce reads its own copies later
        ' instead of reusing these.
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        CalRich.InsertString("地基承载力特征值" & Format(nTemp2, "###0") & "kN/m", False) : Call WriteUpNote("2", False) : CalRich.InsertString("，基础底面扩展面积" & Format(nTemp3, "###0.000") & "m", False) : Call WriteUpNote("2", False) : CalRich.InsertLineString("，地基承载力调整系数" & Format(nTemp5, "###0.00") & "。", False)


        ' Codes 2 and 3 are followed by five more fields that this summary does not print. They
        ' must still be read so the next section starts on its own title string.
        Input(nFileNum, nLi)
        If nLi = 2 Or nLi = 3 Then
            Input(nFileNum, nLi) : Input(nFileNum, nSt_Li)
            Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        End If

        ' In strings passed to WriteZWL_U_D, WriteZW_U_D and WriteW, text between # marks does
        ' what WriteUpNote does elsewhere (m#2#, D#4#). Text between & marks does what
        ' WriteDownNote does (N&G1&).
        Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        CalRich = Nothing
    End Sub


    '大横杆(纵向水平杆)的计算
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The longitudinal bar is treated as a three-span continuous beam loaded by the span-bar
        ' reactions. DiZuoHeZai_Mark selects the load layout and controls the load divisor, the
        ' sketch, the formula bitmaps and the moment and deflection coefficients. The
        ' concentrated-load terms appear only when it is 1, 2 or 3.
        Dim nTemp5 As Single, nTemp6 As Single, nTemp2 As Single, nTemp3 As Single, nTemp4 As Single
        Dim sTemp As String = ""
        Dim DiZuoHeZai_Mark, FF_Mark As Integer

        ' The section title string is read and not printed, because Write_Jing_Book already wrote
        ' the heading.
        Input(nFileNum, sTemp)
        ' 集中荷载下或跨中的类型 
        Input(nFileNum, DiZuoHeZai_Mark)
        Dim CalRich = frmTestMyControl.MyRechTxt1

        CalRich.InsertLineString("纵向水平杆按照三跨连续梁进行强度和挠度计算，", False)
        CalRich.InsertString("用跨间水平杆承插盘处的最大反力计算值，", False)
        CalRich.InsertLineString("在最不利荷载布置下计算纵向水平杆的最大弯矩和变形。", False)
        Call WriteT3("1.荷载值计算", False)

        '计算的荷载
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        ' Each load line prints factors read from the file followed by a result also read from the
        ' file. Nothing is recalculated here, so the shown result matches the shown factors only
        ' as far as the file was written that way.
        CalRich.InsertString("跨间水平杆的自重标准值  ", False) : CalRich.InsertString("P", False) : Call WriteDownNote("1", False)
        CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5)
        CalRich.InsertString("脚手板的荷载标准值  ", False) : CalRich.InsertString("P", False) : Call WriteDownNote("2", False)
        ' The divisor is the layout code plus one: code 1 prints /2, code 2 prints /3 and code 3
        ' prints /4.
        CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp4, "###0.000") & "/", False) : CalRich.InsertString(Format(DiZuoHeZai_Mark + 1, "###0"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5)
        CalRich.InsertString("      活荷载标准值  ", False) : CalRich.InsertString("Q", False)
        CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp4, "###0.000") & "/", False) : CalRich.InsertString(Format(DiZuoHeZai_Mark + 1, "###0"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5)
        CalRich.InsertString("      荷载的计算值  ", False) : CalRich.InsertString("P", False)
        ' Design value: the two dead parts are multiplied by gfDeadL_XiShu and the live part by
        ' gfLiveL_XiShu, then the sum is halved as printed. With 1.2 and 1.4 and inputs 0.04, 0.25
        ' and 0.9, the bracket is 0.048+0.3+1.26=1.608 and the half is 0.804.
        CalRich.InsertString("=(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp2, "###0.000") & "+", False) : CalRich.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp3, "###0.000") & "+", False) : CalRich.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(nTemp4, "###0.000"), False) : CalRich.InsertLineString(")/2=" & Format(nTemp5, "###0.000") & "kN", False)

        Call WriteSpace(16, False)
        ' Code 1 and any code outside 1 to 3 share the CAL_7_A sketch. Codes 2 and 3 each have
        ' their own sketch.
        If DiZuoHeZai_Mark = 1 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_7_A.BMP", 100, 100, True, False)
        ElseIf DiZuoHeZai_Mark = 2 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_2_A.BMP", 100, 100, True, False)
        ElseIf DiZuoHeZai_Mark = 3 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_2_B.BMP", 100, 100, True, False)
        Else
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_7_A.BMP", 100, 100, True, False)
        End If
        Call SetDefault(False)
        Call WriteSpace(24, False) : CalRich.InsertLineString("纵向水平杆计算简图", False)


        '大横杆的计算
        Call WriteT3("2.抗弯强度计算", False)

        CalRich.InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
        CalRich.InsertLineString("均布荷载最大弯矩计算公式如下:", False)
        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_4_1.BMP", 100, 100, True, False)
        Call SetDefault(False)
        CalRich.InsertLineString("集中荷载最大弯矩计算公式如下:", False)
        Call WriteSpace(16, False)

        ' Unlike the sketch above, there is no fallback here. A code outside 1 to 3 inserts no
        ' concentrated-load formula image.
        If DiZuoHeZai_Mark = 1 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_7_5.BMP", 100, 100, True, False)
        ElseIf DiZuoHeZai_Mark = 2 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_2_5.BMP", 100, 100, True, False)
        ElseIf DiZuoHeZai_Mark = 3 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_2_7.BMP", 100, 100, True, False)
        End If
        Call SetDefault(False)

        ' 最大弯矩
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5)
        ' M adds 0.08 q l² for the bar's own weight to a concentrated term whose coefficient
        ' follows the code: 0.175 for 1, 0.267 for 2, 0.417 for 3, and no term otherwise. The same
        ' span nTemp3 appears in both terms, and the total nTemp5 is taken from the file.
        CalRich.InsertString("    M=0.08×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp2, "###0.000") & ")×", False) : CalRich.InsertString(Format(nTemp3, "###0.000"), False) : Call WriteUpNote("2", False)
        If DiZuoHeZai_Mark = 1 Then
            CalRich.InsertString("+0.175×" & Format(nTemp4, "###0.000") & "×" & Format(nTemp3, "###0.000"), False)
        ElseIf DiZuoHeZai_Mark = 2 Then
            CalRich.InsertString("+0.267×" & Format(nTemp4, "###0.000") & "×" & Format(nTemp3, "###0.000"), False)
        ElseIf DiZuoHeZai_Mark = 3 Then
            CalRich.InsertString("+0.417×" & Format(nTemp4, "###0.000") & "×" & Format(nTemp3, "###0.000"), False)
        End If
        CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN.m", False)

        '大横杆的强度
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        ' Stress is M×10⁶/W, with M in kN·m and W in mm³, giving N/mm². For example, 0.5 kN·m over
        ' 4490 mm³ prints as 111.359.
        CalRich.InsertString("σ=" & Format(nTemp2, "###0.000") & "×10", False) : Call WriteUpNote("6", False) : CalRich.InsertString("/" & Format(nTemp3, "###0.0"), False) : CalRich.InsertString("=" & Format(nTemp5, "###0.000") & "N/mm", False) : Call WriteUpNote("2", False)
        CalRich.InsertLineString("", False)
        ' The verdict is a flag in the file. 1 prints the pass line; any other value prints the
        ' fail line and clears gblnOpt.
        Input(nFileNum, FF_Mark)
        If FF_Mark = 1 Then
            WriteW("纵向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        CalRich.InsertLineString("", False)

        '大横杆的挠度
        Call SetDefault(False) : Call WriteT3("3.挠度计算", False)

        CalRich.InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
        CalRich.InsertLineString("均布荷载最大挠度计算公式如下:", False)
        Call WriteSpace(4, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_4_2.BMP", 100, 100, True, False)
        Call SetDefault(False)
        CalRich.InsertLineString("集中荷载最大挠度计算公式如下:", False)
        Call WriteSpace(4, False)
        If DiZuoHeZai_Mark = 1 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_7_6.BMP", 100, 100, True, False)
        ElseIf DiZuoHeZai_Mark = 2 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_2_6.BMP", 100, 100, True, False)
        ElseIf DiZuoHeZai_Mark = 3 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_2_8.BMP", 100, 100, True, False)
        End If
        Call SetDefault(False)


        '自重均布荷载引起的挠度
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5) : Input(nFileNum, nTemp6)
        ' V1 = 0.677 q l⁴/(100 E I). E is printed as a mantissa followed by ×10⁵, so a stored 2.06
        ' shows as 2.06×10⁵.
        CalRich.InsertLineString("纵向水平杆自重均布荷载引起的最大挠度", False) : CalRich.InsertString("    V", False) : Call WriteDownNote("1", False)
        CalRich.InsertString("=0.677×" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.00"), False) : Call WriteUpNote("4", False) : CalRich.InsertString("/(100×" & Format(nTemp4, "###0.000") & "×10", False) : Call WriteUpNote("5", False)
        CalRich.InsertString("×" & Format(nTemp5, "###0.000") & ")", False) : CalRich.InsertLineString("=" & Format(nTemp6, "###0.00") & "mm", False)

        '集中荷载标准值
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp6)
        CalRich.InsertString("集中荷载标准值", False) : CalRich.InsertString(" P", False) : CalRich.InsertString("=(" & Format(nTemp2, "###0.000") & "+", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "+", False) : CalRich.InsertString(Format(nTemp4, "###0.000"), False) : CalRich.InsertLineString(")/2=" & Format(nTemp6, "###0.000") & "kN", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5) : Input(nFileNum, nTemp6)
        CalRich.InsertString("集中荷载标准值最不利分配引起的最大挠度", False) : CalRich.InsertLineString("", False)
        CalRich.InsertString("    V", False) : Call WriteDownNote("2", False)
        ' Concentrated-load deflection coefficients by code are 1.146, 1.883 and 3.029. For a code
        ' outside 1 to 3, the coefficient and the first factor are left out, but the rest of the
        ' expression is still printed.
        If DiZuoHeZai_Mark = 1 Then
            CalRich.InsertString("=1.146×" & Format(nTemp2, "###0.000") & "×", False)
        ElseIf DiZuoHeZai_Mark = 2 Then
            CalRich.InsertString("=1.883×" & Format(nTemp2, "###0.000") & "×", False)
        ElseIf DiZuoHeZai_Mark = 3 Then
            CalRich.InsertString("=3.029×" & Format(nTemp2, "###0.000") & "×", False)
        End If
        CalRich.InsertString(Format(nTemp3, "###0.00"), False) : Call WriteUpNote("3", False) : CalRich.InsertString("/(100×" & Format(nTemp4, "###0.000") & "×10", False) : Call WriteUpNote("5", False)
        CalRich.InsertString("×" & Format(nTemp5, "###0.000") & ")", False) : CalRich.InsertLineString("=" & Format(nTemp6, "###0.00") & "mm", False)

        ' 最大挠度和
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp6)
        ' Three fields are read but only the total nTemp6 is printed. The first two are read only
        ' to move the file position forward.
        CalRich.InsertLineString("最大挠度和", False) : CalRich.InsertString("    V=V", False) : Call WriteDownNote("1", False) : CalRich.InsertString("+V", False) : Call WriteDownNote("2", False) : CalRich.InsertLineString("=" & Format(nTemp6, "###0.000") & "mm", False)

        ' 最大挠度比较
        Input(nFileNum, nTemp2) : Input(nFileNum, FF_Mark)
        ' nTemp2 is the span printed before "/150". The pass or fail decision itself is the flag
        ' read with it from the file.
        If FF_Mark = 1 Then
            WriteW("纵向水平杆的最大挠度小于" & Format(nTemp2, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向水平杆的最大挠度大于" & Format(nTemp2, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        Call SetDefault(False)
        CalRich = Nothing
    End Sub

    '小横杆(横向水平杆)的计算
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)

        ' The transverse bar is treated as a simple beam under uniform load. CalSmallPoleKuan
        ' reads the same sequence of fields in the same order, so a change to this record layout
        ' has to be made in both readers.
        Dim nTemp2 As Single, nTemp5 As Single, nTemp3 As Single, nTemp4 As Single, nTemp6 As Single
        Dim sTemp As String = ""
        Dim DiZuoHeZai_Mark, FF_Mark As Integer

        Input(nFileNum, sTemp)
        ' 集中荷载下或跨中的类型 
        Input(nFileNum, DiZuoHeZai_Mark)

        Dim CalRich = frmTestMyControl.MyRechTxt1
        '小横杆的计算
        CalRich.InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)
        CalRich.InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)
        Call WriteT3("1.均布荷载值计算", False)

        '计算的荷载
        Input(nFileNum, nTemp5)
        ' Self weight here is a single value in kN/m, whereas the longitudinal bar prints it as a
        ' product in kN.
        CalRich.InsertString("横向水平杆的自重标准值  ", False) : CalRich.InsertString("P", False) : Call WriteDownNote("1", False)
        CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN/m", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        CalRich.InsertString("脚手板的荷载标准值  ", False) : CalRich.InsertString("P", False) : Call WriteDownNote("2", False)
        ' Loads per metre are divided by the code plus one: code 0 prints /1 and code 1 prints /2.
        CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "/", False) : CalRich.InsertString(Format(DiZuoHeZai_Mark + 1, "###0"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN/m", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        CalRich.InsertString("      活荷载标准值  ", False) : CalRich.InsertString("Q", False)
        CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "/", False) : CalRich.InsertString(Format(DiZuoHeZai_Mark + 1, "###0"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN/m", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5)
        CalRich.InsertString("      荷载的计算值  ", False) : CalRich.InsertString("q", False)
        ' q = γG·g1 + γG·g2 + γQ·q, with no halving. With 1.2 and 1.4 and inputs 0.04, 0.35 and
        ' 0.9, this gives 0.048+0.42+1.26=1.728 kN/m.
        CalRich.InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp2, "###0.000") & "+", False) : CalRich.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp3, "###0.000") & "+", False) : CalRich.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(nTemp4, "###0.000"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN/m", False)

        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_1_A.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Call WriteSpace(24, False) : CalRich.InsertLineString("横向水平杆计算简图", False)

        '小横杆的计算
        Call WriteT3("2.抗弯强度计算", False)

        CalRich.InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
        CalRich.InsertLineString("计算公式如下:", False)
        Call WriteSpace(4, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_2_1.BMP", 100, 100, True, False)
        Call SetDefault(False)

        ' 最大弯矩
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        ' M = q l²/8 for a simple beam. For example, q of 3.2 kN/m over 0.9 m gives 0.324 kN·m.
        CalRich.InsertString("    M=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000"), False) : Call WriteUpNote("2", False) : CalRich.InsertString("/8", False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN.m", False)

        '小横杆的强度
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        ' Same unit change as the longitudinal bar: kN·m times 10⁶ divided by mm³.
        CalRich.InsertString("    σ=" & Format(nTemp2, "###0.000") & "×10", False) : Call WriteUpNote("6", False) : CalRich.InsertString("/" & Format(nTemp3, "###0.0"), False) : CalRich.InsertString("=" & Format(nTemp5, "###0.000") & "N/mm", False) : Call WriteUpNote("2", False)
        CalRich.InsertLineString("", False)
        Input(nFileNum, FF_Mark)
        If FF_Mark = 1 Then
            WriteW("横向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("横向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        CalRich.InsertLineString("", False)

        '小横杆的挠度
        Call WriteT3("3.挠度计算", False)

        CalRich.InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
        CalRich.InsertLineString("计算公式如下:", False)
        Call WriteSpace(4, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_2_2.BMP", 100, 100, True, False)
        Call SetDefault(False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5)
        ' Deflection uses the unfactored sum of the three standard loads, not the design value q.
        CalRich.InsertString("荷载标准值", False) : CalRich.InsertString(" q", False) : CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "+", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "+", False) : CalRich.InsertString(Format(nTemp4, "###0.000"), False)
        CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN/m", False)

        '小横杆的挠度
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5) : Input(nFileNum, nTemp6)
        ' V = 5 q l⁴/(384 E I). The span is printed with one decimal and EI with two, so rounding
        ' in the text can differ slightly from the stored result nTemp6.
        CalRich.InsertLineString("简支梁均布荷载作用下的最大挠度", False) : CalRich.InsertString("    V=5.0×", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.0"), False) : Call WriteUpNote("4", False) : CalRich.InsertString("/(384×" & Format(nTemp4, "###0.00") & "×10", False) : Call WriteUpNote("5", False)
        CalRich.InsertString("×" & Format(nTemp5, "###0.0") & ")", False) : CalRich.InsertLineString("=" & Format(nTemp6, "###0.000") & "mm", False)

        ' 最大挠度比较
        Input(nFileNum, nTemp2) : Input(nFileNum, FF_Mark)
        ' The pass or fail decision again comes from the file flag; the span nTemp2 is only
        ' printed.
        If FF_Mark = 1 Then
            WriteW("横向水平杆的最大挠度小于" & Format(nTemp2, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("横向水平杆的最大挠度大于" & Format(nTemp2, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        Call SetDefault(False)
        CalRich = Nothing
    End Sub

    '跨中小横杆(横向水平杆)的计算
    Private Sub CalSmallPoleKuan(ByVal nFileNum As Integer, ByVal strPath As String)

        ' Span bars between main nodes. Fields are read and printed in the same order as
        ' CalSmallPole2; only the labels and captions differ. Both use the CAL_1_A sketch and the
        ' CAL_2_1 and CAL_2_2 formula images.
        Dim nTemp2 As Single, nTemp5 As Single, nTemp3 As Single, nTemp4 As Single, nTemp6 As Single
        Dim sTemp As String = ""
        Dim DiZuoHeZai_Mark, FF_Mark As Integer

        ' The title string is read; the code that follows again sets the divisor as code plus one.
        Input(nFileNum, sTemp)
        ' 集中荷载下或跨中的类型 
        Input(nFileNum, DiZuoHeZai_Mark)


        Dim CalRich = frmTestMyControl.MyRechTxt1
        '跨间小横杆的计算
        CalRich.InsertLineString("跨间水平杆按照简支梁进行强度和挠度计算，", False)
        CalRich.InsertLineString("按照脚手板和活荷载作为均布荷载计算跨间水平杆的最大弯矩和变形。", False)
        Call WriteT3("1.均布荷载值计算", False)

        '计算的荷载
        Input(nFileNum, nTemp5)
        CalRich.InsertString("跨间水平杆的自重标准值  ", False) : CalRich.InsertString("P", False) : Call WriteDownNote("1", False)
        CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN/m", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        CalRich.InsertString("脚手板的荷载标准值  ", False) : CalRich.InsertString("P", False) : Call WriteDownNote("2", False)
        CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "/", False) : CalRich.InsertString(Format(DiZuoHeZai_Mark + 1, "###0"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN/m", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        CalRich.InsertString("      活荷载标准值  ", False) : CalRich.InsertString("Q", False)
        CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "/", False) : CalRich.InsertString(Format(DiZuoHeZai_Mark + 1, "###0"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN/m", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5)
        CalRich.InsertString("      荷载的计算值  ", False) : CalRich.InsertString("q", False)
        CalRich.InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp2, "###0.000") & "+", False) : CalRich.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp3, "###0.000") & "+", False) : CalRich.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(nTemp4, "###0.000"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN/m", False)

        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_1_A.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Call WriteSpace(24, False) : CalRich.InsertLineString("跨间水平杆计算简图", False)


        '跨间小横杆的计算
        Call WriteT3("2.抗弯强度计算", False)
        CalRich.InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
        CalRich.InsertLineString("计算公式如下:", False)
        Call WriteSpace(4, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_2_1.BMP", 100, 100, True, False)
        Call SetDefault(False)

        ' 最大弯矩
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        ' M = q l²/8. For example, q of 2.0 kN/m over 1.2 m gives 0.360 kN·m.
        CalRich.InsertString("    M=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000"), False) : Call WriteUpNote("2", False) : CalRich.InsertString("/8", False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN.m", False)

        '跨间小横杆的强度
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        CalRich.InsertString("    σ=" & Format(nTemp2, "###0.000") & "×10", False) : Call WriteUpNote("6", False) : CalRich.InsertString("/" & Format(nTemp3, "###0.0"), False) : CalRich.InsertString("=" & Format(nTemp5, "###0.000") & "N/mm", False) : Call WriteUpNote("2", False)
        CalRich.InsertLineString("", False)

        ' Strength verdict flag from the file; any value other than 1 clears gblnOpt.
        Input(nFileNum, FF_Mark)
        If FF_Mark = 1 Then
            WriteW("跨间水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("跨间水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        CalRich.InsertLineString("", False)

        '跨间小横杆的挠度
        Call WriteT3("3.挠度计算", False)
        CalRich.InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
        CalRich.InsertLineString("计算公式如下:", False)
        Call WriteSpace(4, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_2_2.BMP", 100, 100, True, False)
        Call SetDefault(False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5)
        CalRich.InsertString("荷载标准值", False) : CalRich.InsertString(" q", False) : CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "+", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "+", False) : CalRich.InsertString(Format(nTemp4, "###0.000"), False)
        CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN/m", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5) : Input(nFileNum, nTemp6)
        CalRich.InsertLineString("简支梁均布荷载作用下的最大挠度", False) : CalRich.InsertString("    V=5.0×", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.0"), False) : Call WriteUpNote("4", False) : CalRich.InsertString("/(384×" & Format(nTemp4, "###0.00") & "×10", False) : Call WriteUpNote("5", False)
        CalRich.InsertString("×" & Format(nTemp5, "###0.0") & ")", False) : CalRich.InsertLineString("=" & Format(nTemp6, "###0.000") & "mm", False)

        ' 最大挠度比较
        Input(nFileNum, nTemp2) : Input(nFileNum, FF_Mark)
        If FF_Mark = 1 Then
            WriteW("跨间水平杆的最大挠度小于" & Format(nTemp2, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("跨间水平杆的最大挠度大于" & Format(nTemp2, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
            gblnOpt = False
        End If
        Call SetDefault(False)
        CalRich = Nothing
    End Sub


    '轮扣节点连接盘抗剪承载力的计算
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Checks the wheel-buckle connection disc: the vertical design force R at the node against
        ' the shear capacity of 40.0 kN, which is fixed text. The force is built from three
        ' standard loads read from the file, and the verdict is also a flag from the file rather
        ' than a comparison made here.
        Dim nTemp2 As Single, nTemp5 As Single, nTemp3 As Single, nTemp4 As Single
        Dim sTemp As String = ""
        Dim nJian_St, bu_sh As Integer

        Input(nFileNum, sTemp)

        ' nJian_St is used as the divisor nJian_St + 1 in the board and live-load lines, so 1
        ' prints /2.
        Input(nFileNum, nJian_St)

        Dim CalRich = frmTestMyControl.MyRechTxt1
        CalRich.InsertLineString("纵向或横向水平杆与立杆连接时，轮扣节点连接盘的抗剪承载力按照下式计算:", False)
        Call WriteSpace(32, False)
        CalRich.InsertString("F", False) : Call WriteDownNote("R", False) : CalRich.InsertString(" ≤ Q", False) : Call WriteDownNote("b", False) : CalRich.InsertLineString("", False)
        CalRich.InsertString("其中  Q", False) : Call WriteDownNote("b", False)
        CalRich.InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)

        CalRich.InsertString("      F", False) : Call WriteDownNote("R", False)
        CalRich.InsertLineString(" —— 作用在轮扣节点处连接盘上的竖向力设计值；", False)

        Call WriteT3("荷载值计算", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp5)
        CalRich.InsertString("横杆的自重标准值    ", False) : CalRich.InsertString("P", False) : Call WriteDownNote("1", False)
        CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5)
        CalRich.InsertString("脚手板的荷载标准值  ", False) : CalRich.InsertString("P", False) : Call WriteDownNote("2", False)
        CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp4, "###0.000") & "/", False) : CalRich.InsertString(Format(nJian_St + 1, "###0"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5)
        CalRich.InsertString("      活荷载标准值  ", False) : CalRich.InsertString("Q", False)
        CalRich.InsertString("=" & Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp4, "###0.000") & "/", False) : CalRich.InsertString(Format(nJian_St + 1, "###0"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN", False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp4) : Input(nFileNum, nTemp5)
        CalRich.InsertString("      荷载的计算值  ", False) : CalRich.InsertString("R", False)
        ' R = γG·P1 + γG·P2 + γQ·Q, without the halving used for the longitudinal bar. With 1.2
        ' and 1.4 and inputs 0.2, 0.3 and 1.5, this gives 0.24+0.36+2.1=2.70 kN.
        CalRich.InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp2, "###0.000") & "+", False) : CalRich.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(nTemp3, "###0.000") & "+", False) : CalRich.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(nTemp4, "###0.000"), False) : CalRich.InsertLineString("=" & Format(nTemp5, "###0.000") & "kN", False)

        ' 抗剪承载力比较
        Input(nFileNum, bu_sh)
        ' Flag 1 passes; any other value fails and clears gblnOpt.
        If bu_sh = 1 Then
            WriteW("轮扣节点抗剪承载力的设计计算满足要求!", True, True, False)
        Else
            WriteW("轮扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        CalRich.InsertLineString("", False)
        Call SetDefault(False)
        CalRich = Nothing
    End Sub

    '作用在脚手架上的荷载
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Prints the standard loads on one pole, the design axial forces and the wind moment. The
        ' Integer variables are reused for different fields (board type, layer count, wind flag,
        ' combination mode), so what lm_chou_mark and nSt_Li hold depends on how far the method
        ' has got. NGk and NQk are stored here for WriteBaseForce.
        Dim nTemp As Single, nTemp2 As Single, nTemp2_4 As Single, nTemp2_3 As Single, nTemp2_5 As Single, nTemp3 As Single, nTemp6 As Single
        Dim sTemp As String = ""
        Dim nSt_Li As Integer
        Dim lm_chou_mark, bu_sh As Integer
        Input(nFileNum, sTemp)

        Dim CalRich = frmTestMyControl.MyRechTxt1
        '每米长立杆承受的结构自重
        CalRich.InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)

        ' Five fields: self weight per metre gk, a height, a pair for an optional second product,
        ' and the total NG1.
        Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_3) : Input(nFileNum, nTemp2_4) : Input(nFileNum, nTemp2_5)
        Call WriteZWL_U_D("(1)立杆承受结构自重N&G1&:", True, False)
        Call WriteZWL_U_D("   参考规范可得每米立杆承受结构自重标准值为" & Format(nTemp, "###0.0000") & "kN/m；", True, False) : Call WriteSpace(12, False)


        Call WriteZW_U_D("N&G1& = " & Format(nTemp, "###0.0000") & "×" & Format(nTemp2, "###0.000"), False, False)
        ' The second product is printed only when its first factor exceeds 0.01, so a zero extra
        ' term drops out of the formula. The total is still taken from the file either way.
        If nTemp2_3 > 0.01 Then
            Call WriteZW_U_D("+" & Format(nTemp2_3, "###0.000") & "×" & Format(nTemp2_4, "###0.000"), False, False)
        End If
        Call WriteZWL_U_D("=" & Format(nTemp2_5, "###0.000") & "kN", True, False)

        '脚手板类型:0为冲压钢,1为竹串片,2为木脚手板,3为竹笆片 脚手板自重
        Input(nFileNum, nTemp) : Input(nFileNum, nSt_Li)
        Call WriteZWL_U_D("(2)脚手板自重N&G2&：", True, False)
        ' Board codes 0 to 3 each have a line. Unlike the basic parameters there is no fallback,
        ' so any other code prints no description.
        If nSt_Li = 0 Then
            Call WriteZWL_U_D("   本例采用冲压钢脚手板，单位面积标准值为" & Format(nTemp, "###0.00") & "kN/m#2#", True, False)
        ElseIf nSt_Li = 1 Then
            Call WriteZWL_U_D("   本例采用竹串片脚手板，单位面积标准值为" & Format(nTemp, "###0.00") & "kN/m#2#", True, False)
        ElseIf nSt_Li = 2 Then
            Call WriteZWL_U_D("   本例采用木脚手板，单位面积标准值为" & Format(nTemp, "###0.00") & "kN/m#2#", True, False)
        ElseIf nSt_Li = 3 Then
            Call WriteZWL_U_D("   本例采用竹笆片脚手板，单位面积标准值为" & Format(nTemp, "###0.00") & "kN/m#2#", True, False)
        End If
        ' lm_chou_mark holds the number of board layers here and is printed as a factor of NG2.
        Input(nFileNum, lm_chou_mark)
        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_4) : Input(nFileNum, nTemp2_5) : Input(nFileNum, nTemp6)
        Call WriteSpace(12, False)
        CalRich.InsertString("N", False) : Call WriteDownNote("G2", False)
        CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "×", False) : CalRich.InsertString(Format(lm_chou_mark, "###0") & "×", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "×(", False)
        CalRich.InsertString(Format(nTemp2_4, "###0.000") & "+", False) : CalRich.InsertString(Format(nTemp2_5, "###0.000") & ")", False)
        ' Only bamboo-string boards (code 1) get an extra /2 in the printed formula. The total
        ' nTemp6 is read from the file in every case.
        If nSt_Li = 1 Then
            CalRich.InsertString("/2", False)
        End If
        CalRich.InsertString("=" & Format(nTemp6, "###0.000") & "kN", False)
        CalRich.InsertLineString("", False)

        '栏杆类型:0为冲压钢,1为竹串片,2为木脚手板,3为竹笆片
        Input(nFileNum, nTemp) : Input(nFileNum, nSt_Li)
        Call WriteZWL_U_D("(3)栏杆与挡脚手板自重N&G3&:；", True, False)
        If nSt_Li = 0 Then
            Call WriteZWL_U_D("   本例采用栏杆、冲压钢脚手板挡板，单位长度标准值为" & Format(nTemp, "###0.00") & "kN/m", True, False)
        ElseIf nSt_Li = 1 Then
            Call WriteZWL_U_D("   本例采用栏杆、竹串片脚手板挡板，单位长度标准值为" & Format(nTemp, "###0.00") & "kN/m", True, False)
        ElseIf nSt_Li = 2 Then
            Call WriteZWL_U_D("   本例采用栏杆、木脚手板标挡板，单位长度准值为" & Format(nTemp, "###0.00") & "kN/m", True, False)
        ElseIf nSt_Li = 3 Then
            Call WriteZWL_U_D("   本例采用栏杆、竹笆片脚手板挡板，单位长度标准值为" & Format(nTemp, "###0.00") & "kN/m", True, False)
        End If
        ' nSt_Li is reused as the layer count for the railing product, replacing the railing type
        ' read just above.
        Input(nFileNum, nSt_Li) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp6)
        Call WriteSpace(12, False)
        CalRich.InsertString("N", False) : Call WriteDownNote("G3", False)
        CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nSt_Li, "###0") & "", False) : CalRich.InsertString("=" & Format(nTemp6, "###0.000") & "kN", False)
        CalRich.InsertLineString("", False)

        Input(nFileNum, nTemp)
        Call WriteZWL_U_D("(4)吊挂的安全设施荷载(包括安全网)N&G4&:", True, False)
        Call WriteZWL_U_D("   单位面积安全设施荷载标准值为" & Format(nTemp, "###0.000") & "kN/m#2#；", True, False)

        Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp6)
        Call WriteSpace(12, False)
        CalRich.InsertString("N", False) : Call WriteDownNote("G4", False)
        CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000"), False) : CalRich.InsertString("=" & Format(nTemp6, "###0.000") & "kN", False)
        CalRich.InsertLineString("", False)

        ' Total dead load NG. It is copied into NGk below and used later only by WriteBaseForce.
        Input(nFileNum, nTemp6)
        CalRich.InsertString("经计算得到，静荷载标准值 N", False) : Call WriteDownNote("G", False) : CalRich.InsertString(" = N", False) : Call WriteDownNote("G1", False) : CalRich.InsertString("+N", False) : Call WriteDownNote("G2", False) : CalRich.InsertString("+N", False) : Call WriteDownNote("G3", False) : CalRich.InsertString("+N", False) : Call WriteDownNote("G4", False)
        CalRich.InsertString(" = " & Format(nTemp6, "###0.000") & "kN。", False) : CalRich.InsertLineString("", False)
        NGk = nTemp6

        ' 活荷载标准值
        CalRich.InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
        CalRich.InsertLineString("", False)

        ' Live load NQ = load × layers × two spacings / 2, half of one longitudinal span going to
        ' each of the inner and outer poles. For example, 3.0×2×1.5×0.9/2=4.05 kN.
        Input(nFileNum, nTemp) : Input(nFileNum, nSt_Li) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp6)
        CalRich.InsertString("经计算得到，活荷载标准值 N", False) : Call WriteDownNote("Q", False)
        CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "×", False) : CalRich.InsertString(Format(nSt_Li, "###0") & "×", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "/2", False)
        CalRich.InsertString("=" & Format(nTemp6, "###0.000") & "kN", False)
        CalRich.InsertLineString("", False)
        NQk = nTemp6

        ' 风荷载标准值
        Input(nFileNum, lm_chou_mark)
        If lm_chou_mark = 1 Then
            CalRich.InsertString("风荷载标准值应按照以下公式计算", False)
            CalRich.InsertLineString("", False)
            Call WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_WIND_JSJ.BMP", 100, 100, True, False)
            Call SetDefault(False)
            Input(nFileNum, nTemp)
            CalRich.InsertString("其中  W", False) : Call WriteDownNote("0", False) : CalRich.InsertString(" —— 基本风压(kN/m", False) : Call WriteUpNote("2", False) : CalRich.InsertString(")，    W", False) : Call WriteDownNote("0", False)
            CalRich.InsertString(" = " & Format(nTemp, "###0.000"), False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp2)
            CalRich.InsertString("      U", False) : Call WriteDownNote("z", False) : CalRich.InsertString(" —— 风荷载高度变化系数，U", False) : Call WriteDownNote("z", False)
            CalRich.InsertString(" = " & Format(nTemp2, "###0.000"), False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp3)
            CalRich.InsertString("     U", False) : Call WriteDownNote("s", False) : CalRich.InsertString(" —— 风荷载体型系数：    U", False) : Call WriteDownNote("s", False)
            CalRich.InsertString(" = " & Format(nTemp3, "###0.000"), False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp6)
            ' Wk = W0 × μz × μs. For example, 0.35×1.0×0.8 prints as 0.280 kN/m².
            CalRich.InsertString("经计算得到：W", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000"), False) : CalRich.InsertString(" = " & Format(nTemp6, "###0.000") & "kN/m", False) : Call WriteUpNote("2", False) : CalRich.InsertString("。", False) : CalRich.InsertLineString("", False)
        End If

        ' 立杆受到的轴向压力
        If lm_chou_mark = 1 Then
            ' The wind-case axial force record is read only when the wind flag was 1, so the file
            ' omits it otherwise.
            CalRich.InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            CalRich.InsertLineString("", False)
            Call WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
            ' The flag is overwritten with a combination mode. Modes 0 and 1 print the force;
            ' modes 2 and 3 read five fields without printing. For modes 0 and 1, a bu_sh of 1 or
            ' 2 adds three more fields that are not printed.
            Input(nFileNum, lm_chou_mark) : Input(nFileNum, bu_sh)
            If lm_chou_mark = 0 Or lm_chou_mark = 1 Then
                Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp6)
                CalRich.InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                ' With wind, the live term is scaled by 0.9×γQ. With NG 5.0 and NQ 2.5, this gives
                ' 1.2×5.0+0.9×1.4×2.5=6.0+3.15=9.15 kN.
                CalRich.InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False) : CalRich.InsertString(Format(nTemp, "###0.000") & "+0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "=", False) : CalRich.InsertString(Format(nTemp6, "###0.000") & "kN", False) : CalRich.InsertLineString("", False)
                If bu_sh = 1 Or bu_sh = 2 Then
                    Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp6)
                End If
            ElseIf lm_chou_mark = 2 Or lm_chou_mark = 3 Then
                Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nSt_Li) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp6)
            End If

        End If
        ' The no-wind force record always follows, whatever the wind flag was.
        CalRich.InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        Call WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
        Input(nFileNum, lm_chou_mark) : Input(nFileNum, bu_sh)
        If lm_chou_mark = 0 Or lm_chou_mark = 1 Then
            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp6)
            CalRich.InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
            ' Without wind, the live term is γQ×NQ in full: 1.2×5.0+1.4×2.5=9.5 kN.
            CalRich.InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False) : CalRich.InsertString(Format(nTemp, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "=", False) : CalRich.InsertString(Format(nTemp6, "###0.000") & "kN", False) : CalRich.InsertLineString("", False)
            If bu_sh = 1 Or bu_sh = 2 Then
                Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp6)
            End If
        ElseIf lm_chou_mark = 2 Or lm_chou_mark = 3 Then
            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nSt_Li) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp6)
        End If


        '风荷载产生的立杆段弯矩
        Input(nFileNum, lm_chou_mark)
        ' The wind flag is read a third time to guard the moment record; its four fields follow
        ' only when the flag is 1.
        If lm_chou_mark = 1 Then
            CalRich.InsertString("风荷载设计值产生的立杆段弯矩 M", False) : Call WriteDownNote("W", False) : CalRich.InsertLineString("计算公式", False)
            CalRich.InsertString("    M", False) : Call WriteDownNote("W", False) : CalRich.InsertString(" = 0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W", False) : Call WriteDownNote("k", False) : CalRich.InsertString("l", False) : Call WriteDownNote("a", False) : CalRich.InsertString("h", False) : Call WriteUpNote("2", False) : CalRich.InsertString("/10", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("其中  W", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" ——  风荷载标准值(kN/m", False) : Call WriteUpNote("2", False) : CalRich.InsertString(")；", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("      l", False) : Call WriteDownNote("a", False) : CalRich.InsertString(" —— 立杆的纵距 (m)；", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("      h —— 立杆的步距 (m)。", False)
            CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp6) : Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp3)
            CalRich.InsertLineString("经过计算得到风荷载产生的弯矩：", False) : CalRich.InsertString("    M", False) : Call WriteDownNote("w", False)
            ' h is printed twice to show h². For example, 0.9×1.4×0.3×1.5×1.8×1.8/10 is about
            ' 0.184 kN·m, but the printed result is the file's stored value.
            CalRich.InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(nTemp, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp3, "###0.000") & "/10=", False) : CalRich.InsertString(Format(nTemp6, "###0.000") & "kN.m", False)
            CalRich.InsertLineString("", False)
        End If
        CalRich = Nothing
    End Sub

    '验算立杆的稳定性
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)

        ' Prints the optional unloading calculation, then pole stability without wind and, when
        ' flagged, with wind. Which fields are read depends on flags earlier in the same record
        ' (iCaiLa, JianTongNum, PoleSpeed, site_Stable), so the file must contain exactly the
        ' fields those flags imply.
        Dim nTemp As Single, nTemp2 As Single, nTemp2_4 As Single, nTemp2_3 As Single, nTemp5 As Single, nTemp3 As Single, nTemp4 As Single, nTemp6 As Single, nTemp7 As Single, nTemp8 As Single, nTemp9 As Single
        Dim nTemp11, nTemp12 As Single

        Dim sTemp As String = ""
        ' Holds the stability stress so nTemp12 can be reused for the design strength before the
        ' stress is printed.
        Dim sTemp2 As Double

        Dim Flag As Integer
        Dim PoleSpeed, JianTongNum As Integer

        Dim iCaiLa As Integer
        Dim bu_sh As Integer
        Dim site_Stable As Integer

        Dim CalRich = frmTestMyControl.MyRechTxt1
        Input(nFileNum, sTemp)


        ' A header other than "Pole_Result:" triggers the CalLiGan sketch. The header text itself
        ' is never printed.
        If sTemp <> "Pole_Result:" Then
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CalLiGan.BMP", 100, 100, True, False)
            Call SetDefault(False)
        End If

        ' iCaiLa chooses the unloading treatment: 1 by detailing only, 2 elastic supports, 3 full
        ' unloading, and any other value prints nothing. JianTongNum is the number of hanging
        ' points.
        Input(nFileNum, iCaiLa) : Input(nFileNum, JianTongNum)
        '卸荷吊点的计算方式
        If iCaiLa = 1 Then
            CalRich.InsertString("卸荷吊点按照构造考虑，不进行计算。", False) : CalRich.InsertLineString("", False)
        ElseIf iCaiLa = 2 Then
            CalRich.InsertString("0.卸荷计算[规范外内容，供参考]", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("卸荷吊点按照处按照弹性支点计算，计算如下图所示。", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("在脚手架全高范围内增加" & Format(JianTongNum, "###0") & "吊点；", False)
            CalRich.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False) : CalRich.InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XiH1.BMP", 100, 100, True, False)
            Call SetDefault(False)
            CalRich.InsertString("经过计算得到", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_3) : Input(nFileNum, nTemp2_4)
            Call PowerBmp.InsertLaDing(strPath, 1, False) : Call WriteDownNote("1", False)
            CalRich.InsertString("=arctg[" & Format(nTemp, "###0.00"), False) : CalRich.InsertString("/(" & Format(nTemp2, "###0.00"), False) : CalRich.InsertString("+" & Format(nTemp2_3, "###0.00"), False) : CalRich.InsertString(")]=" & Format(nTemp2_4, "###0.000"), False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_3)
            Call PowerBmp.InsertLaDing(strPath, 1, False) : Call WriteDownNote("2", False)
            CalRich.InsertString("=arctg[" & Format(nTemp, "###0.00"), False) : CalRich.InsertString("/" & Format(nTemp2, "###0.00"), False) : CalRich.InsertString("]=" & Format(nTemp2_3, "###0.000"), False) : CalRich.InsertLineString("", False)

            CalRich.InsertString("考虑荷载组合，由上到下各吊点位置处内力计算为(kN)", False) : CalRich.InsertLineString("", False)

            ' Eight fields are read per hanging point, top to bottom. If JianTongNum is 0 or
            ' negative, the loop body never runs and no rows are read.
            For i As Integer = 1 To JianTongNum
                Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_3) : Input(nFileNum, nTemp2_4) : Input(nFileNum, nTemp5) : Input(nFileNum, nTemp6) : Input(nFileNum, nTemp7) : Input(nFileNum, nTemp8)
                Call WriteSpace(4, False)
                CalRich.InsertString("P1=" & Format(nTemp, "###0.00") & "  ", False) : CalRich.InsertString("P2=" & Format(nTemp2, "###0.00") & "  ", False) : CalRich.InsertString("Z1=" & Format(nTemp2_3, "###0.00") & "  ", False) : CalRich.InsertString("Z2=" & Format(nTemp2_4, "###0.00") & "  ", False) : CalRich.InsertString("T1=" & Format(nTemp5, "###0.00") & "  ", False) : CalRich.InsertString("T2=" & Format(nTemp6, "###0.00") & "  ", False) : CalRich.InsertString("N1=" & Format(nTemp7, "###0.00") & "  ", False) : CalRich.InsertString("N2=" & Format(nTemp8, "###0.00") & "  ", False) : CalRich.InsertLineString("", False)
            Next


            CalRich.InsertString("其中P为集中荷载，Z弹性支点力，T钢丝绳拉力，N钢丝绳水平分力。", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2)
            CalRich.InsertString("最下面的立杆轴向力在考虑风荷载时为", False) : CalRich.InsertString(Format(nTemp, "###0.000") & "kN和", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "kN。", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2)
            CalRich.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False) : CalRich.InsertString(Format(nTemp, "###0.000") & "kN和", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "kN。", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_3) : Input(nFileNum, nTemp2_4)
            CalRich.InsertString("所有卸荷钢丝绳的最大拉力为", False) : CalRich.InsertString(Format(nTemp, "###0.000") & "kN。", False) : CalRich.InsertLineString("", False)

            ' Required breaking force = factor × maximum tension / third value, printed as
            ' nTemp2_3 × nTemp / nTemp2_4 = nTemp2.
            CalRich.InsertString("选择卸荷钢丝绳的破断拉力要大于", False) : CalRich.InsertString(Format(nTemp2_3, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp, "###0.000") & "/", False) : CalRich.InsertString(Format(nTemp2_4, "###0.000") & "=", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "kN。", False) : CalRich.InsertLineString("", False)

            ' A free-text line read from the file is printed in red exactly as stored.
            Input(nFileNum, sTemp)
            Call SetRed_Color(False) : CalRich.InsertString(sTemp, False) : CalRich.InsertLineString("", False) : Call SetDefault(False)

            CalRich.InsertString("吊环强度计算公式为    ", False) : Call PowerBmp.InsertLaDing(strPath, 1, False) : CalRich.InsertString(" = N / A < [f]", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False) : CalRich.InsertLineString("", False)
            Call SetRed_Color(False)
            Input(nFileNum, nTemp) : Input(nFileNum, bu_sh)
            ' The diameter expression sqrt(N×4/π/65/2) counts two sections per ring at 65 N/mm².
            ' With 10000 inside the brackets, 10000×4/3.1416/65/2 is about 97.9 and its root about
            ' 9.9. The whole-millimetre result bu_sh is read from the file, not computed.
            CalRich.InsertString("经过计算得到，选择吊环的直径要至少", False) : CalRich.InsertString("(" & Format(nTemp, "###0.000") & "×4/3.1416/65/2)", False) : Call WriteUpNote("1/2", False) : CalRich.InsertString("=" & Format(bu_sh, "###0") & "mm。", False) : CalRich.InsertLineString("", False) : Call SetDefault(False)

        ElseIf iCaiLa = 3 Then
            ' Full unloading reads a fixed set of fields with no per-point loop, since the printed
            ' text shares the load equally between hanging points.
            CalRich.InsertString("0.卸荷计算[规范外内容，供参考]", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("卸荷吊点按照完全卸荷计算方法。", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("在脚手架全高范围内增加" & Format(JianTongNum, "###0") & "吊点；", False)
            CalRich.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("计算中脚手架的竖向荷载按照吊点数平均分配。", False) : CalRich.InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XiH2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            CalRich.InsertLineString("", False)
            CalRich.InsertString("经过计算得到", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_3) : Input(nFileNum, nTemp2_4)
            Call PowerBmp.InsertLaDing(strPath, 1, False) : Call WriteDownNote("1", False)
            CalRich.InsertString("=arctg[" & Format(nTemp, "###0.00"), False) : CalRich.InsertString("/(" & Format(nTemp2, "###0.00"), False) : CalRich.InsertString("+" & Format(nTemp2_3, "###0.00"), False) : CalRich.InsertString(")]=" & Format(nTemp2_4, "###0.000"), False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_3)
            Call PowerBmp.InsertLaDing(strPath, 1, False) : Call WriteDownNote("2", False)
            CalRich.InsertString("=arctg[" & Format(nTemp, "###0.00"), False) : CalRich.InsertString("/" & Format(nTemp2, "###0.00"), False) : CalRich.InsertString("]=" & Format(nTemp2_3, "###0.000"), False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2)
            CalRich.InsertString("最下面的立杆轴向力在考虑风荷载时为", False) : CalRich.InsertString(Format(nTemp, "###0.000") & "kN和", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "kN。", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2)
            CalRich.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False) : CalRich.InsertString(Format(nTemp, "###0.000") & "kN和", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "kN。", False) : CalRich.InsertLineString("", False)

            CalRich.InsertString("考虑荷载组合，各吊点位置处内力计算为(kN)", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_3) : Input(nFileNum, nTemp2_4)
            CalRich.InsertString("T1=" & Format(nTemp, "###0.00") & "  ", False) : CalRich.InsertString("T2=" & Format(nTemp2, "###0.00") & "  ", False) : CalRich.InsertString("F1=" & Format(nTemp2_3, "###0.00") & "  ", False) : CalRich.InsertString("F2=" & Format(nTemp2_4, "###0.00") & "  ", False) : CalRich.InsertLineString("", False)

            CalRich.InsertString("其中T钢丝绳拉力，F钢丝绳水平分力。", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_3) : Input(nFileNum, nTemp2_4)
            CalRich.InsertString("所有卸荷钢丝绳的最大拉力为", False) : CalRich.InsertString(Format(nTemp, "###0.000") & "kN。", False) : CalRich.InsertLineString("", False)

            CalRich.InsertString("选择卸荷钢丝绳的破断拉力要大于", False) : CalRich.InsertString(Format(nTemp2_3, "###0.000") & "×", False) : CalRich.InsertString(Format(nTemp, "###0.000") & "/", False) : CalRich.InsertString(Format(nTemp2_4, "###0.000") & "=", False) : CalRich.InsertString(Format(nTemp2, "###0.000") & "kN。", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, sTemp)
            Call SetRed_Color(False) : CalRich.InsertString(sTemp, False) : CalRich.InsertLineString("", False) : Call SetDefault(False)

            CalRich.InsertString("吊环强度计算公式为     ", False) : Call PowerBmp.InsertLaDing(strPath, 1, False) : CalRich.InsertString(" = T / A < [f]", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False) : CalRich.InsertLineString("", False)

            Call SetRed_Color(False)
            Input(nFileNum, nTemp) : Input(nFileNum, bu_sh)
            CalRich.InsertString("经过计算得到，选择吊环的直径要至少", False) : CalRich.InsertString("(" & Format(nTemp, "###0.000") & "×4/3.1416/65/2)", False) : Call WriteUpNote("1/2", False) : CalRich.InsertString("=" & Format(bu_sh, "###0") & "mm。", False) : CalRich.InsertLineString("", False)

            Call SetDefault(False)
        End If

        ' PoleSpeed 0 means single poles. 1 and 2 mean double poles at the base, with 2 applying
        ' the 0.7 reduction. Any nonzero value makes the axial-force line show both the base force
        ' and the force at the single/double junction.
        Input(nFileNum, PoleSpeed)
        If PoleSpeed = 1 Then
            CalRich.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("双立杆底部的钢管截面面积和模量按照两倍的单钢管截面考虑。", False) : CalRich.InsertLineString("", False)
        ElseIf PoleSpeed = 2 Then
            CalRich.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("参照施工手册计算方法，双立杆底部的钢管截面面积和模量按照两倍的单钢管截面的0.7折减考虑。", False) : CalRich.InsertLineString("", False)
        End If
        '不考虑风荷载时,立杆的稳定性计算
        Call WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)
        WriteSpace(4, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_POL2.BMP", 100, 100, True, False)
        Call SetDefault(False)
        ' Base force and junction force. For single poles only the first is printed, but both are
        ' always read.
        Input(nFileNum, nTemp) : Input(nFileNum, nTemp2)

        If PoleSpeed = 0 Then
            CalRich.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(nTemp, "###0.000") & "kN；", False)
        Else
            CalRich.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" & Format(nTemp, "###0.000") & "kN，", False)
            CalRich.InsertString("单双立杆交接位置N=" & Format(nTemp2, "###0.000") & "kN；", False)
        End If
        CalRich.InsertLineString("", False)
        Input(nFileNum, nTemp6)
        CalRich.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(nTemp6, "###0.00") & "cm；", False) : CalRich.InsertLineString("", False)

        ' nTemp9 and nTemp8 are read here. nTemp9 is overwritten by W a few reads later, and
        ' nTemp8 is not printed.
        Input(nFileNum, nTemp9) : Input(nFileNum, nTemp8) : Input(nFileNum, nTemp7)
        CalRich.InsertString("　　 l", False) : Call WriteDownNote("0", False) : CalRich.InsertString(" —— 计算长度 (m),由公式 l", False) : Call WriteDownNote("0", False) : CalRich.InsertString(" = h＋2a 确定，l", False) : Call WriteDownNote("0", False) : CalRich.InsertString("=" & Format(nTemp7, "###0.000") & "m；", False) : CalRich.InsertLineString("", False)
        Input(nFileNum, nTemp5)
        CalRich.InsertString("　　 A", False) : CalRich.InsertString(" —— 立杆净截面面积，A", False) : CalRich.InsertString("=" & Format(nTemp5, "###0.000") & "cm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)
        Input(nFileNum, nTemp9)
        CalRich.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False) : CalRich.InsertString("=" & Format(nTemp9, "###0.000") & "cm", False) : Call WriteUpNote("3", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)

        ' Slenderness is shown as l0 in mm over i in mm: 2.1 m ×1000 gives 2100, and 1.58 cm ×10
        ' rounds to 16 under "###0". λ itself (nTemp3) comes from the file.
        Input(nFileNum, nTemp3)
        'λ=l0/i
        CalRich.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 7, False) : CalRich.InsertString(" —— 由长细比，为", False) : CalRich.InsertString(Format(nTemp7 * 1000, "###0") & "/", False) : CalRich.InsertString(Format(nTemp6 * 10, "###0") & "=", False) : CalRich.InsertString(Format(nTemp3, "###0") & "；", False) : CalRich.InsertLineString("", False)

        Input(nFileNum, nTemp11)
        CalRich.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False) : CalRich.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False) : Call WriteDownNote("0", False) : CalRich.InsertString("/i 的结果查表得到", False) : CalRich.InsertString(Format(nTemp11, "###0.000") & "；", False) : CalRich.InsertLineString("", False)

        ' sTemp2 keeps σ because nTemp12 is reused for [f] just below.
        Input(nFileNum, nTemp12) : sTemp2 = nTemp12 'N/(Ψ*A) <[f]
        CalRich.InsertString("　　 ", False) : Call PowerBmp.InsertLaDing(strPath, 6, False) : CalRich.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertLineString(")；", False)
        Call SetDefault(False)

        Input(nFileNum, nTemp12)
        CalRich.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False) : CalRich.InsertString("[f]=" & Format(nTemp12, "###0.00") & "N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)

        CalRich.InsertLineString("经计算得到: ", False)
        ' Units are converted for display: N from kN to N (×1000) and A from cm² to mm² (×100).
        ' For example, 12.5 kN and 4.24 cm² show as 12500/(φ×424).
        CalRich.InsertString("    σ=" & Format(nTemp * 1000, "###0"), False) : CalRich.InsertString("/(" & Format(nTemp11, "###0.00"), False) : CalRich.InsertString("×" & Format(nTemp5 * 100, "###0"), False) : CalRich.InsertString(")=" & Format(sTemp2, "###0.000") & "N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)

        ' Flag 1 passes. The wording switches to double poles whenever PoleSpeed is not 0.
        Input(nFileNum, Flag)
        If PoleSpeed = 0 Then
            If Flag = 1 Then
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
        Else
            If Flag = 1 Then
                WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If
        Call SetDefault(False)


        ' A second PoleSpeed and a count follow. When double poles apply and the count exceeds 1,
        ' two more fields are read. A and W are divided by 2 for code 1 or by 1.4 (2×0.7) for code
        ' 2, in line with the text printed earlier.
        Input(nFileNum, PoleSpeed) : Input(nFileNum, nTemp12)
        If (PoleSpeed = 1 Or PoleSpeed = 2) And nTemp12 > 1 Then
            If PoleSpeed = 1 Then
                nTemp5 = nTemp5 / 2 : nTemp9 = nTemp9 / 2
            ElseIf PoleSpeed = 2 Then
                nTemp5 = nTemp5 / 1.4 : nTemp9 = nTemp9 / 1.4
            End If
            Input(nFileNum, nTemp12) : Input(nFileNum, Flag)
        End If
        CalRich.InsertLineString("", False) : Call SetDefault(False)

        ' site_Stable 1 means the wind-case record follows; otherwise the section ends after the
        ' windless check.
        Input(nFileNum, site_Stable)
        If site_Stable = 1 Then
            '考虑风荷载时,立杆的稳定性计算
            Call WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_POL1.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' Wind-case base and junction forces, read in the same order as the windless case.
            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2)

            If PoleSpeed = 0 Then
                CalRich.InsertString("其中 N —— 立杆的轴心压力设计值，N=" & Format(nTemp, "###0.000") & "kN；", False)
            Else
                CalRich.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" & Format(nTemp, "###0.000") & "kN，", False)
                CalRich.InsertString("单双立杆交接位置N=" & Format(nTemp2, "###0.000") & "kN；", False)
            End If
            CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp6)
            CalRich.InsertString("　　 i —— 计算立杆的截面回转半径，i=" & Format(nTemp6, "###0.00") & "cm；", False)
            CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp9) : Input(nFileNum, nTemp8) : Input(nFileNum, nTemp7)
            CalRich.InsertString("　　 l", False) : Call WriteDownNote("0", False) : CalRich.InsertString(" —— 计算长度 (m),由公式 l", False) : Call WriteDownNote("0", False) : CalRich.InsertString(" = h + 2a 确定，l", False) : Call WriteDownNote("0", False) : CalRich.InsertString(" = " & Format(nTemp7, "###0.000") & "m；", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp5)
            CalRich.InsertString("　　 A", False) : CalRich.InsertString(" —— 立杆净截面面积，A", False) : CalRich.InsertString("=" & Format(nTemp5, "###0.000") & "cm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp9)
            CalRich.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False) : CalRich.InsertString("=" & Format(nTemp9, "###0.000") & "cm", False) : Call WriteUpNote("3", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)


            Input(nFileNum, nTemp3)
            'λ=l0/i
            CalRich.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 7, False) : CalRich.InsertString(" —— 由长细比，为", False) : CalRich.InsertString(Format(nTemp7 * 1000, "###0") & "/", False) : CalRich.InsertString(Format(nTemp6 * 10, "###0") & "=", False) : CalRich.InsertString(Format(nTemp3, "###0") & "；", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp11)
            CalRich.InsertString("     ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False) : CalRich.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False) : Call WriteDownNote("0", False) : CalRich.InsertString("/i 的结果查表得到", False) : CalRich.InsertString(Format(nTemp11, "###0.000") & "；", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp4)
            CalRich.InsertString("　　 M", False) : Call WriteDownNote("W", False) : CalRich.InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False) : Call WriteDownNote("W", False) : CalRich.InsertString("=" & Format(nTemp4, "###0.000") & "kN.m；", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp12) : sTemp2 = nTemp12
            CalRich.InsertString("　　 ", False) : Call PowerBmp.InsertLaDing(strPath, 6, False) : CalRich.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertLineString(")；", False)
            Call SetDefault(False)

            Input(nFileNum, nTemp12)
            CalRich.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False) : CalRich.InsertString("[f]=" & Format(nTemp12, "###0.00") & "N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)

            CalRich.InsertString("经计算得到 ", False)
            ' Wind stress = N/(φA) + Mw/W in N/mm². Mw is converted from kN·m to N·mm (×10⁶) and W
            ' from cm³ to mm³ (×1000). For example, 0.184 kN·m and 4.49 cm³ show as 184000/4490.
            CalRich.InsertString("    σ=" & Format(nTemp * 1000, "###0"), False) : CalRich.InsertString("/(" & Format(nTemp11, "###0.00"), False) : CalRich.InsertString("×" & Format(nTemp5 * 100, "###0"), False) : CalRich.InsertString(")+" & Format(nTemp4 * 1000 * 1000, "###0"), False) : CalRich.InsertString("/" & Format(nTemp9 * 1000, "###0"), False) : CalRich.InsertString("=" & Format(sTemp2, "###0.000") & "N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, Flag)
            If PoleSpeed = 0 Then
                If Flag = 1 Then
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Else
                If Flag = 1 Then
                    WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            End If
            Call SetDefault(False)
            ' The same double-pole tail as the windless case is read again for this record.
            Input(nFileNum, PoleSpeed) : Input(nFileNum, nTemp12)
            If (PoleSpeed = 1 Or PoleSpeed = 2) And nTemp12 > 1 Then
                If PoleSpeed = 1 Then
                    nTemp5 = nTemp5 / 2 : nTemp9 = nTemp9 / 2
                ElseIf PoleSpeed = 2 Then
                    nTemp5 = nTemp5 / 1.4 : nTemp9 = nTemp9 / 1.4
                End If
                Input(nFileNum, nTemp12) : Input(nFileNum, Flag)
            End If
            Call SetDefault(False)
        End If
        CalRich = Nothing
    End Sub

    '最大搭设高度计算
    Private Sub WriteMaxHigh(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Prints the allowable erection height without wind and, when flagged, with wind. The
        ' windless height goes into sTemp2 and the wind height into nTemp5 so their minimum can be
        ' printed. That minimum appears only in the wind branch.
        Dim nTemp As Single, nTemp_bu As Integer
        Dim sTemp As String = ""
        Dim sTemp2, nTemp5 As Double
        Dim Mark_Che_Model As Integer

        Input(nFileNum, sTemp)

        Dim CalRich = frmTestMyControl.MyRechTxt1
        '没有风荷载时,求允许搭设高度
        CalRich.InsertString("不考虑风荷载时，双排脚手架允许搭设高度[H]，按下列计算：", False) : CalRich.InsertLineString("", False)

        Call WriteSpace(4, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_Hs1.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Input(nFileNum, nTemp)
        CalRich.InsertString("其中  N", False) : Call WriteDownNote("G2K", False) : CalRich.InsertString(" —— 构配件自重标准值产生的轴向力，N", False) : Call WriteDownNote("G2K", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "kN；", False) : CalRich.InsertLineString("", False)
        Input(nFileNum, nTemp)
        CalRich.InsertString("　   　 N", False) : Call WriteDownNote("Q", False) : CalRich.InsertString(" —— 活荷载标准值，                N", False) : Call WriteDownNote("Q", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "kN；", False) : CalRich.InsertLineString("", False)
        Input(nFileNum, nTemp)
        CalRich.InsertString("　   　 g", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" —— 每米立杆承受的结构自重标准值，g", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "kN/m；", False) : CalRich.InsertLineString("", False)
        Input(nFileNum, nTemp) : sTemp2 = nTemp
        CalRich.InsertString("经计算得到，不考虑风荷载时，按照稳定性计算的搭设高度 [H]", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "米。", False) : CalRich.InsertLineString("", False)

        ' Mark_Che_Model 1 adds one unprinted field after the height; the same rule applies after
        ' the wind height.
        Input(nFileNum, Mark_Che_Model)
        If Mark_Che_Model = 1 Then
            Input(nFileNum, nTemp)
        End If

        '考虑风荷载时,求允许搭设高度
        Input(nFileNum, nTemp_bu)
        If nTemp_bu = 1 Then
            CalRich.InsertString("考虑风荷载时，双排脚手架允许搭设高度[H]，按下列计算：", False) : CalRich.InsertLineString("", False)

            Call WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_Hs2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            Input(nFileNum, nTemp)
            CalRich.InsertString("其中  N", False) : Call WriteDownNote("G2K", False) : CalRich.InsertString(" —— 构配件自重标准值产生的轴向力，N", False) : Call WriteDownNote("G2K", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "kN；", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp)
            CalRich.InsertString("　　    N", False) : Call WriteDownNote("Q", False) : CalRich.InsertString(" —— 活荷载标准值，               N", False) : Call WriteDownNote("Q", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "kN；", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp)
            CalRich.InsertString("　   　 g", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" —— 每米立杆承受的结构自重标准值，g", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "kN/m；", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp)
            CalRich.InsertString("　　   M", False) : Call WriteDownNote("wk", False) : CalRich.InsertString(" —— 计算立杆段由风荷载标准值产生的弯矩，M", False) : Call WriteDownNote("wk", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "kN.m；", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp) : nTemp5 = nTemp
            CalRich.InsertString("经计算得到，考虑风荷载时，按照稳定性计算的搭设高度 [H]", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.000") & "米。", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, Mark_Che_Model)
            If Mark_Che_Model = 1 Then
                Input(nFileNum, nTemp)
            End If
            ' The smaller of the two heights, with three decimals. For example, 45.2 and 38.7 give
            ' 38.700.
            CalRich.InsertString("取上面两式计算结果的最小值，", False) : CalRich.InsertLineString("脚手架允许搭设高度 [H]=" & Format(Min(sTemp2, nTemp5), "0.000") & "米。", False)
            CalRich.InsertLineString("根据规范构造要求，脚手架搭设高度不宜超过24米；当超过24米时，应另行专门设计。", False)
        End If
        CalRich = Nothing
    End Sub

    '连墙件的计算
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)

        ' Wall-tie check written with a separate CalRich call for each sub- or superscript. Its
        ' connection codes differ from WriteLianWall: here 0 is fasteners, 1 is a weld and 2 to 7
        ' are sketch-only options, so the two readers expect different records.
        Dim nTemp As Single, nTemp2 As Single, nTemp2_4 As Single, nTemp2_3 As Single, nTemp2_5 As Single, nTemp3 As Single, nTemp6 As Single
        Dim sTemp As String = ""
        Dim Lian_Type As Integer
        Dim bu_sh As Integer
        Dim Kou_Mark As Integer
        Dim CalRich = frmTestMyControl.MyRechTxt1
        Input(nFileNum, sTemp)
        Input(nFileNum, Lian_Type)
        '连墙件验算
        If Lian_Type = 0 Then
            ' Lian_Type 0 prints the formulas with wk fixed at 0.0 and reads no further fields.
            CalRich.InsertString("连墙件的轴向力计算值应按照下式计算：", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("     N", False) : Call WriteDownNote("l", False) : CalRich.InsertString(" = N", False) : Call WriteDownNote("lw", False) : CalRich.InsertString(" + N", False) : Call WriteDownNote("o", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("其中  N", False) : Call WriteDownNote("lw", False) : CalRich.InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("               N", False) : Call WriteDownNote("lw", False) : CalRich.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" × A", False) : Call WriteDownNote("w", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("      w", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" —— 风荷载标准值，w", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" = 0.0kN/m", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("      A", False) : Call WriteDownNote("w", False) : CalRich.InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("      N", False) : Call WriteDownNote("o", False) : CalRich.InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("连墙件轴向力设计值 N", False) : Call WriteDownNote("f", False) : CalRich.InsertString(" = 0.85", False) : Call PowerBmp.InsertLaDing(strPath, 5, False) : CalRich.InsertString("A[f]", False) : CalRich.InsertLineString("", False)

            CalRich.InsertLineString("不考虑风荷载连墙件的轴向力计算无需计算!", False)
        Else
            CalRich.InsertString("连墙件的轴向力计算值应按照下式计算：", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("                 N", False) : Call WriteDownNote("l", False) : CalRich.InsertString(" = N", False) : Call WriteDownNote("lw", False) : CalRich.InsertString(" + N", False) : Call WriteDownNote("o", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("其中  N", False) : Call WriteDownNote("lw", False) : CalRich.InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False) : CalRich.InsertLineString("", False)
            CalRich.InsertString("                 N", False) : Call WriteDownNote("lw", False) : CalRich.InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & " × w", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" × A", False) : Call WriteDownNote("w", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp6)
            CalRich.InsertString("      w", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" —— 风荷载标准值，w", False) : Call WriteDownNote("k", False) : CalRich.InsertString(" = " & Format(nTemp6, "###0.000") & "kN/m", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp6)
            CalRich.InsertString("      A", False) : Call WriteDownNote("w", False) : CalRich.InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False) : Call WriteSpace(21, False) : CalRich.InsertString(" A", False) : Call WriteDownNote("w", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.00") & "×", False) : CalRich.InsertString(Format(nTemp2, "###0.00"), False) : CalRich.InsertString(" = " & Format(nTemp6, "###0.000") & "m", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp6)
            CalRich.InsertString("      N", False) : Call WriteDownNote("o", False) : CalRich.InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False) : Call WriteDownNote("o", False) : CalRich.InsertString(" = " & Format(nTemp6, "###0.000"), False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp6)
            CalRich.InsertString("经计算得到 N", False) : Call WriteDownNote("lw", False) : CalRich.InsertString(" = " & Format(nTemp6, "###0.000") & "kN，", False) : Input(nFileNum, nTemp6) : CalRich.InsertString("连墙件轴向力计算值 N", False) : Call WriteDownNote("l", False) : CalRich.InsertString(" = " & Format(nTemp6, "###0.000") & "kN", False) : CalRich.InsertLineString("", False)

            CalRich.InsertString("根据连墙件杆件强度要求，轴向力设计值 N", False) : Call WriteDownNote("f1", False) : CalRich.InsertString(" = ", False) : CalRich.InsertString("An[f]", False) : CalRich.InsertLineString("", False)

            CalRich.InsertString("根据连墙件杆件稳定性要求，轴向力设计值 N", False) : Call WriteDownNote("f2", False) : CalRich.InsertString(" = ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False) : CalRich.InsertString("A[f]", False) : CalRich.InsertLineString("", False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp6)
            CalRich.InsertString("其中 ", False) : Call PowerBmp.InsertLaDing(strPath, 5, False) : CalRich.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False) : CalRich.InsertString("/i=" & Format(nTemp, "###0.00"), False) : CalRich.InsertString("/" & Format(nTemp2, "###0.00"), False) : CalRich.InsertString("的结果查表得到", False) : Call PowerBmp.InsertLaDing(strPath, 5, False) : CalRich.InsertString("=" & Format(nTemp6, "###0.00") & "；", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, nTemp) : Input(nFileNum, nTemp6) : Input(nFileNum, nTemp2)
            CalRich.InsertString("     净截面面积 An = " & Format(nTemp, "###0.00") & "cm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；毛截面面积 A = " & Format(nTemp6, "###0.00") & "cm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；[f] = " & Format(nTemp2, "###0.00") & "N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("。", False) : CalRich.InsertLineString("", False)


            Input(nFileNum, nTemp6)
            CalRich.InsertString("经过计算得到 N", False) : Call WriteDownNote("f1", False) : CalRich.InsertString(" = " & Format(nTemp6, "###0.000") & "kN", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, bu_sh)
            If bu_sh = 1 Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
            CalRich.InsertLineString("", False) : Call SetDefault(False)

            Input(nFileNum, nTemp6)
            CalRich.InsertString("经过计算得到 N", False) : Call WriteDownNote("f", False) : CalRich.InsertString(" = " & Format(nTemp6, "###0.000") & "kN", False) : CalRich.InsertLineString("", False)
            Input(nFileNum, bu_sh)
            If bu_sh = 1 Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                gblnOpt = False
            End If
            CalRich.InsertLineString("", False) : Call SetDefault(False)

            Input(nFileNum, bu_sh)
            ' bu_sh is reused here as the connection method code.
            If bu_sh = 0 Then
                CalRich.InsertString("连墙件采用扣件与墙体连接。", False) : CalRich.InsertLineString("", False)
                Input(nFileNum, Kou_Mark)
                Input(nFileNum, nTemp6)
                ' Kou_Mark 1 means the force is below the 8.0 kN single-fastener slip resistance.
                ' This variant has no double-fastener middle case.
                If Kou_Mark = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(nTemp6, "###0.000") & "kN 小于扣件的抗滑力8.0kN，满足要求！", True, True, False)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(nTemp6, "###0.000") & "kN 大于扣件的抗滑力8.0kN，不满足要求", False, True, True)
                    gblnOpt = False
                End If
                CalRich.InsertLineString("", False)

                Call WriteSpace(16, False)
                ' The sketch depends on IndexLian first and, when IndexLian is nonzero, on whether
                ' NumBigPole is exactly 1.
                If IndexLian = 0 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_0_1.BMP", 100, 100, True, False)
                Else
                    If NumBigPole = 1 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_0_3.BMP", 100, 100, True, False)
                    Else
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_0_2.BMP", 100, 100, True, False)
                    End If
                End If
                Call SetDefault(False) : Call WriteSpace(16, False) : CalRich.InsertString("连墙件扣件连接示意图", False) : CalRich.InsertLineString("", False)

            ElseIf bu_sh = 1 Then
                CalRich.InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False) : CalRich.InsertLineString("", False)
                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Han_00.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_3) : Input(nFileNum, nTemp2_4) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp2_5)
                ' N is stored in newtons and shown in kN, so 12500 becomes 12.500.
                CalRich.InsertString("其中 N为连墙件的轴向拉力，N=" & Format(nTemp / 1000, "###0.000") & "kN；", False) : CalRich.InsertLineString("", False)
                ' Perimeter is π×d. For example, 3.1416×48.0 prints as 150.80 mm.
                CalRich.InsertString("     l", False) : Call WriteDownNote("w", False) : CalRich.InsertString("为连墙件的周长，取3.1416×" & Format(nTemp2, "###0.0"), False) : CalRich.InsertString("=" & Format(nTemp2_3, "###0.00") & "mm；", False) : CalRich.InsertLineString("", False)
                CalRich.InsertString("     t为连墙件的厚度，t=" & Format(nTemp2_4, "###0.00") & "mm；", False) : CalRich.InsertLineString("", False)
                CalRich.InsertString("     f", False) : Call WriteDownNote("t", False) : CalRich.InsertString("或f", False) : Call WriteDownNote("c", False) : CalRich.InsertString("为对接焊缝的抗拉或抗压强度，取" & Format(nTemp2_5, "###0.0") & "N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("；", False) : CalRich.InsertLineString("", False)

                ' σ = N/(lw×t). With 12500 N, 150.80 mm and 3.00 mm, this is about 27.63 N/mm².
                CalRich.InsertString("经过焊缝抗拉强度", False) : Call PowerBmp.InsertLaDing(strPath, 6, False) : CalRich.InsertString(" = " & Format(nTemp, "###0.00"), False) : CalRich.InsertString("/(" & Format(nTemp2_3, "###0.00"), False) : CalRich.InsertString("×" & Format(nTemp2_4, "###0.00"), False) : CalRich.InsertString(") = " & Format(nTemp3, "###0.00") & "N/mm", False) : Call WriteUpNote("2", False) : CalRich.InsertString("。", False) : CalRich.InsertLineString("", False)
                Input(nFileNum, Kou_Mark)
                If Kou_Mark = 1 Then
                    WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                CalRich.InsertLineString("", False) : Call SetDefault(False)

                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_1.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Call WriteSpace(16, False) : CalRich.InsertString("连墙件对接焊缝连接示意图", False) : CalRich.InsertLineString("", False)


            ElseIf bu_sh = 2 Then
                CalRich.InsertString("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", False) : CalRich.InsertLineString("", False)
                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_2.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Call WriteSpace(16, False) : CalRich.InsertString("连墙件普通螺栓连接示意图", False) : CalRich.InsertLineString("", False)

            ElseIf bu_sh = 3 Then
                CalRich.InsertString("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", False) : CalRich.InsertLineString("", False)
                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_3.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Call WriteSpace(16, False) : CalRich.InsertString("连墙件膨胀螺栓连接示意图", False) : CalRich.InsertLineString("", False)

            ElseIf bu_sh = 4 Then
                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_4.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Call WriteSpace(16, False) : CalRich.InsertString("连墙件连接示意图", False) : CalRich.InsertLineString("", False)

            ElseIf bu_sh = 5 Then
                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_5.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Call WriteSpace(16, False) : CalRich.InsertString("连墙件拉结楼板预埋钢管示意图", False) : CalRich.InsertLineString("", False)

            ElseIf bu_sh = 6 Then
                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_6.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Call WriteSpace(16, False) : CalRich.InsertString("连墙件拉结楼板焊接钢管示意图", False) : CalRich.InsertLineString("", False)

            ElseIf bu_sh = 7 Then
                Call WriteSpace(16, False)
                If IndexLian = 0 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_7_1.BMP", 100, 100, True, False)
                Else
                    If NumBigPole = 1 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_7_3.BMP", 100, 100, True, False)
                    Else
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_7_2.BMP", 100, 100, True, False)
                    End If
                End If

                Call SetDefault(False)
                Call WriteSpace(16, False) : CalRich.InsertString("连墙件双扣件连接示意图", False) : CalRich.InsertLineString("", False)

            End If
        End If
        CalRich = Nothing
    End Sub

    '连墙件的计算
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)

        ' Wall-tie check: axial force from wind plus the out-of-plane restraint force, compared
        ' against strength and stability capacities. It then checks the connection chosen by code:
        ' 0 single fastener, 1 double fastener, 2 butt weld. All verdicts are flags read from the
        ' file.
        Dim nTemp As Single, nTemp2 As Single, nTemp2_4 As Single, nTemp2_3 As Single, nTemp2_5 As Single, nTemp3 As Single, nTemp6 As Single
        Dim sTemp As String = ""
        Dim Lian_Type As Integer
        Dim bu_sh As Integer
        Dim Kou_Mark As Integer

        Dim CalRich = frmTestMyControl.MyRechTxt1
        Input(nFileNum, sTemp)
        Input(nFileNum, Lian_Type)
        '连墙件验算
        If Lian_Type = 0 Then
            ' With Lian_Type 0, only fixed text is printed and no further fields are read.
            Call WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            Call WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
            Call WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            Call WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
            Call WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True, False)
            Call WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
            Call WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)
            Call WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True, False)
            Call WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True, False)

        Else
            Call WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            Call WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
            Call WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            Call WriteZWL_U_D("               N&lw& = " & Format(gfLiveL_XiShu, "###0.00") & " × w&k& × A&w&", True, False)
            Input(nFileNum, nTemp6)
            Call WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(nTemp6, "###0.000") & "kN/m#2#；", True, False)


            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp6)
            Call WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
            Call WriteSpace(21, False) : Call WriteZWL_U_D(" A&w& = " & Format(nTemp, "###0.00") & "×" & Format(nTemp2, "###0.00") & " = " & Format(nTemp6, "###0.000") & "m#2#；", True, False)
            Input(nFileNum, nTemp6)
            Call WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " & Format(nTemp6, "###0.000"), True, False)

            Input(nFileNum, nTemp6)
            Call WriteZWL_U_D("经计算得到 N&lw& = " & Format(nTemp6, "###0.000") & "kN，", True, False)
            Input(nFileNum, nTemp6)
            Call WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(nTemp6, "###0.000") & "kN", True, False)

            ' nMark_GuiFan is left at 0 by WriteBasicValue, so the formulas with the /γ0 divisor
            ' are printed. A value of 1 would drop it.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                Call WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True, False)
                Call WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
            Else
                Call WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                Call WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
            End If

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp6)
            ' φ is printed alongside the l/i pair it was looked up from; the table lookup is not
            ' done here.
            Call WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" & Format(nTemp, "###0.00") & "/" & Format(nTemp2, "###0.00") & "的结果查表得到φ=" & Format(nTemp6, "###0.00") & "；", True, False)

            Input(nFileNum, nTemp) : Input(nFileNum, nTemp6) : Input(nFileNum, nTemp2)
            Call WriteZWL_U_D("     净截面面积 Ac = " & Format(nTemp, "###0.00") & "cm#2#；毛截面面积 A = " & Format(nTemp6, "###0.00") & "cm#2#；[f] = " & Format(nTemp2, "###0.00") & "N/mm#2#。", True, False)

            Input(nFileNum, nTemp6)
            Call WriteZWL_U_D("经过计算得到 N&f1& = " & Format(nTemp6, "###0.000") & "kN", True, False)
            Input(nFileNum, bu_sh)
            If bu_sh = 1 Then
                WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
            Else
                WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
            Call WriteZWL_U_D("", True, False) : Call SetDefault(False)

            Input(nFileNum, nTemp6)
            Call WriteZWL_U_D("经过计算得到 N&f2& = " & Format(nTemp6, "###0.000") & "kN", True, False)
            Input(nFileNum, bu_sh)
            If bu_sh = 1 Then
                WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
            Else
                WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                gblnOpt = False
            End If
            Call WriteZWL_U_D("", True, False) : Call SetDefault(False)

            ' bu_sh now holds the connection type. Codes other than 0, 1 and 2 print nothing about
            ' the connection.
            Input(nFileNum, bu_sh)
            If bu_sh = 0 Then
                Call WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)
                Input(nFileNum, Kou_Mark)
                Input(nFileNum, nTemp6)
                ' Kou_Mark 1 means below 8.0 kN, a pass. 0 means between 8.0 and 12.0, so a double
                ' fastener is suggested. Any other value means above 12.0. Both failing cases
                ' clear gblnOpt.
                If Kou_Mark = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(nTemp6, "###0.000") & "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("连墙件单扣件满足要求!", True, True, False)
                ElseIf Kou_Mark = 0 Then
                    WriteW("经过计算得到 N&1&=" & Format(nTemp6, "###0.000") & "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                    gblnOpt = False
                Else
                    WriteW("经过计算得到 N&1&=" & Format(nTemp6, "###0.000") & "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                    WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)

                Call WriteSpace(16, False)
                ' Same sketch selection as the single-fastener case in WriteLianWall_bak:
                ' IndexLian first, then NumBigPole.
                If IndexLian = 0 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_0_1.BMP", 100, 100, True, False)
                Else
                    If NumBigPole = 1 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_0_3.BMP", 100, 100, True, False)
                    Else
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_0_2.BMP", 100, 100, True, False)
                    End If
                End If
                Call SetDefault(False) : Call WriteSpace(16, False) : Call WriteZWL_U_D("连墙件扣件连接示意图", True, False)

            ElseIf bu_sh = 1 Then
                Call WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)
                Input(nFileNum, Kou_Mark)
                Input(nFileNum, nTemp6)
                If Kou_Mark = 1 Then
                    WriteW("经过计算得到 N&1&=" & Format(nTemp6, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                    WriteW("连墙件双扣件满足要求!", True, True, False)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(nTemp6, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                    WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)

                Call WriteSpace(16, False)
                If IndexLian = 0 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_7_1.BMP", 100, 100, True, False)
                Else
                    If NumBigPole = 1 Then
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_7_3.BMP", 100, 100, True, False)
                    Else
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_7_2.BMP", 100, 100, True, False)
                    End If
                End If
                Call SetDefault(False) : Call WriteSpace(16, False) : Call WriteZWL_U_D("连墙件双扣件连接示意图", True, False)

            ElseIf bu_sh = 2 Then
                Call WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Han_00.BMP", 100, 100, True, False)
                Call SetDefault(False)
                ' Six weld fields: N in newtons, diameter, perimeter, thickness, stress and weld
                ' strength. N is shown divided by 1000.
                Input(nFileNum, nTemp) : Input(nFileNum, nTemp2) : Input(nFileNum, nTemp2_3) : Input(nFileNum, nTemp2_4) : Input(nFileNum, nTemp3) : Input(nFileNum, nTemp2_5)
                Call WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" & Format(nTemp / 1000, "###0.000") & "kN；", True, False)
                Call WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" & Format(nTemp2, "###0.0") & "=" & Format(nTemp2_3, "###0.00") & "mm；", True, False)
                Call WriteZWL_U_D("     t为连墙件的厚度，t=" & Format(nTemp2_4, "###0.00") & "mm；", True, False)
                Call WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" & Format(nTemp2_5, "###0.0") & "N/mm#2#；", True, False)
                ' σ = N/(lw×t) as printed. For example, 12500/(150.80×3.00) is about 27.63 N/mm²,
                ' while the shown result is the stored nTemp3.
                Call WriteZWL_U_D("经过计算焊缝抗拉强度σ = " & Format(nTemp, "###0.00") & "/(" & Format(nTemp2_3, "###0.00") & "×" & Format(nTemp2_4, "###0.00") & ") = " & Format(nTemp3, "###0.00") & "N/mm#2#。", True, False)
                Input(nFileNum, Kou_Mark)
                If Kou_Mark = 1 Then
                    WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False) : Call SetDefault(False)

                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Lian_1.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Call WriteSpace(16, False) : Call WriteZWL_U_D("连墙件对接焊缝连接示意图", True, False)

            End If
        End If
        CalRich = Nothing
    End Sub

    '立杆地基承载力计算
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)

        ' Foundation check p_k ≤ f_g. Unlike the other sections, the verdict is computed here from
        ' NGk, NQk and the base area instead of being read as a flag.
        Dim nTemp As Single
        Dim nLi As Integer
        Dim sTemp As String = ""
        Input(nFileNum, sTemp)
        Dim s1, s2, s3 As Double


        Dim CalRich = frmTestMyControl.MyRechTxt1
        CalRich.InsertString("立杆基础底面的平均压力应满足下式的要求", False) : CalRich.InsertLineString("", False)
        Call WriteZW_U_D("    p&k& ≤ f&g&", True, False)
        ' Three fields are read into the same variable, so only the third, the base area, is kept.
        Input(nFileNum, nTemp) : Input(nFileNum, nTemp) : Input(nFileNum, nTemp)
        s2 = nTemp
        ' p_k = (NGk+NQk)/A. For example, 3.2+2.5=5.7 kN over 0.25 m² gives 22.80 kPa. A zero area
        ' gives an infinite pressure in Double arithmetic, which then fails the comparison below.
        s3 = (NQk + NGk) / s2
        Call WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" & Format(s3, "###0.00") & " (kPa)", True, False)
        Call WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " & Format(NGk, "###0.00") & "+" & Format(NQk, "###0.00") & "=" & Format(NQk + NGk, "###0.00") & "kN", True, False)
        CalRich.InsertString("      A", False) : CalRich.InsertString(" —— 基础底面面积 (m", False) : Call WriteUpNote("2", False) : CalRich.InsertString(")；A", False) : CalRich.InsertString(" = " & Format(s2, "###0.00"), False) : CalRich.InsertLineString("", False)

        Input(nFileNum, nTemp)
        CalRich.InsertString("     f", False) : Call WriteDownNote("g", False) : CalRich.InsertString(" —— 地基承载力设计值 (kN/m", False) : Call WriteUpNote("2", False) : CalRich.InsertString(")；f", False) : Call WriteDownNote("g", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.00"), False) : CalRich.InsertLineString("", False)
        ' s1 keeps the bearing design value f_g for the comparison. nTemp is then reused for k_c
        ' and f_gk, which are only printed.
        s1 = nTemp

        CalRich.InsertString("地基承载力设计值应按下式计算", False) : CalRich.InsertLineString("", False)
        CalRich.InsertString("                   f", False) : Call WriteDownNote("g", False) : CalRich.InsertString(" = k", False) : Call WriteDownNote("c", False) : CalRich.InsertString(" × f", False) : Call WriteDownNote("gk", False) : CalRich.InsertLineString("", False)

        Input(nFileNum, nTemp)
        CalRich.InsertString("其中  k", False) : Call WriteDownNote("c", False) : CalRich.InsertString(" —— 脚手架地基承载力调整系数；k", False) : Call WriteDownNote("c", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.00"), False) : CalRich.InsertLineString("", False)

        Input(nFileNum, nTemp)
        CalRich.InsertString("     f", False) : Call WriteDownNote("gk", False) : CalRich.InsertString(" —— 地基承载力特征值；f", False) : Call WriteDownNote("gk", False) : CalRich.InsertString(" = " & Format(nTemp, "###0.00"), False) : CalRich.InsertLineString("", False)

        ' The file's flag is read to stay aligned, but the decision uses s3 ≤ s1, so equal values
        ' pass.
        Input(nFileNum, nLi)
        If s3 <= s1 Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            gblnOpt = False
            WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
        End If
        Call SetDefault(False)
        CalRich = Nothing
    End Sub

End Class
