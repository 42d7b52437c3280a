''' <summary>
''' Writes a calculation book for a beam formwork support frame whose poles are shared by the beam
''' and the slab. Text goes into frmTestMyControl.MyRechTxt1, built from two sources: values read in
''' order from CAL_XXXX.DAT in the work folder, and input parameters looked up through Data.getdata.
''' WriteJiSuanShu is the entry point. It writes the heading, then Write_Jing_Book opens the file
''' and walks it section by section. The same file number is handed to the private writers and to
''' the AppSlabJH routines, so every Input call takes the next field in the exact order the file was
''' written. Any failed check clears the shared gblnOpt, and the closing pass line appears only if
''' gblnOpt is still True. WriteBasicValue fills the load factors, the steel strength and the wind
''' flag that later sections print, so it has to run before them.
''' </summary>
Public Class Jsj_LunKouBeamGZ_BJ
    Inherits ClsBK

    Private NGk As Double  '= NGKc 恒载标准值
    Private NQk As Double  '= NQKc 活载标准值
    Private PowerBmp As New InsertBmp     '公式图片

    Private yFunc As New Jsj_Function

    Private IndexLian As Integer           '计算单元的连墙件个数
    Private NumBigPole As Integer            '大横杆跨数的总数
    ''' <summary>
    ''' Shared section writer. The first argument of WriteBookFunction picks the section (1, 3, 4,
    ''' 5, 7, 13, 18 and 24 to 26 are used in this class). Because it is handed the open file
    ''' number, whatever it reads comes from the same stream position, between this class's own
    ''' reads.
    ''' </summary>
    Private ComMB_Fun As New AppSlabJH     '盘扣函数
    ''' <summary>
    ''' Dead-load and live-load partial factors. WriteBasicValue reads them from the file and also
    ''' copies them to gfDeadL_XiShu and gfLiveL_XiShu. Later sections print them as multipliers in
    ''' design-load lines, so they hold 0 until WriteBasicValue has run.
    ''' </summary>
    Private fDeadL_XiShu As Single         '恒载分项系数
    Private fLiveL_XiShu As Single         '活载分项系数
    Private nMark_SB As Integer          '模板配备标记
    Private bln As Boolean            '标记是否在计算模板面板时仅按照单向板计算
    ''' <summary>
    ''' Holds Val of the wind parameter, stored by WriteBasicValue. WriteFrameStability shows the
    ''' overturning calculation only when this is 1; for any other value it still reads the same
    ''' fields without printing them.
    ''' </summary>
    Private blnWind As Integer '是否计算立杆风荷载
    ''' <summary>
    ''' Load factor read straight after nMarkIndex. Write_Jing_Book copies it into gfImp_XiShu,
    ''' which the stability stress lines print and which is passed to the shared beam section
    ''' writers.
    ''' </summary>
    Private n_fXishu As Single

    ''' <summary>
    ''' Only this beam-frame strength, not the slab-frame one below, is copied to fSteelT_Strength.
    ''' That is the limit quoted in the longitudinal-pipe bending checks.
    ''' </summary>
    Private fSteelStrLG As Single       '梁承重架钢管抗拉、弯、剪强度设计值
    Private fSteelStrHG As Single       '板承重架钢管抗拉、弯、剪强度设计值

    ''' <summary>
    ''' First value in the file. Write_Jing_Book reads it first so that the load factor after it
    ''' lines up.
    ''' </summary>
    Private nMarkIndex As Integer = 0

    ''' <summary>
    ''' Multiplier n applied to the per-pole beam-end loads. Write_Jing_Book derives it from the
    ''' spacing ratio, but WriteBeamSlabPoleCalculation then overwrites it with the count stored in
    ''' the file, so the n printed in the book comes from the file.
    ''' </summary>
    Private nnTimes As Integer = 1

    ''' <summary>
    ''' Entry point: writes the heading, then the whole book from CAL_XXXX.DAT, then the overall
    ''' pass line. strPath is the root for the BMP\ formula pictures. strWork has file names
    ''' appended to it directly, so it must end with a path separator.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String,
                              ByVal strWork As String)
        JSS_Title() '加入标题
        Write_Jing_Book(strPath, strWork)   '写计算书
        ' Each failed check in this class sets gblnOpt to False, and nothing here sets it back to
        ' True. The closing pass line therefore depends on gblnOpt being True before this call.
        If gblnOpt = True Then WriteW("轮扣式梁模板钢管支撑架(BJ)计算满足要求！", True, True, True)
        ' Releases the picture helper once every section has been written.
        PowerBmp = Nothing
    End Sub

    '设置页眉页脚
    Private Sub JSS_Title()
        ' Writes the book title, then the subtitle in green, then restores the default style so
        ' the body text that follows is not coloured.
        With frmTestMyControl.MyRechTxt1
            '计算书目录

            WriteT1("轮扣式梁模板钢管支撑架计算书(梁板共用立杆BJ)", False)
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)

            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Walks CAL_XXXX.DAT from its first field to its last section and writes numbered sections in
    ''' that order. The file is read strictly in sequence, so the file layout fixes the order of the
    ''' calls below; moving, skipping or adding a section without the matching reads shifts every
    ''' later value. nIndex numbers the headings through Change2Num and advances only when a heading
    ''' is written.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String,
                               ByVal strWork As String)
        Dim nFileNum As Integer
        Dim nIndex As Integer

        nIndex = 1
        ' Ratio of the slab-bottom longitudinal pole spacing to the pole spacing along the beam
        ' span, both parsed from the input parameters with Val. For example 1.2/0.6 gives 2.
        Dim fSpanRatio As Single
        '读取文件梁板共用时，立杆间距之比，与过去情况不一样，需要计算出来
        fSpanRatio = Val(Data.getdata(data.FindValue("BJLKBZ立杆板底纵向间距数值", ""))) / Val(Data.getdata(data.FindValue("BJLKBZ立杆梁跨度方向间距数值", "")))
        ' Val yields 0 for a blank or non-numeric parameter. A zero beam spacing therefore gives
        ' Infinity, or NaN for 0/0, and either case is turned into a ratio of 0 before it reaches
        ' Int.
        If Single.IsInfinity(fSpanRatio) Or Single.IsNaN(fSpanRatio) Then fSpanRatio = 0
        '一个单击必计算所有的量，循环计算不适合，要一次完成
        nnTimes = Int(fSpanRatio + 0.8)

        ' Adding 0.8 before Int rounds up once the fraction reaches 0.2: 2.0 gives 2, 1.5 gives
        ' Int(2.3) = 2, 1.19 gives Int(1.99) = 1, and 0.667 gives 1. Ratios below 0.2, including
        ' the 0 from the guard above, give 0 and are raised to 1 here.
        If nnTimes < 1 Then
            nnTimes = 1
        End If

        Dim strInputFileName      As String
        ' strWork is concatenated without a separator. FileOpen in Input mode raises an exception
        ' if the file is missing, and that exception leaves this method after the title has
        ' already been written.
        strInputFileName = strWork & "CAL_XXXX.DAT"
        nFileNum = FreeFile()
        FileOpen(nFileNum, strInputFileName, OpenMode.Input)

        With frmTestMyControl.MyRechTxt1
            ' The first two fields are nMarkIndex and the load factor. The With block only
            ' shortens the .InsertLineString calls; every read still goes through nFileNum.
            Input(nFileNum, nMarkIndex)

            '输入各连续梁的荷载系数
            Input(nFileNum, n_fXishu)
            gfImp_XiShu = n_fXishu

            bln = True '标记在板下次龙骨计算时仅按照单向板计算
            'bln = false表示次龙骨取多个面板跨度和

            nMark_GuiFan = 1
            ' nMark_GuiFan is a shared setting, set to 1 before any section is written. The 0.9
            ' importance-factor wording in several writers below is printed only when it equals 3.
            ' Every heading follows the same pattern: heading style, title numbered by
            ' Change2Num(nIndex), increment, default style.
            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) + "、参数信息和规范依据", False)
            nIndex = nIndex + 1
            SetDefault(False)

            ' The parameter section reads the factors and steel strengths into fields that every
            ' later section prints, so it must be the first writer called after the two header
            ' values.
            Call WriteBasicValue(nFileNum, strPath, strWork)

            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) + "、模板面板计算", False)
            nIndex = nIndex + 1
            SetDefault(False)
            ' Panel section. It reads its own tag and panel type, then the shared writer reads the
            ' rest of its block.
            Call WriteBeamPlate(nFileNum, strWork, strPath)

            Dim nType_Beam As Integer
            Dim strTO_Word As String = ""
            ' Two fields sit between the panel section and the keel section. nType_Beam selects
            ' the keel layout below; strTO_Word is read only to move past its field.
            Input(nFileNum, nType_Beam)
            Input(nFileNum, strTO_Word)


            '梁下次龙骨计算
            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) + "、梁底次龙骨的计算", False)
            nIndex = nIndex + 1
            SetDefault(False)

            ' Type 7 first writes the beam load build-up, which reads nineteen values, and then
            ' shared section 3. Every other type goes straight to shared section 4. The file must
            ' therefore hold the block that matches the type it declares.
            If nType_Beam = 7 Then  '常见梁
                Call Write_MB_ProduceA(nFileNum, strWork)
                ' This call passes gfImp_XiShu and True. The standalone timber and panel writers
                ' further down the class pass 1 and False instead.
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, True)
            Else
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, True)
            End If

            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) + "、梁底顶托梁计算", False)
            nIndex = nIndex + 1
            SetDefault(False)

            ' The top-support beam section is written for every beam type, always after the keel
            ' section and always through shared section 1.
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, True)

            '梁板共用立杆计算
            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) + "、梁板共用立杆受力计算", False)
            nIndex = nIndex + 1
            SetDefault(False)
            ' Writes the shared-pole loads and the clip slip check. This call also replaces
            ' nnTimes with the value stored in the file.
            WriteBeamSlabPoleCalculation(nFileNum, 2, strPath)

            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) + "、立杆的稳定性计算", False)
            nIndex = nIndex + 1
            SetDefault(False)
            ' yFuncTestAccount decides from the account flags whether the rest of the book is
            ' written. When it does not return False, the stability, foundation and slab sections
            ' are skipped and their fields are never read before the file is closed.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = False Then
                Call WritePoleStability(nFileNum, 2, strPath)

                ' nType_Beam is reused here as a switch. A value of 1 means a foundation block
                ' follows; any other value means no block follows, and the next field is the slab
                ' switch.
                Input(nFileNum, nType_Beam)
                If nType_Beam = 1 Then

                    SetHead_2(False)
                    .InsertLineString(Change2Num(nIndex) + "、基础承载力计算", False)
                    nIndex = nIndex + 1
                    SetDefault(False)
                    WriteBaseForce(nFileNum, strPath)
                End If

                ' Second switch, read even when the foundation block was absent. A value of 1
                ' makes the shared writer's y_WriteSlabQiangDu write the slab-strength section.
                Input(nFileNum, nType_Beam)
                If nType_Beam = 1 Then

                    SetHead_2(False)
                    .InsertLineString("", False)
                    .InsertLineString(Change2Num(nIndex) + "、楼板强度的计算", False)
                    nIndex = nIndex + 1
                    SetDefault(False)

                    ComMB_Fun.y_WriteSlabQiangDu(0, nFileNum, strPath)

                End If
            End If
        End With
        ' Reached after the last section, whichever branches ran; frees the handle obtained from
        ' FreeFile.
        FileClose(nFileNum)
    End Sub

    '写第一大项参数值
    Private Sub WriteBasicValue(ByVal nFileNum As Integer,
                                ByVal strPath As String,
                                ByVal strWork As String)
        ' Writes the design basis and parameter lists and reads the first fixed block of numbers
        ' from the file. The block is a tag string, the dead and live factors and two steel
        ' strengths, then, after the parameter text, a concentrated-force switch with five values.
        ' Most of the displayed text comes from Data.getdata lookups by key rather than from the
        ' file, so only the Input calls affect how the stream stays aligned.
        Dim strInput As String = ""
        Dim strWord As String = ""

        Dim strMark As String = "" '文字标记

        Dim nIndex As Integer = 0


        ' A tag string that is read and discarded. Most section writers in this class begin with a
        ' read like this.
        Input(nFileNum, strInput)
        Input(nFileNum, fDeadL_XiShu)    '恒荷载的分项系数
        Input(nFileNum, fLiveL_XiShu) '活荷载分项系数
        Input(nFileNum, fSteelStrLG)  '钢管抗拉、弯、剪强度设计值取值
        Input(nFileNum, fSteelStrHG)  '钢管抗拉、弯、剪强度设计值取值
        ' Only the beam-frame strength becomes fSteelT_Strength. The two factors are also copied
        ' to the globals because WriteLianLoad and the slab-strength loop print gfDeadL_XiShu and
        ' gfLiveL_XiShu rather than these fields.
        fSteelT_Strength = fSteelStrLG
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu
        With frmTestMyControl.MyRechTxt1

            ' A fixed list of design bases printed in every book; it does not depend on the file.
            Call WriteT3("依据规范:", False)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021", True, False)
            WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068-2018", True, False)
            WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", True, False)
            WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", True, False)
            WriteZWL_U_D("《钢结构设计标准》GB50017-2017", True, False)
            WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", True, False)
            WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011", True, False)


            '1.参数输入

            Call WriteT3("计算参数:", False)
            ' strMark is a four-space indent placed at the start of each parameter line.
            strMark = "    "
            WriteZWL("混凝土梁和架体计算参数：", True, False)
            '梁截面
            WriteZW_U_D(strMark + "梁截面宽度" + Data.getdata(data.FindValue("BJLKBZ梁截面宽度", "")) + "m，", False, False)
            WriteZWL_U_D("截面高度" + Data.getdata(data.FindValue("BJLKBZ梁截面高度", "")) + "m，", True, False)
            WriteZWL_U_D(strMark + "梁两侧楼板厚度" + Data.getdata(data.FindValue("BJLKBZ梁两侧楼板厚度", "")) + "m。", True, False)
            WriteZWL_U_D(strMark + "梁底承重架支设方式：" + Data.getdata(data.FindValue("BJLKBZ承重架支设方式数值", "")) + "，", True, False)
            strWord = gstrLKBeamPole
            ' When the under-beam pole spacing is set to automatic, the book states a uniform
            ' layout. Otherwise it quotes the spacing text held in gstrLKBeamPole, not a value
            ' from the file.
            If Data.getdata(data.FindValue("BJLKBZ梁底增加承重杆间距调整", "")) = "软件自动调整" Then
                WriteZWL_U_D(strMark + "梁底按照均匀布置计算。", True, False)
            Else
                WriteZWL_U_D(strMark + "梁底承重杆按照布置间距<" + strWord + ">计算。", True, False)
            End If

            '支撑架搭设尺寸
            WriteZW_U_D(strMark + "支撑架搭设高度" + Data.getdata(data.FindValue("BJLKBZ脚手架搭设高度", "")) + "m，", False, False)
            WriteZW_U_D("架体纵向宽度" + Data.getdata(data.FindValue("BJLKBZ脚手架纵向宽度", "")) + "m，", False, False)
            WriteZWL_U_D("横向宽度" + Data.getdata(data.FindValue("BJLKBZ脚手架横向宽度", "")) + "m，", True, False)
            WriteZW_U_D(strMark + "立杆梁跨度方向间距" + Data.getdata(data.FindValue("BJLKBZ立杆梁跨度方向间距数值", "")) + "m，", False, False)
            WriteZW_U_D("脚手架步距" + Data.getdata(data.FindValue("BJLKBZ脚手架步距数值", "")) + "m，", False, False)
            WriteZWL_U_D("脚手架顶层步距" + Data.getdata(data.FindValue("BJLKBZ脚手架顶层步距数值", "")) + "m。", True, False)


            WriteZW_U_D(strMark + "梁两侧板底立杆横向间距" + Data.getdata(data.FindValue("BJLKBZ立杆板底横向间距数值", "")) + "m，", False, False)
            WriteZWL_U_D("纵向间距" + Data.getdata(data.FindValue("BJLKBZ立杆板底纵向间距数值", "")) + "m。", True, False)
            '梁两侧立杆顶端悬臂长度
            WriteZW_U_D(strMark + "扫地杆高度" + Data.getdata(data.FindValue("BJLKBZ扫地杆高度", "")) + "m，", False, False)
            WriteZWL_U_D("立杆顶端悬臂长度" + Data.getdata(data.FindValue("BJLKBZ悬臂长度", "")) + "m。", True, False)

            WriteZWL_U_D(strMark + "顶托梁材料选择为" + Data.getdata(data.FindValue("BJLKBZ顶托内托梁材料选择", "")) + "，", True, False)
            WriteZWL_U_D(strMark + "次龙骨材料选择为" + Data.getdata(data.FindValue("BJLKBZ次龙骨材料选择", "")) + "，", True, False)


            WriteZW_U_D(strMark + "立杆钢管选择：φ" + Data.getdata(data.FindValue("BJLKBZ立杆钢管直径", "")) + "×" + Data.getdata(data.FindValue("BJLKBZ立杆钢管壁厚", "")) + "mm,", False, False)
            WriteZWL_U_D("立杆钢管材质选用" + Data.getdata(data.FindValue("BJLKBZ立杆钢管材质数值", "")) + "，", True, False)
            WriteZW_U_D(strMark + "水平杆钢管选择：φ" + Data.getdata(data.FindValue("BJLKBZ水平杆钢管直径", "")) + "×" + Data.getdata(data.FindValue("BJLKBZ水平杆钢管壁厚", "")) + "mm,", False, False)
            WriteZWL_U_D("水平杆钢管材质选用" + Data.getdata(data.FindValue("BJLKBZ水平杆钢管材质数值", "")) + "。", True, False)
            WriteZWL_U_D(strMark + "钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
            WriteZWL("荷载计算参数：", True, False)
            WriteZW_U_D(strMark + "模板自重" + Data.getdata(data.FindValue("BJLKBZ模板自重", "")) + "kN/m#2#，", False, False)
            WriteZW_U_D("混凝土和钢筋自重" + Data.getdata(data.FindValue("BJLKBZ混凝土和钢筋自重", "")) + "kN/m#3#，", False, False)
            WriteZWL_U_D("施工均布荷载标准值" + Data.getdata(data.FindValue("BJLKBZ施工均布荷载标准值", "")) + "kN/m#2#。", True, False)
            WriteZW_U_D(strMark + "钢管强度折减系数为" + Data.getdata(data.FindValue("BJLKBZ钢管强度折减系数", "")) + "，", False, False)
            WriteZWL_U_D("结构重要性系数为" + Data.getdata(data.FindValue("BJLKBZ结构重要性系数", "")) + "。", True, False)
            WriteZW_U_D(strMark + "面板厚度" + Data.getdata(data.FindValue("BJLKBZ面板厚度", "")) + "mm，", False, False)
            WriteZW_U_D("剪切强度" + Data.getdata(data.FindValue("BJLKBZ面板剪切强度", "")) + "N/mm#2#，", False, False)
            WriteZW_U_D("抗弯强度" + Data.getdata(data.FindValue("BJLKBZ面板抗弯强度", "")) + "N/mm#2#，", False, False)
            WriteZWL_U_D("弹性模量" + Data.getdata(data.FindValue("BJLKBZ面板弹性模量", "")) + "N/mm#2#。", True, False)

            ' blnWind keeps Val of the flag for WriteFrameStability. Any value other than 1,
            ' including the 0 that a blank parameter gives, hides the wind parameters here.
            blnWind = Val(Data.getdata(data.FindValue("BJLKBZ是否计算风载", "")))
            If Val(Data.getdata(data.FindValue("BJLKBZ是否计算风载", ""))) = 1 Then
                WriteZW_U_D(strMark + "基本风压为" + Data.getdata(data.FindValue("BJLKBZ基本风压", "")) + "kN/m#2#，", False, False)
                WriteZW_U_D("风荷载体型系数为" + Data.getdata(data.FindValue("BJLKBZ风荷载体型系数", "")) + "，", False, False)
                WriteZWL_U_D("风荷载高度变化系数为" + Data.getdata(data.FindValue("BJLKBZ风荷载高度变化系数", "")) + "。", True, False)
            End If


            If Val(Data.getdata(data.FindValue("BJLKBZ支架是否算地基", ""))) = 1 Then
                WriteZWL("地基参数：", True, False)
                WriteZW_U_D(strMark + "地基承载力特征值为" + Data.getdata(data.FindValue("BJLKBZ支架地基承载力标准值", "")) + "kN/m#2#，", False, False)
                WriteZW_U_D("基础底面面积为" + Data.getdata(data.FindValue("BJLKBZ支架基础底面面积", "")) + "m#2#，", False, False)
                WriteZWL_U_D("地基承载力调整系数为" + Data.getdata(data.FindValue("BJLKBZ支架脚手架地基承载力调整系数", "")) + "。", True, False)
            End If

            If Val(Data.getdata(data.FindValue("BJLKBZ支架是否算楼板", ""))) = 1 Then
                WriteZWL("楼板强度计算参数：", True, False)
                ' The stored steel grade is printed plus one, so a stored 0 appears as grade 1 and
                ' a stored 2 as grade 3.
                WriteZWL_U_D(strMark + "钢筋级别:" + CStr(Val(Data.getdata(data.FindValue("BJLKBZ钢筋级别", ""))) + 1) + "级钢筋", True, False)
                WriteZWL_U_D(strMark + "楼板的混凝土号:" + Data.getdata(data.FindValue("BJLKBZ楼板的混凝土号", "")), True, False)
                WriteZWL_U_D(strMark + "每标准层施工天数:" + Data.getdata(data.FindValue("BJLKBZ每标准层施工天数", "")) + "天", True, False)
                WriteZWL_U_D(strMark + "配筋率:" + Data.getdata(data.FindValue("BJLKBZ每平方米楼板截面的钢筋面积", "")), True, False)
                WriteZWL_U_D(strMark + "楼板短边与长边比值:" + Data.getdata(data.FindValue("BJLKBZ计算楼板的宽度", "")), True, False)
                WriteZWL_U_D(strMark + "计算楼板的厚度:" + Data.getdata(data.FindValue("BJLKBZ计算楼板的厚度", "")) + "m", True, False)
                WriteZWL_U_D(strMark + "计算楼板的长边长度:" + Data.getdata(data.FindValue("BJLKBZ计算楼板的跨度", "")) + "m", True, False)
            End If

            ' Dir returns an empty string when the file does not exist. The elevation figure and
            ' its caption are therefore written only if yCAL_BEAM_H.WMF is present in the work
            ' folder.
            If Dir(strWork & "yCAL_BEAM_H.WMF") <> "" Then
                PowerBmp.Pow_InsertBmpFile(strWork & "yCAL_BEAM_H.WMF", 100, 100, True, False)
                .InsertString("图  承插型轮扣式梁模板支撑架立面示意图", False)
                .InsertLineString("", False)
                SetDefault(False)
            End If

            Dim nTest As Integer
            Dim fData1 As Single, fData2 As Single, fData3 As Single, fData4 As Single, fData5 As Single
            ' The switch and all five values are always read, so the file position afterwards is
            ' the same whatever the switch holds. Only 1 (one side) or 2 (both sides) prints F =
            ' γG×fData1×fData2×fData3×fData4 = fData5, and fData5 is taken from the file rather
            ' than recomputed.
            Input(nFileNum, nTest)
            Input(nFileNum, fData1)
            Input(nFileNum, fData2)
            Input(nFileNum, fData3)
            Input(nFileNum, fData4)
            Input(nFileNum, fData5)

            If nTest = 1 Or nTest = 2 Then
                If nTest = 1 Then
                    WriteS_U_D("梁单侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
                ElseIf nTest = 2 Then
                    WriteS_U_D("梁两侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
                End If
                .InsertString("集中力大小为 F = ", False)
                WriteS_U_D(Format(fDeadL_XiShu, "###0.00") + "×" + Format(fData1, "###0.000") + "×" + Format(fData2, "###0.000") + "×" + Format(fData3, "###0.000") + "×", False, False)
                WriteS_U_D(Format(fData4, "###0.000") + "=" + Format(fData5, "###0.000") + "kN。", True, False)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Writes the pole axial-load components for a slab frame. nMark_SB = 1 selects the formwork
    ''' layout (pipes, formwork, then the slab or large-equipment load). Any other value selects the
    ''' platform layout (pipes, railing, boards, stacked material). The two layouts read different
    ''' numbers of values, so the file must match the chosen layout. Both end by consuming two wind
    ''' fields and printing N = γG·NG + γQ·NQ using the factor fields.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer,
                              ByVal strPath As String)
        Dim strInput As String = ""
        Dim fLoad1 As Single
        Dim fLoad2 As Single
        Dim fLoad3 As Single
        Dim fLoad4 As Single
        Dim fLoad5 As Single
        Dim fLoad6 As Single
        Dim nIndex As Integer


        '1.参数输入

        Input(nFileNum, strInput)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)

            SetBlackBold(False)
            .InsertString("1.静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            SetDefault(False)
            ' Each formula line prints its factors and its result exactly as stored. Nothing is
            ' recomputed here, so the text agrees with itself only as far as the file does.
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad5)
            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            .InsertString(" = " + Format(fLoad1, "###0.000") + "×", False)
            .InsertString(Format(fLoad2, "###0.000"), False)
            .InsertString("=" + Format(fLoad5, "###0.000") + "kN", False)
            .InsertLineString("", False)
            .InsertString("钢管的自重根据脚手架组成自动计算。", False)
            .InsertLineString("", False)
            If nMark_SB = 1 Then
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad3)
                Input(nFileNum, fLoad5)
                .InsertString("(2)模板的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " + Format(fLoad1, "###0.000") + "×", False)
                .InsertString(Format(fLoad2, "###0.000") + "×", False)
                .InsertString(Format(fLoad3, "###0.000"), False)
                .InsertString("=" + Format(fLoad5, "###0.000") + "kN", False)
                .InsertLineString("", False)

                ' nMark_nTypeYG = 2 selects the large-equipment variant. Its five values are still
                ' read but no G3 line is written, and fLoad1 is kept in fLoad6 so it can appear as
                ' an extra term in the live-load sum below.
                If nMark_nTypeYG = 2 Then
                    '大型设备、结构构件可变均布荷载
                    Input(nFileNum, fLoad1)
                    Input(nFileNum, fLoad2)
                    Input(nFileNum, fLoad3)
                    Input(nFileNum, fLoad4)
                    Input(nFileNum, fLoad5)
                    fLoad6 = (fLoad1)

                Else
                    '钢筋混凝土楼板自重
                    Input(nFileNum, fLoad1)
                    Input(nFileNum, fLoad2)
                    Input(nFileNum, fLoad3)
                    Input(nFileNum, fLoad4)
                    Input(nFileNum, fLoad5)
                    .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                    .InsertLineString("", False)
                    WriteSpace(12, False)
                    .InsertString("N", False)
                    WriteDownNote("G3", False)
                    .InsertString(" = " + Format(fLoad1, "###0.000") + "×", False)
                    .InsertString(Format(fLoad2, "###0.000") + "×", False)
                    .InsertString(Format(fLoad3, "###0.000") + "×", False)
                    .InsertString(Format(fLoad4, "###0.000"), False)
                    .InsertString("=" + Format(fLoad5, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                End If

                .InsertLineString("", False)
                ' The dead-load total N_G is a separate stored value. The 0.9 prefix is added only
                ' when nMark_GuiFan = 3, and the G3 term is left out of the formula in the
                ' large-equipment variant.
                Input(nFileNum, fLoad5)

                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
                    WriteDownNote("G", False)
                    .InsertString(" = 0.9×(N", False)
                Else
                    .InsertString("经计算得到，静荷载标准值 N", False)
                    WriteDownNote("G", False)
                    .InsertString(" = (N", False)
                End If

                WriteDownNote("G1", False)
                .InsertString("+N", False)

                WriteDownNote("G2", False)
                If nMark_nTypeYG <> 2 Then '是否为大型公式
                    .InsertString("+N", False)
                    WriteDownNote("G3", False)
                End If

                .InsertString(") = " + Format(fLoad5, "###0.000") + "kN。", False)
                .InsertLineString("", False)


                SetBlackBold(False)
                If nMark_nTypeYG = 2 Then
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
                End If

                .InsertLineString("", False)
                SetDefault(False)

                ' The live-load line reads five values: two summed terms, two multipliers and the
                ' result. In the large-equipment variant the saved fLoad6 is inserted as a third
                ' summed term.
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad3)
                Input(nFileNum, fLoad4)
                Input(nFileNum, fLoad5)

                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = 0.9×(" + Format(fLoad1, "###0.000") + "+", False)
                Else
                    .InsertString("经计算得到，活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = (" + Format(fLoad1, "###0.000") + "+", False)
                End If

                If nMark_nTypeYG = 2 Then
                    .InsertString(Format(fLoad2, "###0.000") + "+" + Format(fLoad6, "###0.000") + ")×", False)
                Else
                    .InsertString(Format(fLoad2, "###0.000") + ")×", False)
                End If
                .InsertString(Format(fLoad3, "###0.000") + "×", False)
                .InsertString(Format(fLoad4, "###0.000"), False)
                .InsertString("=" + Format(fLoad5, "###0.000") + "kN", False)
                .InsertLineString("", False)
            Else

                ' Platform layout: the railing, board and stacked loads each read their own
                ' factors and stored result, then one further read supplies the N_G total.
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad5)
                .InsertString("(2)栏杆的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " + Format(fLoad1, "###0.000") + "×", False)
                .InsertString(Format(fLoad2, "###0.000"), False)
                .InsertString("=" + Format(fLoad5, "###0.000") + "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad3)
                Input(nFileNum, fLoad5)
                .InsertString("(3)脚手板自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G3", False)
                .InsertString(" = " + Format(fLoad1, "###0.000") + "×", False)
                .InsertString(Format(fLoad2, "###0.000") + "×", False)
                .InsertString(Format(fLoad3, "###0.000"), False)
                .InsertString("=" + Format(fLoad5, "###0.000") + "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad3)
                Input(nFileNum, fLoad5)
                .InsertString("(4)堆放荷载(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G4", False)

                .InsertString(" = " + Format(fLoad1, "###0.000") + "×", False)
                .InsertString(Format(fLoad2, "###0.000") + "×", False)
                .InsertString(Format(fLoad3, "###0.000"), False)
                .InsertString("=" + Format(fLoad5, "###0.000") + "kN", False)
                .InsertLineString("", False)
                Input(nFileNum, fLoad5)

                .InsertString("经计算得到，静荷载标准值 N", False)
                WriteDownNote("G", False)
                .InsertString(" = N", False)
                WriteDownNote("G1", False)
                .InsertString("+N", False)
                WriteDownNote("G2", False)
                .InsertString("+N", False)
                WriteDownNote("G3", False)
                .InsertString("+N", False)
                WriteDownNote("G4", False)
                .InsertString(" = " + Format(fLoad5, "###0.000") + "kN。", False)
                .InsertLineString("", False)

                .InsertLineString("", False)
                SetBlackBold(False)
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
                .InsertLineString("", False)
                SetDefault(False)

                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad3)
                Input(nFileNum, fLoad5)
                .InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                .InsertString(" = " + Format(fLoad1, "###0.000") + "×", False)
                .InsertString(Format(fLoad2, "###0.000") + "×", False)
                .InsertString(Format(fLoad3, "###0.000"), False)
                .InsertString("=" + Format(fLoad5, "###0.000") + "kN", False)

                .InsertLineString("", False)

            End If

            '风荷载，计算立杆风荷载时才需要计算
            Input(nFileNum, nIndex)
            ' Two wind fields are consumed without being printed, which keeps the stream aligned
            ' for the next section.
            Input(nFileNum, nIndex)

            SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' The combination formula is symbolic; only the two partial factors appear as numbers,
            ' formatted to two decimals so that 1.3 prints as 1.30.
            .InsertString("                 N = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "N", False)
            WriteDownNote("G", False)
            .InsertString(" + ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "N", False)
            WriteDownNote("Q", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

        End With
    End Sub

    '写算草金托梁
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, _
             ByVal nTP_Zhi As Integer, _
             ByVal strWork As String, _
             ByVal strPath As String)
        ' Writes the under-beam timber and top-support sections by beam type, after discarding a
        ' tag string. Type 7 writes the load build-up, shared section 3 and then section 1. Types
        ' up to 3 and type 8 write section 4 only. Type 9 writes an upper layer (load build-up
        ' plus section 3) and a lower layer (section 4). Type 6 writes section 13. Any other type
        ' reads nothing further.
        Dim strInput As String = ""
        Input(nFileNum, strInput)

        With frmTestMyControl.MyRechTxt1
            If nTP_Zhi = 7 Then  '常见梁
                SetBlackBold(False)
                .InsertString("（一）梁底木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                Call Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)

                SetBlackBold(False)
                .InsertString("（二）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1, False)
            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
                SetBlackBold(False)
                .InsertString("（一）梁底木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
            ElseIf nTP_Zhi = 9 Then  '关肋梁
                SetBlackBold(False)
                .InsertString("（一）上层木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                Call Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)
                SetBlackBold(False)
                .InsertString("（二）下层木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
            ElseIf nTP_Zhi = 6 Then
                SetBlackBold(False)
                .InsertString("（一）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)

                ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1, False)
            End If
        End With
    End Sub

    '计算草钢托梁
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, _
                                   ByVal nType As Integer, _
                                   ByVal strPath As String)
        ' Writes the double-channel support-beam check: bending stress M/W and deflection, each
        ' with a pass/fail flag read from the file. The section name comes first, then ten numbers
        ' whose order differs from the order they are printed in. fLoad6, fLoad2 and fLoad4 are
        ' consumed only to keep the stream in step.
        Dim strMultiBeam As String = ""
        Dim fLoad1 As Single
        Dim fLoad2 As Single
        Dim fLoad3 As Single
        Dim fLoad4 As Single
        Dim fLoad5 As Single
        Dim fLoad6 As Single
        Dim fLoad7 As Single
        Dim fLoad8 As Single
        Dim fLoad10 As Single
        Dim fLoad11 As Single
        Dim nTest As Integer

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, strMultiBeam)

            Input(nFileNum, fLoad6)
            Input(nFileNum, fLoad5)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad10)
            Input(nFileNum, fLoad11)


            Input(nFileNum, fLoad8)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad3)
            Input(nFileNum, fLoad4)
            Input(nFileNum, fLoad7)

            '盘扣式模板支架，可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。
            .InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)
            .InsertLineString("双槽钢型钢类型选择为" + strMultiBeam, False)

            WriteT3("1、双槽钢托梁受弯承载力计算", False)
            .InsertLineString("双槽钢水平杆上的弯矩按下式计算：", False)
            .InsertLineString("    M = F×c", False)
            .InsertLineString("式中：M－双槽钢弯矩；", False)
            .InsertLineString("　　：F－单根双槽钢托梁承担的竖向荷载一半；", False)
            .InsertLineString("　　：c－模板木楞梁至双槽钢托梁端部水平距离。", False)
            .InsertLineString("双槽钢托梁的受弯承载力应满足：", False)
            .InsertLineString("    M / W < f", False)
            .InsertLineString("式中：W－双槽钢的截面模量;", False)
            .InsertLineString("     f－钢材强度取215N/mm2。", False)

            .InsertLineString("", False)
            ' M = F×c, with F in fLoad5 and c in fLoad1. The product fLoad10 is the stored value;
            ' for example 6.00×0.25 prints 1.50 kN.m.
            .InsertLineString("      M=" + Format(fLoad5, "###0.00") + "×" + Format(fLoad1, "###0.00") + "=" + Format(fLoad10, "###0.00") + " kN.m", False)
            ' Multiplying M/W by 1000 converts kN·m over cm³ to N/mm², because 1 kN·m = 10^6 N·mm
            ' and 1 cm³ = 10^3 mm³. For M = 1.50 and W = 100.00 the printed result is 15.00. The
            ' 215 in the text is fixed wording; the pass/fail decision comes from the flag read
            ' next.
            .InsertLineString("      M / W = " + Format(fLoad10, "###0.00") + "/" + Format(fLoad3, "###0.00") + "×1000 = " + Format(fLoad11, "###0.00") + "N/mm2", False)
            Input(nFileNum, nTest)
            If nTest = 1 Then
                WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True, False)
            Else
                WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
                gblnOpt = False
            End If

            WriteT3("2、双槽钢托梁挠度计算", False)
            .InsertLineString("双槽钢托梁的挠度应符合下式规定：", False)

            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\pk_v.BMP", 100, 100, True, False)

            .InsertLineString(" 经计算　Vmax = " + Format(fLoad7, "###0.00") + "mm", False)

            Input(nFileNum, nTest)
            If nTest = 1 Then
                ' The allowable deflection is quoted as span/150 and 10 mm. The span fLoad8 is
                ' stored in metres and multiplied by 1000, so 1.2 prints as 1200/150.
                WriteW("双槽钢托梁挠度　Vmax <  [v]=" + Format(fLoad8 * 1000, "###0") _
                + "/150和10mm，满足要求!", True, True, False)
            Else
                WriteW("双槽钢托梁挠度　Vmax >  [v]=" + Format(fLoad8 * 1000, "###0") _
                + "/150和10mm，不满足要求!", False, True, True)
                gblnOpt = False
            End If

        End With
    End Sub


    '梁板共用立杆计算
    Private Sub WriteBeamSlabPoleCalculation(ByVal nFileNum As Integer,
                                             ByVal nType As Long,
                                             ByVal strPath As String)
        ' Writes the loads on the poles shared by beam and slab, then the clip slip check. All
        ' inputs are read first, in file order. The totals N1 and N2 and the beam-bottom maximum
        ' come from the file; the n-fold beam-end loads, the maxima and the clip choice are
        ' computed here.
        Dim strInput As String = ""


        Dim ffLoad001 As Single '左侧立杆承受梁端荷载 N&L0&
        Dim ffLoad002 As Single '右侧立杆承受梁端荷载 N&R0&
        Dim ffLoad003 As Single '梁两侧立杆承受楼板荷载 N&0&
        Dim ffLoad004 As Single '左侧立杆承受总荷载 N&1&
        Dim ffLoad005 As Single '右侧立杆承受总荷载 N&2&
        Dim ffLoad006 As Single '立杆受力最大值
        Dim ffLoad007 As Single '梁底立杆受力最大值 N&m&
        '楼板荷载计算参数
        Dim ffLoad008 As Single
        Dim ffLoad009 As Single
        Dim ffLoad010 As Single
        Dim ffLoad011 As Single
        Dim ffLoad012 As Single
        Dim ffLoad013 As Single
        Dim ffLoad014 As Single
        Dim ffLoad015 As Single
        Dim ffLoad016 As Single
        Dim ffLoad017 As Single
        Dim ffLoad018 As Single
        Dim ffLoad019 As Single

        Dim nMark As Integer
        Dim nPlace As Integer

        Input(nFileNum, strInput)
        With frmTestMyControl.MyRechTxt1

            ' The read order differs from the printed order: the N0 formula arguments arrive as
            ' 008, 009, 013, 010, 011, 014, 012, 015, 016, 017. nnTimes is then read from the
            ' file, replacing the value derived in Write_Jing_Book, and ffLoad015 is read a second
            ' time, so its later value is the one printed. ffLoad018, ffLoad019 and nMark are
            ' consumed only to stay aligned.
            Input(nFileNum, ffLoad001)
            Input(nFileNum, ffLoad002)
            Input(nFileNum, ffLoad003)
            Input(nFileNum, ffLoad008)
            Input(nFileNum, ffLoad009)
            Input(nFileNum, ffLoad013)
            Input(nFileNum, ffLoad010)
            Input(nFileNum, ffLoad011)
            Input(nFileNum, ffLoad014)
            Input(nFileNum, ffLoad012)
            Input(nFileNum, ffLoad015)
            Input(nFileNum, ffLoad016)
            Input(nFileNum, ffLoad017)

            '输入计算多少个板上方是作用在梁上底下的钢管立杆上的(一个板或多个板)
            Input(nFileNum, nnTimes)
            Input(nFileNum, ffLoad015)

            Input(nFileNum, ffLoad004)
            Input(nFileNum, ffLoad005)
            Input(nFileNum, ffLoad018)
            Input(nFileNum, nMark)
            Input(nFileNum, nPlace)
            Input(nFileNum, ffLoad007)
            Input(nFileNum, ffLoad019)

            WriteZWL_U_D("(1)梁板共用立杆荷载计算 ", True, False)

            WriteZWL_U_D("梁两侧梁板共用立杆承受楼板荷载计算： ", True, False)
            ' The {n:f} specifier in String.Format is fixed-point with the current culture's
            ' default number of decimals. The neighbouring lines use Format with explicit
            ' patterns, so this line's precision follows the culture.
            WriteZWL_U_D(String.Format("N&0& = {0:f}×({1:f}×({2:f}+{3:f}×{4:f})+{5:f}×{6:f})×({7:f}+{8:f}/2)×{9:f} = {10:f} kN",
                ffLoad008, ffLoad009, ffLoad010, ffLoad011, ffLoad012, ffLoad013, ffLoad014, ffLoad015, ffLoad016, ffLoad017, ffLoad003), True, False)
            ' N_L is computed here as nnTimes×N_L0; for example 2×3.500 = 7.00 kN. The total on
            ' the next line shows N_L plus the stored N0, but prints the stored ffLoad004 as its
            ' result.
            WriteZWL_U_D("左侧立杆承受梁端荷载为 N&L& = n×N&L0& = " + Format(nnTimes, "###0") + "×" + Format(ffLoad001, "###0.000") + "=" + Format(nnTimes * ffLoad001, "###0.00") + "kN", True, False)
            WriteZWL_U_D("左侧立杆承受总荷载为 N&1& = N&L&+N&0& = " + Format(nnTimes * ffLoad001, "###0.00") + "+" + Format(ffLoad003, "###0.00") + "=" + Format(ffLoad004, "###0.00") + "kN", True, False)
            WriteZWL_U_D("", True, False)
            WriteZWL_U_D("右侧立杆承受梁端荷载为 N&R& = n×N&R0& = " + Format(nnTimes, "###0") + "×" + Format(ffLoad002, "###0.000") + "=" + Format(nnTimes * ffLoad002, "###0.00") + "kN", True, False)
            WriteZWL_U_D("右侧立杆承受总荷载为 N&2& = N&R&+N&0& = " + Format(nnTimes * ffLoad002, "###0.00") + "+" + Format(ffLoad003, "###0.00") + "=" + Format(ffLoad005, "###0.00") + "kN", True, False)


            ' When nPlace is above 2 the beam-bottom pole force joins the maximum; for example N1
            ' = 9.2, N2 = 8.7 and Nm = 11.4 give 11.40. Otherwise only the two side poles are
            ' compared.
            If nPlace > 2 Then
                ffLoad006 = Max(Max(ffLoad004, ffLoad005), ffLoad007)
                WriteZWL_U_D("梁底立杆受力最大值为 N&m& = " + Format(ffLoad007, "###0.00") + "kN", True, False)
                WriteZWL_U_D("梁两侧及梁底立杆受力最大值为 N&max& = max(N&1&,N&m&,N&2&) = " +
                 Format(ffLoad006, "###0.00") + "kN", True, False)
            Else
                ffLoad006 = Max(ffLoad004, ffLoad005)
                WriteZWL_U_D("梁两侧立杆受力最大值为 N&max& = max(N&1&,N&2&) = " + Format(ffLoad006, "###0.00") + "kN", True, False)
            End If

            WriteZWL_U_D("(2)扣件抗滑力计算 ", True, False)
            .InsertLineString("龙骨与梁两侧立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            WriteZWL_U_D("R ≤ R&c&", True, False)
            WriteZWL_U_D("其中  R&c& —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", True, False)
            WriteZWL_U_D("     R —— 龙骨传给两侧共用立杆的竖向作用力设计值。", True, False)

            '传给两根立杆的力
            ffLoad006 = Max(nnTimes * ffLoad001, nnTimes * ffLoad002)

            ' ffLoad006 is reused here. The slip load R is the larger n-fold beam-end load and
            ' excludes the slab share. The limits are 8 kN for a single clip and 12 kN for a
            ' double: R = 7.5 passes with one clip, 9.6 needs two, and 12.5 fails and clears
            ' gblnOpt. A value of exactly 8.0 or 12.0 still passes at that level.
            WriteZWL_U_D("荷载的计算值  R = max(N&L&,N&R&) = max(" +
            Format(nnTimes * ffLoad001, "###0.00") + "," + Format(nnTimes * ffLoad002, "###0.00") + ") = " +
            Format(ffLoad006, "###0.00") + "kN", True, False)
            If ffLoad006 <= 8.0 Then
                WriteW("采用单扣件，抗滑承载力的设计计算满足要求!", True, True, False)
            ElseIf ffLoad006 <= 12 Then
                WriteW("单扣件抗滑承载力的设计计算不满足要求,采用双扣件满足抗滑承载力要求!", True, True, False)
            Else
                WriteW("双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If

            WriteZWL_U_D("", True, False)
            SetDefault(False)
            WriteZWL_U_D("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN.", True, False)

        End With
    End Sub

    '立杆稳定性计算
    Private Sub WritePoleStability(ByVal nFileNum As Integer,
                                   ByVal nType As Long,
                                   ByVal strPath As String)
        ' Writes the pole calculation length, the slenderness and the stability stress checks with
        ' and without wind. Reads are interleaved with the text in blocks. Several locals are
        ' reused for different quantities: fLoad02 holds a slenderness, then the frame width B,
        ' then a slenderness again, and fLoad06 holds φ, then Nwk, then φ. A local's meaning
        ' therefore depends on which read last filled it.
        Dim strInput As String = ""

        Dim fLoad01 As Single '立杆计算长度
        Dim fLoad02 As Single '长细比
        Dim fLoad03 As Single '钢管自重
        Dim fLoad04 As Single '最大支座反力
        Dim fLoad05 As Single '钢管立杆抗压强度
        Dim fLoad06 As Single '稳定系数
        Dim fLoad07 As Single '立杆净截面面积
        Dim fLoad08 As Single '立杆回转半径
        Dim fLoad09 As Single '立杆轴心压力设计值
        Dim fLoad10 As Single '立杆净截面抵抗矩

        Dim fLoad11 As Single
        Dim fLoad12 As Single

        Dim fLoad13 As Single
        Dim fLoad14 As Single '风荷载产生的弯矩
        Dim fLoad15 As Single '考虑风荷载时立杆的轴心压力
        Dim fLoad16 As Single '步距
        Dim fLoad18 As Single '风荷载标准值
        Dim fLoad19 As Single '基本风压
        Dim fLoad20 As Single '立杆伸出顶层水平杆长度
        Dim fLoad21 As Single '承载力线性插值系数


        Dim nIndex As Integer = 0
        Dim nNum As Integer '模板支撑架单元框架纵向跨数
        Dim nTest As Integer '测试是否满足要求
        Dim nTest1 As Integer '测试是否满足要求

        Input(nFileNum, strInput)

        With frmTestMyControl.MyRechTxt1
            ' nTest1 opens the block. fLoad04 and fLoad16 are each read twice before they are
            ' printed, and the later reads are what appear in the book.
            Input(nFileNum, nTest1)
            Input(nFileNum, fLoad04)
            Input(nFileNum, fLoad16)
            Input(nFileNum, fLoad05)
            Input(nFileNum, fLoad06)
            Input(nFileNum, fLoad01)
            Input(nFileNum, fLoad16)
            Input(nFileNum, fLoad20)
            Input(nFileNum, fLoad21)

            WriteZWL_U_D("立杆计算长度：  l&0& = k&0&μ(h+2a&0&)", True, False)
            WriteZWL_U_D("      k&0& —— 立杆计算长度附加系数，取 1.155", True, False)
            WriteZWL_U_D("      μ —— 立杆计算长度系数，取 1.1", True, False)
            WriteZWL_U_D("      a&0& —— 立杆伸出顶层水平杆长度，按650mm取值；当a&0&=200mm时，取a&0&=650mm时取值", True, False)
            WriteZWL_U_D("               对应承载力的1.2倍；当 200mm<a0<650mm 时，承载力可按线性插入", True, False)
            ' l0 = 1.155×1.1×(h + 2×0.65) uses a fixed 0.65 m for a0. With h = 1.50 this is
            ' 1.155×1.1×2.80 = 3.557; the printed result is the stored fLoad01.
            WriteZWL_U_D("经计算得：l&0& = 1.155×1.1×（" + Format(fLoad16, "###0.00") + "+2×0.65）= " + Format(fLoad01, "###0.000"), True, False)
            WriteZWL_U_D("根据规范规定：", True, False)
            WriteZWL_U_D("立杆计算长度计算时，a可按0.65m取值，再根据实际a值采用承载力线性插值得到。", True, False)
            ' The capacity factor runs linearly from 1.2 at a = 0.2 m down to 1.0 at a = 0.65 m.
            ' For a = 0.45 m: −0.444×0.25 + 1.2 = 1.09. Both stress lines below divide by this
            ' stored factor, fLoad21.
            WriteZWL_U_D("承载力线性插值系数 k0 = (1.0-1.2)/(0.65-0.2) × (" + Format(fLoad20, "###0.00") + "-0.2) + 1.2 =" + Format(fLoad21, "###0.00"), True, False)

            Input(nFileNum, fLoad04)
            Input(nFileNum, fLoad03)
            Input(nFileNum, fLoad09)
            Input(nFileNum, fLoad08)
            Input(nFileNum, fLoad07)
            Input(nFileNum, fLoad10)
            Input(nFileNum, fLoad05)
            Input(nFileNum, fLoad02)

            WriteZWL_U_D("验算立杆长细比：l&0& = h = " + Format(fLoad16, "###0.00") + "m；", True, False)
            ' This slenderness uses the step h itself as l0. Metres ×1000 and centimetres ×10 put
            ' both lengths in mm; for example 1500/15.9 = 94.3.
            WriteZWL_U_D("     λ=l&0&/i=" + Format(fLoad16 * 1000, "###0") + "/" + Format(fLoad08 * 10, "###0.0") + "=" + Format(fLoad02, "###0.000"), True, False)

            ' Unlike the other checks, this one is decided here from the stored λ. Values up to
            ' 180 pass; anything above fails and clears gblnOpt.
            If fLoad02 <= 180 Then
                WriteW("     长细比验算 λ < 180,满足要求!", True, True, False)
            Else
                WriteW("     长细比验算 λ > 180,,不满足要求，建议减小步距或调整立杆钢管类型!", False, True, True)
                gblnOpt = False

            End If

            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-1.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)

            .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("最大支座反力 N", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(fLoad04, "###0.00") + "kN (已经包括组合系数)", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            .InsertString(" = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            ' N2 is shown as γG times its standard value, which is recovered by dividing the
            ' stored design value by fDeadL_XiShu. If that factor is 0, the Single division gives
            ' a non-finite value rather than an exception.
            .InsertString(Format(fLoad03 / fDeadL_XiShu, "###0.000"), False)
            .InsertString("=" + Format(fLoad03, "###0.000") + "kN", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' N = N1 + N2; after the two addends, the stored sum fLoad09 is printed.
            .InsertString(" N = " + Format(fLoad04, "###0.000"), False)
            .InsertString("+" + Format(fLoad03, "###0.000"), False)
            .InsertString("=" + Format(fLoad09, "###0.000") + "kN", False)

            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(fLoad08, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " + Format(fLoad07, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " + Format(fLoad10, "###0.00"), False)

            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " + Format(fLoad05, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)

            '验算立杆稳定性
            Input(nFileNum, fLoad02)
            ' λ and φ are read again for the full calculation length l0; for example 3557/15.9 =
            ' 223.7. No 180 limit is applied to this slenderness.
            Input(nFileNum, fLoad06) 'p
            WriteZWL_U_D("立杆稳定性验算：l&0&=" + Format(fLoad01, "###0.000") + "m；", True, False)
            WriteZWL_U_D("     λ=l&0&/i=" + Format(fLoad01 * 1000, "###0") + "/" + Format(fLoad08 * 10, "###0.0") + "=" + Format(fLoad02, "###0.000"), True, False)
            WriteZWL_U_D("     查规范附表可得 φ=" + Format(fLoad06, "###0.000"), True, False)

            Input(nFileNum, fLoad05)
            Input(nFileNum, nTest)  'Data1
            WriteZWL_U_D("根据承载力线性插值得到:", True, False)
            ' σ = γ0×N/(φA)/k0, where ×1000 turns kN into N and ×100 turns cm² into mm². For γ0 =
            ' 1.00, N = 20, φ = 0.500, A = 4.5 and k0 = 1.09: 20000/225/1.09 = 81.5 N/mm². A×100
            ' is joined with & and no Format, so it prints with the Single's default digits. The
            ' verdict comes from the flag nTest read from the file.
            WriteZWL_U_D("     σ=" + Format(gfImp_XiShu, "###0.00") + "×" + Format(fLoad09 * 1000, "###0") + "/(" + Format(fLoad06, "###0.000") + "×" & fLoad07 * 100 & ")/" & Format(fLoad21, "###0.00") & " = " + Format(fLoad05, "###0.000") + "N/mm#2#", True, False)

            If nTest = 1 Then
                WriteW("     不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("     不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)

            WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-2.BMP", 100, 100, True, False)
            SetDefault(False)

            WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)", True, False)
            WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 λ=l&0&/i 查表得到；", True, False)
            WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " + Format(fLoad07, "###0.00"), True, False)
            WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " + Format(fLoad10, "###0.00"), True, False)
            WriteZWL_U_D("      M—— 立杆弯矩设计值；", True, False)
            WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；", True, False)
            WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(fLoad08, "###0.00"), True, False)

            Input(nFileNum, fLoad18)
            Input(nFileNum, fLoad19)
            Input(nFileNum, fLoad12)
            Input(nFileNum, fLoad13)

            ' Wk = uz×us×w0, using fLoad12, fLoad13 and fLoad19, with the stored product fLoad18;
            ' for example 1.000×0.800×0.300 = 0.240 kN/m².
            WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " + Format(fLoad12, "###0.000") + "×" + Format(fLoad13, "###0.000") + "×" + Format(fLoad19, "###0.000"), False, False)
            WriteZWL_U_D("=" + Format(fLoad18, "###0.000") + "kN/m#2#", True, False)

            Input(nFileNum, fLoad14)
            Input(nFileNum, fLoad11)
            Input(nFileNum, fLoad12)
            Input(nFileNum, fLoad13)

            '风荷载产生的弯矩
            .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            ' Mw = γQ×0.6×fLoad11×fLoad12×fLoad13²/10; fLoad13 is printed twice to show the
            ' square. fLoad12 and fLoad13 were re-read just above, so they hold this formula's
            ' terms, not the wind factors.
            .InsertString("=" + Format(fLiveL_XiShu, "###0.00") + "×0.6×" + Format(fLoad11, "###0.000") + "×", False)
            .InsertString(Format(fLoad12, "###0.000") + "×", False)
            .InsertString(Format(fLoad13, "###0.000") + "×", False)
            .InsertString(Format(fLoad13, "###0.000") + "/10=", False)
            .InsertString(Format(fLoad14, "###0.000") + "kN.m；", False)
            .InsertLineString("", False)

            WriteZWL_U_D("风荷载设计值产生的立杆段轴力 N&wk&计算公式", True, False)
            WriteZWL_U_D("                 N&wk& = n&wa&W&k&l&a&H#2#/2B", True, False)
            WriteZWL_U_D("其中  B —— 模板支撑架横向宽度(m)；", True, False)
            WriteZWL_U_D("      n&wa& —— 模板支撑架单元框架纵向跨数；", True, False)
            ' fLoad06 now receives Nwk and fLoad02 receives the width B; nIndex is consumed only
            ' to stay aligned. The line printed is nwa×fLoad11×fLoad12×fLoad13²/(2B), followed by
            ' the stored result.
            Input(nFileNum, fLoad06)
            Input(nFileNum, nNum)
            Input(nFileNum, fLoad11)
            Input(nFileNum, fLoad12)
            Input(nFileNum, fLoad13)
            Input(nFileNum, nIndex)
            Input(nFileNum, fLoad02)
            WriteSpace(16, False)
            WriteZWL_U_D("N&wk& = " + Format(nNum, "###0") + "×" + Format(fLoad11, "###0.000") + "×" + Format(fLoad12, "###0.000") + "×" + Format(fLoad13, "###0.000") + "#2#/(2×" + Format(fLoad02, "###0.000") + ") = " + Format(fLoad06, "###0.000") + "kN", True, False)

            WriteZWL_U_D("      N&w& —— 考虑风荷载时，立杆的轴心压力最大值；", True, False)
            WriteSpace(16, False)
            Input(nFileNum, fLoad15)
            Input(nFileNum, fLoad03)
            Input(nFileNum, fLoad09)
            Input(nFileNum, fLoad04)
            ' Nw = fLoad03 + γG×fLoad09 + γQ×0.6×fLoad04. All three values were just re-read, so
            ' their earlier meanings in the check without wind no longer apply.
            WriteZW_U_D("N&w&=" + Format(fLoad03, "###0.000") + "+" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(fLoad09, "###0.000"), False, False)

            WriteZWL_U_D("+ " + Format(fLiveL_XiShu, "###0.00") + "×0.6×" + Format(fLoad04, "###0.000") + "=" + Format(fLoad15, "###0.000") + "kN", True, False)

            ' λ and φ are read once more for the wind case rather than reused from the earlier
            ' check.
            Input(nFileNum, fLoad02)
            Input(nFileNum, fLoad06)
            WriteZWL_U_D("立杆稳定性验算：l&0&=" + Format(fLoad01, "###0.000") + "m；", True, False)
            WriteZWL_U_D("     λ=l&0&/i=" + Format(fLoad01 * 1000, "###0") + "/" + Format(fLoad08 * 10, "###0.0") + "=" + Format(fLoad02, "###0.000"), True, False)
            WriteZWL_U_D("     查相关规范附表可得 φ=" + Format(fLoad06, "###0.000"), True, False)
            Input(nFileNum, fLoad05)
            Input(nFileNum, nTest)  'Data1
            ' The wind case adds M/W to the axial term. M in kN·m ×10^6 gives N·mm and W in cm³
            ' ×1000 gives mm³; for example 0.100 kN·m over 4.73 cm³ adds 100000/4730 = 21.1 N/mm²
            ' before the sum is divided by k0.
            WriteZWL_U_D("     σ=(" + Format(gfImp_XiShu, "###0.00") + "×" + Format(fLoad15 * 1000, "###0") + "/(" + Format(fLoad06, "###0.000") + "×" & fLoad07 * 100 & ")+" + Format(gfImp_XiShu, "###0.00") + "×" + Format(fLoad14 * 1000 * 1000, "###0") + "/" + Format(fLoad10 * 1000, "###0") + ")/" & Format(fLoad21, "###0.00") & " = " + Format(fLoad05, "###0.000") + "N/mm#2#,", True, False)
            If nTest = 1 Then
                WriteW("     考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("     考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub

    '计算木方强度
    Private Sub WriteSlabWood(ByVal nFileNum As Integer,
                               ByVal strWork As String,
                               ByVal strPath As String)
        ' Writes the timber check for slab formwork. It discards a tag, writes the line loads
        ' through WriteLianLoad, and prints a concentrated force from three read values. Strength
        ' and deflection are then left to shared section 4, with section 26 added when
        ' nMark_GuiFan = 3.
        Dim strInput As String = ""
        Dim fLoad01 As Single
        Dim fLoad02 As Single
        Dim fLoad03 As Single


        Input(nFileNum, strInput)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("木方按照均布荷载计算。", False)
            .InsertLineString("", False)
            '木方所承受的线性荷载
            SetBlackBold(False)
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            Call WriteLianLoad(nFileNum, strPath)
            Input(nFileNum, fLoad01)
            Input(nFileNum, fLoad02)
            Input(nFileNum, fLoad03)
            .InsertString("计算单元内的木方集中力为(" + Format(fLoad01, "###0.000") + "+", False)
            .InsertString(Format(fLoad02, "###0.000") + ")×", False)
            .InsertString(Format(fLoad03, "###0.000"), False)
            ' The only result computed in this method: (a + b)×c, for example (2.500 +
            ' 1.200)×0.900 = 3.330 kN.
            .InsertString("=" + Format(((fLoad01 + fLoad02) * fLoad03), "###0.000") + "kN", False)
            .InsertLineString("", False)
        End With

        With frmTestMyControl.MyRechTxt1
            '抗弯强度验算
            SetBlackBold(False)
            WriteT3("2.木方的计算", False)
            .InsertLineString("", False)
            SetDefault(False)

            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)

            If nMark_GuiFan = 3 Then
                ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath, 1, False)
            End If
        End With
    End Sub

    '写算纵向钢管抗弯强度
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer,
                                       ByVal strPath As String)
        ' Writes the longitudinal pipe check for the platform layout: section properties, the
        ' model pictures, line loads, the three-span moment and support force, bending stress and
        ' deflection. Pass or fail comes from flags in the file. The bending limit quoted is
        ' fSteelT_Strength from the parameter section.
        Dim strInput As String = ""


        Dim fLoad0 As Single
        Dim fLoad1 As Single
        Dim fLoad2 As Single
        Dim fLoad3 As Single
        Dim nTest As Integer
        Dim fLoad4 As Single
        Dim fLoad5 As Single

        Input(nFileNum, strInput)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)

            ' Section properties are written by the shared routine. It is handed the file number,
            ' so that part of the stream is consumed there.
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("纵向钢管计算简图", False)
            .InsertLineString("", False)

            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            SetDefault(False)

            ' q1 = a + b×c for the board and railing weight, printed with its stored result. The
            ' next two blocks print the stacked-material load and the construction load, each as
            ' two factors with a stored product.
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad5)
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" =" + Format(fLoad0, "###0.000") + "+", False)
            .InsertString(Format(fLoad1, "###0.000") + "×", False)
            .InsertString(Format(fLoad2, "###0.000") + "", False)
            .InsertString("=" + Format(fLoad5, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad5)
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("21", False)
            .InsertString(" = " + Format(fLoad0, "###0.000") + "×", False)
            .InsertString(Format(fLoad1, "###0.000"), False)
            .InsertString("=" + Format(fLoad5, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)施工荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad5)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("22", False)
            .InsertString(" = " + Format(fLoad0, "###0.000") + "×", False)
            .InsertString(Format(fLoad1, "###0.000"), False)
            .InsertString("=" + Format(fLoad5, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad5)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False)
            .InsertString(" = " + Format(fLoad0, "###0.000") + "+", False)
            .InsertString(Format(fLoad1, "###0.000"), False)
            .InsertString("=" + Format(fLoad5, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            '抗弯强度验算
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            SetDefault(False)

            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertString("最大弯矩计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)

            .InsertString("最大支座力计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_5.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Design loads: q1 = γG×dead and q2 = γQ times each live part, using the factor fields
            ' set by WriteBasicValue.
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(fLoad0, "###0.000") + "=", False)
            .InsertString(Format(fLoad1, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(fLoad0, "###0.000") + "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(fLoad1, "###0.000") + "=", False)
            .InsertString(Format(fLoad2, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            ' The reads arrive as q1, q2, span, moment. M = (0.10×q1 + 0.117×q2)×l²; for q1 =
            ' 2.000, q2 = 3.000 and l = 1.200 this is (0.200 + 0.351)×1.44 = 0.793 kN·m.
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad5)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False)
            .InsertString("=(0.10×" + Format(fLoad0, "###0.000") + "+", False)
            .InsertString("0.117×" + Format(fLoad2, "###0.000") + ")×", False)
            .InsertString(Format(fLoad1, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" + Format(fLoad5, "###0.000") + "kN.m", False)
            .InsertLineString("", False)

            ' Only the support force is read here. The formula reuses q1, q2 and l, still held in
            ' fLoad0, fLoad2 and fLoad1 from the moment line, so these two steps must stay
            ' together. With the numbers above, (2.2 + 3.6)×1.2 = 6.96 kN.
            Input(nFileNum, fLoad5)
            .InsertString("最大支座力 N = (1.1×" + Format(fLoad0, "###0.000"), False)
            .InsertString("+1.2×" + Format(fLoad2, "###0.00"), False)
            .InsertString(")×" + Format(fLoad1, "###0.00"), False)
            .InsertString("=" + Format(fLoad5, "###0.000") + "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad5)
            .InsertString("抗弯计算强度 f", False)
            ' f = M×10^6/W, with M in kN·m and W in mm³; for example 0.793×10^6/4490 = 176.6
            ' N/mm².
            .InsertString("=" + Format(fLoad0, "###0.000") + "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" + Format(fLoad1, "###0.0"), False)
            .InsertString("=" + Format(fLoad5, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, nTest)
            If nTest = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            .InsertLineString("", False)

            SetBlackBold(False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_2.BMP", 100, 100, True, False)
            SetDefault(False)

            Input(nFileNum, fLoad0)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(fLoad0, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(fLoad0, "###0.000") + "+", False)
            .InsertString(Format(fLoad1, "###0.000") + "=", False)
            .InsertString(Format(fLoad2, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            ' Deflection uses the unfactored loads: V = (0.677×q1 +
            ' 0.990×q2)×l⁴/(100×fLoad2×10^5×fLoad4). The span is printed to one decimal and the
            ' stored result in mm.
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad3)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad4)
            Input(nFileNum, fLoad5)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(fLoad0, "###0.000") + "+0.990×", False)
            .InsertString(Format(fLoad3, "###0.000") + ")×", False)
            .InsertString(Format(fLoad1, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" + Format(fLoad2, "###0.00") + "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" + Format(fLoad4, "###0.0") + ")", False)
            .InsertString("=" + Format(fLoad5, "###0.000") + "mm", False)

            .InsertLineString("", False)
            ' fLoad0 is the span quoted in the span/150 and 10 mm limit; the verdict is the flag
            ' read from the file.
            Input(nFileNum, fLoad0)
            Input(nFileNum, nTest)
            If nTest = 1 Then
                WriteW("纵向钢管的最大挠度小于" + Format(fLoad0, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" + Format(fLoad0, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
        End With
    End Sub


    '写算纵向钢管抗弯强度
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer,
                          ByVal strPath As String)
        ' Formwork-layout version of the longitudinal pipe check. Loads come from WriteLianLoad
        ' and the moment, shear and support force from WriteLianMQ. The bending-stress and
        ' deflection blocks then match WriteSlabGang1, without the model pictures.
        Dim strInput As String = ""


        Dim fLoad0 As Single
        Dim fLoad1 As Single
        Dim fLoad2 As Single
        Dim fLoad3 As Single
        Dim nTest As Integer
        Dim fLoad4 As Single
        Dim fLoad5 As Single

        Input(nFileNum, strInput)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)

            ComMB_Fun.WritePlateSect(nFileNum)

            '1.荷载的计算
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianLoad reads sixteen values: the component loads plus the factored q1 and q2.
            Call WriteLianLoad(nFileNum, strPath)
        End With

        With frmTestMyControl.MyRechTxt1
            '抗弯强度验算
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianMQ reads nine values. The stress line after it reads its moment, modulus
            ' and stress afresh rather than reusing them.
            Call WriteLianMQ(nFileNum, strPath)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad5)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" + Format(fLoad0, "###0.000") + "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" + Format(fLoad1, "###0.0"), False)
            .InsertString("=" + Format(fLoad5, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, nTest)
            If nTest = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)

            '3.挠度计算
            WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Same deflection formula and read order as in WriteSlabGang1: q1, q2, span, fLoad2,
            ' fLoad4, result.
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad3)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad4)
            Input(nFileNum, fLoad5)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(fLoad0, "###0.000") + "+0.990×", False)
            .InsertString(Format(fLoad3, "###0.000") + ")×", False)
            .InsertString(Format(fLoad1, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" + Format(fLoad2, "###0.00") + "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" + Format(fLoad4, "###0.0") + ")", False)

            .InsertString("=" + Format(fLoad5, "###0.000") + "mm", False)

            .InsertLineString("", False)
            Input(nFileNum, fLoad0)
            Input(nFileNum, nTest)
            If nTest = 1 Then
                WriteW("纵向钢管的最大挠度小于" + Format(fLoad0, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" + Format(fLoad0, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub

    '写算板面板
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, _
              ByVal strWork As String, _
              ByVal strPath As String)
        ' Writes the slab panel check. The first field chooses the model, 0 for three-span and
        ' anything else for simply supported, and fixes which shared sections follow: 7 or 18,
        ' plus 24 or 25 when nMark_GuiFan = 3. The load block in between reads nine values in
        ' either variant.
        Dim fLoad0 As Single
        Dim fLoad1 As Single
        Dim fLoad2 As Single
        Dim fLoad3 As Single
        Dim fLoad4 As Single
        Dim fLoad5 As Single
        Dim fLoad6 As Single
        Dim fLoad7 As Single
        Dim fLoad8 As Single
        Dim nTest As Long

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            Input(nFileNum, nTest)
            If nTest = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)

            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If

            .InsertLineString("", False)
            If nMark_nTypeYG = 2 Then
                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad3)
                Input(nFileNum, fLoad4)
                Input(nFileNum, fLoad5)
                Input(nFileNum, fLoad6)
                Input(nFileNum, fLoad7)
                Input(nFileNum, fLoad8)
                ' Large-equipment variant: q1 = fLoad3×fLoad0 and q2 = (fLoad1 + fLoad6 +
                ' fLoad7)×fLoad5. fLoad2 is read but not shown.
                .InsertString("静荷载标准值 q1 = " + Format(fLoad3, "###0.000"), False)
                .InsertString("×" + Format(fLoad0, "###0.000"), False)
                .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
                .InsertLineString("", False)

                .InsertString("活荷载标准值 q2 = (" + Format(fLoad1, "###0.000") + "+" + Format(fLoad6, "###0.000"), False)
                .InsertString("+" + Format(fLoad7, "###0.000"), False)
                .InsertString(")×" + Format(fLoad5, "###0.000"), False)
                .InsertString("=" + Format(fLoad8, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
            Else
                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad3)
                Input(nFileNum, fLoad4)
                ' With nMark_GuiFan = 3 the dead-load line opens with '0.9×(' and the bracket is
                ' closed before the result. Otherwise neither is written, so the two If blocks
                ' have to change together.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" + Format(fLoad1, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " + Format(fLoad1, "###0.000"), False)
                End If
                .InsertString("×" + Format(fLoad2, "###0.000"), False)
                .InsertString("×" + Format(fLoad0, "###0.000"), False)
                .InsertString("+" + Format(fLoad3, "###0.000"), False)
                .InsertString("×" + Format(fLoad0, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" + Format(fLoad4, "###0.000") + "kN/m", False)
                Else
                    .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
                End If
                .InsertLineString("", False)

                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad4)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" + Format(fLoad1, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" + Format(fLoad1, "###0.000"), False)
                End If
                .InsertString("+" + Format(fLoad2, "###0.000"), False)
                .InsertString(")×" + Format(fLoad0, "###0.000"), False)
                .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
            End If

            ' The shared section follows the model chosen by the first field: 7 for three-span, 18
            ' for simply supported.
            If nTest = 0 Then
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)

            Else
                Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
            End If

            If nMark_GuiFan = 3 Then
                If nTest = 0 Then
                    Call ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1, False)
                Else
                    Call ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1, False)
                End If
            End If
        End With
    End Sub

    '写算梁板面板
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer,
                               ByVal strWork As String, _
             ByVal strPath As String)
        ' Writes the beam-bottom panel check after discarding a tag and reading the beam type.
        ' Type 8 gets multi-span wording, the beam load build-up and shared section 5. Other types
        ' print their line loads here and use shared section 7. Both paths pass gfImp_XiShu and
        ' bln, so Write_Jing_Book must have set those first.
        Dim strInput As String = ""
        Dim fLoad0 As Single
        Dim fLoad1 As Single
        Dim fLoad2 As Single
        Dim fLoad3 As Single
        Dim fLoad4 As Single
        Dim nType As Long


        Input(nFileNum, strInput)
        Input(nFileNum, nType)
        With frmTestMyControl.MyRechTxt1

            '异型梁为多跨板
            If nType = 8 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
                .InsertLineString("", False)

                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            Else
                ' Type 5 gets the simply-supported wording; every other type except 8 is described
                ' as three-span. Only the wording differs; the same values are read.
                If nType = 5 Then
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
                End If

                .InsertLineString("", False)
                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad3)
                Input(nFileNum, fLoad4)
                ' q1 = fLoad1×fLoad2×fLoad0 + fLoad3×fLoad0, with fLoad0 applied to both terms;
                ' for example 25.000×0.800×1.000 + 0.500×1.000 = 20.500 kN/m.
                .InsertString("静荷载标准值 q1 = " + Format(fLoad1, "###0.000"), False)
                .InsertString("×" + Format(fLoad2, "###0.000"), False)
                .InsertString("×" + Format(fLoad0, "###0.000"), False)
                .InsertString("+" + Format(fLoad3, "###0.000"), False)
                .InsertString("×" + Format(fLoad0, "###0.000"), False)
                .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
                .InsertLineString("", False)


                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad4)
                .InsertString("活荷载标准值 q2 = (" + Format(fLoad1, "###0.000"), False)
                .InsertString("+" + Format(fLoad2, "###0.000"), False)

                .InsertString(")×" + Format(fLoad0, "###0.000"), False)
                .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
                .InsertLineString("", False)

                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
        End With
    End Sub

    '木头底立杆最大力计算模型
    Private Sub Write_MB_ProduceA_Bak(ByVal nFileNum As Integer,
                                 ByVal strWork As String)
        ' Variant of the beam load build-up that shows the live load as a force P1 = (a + b)×c×d.
        ' It then prints q = γG×a + γG×b and P = γQ times a freshly read value. It reads nineteen
        ' values, the same count as Write_MB_ProduceA, but its last two blocks carry different
        ' meanings.
        Dim fLoad0 As Single
        Dim fLoad1 As Single
        Dim fLoad2 As Single
        Dim fLoad3 As Single
        Dim fLoad4 As Single

        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)
            WriteT3("1.荷载的计算：", False)
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad4)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" = " + Format(fLoad0, "###0.000") + "×", False)
            .InsertString(Format(fLoad1, "###0.000") + "×", False)
            .InsertString(Format(fLoad2, "###0.000"), False)
            .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad3)
            Input(nFileNum, fLoad4)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString(" = " + Format(fLoad0, "###0.000") + "×", False)
            .InsertString(Format(fLoad1, "###0.000") + "×(2×", False)
            .InsertString(Format(fLoad2, "###0.000") + "+", False)
            .InsertString(Format(fLoad3, "###0.000") + ")/", False)
            .InsertString(Format(fLoad3, "###0.000"), False)
            .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
            .InsertLineString("", False)


            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad3)
            Input(nFileNum, fLoad4)
            .InsertString("经计算得到，活荷载标准值 P", False)
            WriteDownNote("1", False)
            .InsertString(" = (" + Format(fLoad0, "###0.000") + "+", False)
            .InsertString(Format(fLoad1, "###0.000") + ")×", False)
            .InsertString(Format(fLoad2, "###0.000") + "×", False)
            .InsertString(Format(fLoad3, "###0.000"), False)
            .InsertString("=" + Format(fLoad4, "###0.000") + "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            .InsertString("均布荷载 q = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(fLoad0, "###0.000") + "+", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(fLoad1, "###0.000") + "=", False)
            .InsertString(Format(fLoad2, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            .InsertString("集中荷载 P = ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(fLoad0, "###0.000") + "=", False)
            .InsertString(Format(fLoad1, "###0.000") + "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub
    '立杆荷载保留到木龙骨，所以荷载保存要作调整
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer,
                                 ByVal strWork As String)
        ' Beam load build-up written before shared sections 3 and 5: three standard line loads,
        ' then the design line load. It reads nineteen values and computes none. The design line
        ' reuses fLoad4 from the live-load block, and the two values read at the end are not
        ' printed but leave the following shared section correctly aligned.
        Dim fLoad0 As Single
        Dim fLoad1 As Single
        Dim fLoad2 As Single
        Dim fLoad3 As Single
        Dim fLoad4 As Single

        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)
            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad4)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False)
            .InsertString(" = " + Format(fLoad0, "###0.000") + "×", False)
            .InsertString(Format(fLoad1, "###0.000") + "×", False)
            .InsertString(Format(fLoad2, "###0.000"), False)
            .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad3)
            Input(nFileNum, fLoad4)
            ' q2 = a×b×(2×c + d)/d; for example 0.500×1.000×(2×0.800 + 0.400)/0.400 = 2.500 kN/m.
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("2", False)
            .InsertString(" = " + Format(fLoad0, "###0.000") + "×", False)
            .InsertString(Format(fLoad1, "###0.000") + "×(2×", False)
            .InsertString(Format(fLoad2, "###0.000") + "+", False)
            .InsertString(Format(fLoad3, "###0.000") + ")/", False)
            .InsertString(Format(fLoad3, "###0.000"), False)
            .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad3)
            Input(nFileNum, fLoad4)
            ' q3 = (a + b)×c×d/c. c appears above and below the line, so for example (2.000 +
            ' 2.000)×0.500×1.000/0.500 = 4.000 kN/m.
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("3", False)
            .InsertString(" = (" + Format(fLoad0, "###0.000") + "+", False)
            .InsertString(Format(fLoad1, "###0.000") + ")×", False)
            .InsertString(Format(fLoad2, "###0.000") + "×", False)
            .InsertString(Format(fLoad3, "###0.000") + "/", False)
            .InsertString(Format(fLoad2, "###0.000"), False)
            .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)


            ' q = γG×(q1 + q2) + γQ×q3. fLoad0 and fLoad1 are new reads, while fLoad4 still holds
            ' q3 from the block above; for example 1.30×(12.500 + 2.50) + 1.50×4.000 = 25.500
            ' kN/m. fLoad2 is the stored result.
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            WriteZW_U_D("均布荷载设计值 q = ", False, False)
            WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") + "×(" + Format(fLoad0, "###0.000") + "+" + Format(fLoad1, "###0.00") + ")+", False, False)
            WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") + "×" + Format(fLoad4, "###0.000") + "=", False, False)
            WriteZWL_U_D(Format(fLoad2, "###0.000") + "kN/m", True, False)
            ' Two trailing values are read but not shown; the shared section that follows expects
            ' the stream to be past them.
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)

            WriteZWL_U_D("", True, False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the line loads on a member under slab formwork: the slab or large-equipment load, the
    ''' formwork weight, the live load, then the factored q1 and q2. It reads sixteen values in
    ''' blocks of 4, 3, 4, 3 and 2 in both variants, so nMark_nTypeYG changes only the wording and
    ''' one computed term.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, _
              ByVal strPath As String)
        Dim fLoad0 As Single
        Dim fLoad1 As Single
        Dim fLoad2 As Single
        Dim fLoad3 As Single
        Dim fLoad4 As Single
        Dim fLoad5 As Single

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            Input(nFileNum, fLoad4)
            ' The large-equipment variant computes q11 = fLoad0×fLoad2 here (for example
            ' 4.000×0.300 = 1.200) and keeps it in fLoad5. The stored fLoad4 is not shown in this
            ' case.
            If nMark_nTypeYG = 2 Then
                .InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("q", False)
                WriteDownNote("11", False)
                .InsertString(" = " + Format(fLoad0, "###0.000") + "×", False)
                .InsertString(Format(fLoad2, "###0.000"), False)
                .InsertString("=" + Format(fLoad0 * fLoad2, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
                fLoad5 = (fLoad0 * fLoad2)
            Else
                .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("q", False)
                WriteDownNote("11", False)
                .InsertString(" = " + Format(fLoad0, "###0.000") + "×", False)
                .InsertString(Format(fLoad1, "###0.000") + "×", False)
                .InsertString(Format(fLoad2, "###0.000"), False)
                .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
            End If

            .InsertLineString("", False)
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad4)

            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("12", False)
            .InsertString(" = " + Format(fLoad0, "###0.000") + "×", False)
            .InsertString(Format(fLoad1, "###0.000"), False)
            .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            If nMark_nTypeYG = 2 Then
                .InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            Else
                .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            End If

            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad3)
            Input(nFileNum, fLoad4)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False)
            .InsertString(" = (" + Format(fLoad0, "###0.000") + "+", False)
            .InsertString(Format(fLoad1, "###0.000") + ")×", False)
            .InsertString(Format(fLoad3, "###0.000"), False)
            ' The appended term is the fLoad5 set in the first block, so this condition has to
            ' match the one there.
            If nMark_nTypeYG = 2 Then
                .InsertString("+" + Format(fLoad5, "###0.000"), False)
            End If

            .InsertString("=" + Format(fLoad4, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)

            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
            Else
                .InsertString("静荷载 q1 = ", False)
            End If
            ' Both dead parts use the global gfDeadL_XiShu: q1 = γG×a + γG×b. The '0.9×(' wrapper
            ' is added only when nMark_GuiFan = 3.
            .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(fLoad0, "###0.000") + "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×", False)
            If nMark_GuiFan = 3 Then
                .InsertString(Format(fLoad1, "###0.000") + ")=", False)
            Else
                .InsertString(Format(fLoad1, "###0.000") + "=", False)
            End If

            .InsertString(Format(fLoad2, "###0.000") + "kN/m", False)
            .InsertLineString("", False)


            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)

            ' q2 = γQ×q. Under nMark_GuiFan = 3 the 0.9× prefix is written without brackets,
            ' because only a single product follows it.
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
            Else
                .InsertString("活荷载 q2 = ", False)
            End If
            .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(fLoad0, "###0.000") + "=", False)
            .InsertString(Format(fLoad1, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

        End With
    End Sub

    ''' <summary>
    ''' Writes the three-span coefficient lines: M = 0.1ql², Q = 0.6ql and N = 1.1ql, each reading
    ''' three values. In the moment line fLoad1 is q and fLoad0 is the span printed twice for l²,
    ''' for example 0.1×5.00×1.20×1.20 = 0.720 kN·m. The shear and support lines print fLoad0 and
    ''' fLoad1 in the order read.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, _
              ByVal strPath As String)
        Dim fLoad0 As Single
        Dim fLoad1 As Single
        Dim fLoad2 As Single

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)

            .InsertString("最大弯矩 M = 0.1ql", False)
            WriteUpNote("2", False)
            .InsertString("=0.1×" + Format(fLoad1, "###0.00"), False)
            .InsertString("×" + Format(fLoad0, "###0.00"), False)
            .InsertString("×" + Format(fLoad0, "###0.00"), False)
            .InsertString("=" + Format(fLoad2, "###0.000") + "kN.m", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            .InsertString("最大剪力 Q=0.6×", False)
            .InsertString(Format(fLoad0, "###0.000") + "×", False)
            .InsertString(Format(fLoad1, "###0.000") + "=", False)
            .InsertString(Format(fLoad2, "###0.000") + "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            .InsertString("最大支座力 N=1.1×", False)
            .InsertString(Format(fLoad0, "###0.000") + "×", False)
            .InsertString(Format(fLoad1, "###0.000") + "=", False)
            .InsertString(Format(fLoad2, "###0.000") + "kN", False)
            .InsertLineString("", False)
        End With
    End Sub


    '整体抗倾覆验算
    Public Sub WriteFrameStability(ByVal nFileNum As Integer,
                                   ByVal nType As Long,
                                   ByVal strPath As String)
        ' Writes the overall overturning check, MT < MR. blnWind, set in WriteBasicValue, decides
        ' whether the calculation is shown. Both branches read the same ten values after the tag
        ' (seven for MR, two for MT, one flag), so the stream position afterwards does not depend
        ' on the flag.
        Dim strInput As String = ""
        Dim fLoad0 As Single
        Dim fLoad1 As Single
        Dim fLoad2 As Single
        Dim fLoad3 As Single
        Dim fLoad4 As Single
        Dim fLoad5 As Single
        Dim fLoad6 As Single
        Dim nTest As Integer


        Input(nFileNum, strInput)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("依据规范模板支架应进行整体抗倾覆验算。", False)
            .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            WriteS_U_D("        M&T&<M&R&", True, False)
            WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
            WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-Stability.bmp", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            If blnWind = 1 Then   '计算风荷载

                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad5)
                Input(nFileNum, fLoad6)
                Input(nFileNum, fLoad3)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad4)
                Input(nFileNum, fLoad2)

                WriteZWL_U_D("抗倾覆力矩:", True, False)
                ' MR = B²×fLoad5×(fLoad6/fLoad5/fLoad3 + fLoad1) + 2×(fLoad4×B×fLoad5)×B/2, with B
                ' in fLoad0. The middle quotient is the only value computed here, and it becomes
                ' non-finite when fLoad5 or fLoad3 is 0. The printed result is the stored fLoad2.
                WriteZWL_U_D("M&R&=" + Format(fLoad0, "###0.000") + "#2#×" + Format(fLoad5, "###0.000") + "×(" + Format(fLoad6 / fLoad5 / fLoad3, "###0.000") + "+" + Format(fLoad1, "###0.000") + ")+2×(" + Format(fLoad4, "###0.000") + "×" + Format(fLoad0, "###0.000") + "×" + Format(fLoad5, "###0.000") + ")×" + Format(fLoad0, "###0.000") + "/2=" + Format(fLoad2, "###0.000") + "kN.m", True, False)

                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad5)

                WriteZWL_U_D("倾覆力矩:", True, False)
                ' MT = 3×γ0×fLoad0, with γ0 from gfImp_XiShu; fLoad0 and fLoad5 are reused for
                ' this pair. For example 3×1.000×2.500 = 7.500 kN.m.
                WriteZWL_U_D("M&T&=3×" + Format(gfImp_XiShu, "###0.000") + "×" + Format(fLoad0, "###0.000") + " = " + Format(fLoad5, "###0.000") + "kN.m", True, False)
                Input(nFileNum, nTest)
                ' The pass text is written after SetRed_Color and the fail text after
                ' SetGreen_Color; a failure also clears gblnOpt.
                If nTest = 1 Then
                    SetRed_Color(False)
                    WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
            Else
                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad5)
                Input(nFileNum, fLoad6)
                Input(nFileNum, fLoad3)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad4)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad5)
                Input(nFileNum, nTest)
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
                SetDefault(False)
            End If
        End With
    End Sub
    '基础承载力
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, _
              ByVal strPath As String)
        ' Writes the foundation bearing check p ≤ fa, with fa = kc×fak. Six values are read in
        ' print order (p, N, Ag, fa, kc, fak), then the flag. Nothing is computed here: for
        ' example N = 20.00 on Ag = 0.25 appears next to the stored p = 80.00.
        Dim fLoad0 As Single
        Dim nTest As Integer


        Dim strInput As String = ""
        Input(nFileNum, strInput)

        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            .InsertString("                   p ≤ f", False)
            WriteDownNote("a", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")，p = N/Ag；p = " + Format(fLoad0, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, fLoad0)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " + Format(fLoad0, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            .InsertString("      Ag", False)
            .InsertString(" —— 立杆基础底面面积 (m", False)
            WriteUpNote("2", False)
            .InsertString(")；Ag", False)
            .InsertString(" = " + Format(fLoad0, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            .InsertString("     f", False)
            WriteDownNote("a", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；f", False)
            WriteDownNote("a", False)
            .InsertString(" = " + Format(fLoad0, "###0.00"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            WriteDownNote("a", False)
            .InsertString(" = k", False)
            WriteDownNote("c", False)
            .InsertString(" × f", False)
            WriteDownNote("ak", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            .InsertString("其中  k", False)
            WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            WriteDownNote("c", False)
            .InsertString(" = " + Format(fLoad0, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            .InsertString("     f", False)
            WriteDownNote("ak", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("ak", False)
            .InsertString(" = " + Format(fLoad0, "###0.00"), False)
            .InsertLineString("", False)

            ' A flag of 1 passes; any other value prints the advice and clears gblnOpt.
            Input(nFileNum, nTest)
            If nTest = 1 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
        End With

    End Sub


    '计算楼板的强度
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, _
              ByVal strPath As String)
        ' Writes the slab-strength check across successive pours. For each stage it prints the
        ' accumulated load on the slab strip, the required moment, the concrete strength at that
        ' age, the resisting moment, and whether the slabs together carry the load. Each stage
        ' reads its own block, and the closing sum reads nI values, so the blocks get longer stage
        ' by stage.
        Dim fLoad0 As Single
        Dim fLoad1 As Single
        Dim fLoad2 As Single
        Dim fLoad3 As Single
        Dim fLoad4 As Single
        Dim fLoad5 As Single

        Dim nLoad_T As Integer
        Dim nLoad_L As Integer
        Dim nLoad_P As Integer
        Dim nLoad_Q As Integer
        Dim nTest As Integer

        Dim nI As Integer
        Dim end_i As Integer
        Dim strInput As String = ""
        Input(nFileNum, strInput)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.计算楼板强度说明", False)
            .InsertLineString("", False)
            SetDefault(False)

            .InsertLineString("", False)
            Input(nFileNum, fLoad5)
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
            .InsertString(Format(fLoad5, "###0.00") + "m，楼板承受的荷载按照线均布考虑。", False)
            .InsertLineString("", False)

            ' nLoad_P holds the steel grade here and is reused inside the loop for the count of
            ' frame rows.
            Input(nFileNum, nLoad_P)
            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            .InsertString("宽度范围内配筋" + Format(nLoad_P, "###0") + "级钢筋，", False)
            .InsertString("配筋面积A", False)
            WriteDownNote("s", False)
            .InsertString("=" + Format(fLoad0, "###0.0") + "mm", False)
            WriteUpNote("2", False)
            .InsertString("，f", False)
            WriteDownNote("y", False)
            .InsertString("=" + Format(fLoad1, "###0.0") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            Input(nFileNum, fLoad0)
            Input(nFileNum, fLoad1)
            Input(nFileNum, fLoad2)
            .InsertString("板的截面尺寸为 b×h=", False)
            .InsertString(Format(fLoad0, "###0") + "mm×", False)
            .InsertString(Format(fLoad1, "###0") + "mm，截面有效高度 h", False)
            WriteDownNote("0", False)
            .InsertString("=" + Format(fLoad2, "###0") + "mm。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' nLoad_L is the number of days per storey, and stage nI is checked at nI×nLoad_L
            ' days; for example 7 gives 7, 14, 21 days.
            Input(nFileNum, nLoad_L)
            .InsertString("按照楼板每" + Format(nLoad_L, "###0") + "天浇筑一层，所以需要验算", False)
            .InsertString(Format(nLoad_L, "###0") + "天、", False)
            .InsertString(Format(2 * nLoad_L, "###0") + "天、", False)
            .InsertString(Format(3 * nLoad_L, "###0") + "天...的", False)
            .InsertLineString("", False)
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_SLAB.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Number of stages. A count of 0 or less writes no stage, and the stage blocks in the
            ' file are then left unread.
            Input(nFileNum, nLoad_T)
            For nI = 1 To nLoad_T
                SetBlackBold(False)
                ' Headings start at 2 because item 1 is the explanation above. Stage 1 is headed
                ' '2.', and the storey named later is also nI + 1.
                .InsertString(Format(nI + 1, "###0") + ".计算楼板混凝土", False)
                .InsertString(Format(nI * nLoad_L, "###0") + "天的强度是否满足承载力要求", False)
                .InsertLineString("", False)
                SetDefault(False)

                .InsertLineString("", False)
                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                .InsertString("楼板计算长边" + Format(fLoad0, "###0.00") + "m，", False)
                .InsertString("短边" + Format(fLoad0, "###0.00"), False)
                .InsertString("×" + Format(fLoad1, "###0.00"), False)
                .InsertString("=" + Format(fLoad2, "###0.00") + "m，", False)
                .InsertLineString("", False)

                Input(nFileNum, nLoad_P)
                Input(nFileNum, nLoad_Q)
                .InsertString("楼板计算范围内摆放" + Format(nLoad_P, "#0"), False)
                .InsertString("×" + Format(nLoad_Q, "#0") + "排脚手架，", False)
                .InsertString("将其荷载转换为计算宽度内均布荷载。", False)
                .InsertLineString("", False)

                .InsertString("第" + Format(nI + 1, "###0") + "层楼板所需承受的荷载为", False)
                .InsertLineString("", False)
                Input(nFileNum, fLoad5)

                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad3)

                WriteSpace(12, False)
                ' fLoad5 is printed first, and Format(1, …) writes a literal 1 as the multiplier
                ' of the current storey's dead load. When nI > 1 an extra line multiplies the
                ' lower storeys' load by nI − 1, so stage 3 shows 2×.
                .InsertString("q=" + Format(fLoad5, "###0.00") + "+" + Format(1, "###0") + "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(", False)
                .InsertString(Format(fLoad0, "###0.00") + "+", False)
                .InsertString(Format(fLoad1, "###0.00") + "×", False)
                .InsertString(Format(fLoad2, "###0.00") + ")+", False)
                .InsertLineString("", False)

                If nI > 1 Then
                    WriteSpace(12, False)
                    .InsertString("  " + Format(nI - 1, "###0") + "×", False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(", False)
                    .InsertString(Format(fLoad0, "###0.00") + "+", False)
                    .InsertString(Format(fLoad1, "###0.00") + "×", False)
                    .InsertString(Format(fLoad3, "###0.00") + ")+", False)
                    .InsertLineString("", False)
                End If

                ' Frame load is nI×γG×(fLoad0×P×Q/fLoad1/fLoad2). γQ times the live part then
                ' gives the stored total, fLoad5.
                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                WriteSpace(12, False)
                .InsertString("  " + Format(nI, "###0") + "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(", False)
                .InsertString(Format(fLoad0, "###0.00") + "×", False)
                .InsertString(Format(nLoad_P, "###0") + "×", False)
                .InsertString(Format(nLoad_Q, "###0") + "/", False)
                .InsertString(Format(fLoad1, "###0.00") + "/", False)
                .InsertString(Format(fLoad2, "###0.00") + ")+", False)
                .InsertLineString("", False)

                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad5)
                WriteSpace(12, False)
                .InsertString("  ", False)
                .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×", False)
                .InsertString(Format(fLoad1, "###0.00") + " = ", False)
                .InsertString(Format(fLoad5, "###0.00") + "kN/m", False)

                WriteUpNote("2", False)
                .InsertString("", False)
                .InsertLineString("", False)

                ' The strip load is computed here as fLoad0×q; for example 1.20×10.00 = 12.00
                ' kN/m. fLoad5 still holds q from the line above.
                Input(nFileNum, fLoad0)
                .InsertString("计算单元板带所承受均布荷载q=", False)
                .InsertString(Format(fLoad0, "###0.00") + "×", False)
                .InsertString(Format(fLoad5, "###0.00") + "=", False)
                .InsertString(Format(fLoad5 * fLoad0, "###0.00") + "kN/m", False)
                .InsertLineString("", False)

                ' A ratio below 0.5 uses the one-way fixed-end model M = ql²/12, reading three
                ' values; for example 12.00×3.00²/12 = 9.00 kN.m. A ratio of 0.5 or more reads
                ' four values: a stored coefficient times q×l².
                Input(nFileNum, fLoad4)
                '规范用单向板
                If fLoad4 < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                    .InsertLineString("", False)

                    Input(nFileNum, fLoad0)
                    Input(nFileNum, fLoad1)
                    Input(nFileNum, fLoad5)
                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=ql", False)
                    WriteUpNote("2", False)
                    .InsertString("/12=" + Format(fLoad0, "###0.00") + "×", False)
                    .InsertString(Format(fLoad1, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("/12=" + Format(fLoad5, "###0.00") + "kN.m", False)
                    .InsertLineString("", False)

                Else
                    '规范用双向板
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                    .InsertLineString("", False)

                    ' Two-way case: the coefficient is printed to four decimals, then q, l and the
                    ' stored moment.
                    Input(nFileNum, fLoad0)
                    Input(nFileNum, fLoad1)
                    Input(nFileNum, fLoad2)
                    Input(nFileNum, fLoad5)
                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" + Format(fLoad0, "###0.0000") + "×ql", False)
                    WriteUpNote("2", False)
                    .InsertString("=" + Format(fLoad0, "###0.0000") + "×", False)
                    .InsertString(Format(fLoad1, "###0.00") + "×", False)
                    .InsertString(Format(fLoad2, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("=" + Format(fLoad5, "###0.00") + "kN.m", False)
                    .InsertLineString("", False)
                End If

                .InsertLineString("", False)

                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                WriteSpace(12, False)
                .InsertString("按照混凝土的强度换算", False)
                .InsertLineString("", False)
                .InsertString("得到" + Format(nI * nLoad_L, "###0"), False)
                .InsertString("天后混凝土强度达到", False)
                .InsertString(Format(fLoad1, "###0.00") + "%，C", False)

                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                .InsertString(Format(fLoad0, "###0.0") + "混凝土强度近似等效为C", False)
                .InsertString(Format(fLoad1, "###0.0") + "。", False)
                .InsertLineString("", False)

                Input(nFileNum, fLoad0)
                .InsertString("混凝土轴心抗压强度设计值为f", False)
                WriteDownNote("c", False)
                .InsertString("=" + Format(fLoad0, "###0.00") + "N/mm", False)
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

                ' ξ = As×fy/(b×h0×fc), printed from five stored values and the stored result; for
                ' example 500×300/(1000×100×10) = 0.15.
                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                .InsertString(Format(fLoad0, "###0.00") + "×", False)
                .InsertString(Format(fLoad1, "###0.00") + "/(", False)

                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                Input(nFileNum, fLoad5)
                .InsertString(Format(fLoad0, "###0.00") + "×", False)
                .InsertString(Format(fLoad1, "###0.00") + "×", False)
                .InsertString(Format(fLoad2, "###0.00") + ")=", False)
                .InsertString(Format(fLoad5, "###0.00"), False)
                .InsertLineString("", False)

                .InsertLineString("", False)
                Input(nFileNum, fLoad0)

                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("", False)
                PowerBmp.InsertLaDing(strPath, 1, False)

                WriteDownNote("s", False)
                .InsertString("=" + Format(fLoad0, "###0.000"), False)
                .InsertLineString("", False)


                ' Resisting moment Mi = αs×b×h0²×fc×10^-6; for example 0.139×1000×100²×10×10^-6 =
                ' 13.9 kN.m.
                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)
                .InsertLineString("", False)
                .InsertString("此层楼板所能承受的最大弯矩为：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                '弯矩
                .InsertString("M", False)
                WriteDownNote(Format(nI, "###0"), False)
                .InsertString("=", False)
                PowerBmp.InsertLaDing(strPath, 1, False)

                WriteDownNote("s", False)
                .InsertString("bh", False)
                WriteDownNote("0", False)
                WriteUpNote("2", False)
                .InsertString("f", False)
                WriteDownNote("c", False)
                .InsertString(" = " + Format(fLoad0, "###0.000") + "×", False)
                .InsertString(Format(fLoad1, "###0.000") + "×", False)
                .InsertString(Format(fLoad2, "###0.000"), False)
                WriteUpNote("2", False)
                Input(nFileNum, fLoad0)
                Input(nFileNum, fLoad5)
                ' fLoad0 is fc and fLoad5 is the result; the factor 10^-6 turns N·mm into kN·m.
                .InsertString("×" + Format(fLoad0, "###0.0") + "×10", False)
                WriteUpNote("-6", False)
                .InsertString("=" + Format(fLoad5, "###0.0") + "kN.m", False)
                .InsertLineString("", False)

                .InsertLineString("", False)
                .InsertString("结论：由于", False)
                PowerBmp.InsertLaDing(strPath, 9, False)
                .InsertString("M", False)
                WriteDownNote("i", False)
                .InsertString(" = ", False)

                ' The moments of the nI slabs now carrying load are listed term by term, so stage
                ' 1 reads one value and stage 3 reads three, followed by the stored sum.
                For end_i = 1 To nI
                    Input(nFileNum, fLoad0)
                    If end_i <> 1 Then
                        .InsertString("+", False)
                    End If
                    .InsertString(Format(fLoad0, "###0.00"), False)
                Next
                Input(nFileNum, fLoad5)
                .InsertString("=" + Format(fLoad5, "###0.00"), False)

                Input(nFileNum, fLoad0)
                ' A flag of 0 means the summed capacity is below the required moment, so the
                ' supports below storey nI + 1 must stay. Any other value means they may be
                ' removed. This check leaves gblnOpt unchanged.
                Input(nFileNum, nTest)
                If nTest = 0 Then
                    .InsertString(" < M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" + Format(fLoad0, "###0.00"), False)
                    .InsertLineString("", False)

                    .InsertString("所以第" + Format(nI * nLoad_L, "###0"), False)
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)

                    .InsertString("第" + Format(nI + 1, "###0"), False)
                    .InsertString("层以下的模板支撑必须保存。", False)
                    .InsertLineString("", False)
                Else
                    .InsertString(" > M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" + Format(fLoad0, "###0.00"), False)
                    .InsertLineString("", False)

                    .InsertString("所以第" + Format(nI * nLoad_L, "###0"), False)
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)

                    .InsertString("第" + Format(nI + 1, "###0"), False)
                    .InsertString("层以下的模板支撑可以拆除。", False)
                    .InsertLineString("", False)
                End If

                .InsertLineString("", False)

            Next nI

            .InsertLineString("", False)
        End With
    End Sub

End Class
