' Reads the results of a beam formwork support frame calculation from the sequential file
' CAL_XXXX.DAT in the work folder. Writes them into the rich text control
' frmTestMyControl.MyRechTxt1 as a calculation report, with headings, formulas, pictures and pass
' or fail verdicts. WriteJiSuanShu writes the title and calls Write_Jing_Book, which opens the
' file once and hands the same file number to each section writer in turn. Every writer pulls its
' values with Input in a fixed order, and the ComMB_Fun helper reads from the same file, so the
' call order and each read sequence must match the file exactly; otherwise every later value
' shifts. Values read early, such as load factors, the wind flag and the standards list selector,
' are kept in fields and globals that later sections print. Any failed check sets gblnOpt to
' False, and the closing success sentence is written only while it stays True.
Imports System
Imports System.Data.SqlClient
Partial Public Class Jsj_LunKouBeamA
    Inherits ClsBK
    Dim NGk As Double '恒载标准值
    Dim NQk As Double '活载标准值

    ''' <summary>
    ''' Inserts picture files and symbol images into the report. WriteJiSuanShu sets it to Nothing
    ''' at its end, so a second report from the same instance would hit a null reference at its
    ''' first picture; a second report therefore needs a new instance of this class.
    ''' </summary>
    Dim PowerBmp As New InsertBmp

    Dim yFunc As New Jsj_Function '包含一般的函数

    Dim IndexLian As Integer '模板连接方式 = 0通过复合木梁连接,=1通过小钢管连接

    '2012-05-11 增加
    Dim NumBigPole As Integer              '布置立杆根数变量值
    ''' <summary>
    ''' Helper whose WriteBookFunction(code, ...) writes the sub-calculation chosen by its first
    ''' argument. It receives the same open file number, so it advances the shared read position,
    ''' and the caller's next Input must expect the value that follows whatever the helper consumed.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH   '调用已经定义了的下部模板部分的函数
    '-------------以下是 ----------变量 2011-11-07---------------------
    Dim fDeadL_XiShu As Single     '静（恒）载分项系数值
    ''' <summary>
    ''' Read right after fDeadL_XiShu in WriteBasicValue. It is printed as the variable load factor,
    ''' and in the wind moment and wind axial force lines it is followed by the fixed 0.6
    ''' combination value.
    ''' </summary>
    Dim fLiveL_XiShu As Single    '活（可变）载分项系数值
    ''' <summary>
    ''' WriteSlabLoad takes its formwork layout only when this equals 1. Any other value, including
    ''' the default 0, selects the railing, plank and stacking layout, which has a different read
    ''' sequence.
    ''' </summary>
    Dim nMark_SB As Integer          '设计类型 =1设计计算 =2校核计算
    ''' <summary>
    ''' Set True in Write_Jing_Book and passed as the last argument of both WriteBookFunction calls
    ''' in WriteBeamPlate.
    ''' </summary>
    Dim bln As Boolean
    ''' <summary>
    ''' Set in WriteBasicValue from the wind input. Only the exact value 1 turns on the wind text in
    ''' WritePoleStability and WriteFrameStability. With any other value those methods still read
    ''' the same wind values, without writing them, so the file stays aligned.
    ''' </summary>
    Dim blnWind As Integer
    ''' <summary>
    ''' Second value of the file. It is copied to gfImp_XiShu, which is passed as an argument to the
    ''' helper sections and multiplies the overturning moment printed in WriteFrameStability.
    ''' </summary>
    Dim n_fXishu As Single '施工不均匀系数
    '--21.4.12 添加-----
    Dim fSteelStrLG As Single
    ''' <summary>
    ''' Both strengths come from the file in WriteBasicValue. Only fSteelStrLG is carried on, into
    ''' fSteelT_Strength, which the longitudinal tube bending verdicts print as their limit.
    ''' </summary>
    Dim fSteelStrHG As Single

    ''' <summary>
    ''' First value of the file; it selects which list of design standards WriteBasicValue prints.
    ''' The initializer matters only until Write_Jing_Book overwrites it with the read value.
    ''' </summary>
    Dim nMarkIndex As Integer = 1

    ' 输入报告第一标题和数字序列
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        ' Order matters here. The title comes first, then the body, whose failing checks clear
        ' gblnOpt, and only after the body is gblnOpt tested for the overall success sentence.
        JSS_Title() '计算说明部分　
        Write_Jing_Book(strPath, strWork)
        If gblnOpt = True Then
            WriteW("轮扣式梁模板钢管支撑架计算满足要求！", True, True, True)
        End If
        PowerBmp = Nothing '删除对象实例
    End Sub

    ''' <summary>
    ''' Writes the main heading, then the version subtitle in green, and restores default formatting
    ''' so that the body does not inherit the colour.
    ''' </summary>
    Private Sub JSS_Title()
        '说明  输入计算部分的标题和说明
        With frmTestMyControl.MyRechTxt1
            WriteT1("轮扣式梁模板钢管支撑架计算书", False)
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Drives the report body. It opens the result file, reads two leading values, then writes each
    ''' section heading and calls the writer that consumes that section's values. Section numbers
    ''' come from nIndex, which grows only when a heading is actually written, so skipped optional
    ''' sections leave no gap in the numbering. Later sections are preceded by marker values read
    ''' from the file, and the base and slab sections appear only when their marker is 1.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim FileNum As Integer '单元个数
        Dim nBeam_Type As Integer '梁模板支撑延长布置类型
        Dim strTemp As String = ""
        Dim nIndex As Integer  '序号
        nIndex = 1
        ' strWork is joined without a separator, so it must already end with one. The same holds
        ' for the picture paths built from strWork and strPath elsewhere in this class.
        Dim strFile_YJ As String = strWork & "CAL_XXXX.DAT"

        ' FreeFile supplies a file number that is not in use. The FileClose at the end of this
        ' method releases it after the last section has been read.
        Dim nFileNum As Integer = FreeFile() '文件编号
        FileOpen(nFileNum, strFile_YJ, OpenMode.Input)
        With frmTestMyControl.MyRechTxt1
            Dim nTmp As Integer
            '第0行
            Input(nFileNum, nMarkIndex)
            '第0行
            Input(nFileNum, n_fXishu)
            ' n_fXishu is read before any section is written, so gfImp_XiShu already holds it when
            ' WriteBeamPlate and the helper sections receive it as an argument.
            gfImp_XiShu = n_fXishu
            bln = True
            ' With nMark_GuiFan = 3, several writers switch to the wording with the 0.9 importance
            ' factor. Setting 1 here makes the report start with the plain wording.
            nMark_GuiFan = 1
            SetHead_2(False)
            ' Change2Num turns the running count into the section numeral. Incrementing nIndex
            ' right after each heading keeps the numbering consecutive.
            .InsertLineString(Change2Num(nIndex) & "、参数信息和规范依据", False)
            nIndex = nIndex + 1
            SetDefault(False)
            ' Must run before every other section, because it consumes the file's leading factor
            ' values and stores the load factors that later formulas print.
            WriteBasicValue(nFileNum, strPath, strWork)
            SetHead_2(False)
            '2.模板面板计算
            .InsertLineString(Change2Num(nIndex) & "、模板面板计算", False)
            nIndex = nIndex + 1
            SetDefault(False)
            WriteBeamPlate(nFileNum, strWork, strPath)


            '第0行
            Input(nFileNum, nBeam_Type)
            '第0行
            Input(nFileNum, strTemp)
            ' nBeam_Type, read just above, picks the joist calculation. strTemp absorbs a label
            ' value so that the next read starts at the joist data.
            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) & "、梁底次龙骨的计算", False)
            nIndex = nIndex + 1
            SetDefault(False)
            ' Type 7 first writes the load block of Write_MB_ProduceA and then helper code 3;
            ' every other type goes straight to helper code 4. The two paths consume different
            ' amounts of data, so the type in the file must match what follows it.
            If nBeam_Type = 7 Then
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, True)
            Else
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, True)
            End If
            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) & "、梁底顶托梁计算", False)
            nIndex = nIndex + 1
            SetDefault(False)

            ' The top support beam section is written for every beam type, always with helper code
            ' 1.
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, True)
            '5. 立杆的稳定性计算
            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) & "、立杆的稳定性计算", False)
            nIndex = nIndex + 1
            SetDefault(False)
            '如果是电测留底 - 截取在这儿
            If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
                ' Reads its own label and values. Inside, the choice between the braced and the
                ' unbraced frame layout comes from a flag read from the file.
                WritePoleStability(nFileNum, 2, strPath)

                '第0行
                Input(nFileNum, nBeam_Type)
                ' The marker read just before this heading is consumed without a test; the frame
                ' stability section is written whenever this block runs.
                SetHead_2(False)
                .InsertLineString(Change2Num(nIndex) & "、梁模板支架整体稳定性计算", False)
                nIndex = nIndex + 1
                SetDefault(False)
                WriteFrameStability(nFileNum, 2, strPath)

                '支撑立杆基础承载力的计算
                '第0行
                Input(nFileNum, nBeam_Type)
                ' Marker 1 means the file holds base bearing values next. Any other value means it
                ' does not, and then neither the heading nor a section number is used.
                If nBeam_Type = 1 Then
                    SetHead_2(False)
                    .InsertLineString(Change2Num(nIndex) & "、基础承载力计算", False)
                    nIndex = nIndex + 1
                    SetDefault(False)
                    WriteBaseForce(nFileNum, strPath)
                End If

                '第0行
                Input(nFileNum, nBeam_Type)
                ' The same rule applies to the floor slab strength section, which the helper
                ' writes with code 0 from the same file.
                If nBeam_Type = 1 Then
                    SetHead_2(False)
                    .InsertLineString("", False)
                    .InsertLineString(Change2Num(nIndex) & "、楼板强度的计算", False)
                    nIndex = nIndex + 1
                    SetDefault(False)
                    ComMB_Fun.y_WriteSlabQiangDu(0, nFileNum, strPath)
                End If
            End If

        End With

        ' FileClose takes a list of file numbers, so the single number is wrapped in a one-element
        ' array.
        Dim nFile(0) As Integer
        nFile(0) = nFileNum
        FileClose(nFile)
    End Sub


    '1.计算参数和规范依据
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        '输入相应的基本数据和规范依据
        Dim nTemp As Integer
        ' Reads five leading values (a label, the two load factors and two steel strengths), then
        ' writes the standards list and the parameter paragraphs. Apart from those five values,
        ' every printed parameter comes from FindValue lookups of stored inputs, not from the
        ' file, so this method's file footprint is fixed at five reads.
        Dim strTemp As String = ""
        Dim nResult As Integer = 0
        Dim s_TP_One As String = ""
        '第0行
        Input(nFileNum, strTemp)
        '第0行
        Input(nFileNum, fDeadL_XiShu)
        '第0行
        Input(nFileNum, fLiveL_XiShu)
        '第0行
        Input(nFileNum, fSteelStrLG)
        '第0行
        Input(nFileNum, fSteelStrHG)
        ' fSteelT_Strength is what the tube bending verdicts in WriteSlabGang1 and WriteSlabGang0
        ' print as the allowed stress.
        fSteelT_Strength = fSteelStrLG
        ' Copies the factors to the globals that WriteLianLoad and WriteSlabQiangDu print, so that
        ' the fields and the globals agree for the rest of the report.
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu
        With frmTestMyControl.MyRechTxt1
            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            Call SetDefault(False)
            ' This standard heads every variant of the list; the branches below add the rest.
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            ' nMarkIndex 1 prints the full list plus the yGuifan lines, 2 or 3 print a shorter list,
            ' and 4 a longer one. Any other value prints the full list without the yGuifan lines.
            If nMarkIndex = 1 Then
                .InsertLineString("《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                ' Only the first list appends these two entries, and they are fetched as text
                ' through yGuifan rather than written literally.
                WriteZWL(yGuifan("GB55006", False), True, False)
                WriteZWL(yGuifan("GB55005", False), True, False)
            ElseIf nMarkIndex = 2 Then
                .InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)

            ElseIf nMarkIndex = 3 Then
                .InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)

            ElseIf nMarkIndex = 4 Then
                .InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
                .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            Else
                .InsertLineString("《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019", False)
                .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
                .InsertLineString("《钢结构设计标准》GB50017-2017", False)
                .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
                .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            End If

            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)
            ' Four spaces that indent each parameter paragraph. A sentence split over several
            ' calls starts with this prefix only on its first call.
            s_TP_One = "    "
            WriteZWL("混凝土梁和架体计算参数：", True, False)
            ' WriteZW_U_D continues the current line and WriteZWL_U_D ends it, so a pair like this
            ' one prints width and height on one line. Each value is the stored input for the key,
            ' fetched with FindValue and turned into text by getdata.
            WriteZW_U_D(s_TP_One & "梁截面宽度" & getdata(FindValue("LKB梁截面宽度", "")) & "m，", False, False)
            WriteZWL_U_D("截面高度" & getdata(FindValue("LKB梁截面高度", "")) & "m。", True, False)
            WriteZWL_U_D(s_TP_One & "梁底承重架支设方式：" & getdata(FindValue("LKB承重架支设方式数值", "")) & "，", True, False)
            ' gstrLKBeamPole holds the pole spacing text, which is printed only in the manual
            ' branch below.
            strTemp = gstrLKBeamPole
            ' This is an exact text comparison. Any stored wording other than the automatic option
            ' prints the manual spacing sentence.
            If getdata(FindValue("LKB梁底增加承重杆间距调整", "")) = "软件自动调整" Then
                WriteZWL_U_D(s_TP_One & "梁底按照均匀布置计算。", True, False)
            Else
                WriteZWL_U_D(s_TP_One & "梁底承重杆按照布置间距<" & strTemp & ">计算。", True, False)
            End If

            WriteZW_U_D(s_TP_One + "支撑架搭设高度" & getdata(FindValue("LKB脚手架搭设高度", "")) & "m，", False, False)
            WriteZW_U_D("架体纵向宽度" & getdata(FindValue("LKB脚手架纵向宽度", "")) & "m，", False, False)
            WriteZW_U_D("横向宽度" & getdata(FindValue("LKB脚手架横向宽度", "")) & "m，", False, False)
            WriteZWL_U_D("架体横向跨数" & getdata(FindValue("LKB脚手架横向跨数", "")) & "跨。", True, False)
            WriteZW_U_D(s_TP_One + "立杆梁跨度方向间距" & getdata(FindValue("LKB立杆梁跨度方向间距数值", "")) & "m，", False, False)
            WriteZW_U_D("脚手架步距" & getdata(FindValue("LKB脚手架步距数值", "")) & "m，", False, False)
            WriteZWL_U_D("脚手架顶层步距" & getdata(FindValue("LKB脚手架顶层步距数值", "")) & "m。", True, False)
            WriteZW_U_D(s_TP_One & "扫地杆高度" & getdata(FindValue("LKB扫地杆高度", "")) & "m，", False, False)
            WriteZWL_U_D("立杆顶端悬臂长度" & getdata(FindValue("LKB悬臂长度", "")) & "m。", True, False)

            WriteZWL_U_D(s_TP_One & "顶托梁材料选择为" & getdata(FindValue("LKB顶托内托梁材料选择", "")) & "，", True, False)
            WriteZWL_U_D(s_TP_One & "次龙骨材料选择为" & getdata(FindValue("LKB次龙骨材料选择", "")) & "，", True, False)
            WriteZW_U_D(s_TP_One & "立杆钢管选择：φ" & getdata(FindValue("LKB立杆钢管直径", "")) & "×" & getdata(FindValue("LKB立杆钢管壁厚", "")) & "mm,", False, False)
            WriteZWL_U_D("立杆钢管材质选用" & getdata(FindValue("LKB立杆钢管材质数值", "")) & "，", True, False)
            WriteZW_U_D(s_TP_One & "水平杆钢管选择：φ" & getdata(FindValue("LKB水平杆钢管直径", "")) & "×" & getdata(FindValue("LKB水平杆钢管壁厚", "")) & "mm,", False, False)
            WriteZWL_U_D("水平杆钢管材质选用" & getdata(FindValue("LKB水平杆钢管材质数值", "")) & "。", True, False)

            ' The #…# and &…& markers are handed to the _U_D writers, which this class uses
            ' wherever WriteUpNote and WriteDownNote would otherwise raise or lower text; here
            ' they give the fourth powers of D and d.
            WriteZWL_U_D(s_TP_One & "钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

            WriteZWL("荷载计算参数：", True, False)
            WriteZW_U_D(s_TP_One & "模板自重" & getdata(FindValue("LKB模板自重", "")) & "kN/m#2#，", False, False)
            WriteZW_U_D("混凝土和钢筋自重" & getdata(FindValue("LKB混凝土和钢筋自重", "")) & "kN/m#3#，", False, False)
            WriteZWL_U_D("施工均布荷载标准值" & getdata(FindValue("LKB施工均布荷载标准值", "")) & "kN/m#2#。", True, False)
            WriteZWL_U_D(s_TP_One & "梁两侧楼板荷载计算方式：" & getdata(FindValue("LKB梁两侧楼板荷载计算方式数值", "")) & "", True, False)
            WriteZW_U_D(s_TP_One & "梁侧楼板计算长度" & getdata(FindValue("LKB梁两侧楼板计算长度", "")) & "m，", False, False)
            WriteZWL_U_D("楼板厚度" & getdata(FindValue("LKB梁两侧楼板厚度", "")) & "m。", True, False)

            ' Val of an empty or non-numeric value gives 0, which selects the first wording. A
            ' value of 1 selects the second, and any other number selects the custom wording.
            nTemp = Val(getdata(FindValue("LKB分项系数选择", "")))
            If nTemp = 0 Then
                WriteZWL_U_D(s_TP_One & "荷载分项系数选用依据《建筑结构可靠性设计统一标准》GB50068-2018。", True, False)
            ElseIf nTemp = 1 Then
                WriteZWL_U_D(s_TP_One & "荷载分项系数选用依据《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019。", True, False)
            Else
                WriteZWL_U_D(s_TP_One & "荷载分项系数选用采用自定义方式。", True, False)
            End If

            WriteZW_U_D(s_TP_One & "永久荷载分项系数为" & getdata(FindValue("LKB永久荷载分项系数", "")) & "，", False, False)
            WriteZWL_U_D("可变荷载分项系数为" & getdata(FindValue("LKB可变荷载分项系数", "")) & "。", True, False)
            WriteZW_U_D(s_TP_One & "钢管强度折减系数为" & getdata(FindValue("LKB钢管强度折减系数", "")) & "，", False, False)
            WriteZWL_U_D("结构重要性系数为" & getdata(FindValue("LKB结构重要性系数", "")) & "。", True, False)


            WriteZW_U_D(s_TP_One & "面板厚度" & getdata(FindValue("LKB面板厚度", "")) & "mm，", False, False)
            WriteZW_U_D("剪切强度" & getdata(FindValue("LKB面板剪切强度", "")) & "N/mm#2#，", False, False)
            WriteZW_U_D("抗弯强度" & getdata(FindValue("LKB面板抗弯强度", "")) & "N/mm#2#，", False, False)
            WriteZWL_U_D("弹性模量" & getdata(FindValue("LKB面板弹性模量", "")) & "N/mm#2#。", True, False)

            ' The flag is stored here for the later sections, while the next line tests the same
            ' input again for this paragraph.
            blnWind = Val(getdata(FindValue("LKB是否计算风载", "")))
            If Val(getdata(FindValue("LKB是否计算风载", ""))) = 1 Then
                '风荷载参数
                WriteZW_U_D(s_TP_One & "基本风压为" & getdata(FindValue("LKB基本风压", "")) & "kN/m#2#，", False, False)
                WriteZW_U_D("风荷载体型系数为" & getdata(FindValue("LKB风荷载体型系数", "")) & "，", False, False)
                WriteZWL_U_D("风荷载高度变化系数为" & getdata(FindValue("LKB风荷载高度变化系数", "")) & "。", True, False)
            End If
            ' The ground parameters are printed from the inputs. Whether the base section appears
            ' later depends instead on a marker in the file.
            If Val(getdata(FindValue("LKB支架是否算地基", ""))) = 1 Then
                WriteZWL("地基参数：", True, False)
                WriteZW_U_D(s_TP_One & "地基承载力特征值为" & getdata(FindValue("LKB支架地基承载力标准值", "")) & "kN/m#2#，", False, False)
                WriteZW_U_D("基础底面面积为" & getdata(FindValue("LKB支架基础底面面积", "")) & "m#2#，", False, False)
                WriteZWL_U_D("地基承载力调整系数为" & getdata(FindValue("LKB支架脚手架地基承载力调整系数", "")) & "。", True, False)
            End If

            If Val(getdata(FindValue("LKB支架是否算楼板", ""))) = 1 Then
                WriteZWL("楼板强度计算参数：", True, False)
                ' The stored grade is zero-based, so a stored 0 prints grade 1 and a stored 2
                ' prints grade 3.
                WriteZWL_U_D(s_TP_One & "钢筋级别:" & (Val(getdata(FindValue("LKB钢筋级别", ""))) + 1) & "级钢筋", True, False)
                WriteZWL_U_D(s_TP_One & "楼板的混凝土号:" & getdata(FindValue("LKB楼板的混凝土号", "")), True, False)
                WriteZWL_U_D(s_TP_One & "每标准层施工天数:" & getdata(FindValue("LKB每标准层施工天数", "")) & "天", True, False)
                WriteZWL_U_D(s_TP_One & "配筋率:" + getdata(FindValue("LKB每平方米楼板截面的钢筋面积", "")), True, False)
                WriteZWL_U_D(s_TP_One & "楼板短边与长边比值:" + getdata(FindValue("LKB计算楼板的宽度", "")), True, False)
                WriteZWL_U_D(s_TP_One & "计算楼板的厚度:" & getdata(FindValue("LKB计算楼板的厚度", "")) & "m", True, False)
                WriteZWL_U_D(s_TP_One & "计算楼板的长边长度:" & getdata(FindValue("LKB计算楼板的跨度", "")) & "m", True, False)
            End If

            ' Dir returns an empty string when the elevation picture is missing, and then both the
            ' picture and its caption are left out.
            If Dir(strWork & "yCAL_BEAM_H.WMF") <> "" Then
                Call PowerBmp.Pow_InsertBmpFile(strWork & "yCAL_BEAM_H.WMF", 100, 100, True, False)
                .InsertString("图  承插型轮扣式梁模板支撑架立面示意图", False)
                .InsertLineString("", False)
                Call SetDefault(False)
            End If
        End With
    End Sub


    '2.作用于模板的荷载计算
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the load build-up for a support: the dead load parts and their total, the live
        ' load, and the design axial force formula. nMark_SB = 1 selects the formwork layout, with
        ' pipe, formwork and either slab or equipment loads; other values select the railing,
        ' plank and stacking layout. Every product shown is read from the file, not recomputed
        ' here, and each layout reads a different count, so the flag must match the file.
        Dim n As Integer
        Dim f_set1, f_set2, f_set3, f_set4, f_set5, f_set6 As Single
        Dim nType As Integer
        Dim strTemp As String = ""
        '第0行
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            SetDefault(False)
            '1.
            '第0行
            Input(nFileNum, f_set1)
            '第0行
            Input(nFileNum, f_set2)
            '第0行
            Input(nFileNum, f_set3)
            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G1", False)
            .InsertString(" = " & Format(f_set1, "###0.000") & "×", False)
            .InsertString(Format(f_set2, "###0.000"), False)
            .InsertString("=" & Format(f_set3, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString("钢管的自重根据脚手架组成自动计算。", False)
            .InsertLineString("", False)

            If nMark_SB = 1 Then
                '第0行
                Input(nFileNum, f_set1)
                '第0行
                Input(nFileNum, f_set2)
                '第0行
                Input(nFileNum, f_set3)
                '第0行
                Input(nFileNum, f_set4)

                .InsertString("(2)模板的自重(kN)：", False)
                .InsertLineString("", False)
                Call WriteSpace(12, False)
                .InsertString("N", False)
                Call WriteDownNote("G2", False)
                .InsertString(" = " & Format(f_set1, "###0.000") & "×", False)
                .InsertString(Format(f_set2, "###0.000") & "×", False)
                .InsertString(Format(f_set3, "###0.000"), False)
                .InsertString("=" & Format(f_set4, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' For equipment loads (nMark_nTypeYG = 2), the same five values are read but no G3
                ' line is printed. The first value is kept in f_set6 so that the live load line
                ' can add it.
                If nMark_nTypeYG = 2 Then
                    '第0行
                    Input(nFileNum, f_set1)
                    '第0行
                    Input(nFileNum, f_set2)
                    '第0行
                    Input(nFileNum, f_set3)
                    '第0行
                    Input(nFileNum, f_set5)
                    '第0行
                    Input(nFileNum, f_set4)
                    f_set6 = f_set1
                Else

                    '第0行
                    Input(nFileNum, f_set1)
                    '第0行
                    Input(nFileNum, f_set2)
                    '第0行
                    Input(nFileNum, f_set3)
                    '第0行
                    Input(nFileNum, f_set5)
                    '第0行
                    Input(nFileNum, f_set4)
                    .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                    .InsertLineString("", False)
                    Call WriteSpace(12, False)
                    .InsertString("N", False)
                    Call WriteDownNote("G3", False)
                    .InsertString(" = " & Format(f_set1, "###0.000") & "×", False)
                    .InsertString(Format(f_set2, "###0.000") & "×", False)
                    .InsertString(Format(f_set3, "###0.000") & "×", False)
                    .InsertString(Format(f_set5, "###0.000"), False)
                    .InsertString("=" & Format(f_set4, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                End If

                .InsertLineString("", False)
                '第0行
                Input(nFileNum, f_set4)
                ' With nMark_GuiFan = 3 the sum gets a 0.9× prefix. Both wordings open a bracket,
                ' and the line that prints the total always closes it.
                If nMark_GuiFan = 3 Then '2020-03-18添加,程序自动
                    .InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
                    Call WriteDownNote("G", False)
                    .InsertString(" = 0.9×(N", False)
                Else
                    .InsertString("经计算得到，静荷载标准值 N", False)
                    Call WriteDownNote("G", False)
                    .InsertString(" = (N", False)
                End If
                Call WriteDownNote("G1", False)
                .InsertString("+N", False)
                Call WriteDownNote("G2", False)
                ' G3 appears in the sum only when a slab line was printed above, that is, when the
                ' loads are not equipment loads.
                If nMark_nTypeYG <> 2 Then
                    .InsertString("+N", False)
                    Call WriteDownNote("G3", False)
                End If
                ' The total is the file's f_set4, read just before the wording test, not a sum
                ' formed from the printed parts.
                .InsertString(") = " & Format(f_set4, "###0.000") & "kN。", False)
                .InsertLineString("", False)

                '活荷载
                SetBlackBold(False)
                If nMark_nTypeYG = 2 Then
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
                End If
                .InsertLineString("", False)
                SetDefault(False)
                '第0行
                Input(nFileNum, f_set1)
                '第0行
                Input(nFileNum, f_set2)
                '第0行
                Input(nFileNum, f_set3)

                '第0行
                Input(nFileNum, f_set5)
                '第0行
                Input(nFileNum, f_set4)
                If nMark_GuiFan = 3 Then '2020-03-18添加,程序自动
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                    Call WriteDownNote("Q", False)
                    .InsertString(" = 0.9×(" & Format(f_set1, "###0.000") & "+", False)
                Else
                    .InsertString("经计算得到，活荷载标准值 N", False)
                    Call WriteDownNote("Q", False)
                    .InsertString(" = (" & Format(f_set1, "###0.000") & "+", False)
                End If
                ' Example with equipment: read values 2.5, 2, 1.2 and 0.9, plus the kept f_set6 of
                ' 4, print (2.500+2.000+4.000)×1.200×0.900, followed by the file's own result.
                If nMark_nTypeYG = 2 Then
                    .InsertString(Format(f_set2, "###0.000") & "+" & Format(f_set6, "###0.000") & ")×", False)
                Else
                    .InsertString(Format(f_set2, "###0.000") & ")×", False)
                End If
                .InsertString(Format(f_set3, "###0.000") & "×", False)
                .InsertString(Format(f_set5, "###0.000"), False)
                .InsertString("=" & Format(f_set4, "###0.000") & "kN", False)
                .InsertLineString("", False)
            Else
                '第0行
                Input(nFileNum, f_set1)
                '第0行
                Input(nFileNum, f_set2)

                '第0行
                Input(nFileNum, f_set4)
                ' Railing layout: three values are read, the two factors and their product, all
                ' taken from the file.
                .InsertString("(2)栏杆的自重(kN)：", False)
                .InsertLineString("", False)
                Call WriteSpace(12, False)
                .InsertString("N", False)
                Call WriteDownNote("G2", False)
                .InsertString(" = " & Format(f_set1, "###0.000") & "×", False)
                .InsertString(Format(f_set2, "###0.000"), False)
                .InsertString("=" & Format(f_set4, "###0.000") & "kN", False)
                .InsertLineString("", False)
                '第0行
                Input(nFileNum, f_set1)
                '第0行
                Input(nFileNum, f_set2)
                '第0行
                Input(nFileNum, f_set3)

                '第0行
                Input(nFileNum, f_set4)
                .InsertString("(3)脚手板自重(kN)：", False)
                .InsertLineString("", False)
                Call WriteSpace(12, False)
                .InsertString("N", False)
                Call WriteDownNote("G3", False)
                .InsertString(" = " & Format(f_set1, "###0.000") & "×", False)
                .InsertString(Format(f_set2, "###0.000") & "×", False)
                .InsertString(Format(f_set3, "###0.000"), False)
                .InsertString("=" & Format(f_set4, "###0.000") & "kN", False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, f_set1)
                '第0行
                Input(nFileNum, f_set2)
                '第0行
                Input(nFileNum, f_set3)

                '第0行
                Input(nFileNum, f_set4)
                .InsertString("(4)堆放荷载(kN)：", False)
                .InsertLineString("", False)
                Call WriteSpace(12, False)
                .InsertString("N", False)
                Call WriteDownNote("G4", False)
                .InsertString(" = " & Format(f_set1, "###0.000") & "×", False)
                .InsertString(Format(f_set2, "###0.000") & "×", False)
                .InsertString(Format(f_set3, "###0.000"), False)
                .InsertString("=" & Format(f_set4, "###0.000") & "kN", False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, f_set4)
                .InsertString("经计算得到，静荷载标准值 N", False)
                Call WriteDownNote("G", False)
                .InsertString(" = N", False)
                Call WriteDownNote("G1", False)
                .InsertString("+N", False)
                Call WriteDownNote("G2", False)
                .InsertString("+N", False)
                Call WriteDownNote("G3", False)
                .InsertString("+N", False)
                Call WriteDownNote("G4", False)
                .InsertString(" = " & Format(f_set4, "###0.000") & "kN。", False)
                .InsertLineString("", False)

                .InsertLineString("", False)
                '活荷载
                SetBlackBold(False)
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
                .InsertLineString("", False)
                SetDefault(False)
                '第0行
                Input(nFileNum, f_set1)
                '第0行
                Input(nFileNum, f_set2)
                '第0行
                Input(nFileNum, f_set3)

                '第0行
                Input(nFileNum, f_set4)

                .InsertString("经计算得到，活荷载标准值 N", False)
                Call WriteDownNote("Q", False)
                .InsertString(" = " & Format(f_set1, "###0.000") & "×", False)
                .InsertString(Format(f_set2, "###0.000") & "×", False)
                .InsertString(Format(f_set3, "###0.000"), False)
                .InsertString("=" & Format(f_set4, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            '第0行
            Input(nFileNum, n)
            ' Two integer values are consumed here so that the next section starts at its own
            ' label.
            Input(nFileNum, n)

            SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            SetDefault(False)

            ' Prints the combination γG·NG + γQ·NQ with the factors read in WriteBasicValue, for
            ' example 1.30 and 1.50. No numeric result is printed for this line.
            .InsertString("                 N = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "N", False)
            Call WriteDownNote("G", False)
            .InsertString(" + ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "N", False)
            Call WriteDownNote("Q", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

        End With
    End Sub

    '7.梁底木方的计算  
    'nTP_Zhi = 1 当梁高<1.5米,梁底无承重杆 (梁底与模板为289标准)
    '        = 2 当梁宽<1.2米,梁底无承重杆 (梁底与模板为483标准)
    '        = 3 当梁宽>=1.2米,梁底无承重杆 (梁底与模板为483标准)

    '  =4 当梁高<1.5米,梁底有承重杆（梁底与模板为289标准）
    '  =5 当梁宽<1.2米,梁底有承重杆（梁底与模板为483标准）
    '  =6 当梁宽>=1.2米,梁底有承重杆（梁底与模板为483标准）

    'nTP_Zhi = 7  木方搁置在圆管支架顶托下


    '梁底次龙骨截面验算和挠度 nTP_Zhi = 1,2,3,6,9
    '梁底顶托梁 nTP_Zhi = 4,5,7,8  shpType=1 木方 2槽钢 3工字钢 
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        ' After reading a label value, dispatches on nTP_Zhi to the helper codes for the
        ' beam-bottom joist and support beam. These calls pass 1 and False to the helper instead
        ' of gfImp_XiShu and bln. Values 4 and 5 match no branch, so for them only the label is
        ' read and nothing is written.
        Dim strTemp As String = ""
        '第0行
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            ' Type 7 writes the load block, then the joist with code 3 and the support beam with
            ' code 1, in that read order.
            If nTP_Zhi = 7 Then
                SetBlackBold(False)
                .InsertString("（一）梁底木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                Write_MB_ProduceA(nFileNum, strWork)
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


            ElseIf nTP_Zhi = 9 Then  '梁底木方间距大于枋宽的计算
                SetBlackBold(False)
                .InsertString("（一）上层木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                Write_MB_ProduceA(nFileNum, strWork)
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

    '  Write_Jing_Book（梁底顶部采用横向双槽钢托梁）
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)
        ' Writes the bending and deflection checks of a double channel support beam. It first
        ' reads the section type text and ten numbers, then one pass flag after each check. The
        ' moment, stress and deflection printed are the file's values; only the span for the
        ' deflection limit is converted here. A flag other than 1 prints the failure line and
        ' clears gblnOpt.
        Dim strTemp As String = ""
        Dim Fi As Single
        Dim CaoGang_H As Single
        Dim MmaxC0 As Single
        Dim NC0 As Single
        Dim Induce_C As Single
        Dim fVmax_H As Single
        Dim nJG_Zhi As Integer
        Dim PositionZ_C As Single
        Dim PositionZ_W As Single
        Dim Sigma_W2 As Single
        Dim Sigma_W As Single
        Dim fTheor_Vmax As Single
        Dim Sigma_W3 As Single
        Dim n_Fi As Single
        Dim n_Fa As Single
        Dim n_FangKuan As Single
        Dim n_FangGao As Single
        Dim n_FangTanXing As Single
        Dim n_FangMianJi As Single
        Dim n_Kai As Single
        Dim PoleSect_n As Single

        With frmTestMyControl.MyRechTxt1
            '第0行
            Input(nFileNum, strTemp)
            '第0行
            Input(nFileNum, n_Fa)
            '第0行
            Input(nFileNum, n_Fi)
            '第0行
            Input(nFileNum, CaoGang_H)


            '第0行
            Input(nFileNum, PoleSect_n)


            '第0行
            Input(nFileNum, n_FangKuan)


            '第0行
            Input(nFileNum, n_FangGao)


            '第0行
            Input(nFileNum, n_FangTanXing)
            '第0行
            Input(nFileNum, n_FangMianJi)


            '第0行
            Input(nFileNum, n_Kai)
            '第0行
            Input(nFileNum, fTheor_Vmax)

            .InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)
            .InsertLineString("双槽钢型钢类型选择为" & strTemp, False)

            Call WriteT3("1、双槽钢托梁受弯承载力计算", False)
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
            ' M = F×c, with F from n_Fi, c from CaoGang_H and M from PoleSect_n; for example
            ' 5.00×0.30 prints =1.50 kN.m.
            .InsertLineString("      M=" & Format(n_Fi, "###0.00") & "×" & Format(CaoGang_H, "###0.00") & "=" & Format(PoleSect_n, "###0.00") & " kN.m", False)
            ' The stress line divides the moment by n_FangMianJi and multiplies by 1000. The result
            ' n_FangKuan is taken from the file.
            .InsertLineString("      M / W = " & Format(PoleSect_n, "###0.00") & "/" & Format(n_FangMianJi, "###0.00") & "×1000 = " & Format(n_FangKuan, "###0.00") & "N/mm2", False)
            '第0行
            Input(nFileNum, nJG_Zhi)
            If nJG_Zhi = 1 Then
                Call WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True, False)
            Else
                Call WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
                gblnOpt = False
            End If

            Call WriteT3("2、双槽钢托梁挠度计算", False)
            .InsertLineString("双槽钢托梁的挠度应符合下式规定：", False)

            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\pk_v.BMP", 100, 100, True, False)
            .InsertLineString(" 经计算　Vmax = " & Format(fTheor_Vmax, "###0.00") & "mm", False)
            '第0行
            Input(nFileNum, nJG_Zhi)
            If nJG_Zhi = 1 Then
                ' n_FangGao is a span in metres that the limit prints in millimetres; for example
                ' 0.9 prints [v]=900/150, which is 6 mm, next to the 10 mm cap.
                Call WriteW("双槽钢托梁挠度　Vmax <  [v]=" & Format(n_FangGao * 1000, "###0") & "/150和10mm，满足要求!", True, True, False)
            Else
                Call WriteW("双槽钢托梁挠度　Vmax >  [v]=" & Format(n_FangGao * 1000, "###0") & "/150和10mm，不满足要求!", False, True, True)
                gblnOpt = False
            End If

        End With
    End Sub

    '5. 立杆的稳定性计算
    'ntype = 1 不分段
    'ntype = 2 要分段
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Writes the pole checks: effective length, slenderness, stability without wind and, when
        ' blnWind is 1, stability with wind. nStabS2, read from the file, picks the frame without
        ' scissor bracing (0) or the braced frame (any other value), and each has its own read
        ' sequence of 11 or 16 values. When blnWind is not 1, the 26 wind values are still read in
        ' the same order, so the next section starts at the right place.
        Dim Stability_U As Single '扫地杆高度、悬臂长度与步距之比的最大值
        Dim Alpha_X1 As Single
        Dim Alpha_X2 As Single
        Dim Beta_A As Single
        Dim Beta_H As Single
        Dim Pole_Fai As Single '稳定系数
        Dim Sweep_H As Single '扫地杆高度
        Dim Cant_H As Single '悬臂长度
        Dim step_H As Single '步距
        Dim Top_Step As Single '顶层步距
        Dim Pole_H As Single '搭设高度
        Dim fn_wk As Single
        Dim Joint_K As Single
        Dim K_Ratio As Single
        Dim K_RatioX As Single
        Dim K_RatioY As Single
        Dim Nw_Base As Single
        Dim Pole_L0 As Single '计算长度
        Dim Span_La As Single
        Dim Span_Lb As Single
        Dim Pole_Lambda As Single '长细比
        Dim Stability_Mu As Single
        Dim Mu_X As Single
        Dim Mu_Y As Single
        Dim nOiLaN0 As Single '欧拉临界力
        Dim Nw_Total As Single
        Dim Lan_N0 As Single
        Dim Wind_V1, Wind_V2, Wind_V3, Wind_V4 As Single
        Dim Mwk As Single
        Dim Sigma_Val As Single
        Dim Sect_A2 As Single
        Dim Sect_W2 As Single
        Dim Gk As Single
        Dim Gk2 As Single
        Dim Radius_I As Single
        Dim Sigma_N2 As Single
        Dim Wind_Uz, Wind_Us, Wind_W0, Wind_Wk As Single
        Dim nStabS2 As Integer
        Dim nSpanN As Integer
        Dim nResult_A As Integer
        Dim nSpanX As Integer
        Dim nSpanY As Integer
        Dim nLan_N As Integer
        Dim strTemp As String = ""

        With frmTestMyControl.MyRechTxt1

            '第0行
            Input(nFileNum, strTemp)
            '第0行
            Input(nFileNum, nStabS2)
            '第0行
            Input(nFileNum, fn_wk)
            '第0行
            Input(nFileNum, step_H)
            '第0行
            Input(nFileNum, Joint_K)
            '第0行
            Input(nFileNum, Span_La)
            '第0行
            Input(nFileNum, Span_Lb)
            ' The unbraced sequence reads step_H a second time, and the later value is the one
            ' printed below.
            If nStabS2 = 0 Then
                '第0行
                Input(nFileNum, Lan_N0)
                '第0行
                Input(nFileNum, nLan_N)
                '第0行
                Input(nFileNum, K_Ratio)
                '第0行
                Input(nFileNum, Stability_U)
                '第0行
                Input(nFileNum, Stability_Mu)
                '第0行
                Input(nFileNum, Pole_L0)
                '第0行
                Input(nFileNum, Pole_H)
                '第0行
                Input(nFileNum, step_H)
                '第0行
                Input(nFileNum, Top_Step)
                '第0行
                Input(nFileNum, Sweep_H)
                '第0行
                Input(nFileNum, Cant_H)
                WriteZWL_U_D("按照无剪刀撑框架式支撑结构计算", True, False)
                ' {0:f} prints fixed-point with the culture's default decimals. Example: H 6.00,
                ' h1 0.20, h2 0.50, top step 1.20 and step 1.50 give (6.00-0.20-0.50-1.20)/1.50+1
                ' = 3.73. The file supplies both this result and the rounded step count printed
                ' next.
                WriteZWL_U_D(String.Format("经计算立杆步数n&z& = (H-h&1&-h&2&-h&顶&)/h+1 = ({0:f}-{1:f}-{2:f}-{3:f})/{4:f}+1 = {5:f}", Pole_H, Sweep_H, Cant_H, Top_Step, step_H, Lan_N0), True, False)
                WriteZWL_U_D("  取整得到 n&z& = " & Format(nLan_N, "###0"), True, False)
                WriteZWL_U_D("支撑结构的刚度比K为:", True, False)
                ' The stiffness ratio prints l_max as max(la, lb), with the step h in both
                ' denominators. K itself is the file's value.
                WriteZWL_U_D(String.Format(" K = EI/hk+l&max&/6h = 2.06×{0:f}/({1:f}×{2:f})+max({3:f},{4:f})/(6×{5:f}) = {6:f}", fn_wk, step_H, Joint_K, Span_La, Span_Lb, step_H, K_Ratio), True, False)
                WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " & Format(Stability_U, "###0.00"), True, False)
                WriteZWL_U_D("依据规范附录G并对K和α做双向插值，可得计算长度系数 μ = " & Format(Stability_Mu, "###0.00"), True, False)
                WriteZWL_U_D("所以，立杆计算长度：", True, False)
                WriteZWL_U_D("  l&0& = max(μh,h'+2k&0&h&2&)", True, False)
                WriteZW_U_D("     = max(" & Format(Stability_Mu, "###0.00") & "×" & Format(step_H, "###0.00"), False, False)
                ' l0 = max(μh, h'+2×0.7×h2). For example, μ 1.20 and h 1.50 give 1.80, while h'
                ' 1.20 and h2 0.50 give 1.90, so 1.90 m governs. The 0.7 is fixed text.
                WriteZWL_U_D("," & Format(Top_Step, "###0.00") & "+2×0.7×" & Format(Cant_H, "###0.00") & ") = " _
            & Format(Pole_L0, "###0.00") & " m", True, False)
            Else
                '第0行
                Input(nFileNum, nSpanX)
                '第0行
                Input(nFileNum, K_RatioX)
                '第0行
                Input(nFileNum, Alpha_X1)
                '第0行
                Input(nFileNum, Mu_X)
                '第0行
                Input(nFileNum, nSpanY)
                '第0行
                Input(nFileNum, K_RatioY)
                '第0行
                Input(nFileNum, Alpha_X2)
                '第0行
                Input(nFileNum, Mu_Y)
                '第0行
                Input(nFileNum, Stability_Mu)
                '第0行
                Input(nFileNum, Beta_H)
                '第0行
                Input(nFileNum, Stability_U)
                '第0行
                Input(nFileNum, Beta_A)
                '第0行
                Input(nFileNum, Pole_L0)
                '第0行
                Input(nFileNum, step_H)
                '第0行
                Input(nFileNum, Top_Step)
                '第0行
                Input(nFileNum, Cant_H)
                ' Braced frame: the x and y directions each get a span count, a stiffness ratio
                ' (lb for x, la for y), a ratio α and a factor μ. The larger μ is then used with
                ' the height factor βH and the end factor βa.
                WriteZWL_U_D("按照有剪刀撑框架式支撑结构计算", True, False)
                WriteZWL_U_D("x向取纵向计算：", True, False)
                WriteZWL_U_D("单元框架x向跨数 n&x& = " & Format(nSpanX, "###0"), True, False)
                WriteZWL_U_D(String.Format("支撑结构的刚度比 K = EI/hk+l&y&/6h = 2.06×{0:f}/({1:f}×{2:f})+{3:f}/(6×{4:f}) = {5:f}", fn_wk, step_H, Joint_K, Span_Lb, step_H, K_RatioX), True, False)
                WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " & Format(Alpha_X1, "###0.00"), True, False)
                WriteZWL_U_D("依据规范附录G并对K和α&x&做双向插值，可得计算长度系数 μ = " & Format(Mu_X, "###0.00"), True, False)
                WriteZWL_U_D("x向取横向计算：", True, False)
                WriteZWL_U_D("单元框架x向跨数 n&x& = " & Format(nSpanY, "###0"), True, False)
                WriteZWL_U_D(String.Format("支撑结构的刚度比 K = EI/hk+l&y&/6h = 2.06×{0:f}/({1:f}×{2:f})+{3:f}/(6×{4:f}) = {5:f}", fn_wk, step_H, Joint_K, Span_La, step_H, K_RatioY), True, False)
                WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " & Format(Alpha_X2, "###0.00"), True, False)
                WriteZWL_U_D("依据规范附录G并对K和α&x&做双向插值，可得计算长度系数 μ = " & Format(Mu_Y, "###0.00"), True, False)
                ' The maximum is printed as text only; Stability_Mu is the value read from the
                ' file.
                WriteZWL_U_D("μ取计算结果的较大值，所以计算长度系数 μ = max(" & Format(Mu_X, "###0.00") & "," &
            Format(Mu_Y, "###0.00") & ")=" & Format(Stability_Mu, "###0.00"), True, False)
                WriteZWL_U_D("依据规范表5.3.9并做插值可得高度修正系数 β&H& = " & Format(Beta_H, "###0.00"), True, False)
                WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " & Format(Stability_U, "###0.00"), True, False)
                WriteZWL_U_D("依据规范附录G并对α做插值,可得扫地杆高度与悬臂杆长度修正系数β&a& = " & Format(Beta_A, "###0.00"), True, False)
                WriteZWL_U_D("所以，立杆计算长度：", True, False)
                WriteZWL_U_D("  l&0& = max(β&H&β&a&μh,h'+2k&0&h&2&)", True, False)
                ' Example: βH 1.00, βa 1.05, μ 1.20 and h 1.50 give 1.89 m for the first term,
                ' which is compared against h'+2×0.7×h2.
                WriteZW_U_D("      = max(" & Format(Beta_H, "###0.00") & "×" & Format(Beta_A, "###0.00") & "×" & Format(Stability_Mu, "###0.00") & "×" & Format(step_H, "###0.00"), False, False)
                WriteZWL_U_D("," & Format(Top_Step, "###0.00") & "+2×0.7×" & Format(Cant_H, "###0.00") & ") = " _
            & Format(Pole_L0, "###0.00") & " m", True, False)
            End If
            '第0行
            Input(nFileNum, Sigma_N2)
            '第0行
            Input(nFileNum, Gk)
            '第0行
            Input(nFileNum, Gk2)
            '第0行
            Input(nFileNum, Radius_I)
            '第0行
            Input(nFileNum, Sect_A2)
            '第0行
            Input(nFileNum, Sect_W2)
            '第0行
            Input(nFileNum, Sigma_Val)
            '第0行
            Input(nFileNum, Pole_Lambda)
            ' This first slenderness check uses the step h as l0, not the effective length printed
            ' above.
            WriteZWL_U_D("验算立杆长细比：l&0& = h = " & Format(step_H, "###0.00") & "m；", True, False)
            ' Units are aligned in the text: metres ×1000 give mm, and the radius in cm ×10 gives
            ' mm. For example, 1500/15.9 = 94.34.
            WriteZWL_U_D("     λ=l&0&/i=" & Format(step_H * 1000, "###0") & "/" & Format(Radius_I * 10, "###0.0") & "=" & Format(Pole_Lambda, "###0.000"), True, False)
            ' Unlike the other checks, this verdict is decided here from the read λ. Up to 150
            ' passes; above 150 fails and clears gblnOpt.
            If Pole_Lambda <= 150 Then
                Call WriteW("     长细比验算 λ < 150,满足要求!", True, True, False)
            Else
                Call WriteW("     长细比验算 λ > 150,,不满足要求，建议减小步距或调整立杆钢管类型!", False, True, True)
                gblnOpt = False
            End If
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            '当不考虑风荷载时，立杆的稳定性计算公式
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("", False)
            .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            .InsertString("托梁的最大支座反力 N", False)
            Call WriteDownNote("1", False)
            .InsertString("=" & Format(Sigma_N2, "###0.00") & "kN (已经包括组合系数)", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)

            .InsertString("脚手架钢管的自重 N", False)
            Call WriteDownNote("2", False)
            .InsertString(" = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            ' The standard pipe weight is shown by dividing the design value back by γG. With a
            ' zero factor, Single division gives an infinite or undefined value rather than an
            ' error.
            .InsertString(Format(Gk / fDeadL_XiShu, "###0.000"), False)
            .InsertString("=" & Format(Gk, "###0.000") & "kN", False)
            .InsertLineString("", False)

            Call WriteSpace(16, False)
            ' N = N1 + N2, where N1 already includes the combination factors. Gk2 is the file's
            ' sum, and it is reused as the axial force in the stress line below.
            .InsertString(" N = " & Format(Sigma_N2, "###0.000"), False)
            .InsertString("+" & Format(Gk, "###0.000"), False)
            .InsertString("=" & Format(Gk2, "###0.000") & "kN", False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            ' InsertLaDing inserts a symbol picture chosen by its index from the files under
            ' strPath.
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            Call WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(Radius_I, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            Call WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(Sect_A2, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            Call WriteUpNote("3", False)
            .InsertString(")；W = " & Format(Sect_W2, "###0.00"), False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(Sigma_Val, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertString("      l", False)
            Call WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, Pole_Lambda)
            '第0行
            Input(nFileNum, Pole_Fai)
            ' The second slenderness check uses the effective length l0. λ and φ are read again
            ' and replace the first λ.
            WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(Pole_L0, "###0.000") & "m；", True, False)
            WriteZWL_U_D("     λ=l&0&/i=" & Format(Pole_L0 * 1000, "###0") & "/" & Format(Radius_I * 10, "###0.0") & "=" & Format(Pole_Lambda, "###0.000"), True, False)
            WriteZWL_U_D("     查规范附表可得 φ=" & Format(Pole_Fai, "###0.000"), True, False)
            '第0行
            Input(nFileNum, Sigma_Val)
            '第0行
            Input(nFileNum, nResult_A)

            ' σ = N/(φA) in N/mm², with kN ×1000 giving N and cm² ×100 giving mm². For example, 10
            ' kN, φ 0.500 and A 4.24 print 10000/(0.500×424) = 47.17. Sect_A2*100 is joined
            ' without Format, so it prints as the default text of a Single.
            WriteZWL_U_D("     σ=" & Format(Gk2 * 1000, "###0") & "/(" & Format(Pole_Fai, "###0.000") & "×" & Sect_A2 * 100 & ")=" & Format(Sigma_Val, "###0.000") & "N/mm#2#", True, False)

            ' nResult_A = 1 passes; any other value fails and clears gblnOpt.
            If nResult_A = 1 Then
                Call WriteW("     不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("     不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            .InsertLineString("", False)

            ' With wind, the formula, wind pressure, wind moment, overturning moment, axial force
            ' and combined stress lines follow. Without wind, the Else branch reads the same 26
            ' values in the same order without writing anything.
            If blnWind = 1 Then

                WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)
                Call WriteSpace(16, False)

                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL5.BMP", 100, 100, True, False)
                Call SetDefault(False)
                WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)", True, False)
                WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", True, False)
                WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " & Format(Sect_A2, "###0.00"), True, False)
                WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " & Format(Sect_W2, "###0.00"), True, False)
                WriteZWL_U_D("      M—— 立杆弯矩设计值；", True, False)
                WriteZWL_U_D("      N'&E&—— 立杆的欧拉临界力，N'&E& = π#2#EA / λ#2#；", True, False)
                WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；", True, False)
                WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(Radius_I, "###0.00"), True, False)
                '第0行
                Input(nFileNum, Wind_Wk)
                '第0行
                Input(nFileNum, Wind_W0)
                '第0行
                Input(nFileNum, Wind_Uz)
                '第0行
                Input(nFileNum, Wind_Us)
                ' Wk = μz×μs×w0, printed from four file values; the result is read first, before
                ' its factors.
                WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " & Format(Wind_Uz, "###0.000") & "×" & Format(Wind_Us, "###0.000") & "×" & Format(Wind_W0, "###0.000"), False, False)
                WriteZWL_U_D("=" & Format(Wind_Wk, "###0.000") & "kN/m#2#", True, False)

                '第0行
                Input(nFileNum, Mwk)
                '第0行
                Input(nFileNum, Wind_V1)
                '第0行
                Input(nFileNum, Wind_V2)
                '第0行
                Input(nFileNum, Wind_V3)

                .InsertString("风荷载产生的弯矩 M", False)
                Call WriteDownNote("w", False)
                ' The moment is printed as γQ×0.6 times three read values over 10. The third value
                ' is printed twice, so it enters squared.
                .InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(Wind_V1, "###0.000") & "×", False)
                .InsertString(Format(Wind_V2, "###0.000") & "×", False)
                .InsertString(Format(Wind_V3, "###0.000") & "×", False)
                .InsertString(Format(Wind_V3, "###0.000") & "/10=", False)
                .InsertString(Format(Mwk, "###0.000") & "kN.m；", False)
                .InsertLineString("", False)


                .InsertString("风荷载设计值产生的立杆段轴力 N", False)
                Call WriteDownNote("wk", False)
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                .InsertString("                 N", False)
                Call WriteDownNote("wk", False)
                ' This formula line is fixed text; the numbers for it are printed two blocks
                ' further down.
                .InsertString("=(6n/(n+1)(n+2))*M", False)
                Call WriteDownNote("Tk", False)
                .InsertString("/B", False)
                .InsertLineString("", False)
                .InsertString("其中  M", False)
                Call WriteDownNote("Tk", False)
                .InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
                WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
                .InsertString("      B —— 模板支撑架横向宽度(m)；", False)
                .InsertLineString("", False)
                .InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
                .InsertLineString("", False)

                .InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, Sigma_Val)
                '第0行
                Input(nFileNum, Wind_V1)
                '第0行
                Input(nFileNum, Wind_V2)
                '第0行
                Input(nFileNum, Wind_V3)
                '第0行
                Input(nFileNum, Wind_V4)
                Call WriteSpace(16, False)
                ' The second value appears twice: once as a factor and once halved inside the
                ' bracket. The result printed is the file's Sigma_Val.
                WriteZWL_U_D("M&Tk& = " & Format(Wind_V1, "###0.000") & "×" & Format(Wind_V2, "###0.0") & "×" & Format(Wind_V3, "###0.00") & "×(0.5×" &
                    Format(Wind_V2, "###0.0") & "+" & Format(Wind_V4, "###0.00") & ")=" & Format(Sigma_Val, "###0.000") & "kN.m", True, False)

                '第0行
                Input(nFileNum, Sigma_Val)
                '第0行
                Input(nFileNum, Wind_V1)
                '第0行
                Input(nFileNum, nSpanN)
                '第0行
                Input(nFileNum, Wind_V2)
                Call WriteSpace(16, False)
                ' Nwk = 6n/((n+1)(n+2))×M/B. For example, n = 4 gives 24/30 = 0.8, and a moment of
                ' 12.000 over a width of 6.00 then gives 1.600 kN.
                WriteZWL_U_D("N&wk& = 6×" & Format(nSpanN, "###0") & "/(" & Format(nSpanN, "###0") & "+1)/(" & Format(nSpanN, "###0") & "+2)×(" &
                    Format(Wind_V2, "###0.000") & "/" & Format(Wind_V1, "###0.00") & ")=" & Format(Sigma_Val, "###0.000") & "kN", True, False)
                .InsertString("      N", False)
                Call WriteDownNote("w", False)
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)
                Call WriteSpace(16, False)

                '第0行
                Input(nFileNum, Nw_Total)
                '第0行
                Input(nFileNum, Nw_Base)
                '第0行
                Input(nFileNum, Gk)
                '第0行
                Input(nFileNum, Sigma_N2)

                .InsertString("N", False)
                Call WriteDownNote("w", False)
                .InsertString("=" & Format(Nw_Base, "###0.000"), False)
                .InsertString("+" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(Gk, "###0.000"), False)
                ' Nw = the wind axial part + γG×Gk + γQ×0.6×Sigma_N2. The printed total is the
                ' file's Nw_Total, which the stress line below uses.
                .InsertString("+ " & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(Sigma_N2, "###0.000") & "=" & Format(Nw_Total, "###0.000") & "kN", False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, Pole_Lambda)
                '第0行
                Input(nFileNum, Pole_Fai)
                ' In the wind case, λ and φ are read again for the same l0 and replace the values
                ' printed for the check without wind.
                WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(Pole_L0, "###0.000") & "m；", True, False)
                WriteZWL_U_D("     λ=l&0&/i=" & Format(Pole_L0 * 1000, "###0") & "/" & Format(Radius_I * 10, "###0.0") & "=" & Format(Pole_Lambda, "###0.000"), True, False)
                WriteZWL_U_D("     查规范附表可得 φ=" & Format(Pole_Fai, "###0.000"), True, False)
                '第0行
                Input(nFileNum, nOiLaN0)
                ' nOiLaN0 is in kN; the stress line multiplies it by 1000 so that it stands in N
                ' next to the axial force.
                WriteZWL_U_D("立杆的欧拉临界力为：N'&E& = π#2#EA / λ#2# = " & Format(nOiLaN0, "###0.000") & "kN", True, False)
                '第0行
                Input(nFileNum, Sigma_Val)
                '第0行
                Input(nFileNum, nResult_A)

                ' Combined stress N/(φA) + M/(W(1−1.1φN/N'E)). The moment in kN·m ×10⁶ gives N·mm,
                ' W in cm³ ×1000 gives mm³, and the forces in kN ×1000 give N.
                WriteZWL_U_D("     σ=" & Format(Nw_Total * 1000, "###0") & "/(" & Format(Pole_Fai, "###0.000") & "×" & Sect_A2 * 100 & ")+" & Format(Mwk * 1000 * 1000, "###0") & "/" & Format(Sect_W2 * 1000, "###0") &
                                        "/(1-1.1×" & Format(Pole_Fai, "###0.000") & "×" & Format(Nw_Total * 1000, "###0") & "/" & Format(nOiLaN0 * 1000, "###0") _
                & ")=" & Format(Sigma_Val, "###0.000") & "N/mm#2#,", True, False)
                ' The verdict comes from the read flag, not from comparing the printed stress with
                ' [f].
                If nResult_A = 1 Then
                    Call WriteW("     考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    Call WriteW("     考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
                    gblnOpt = False
                End If
                Call SetDefault(False)
                .InsertLineString("", False)
            Else
                '第0行
                Input(nFileNum, Wind_Wk)
                '第0行
                Input(nFileNum, Wind_W0)
                '第0行
                Input(nFileNum, Wind_Uz)
                '第0行
                Input(nFileNum, Wind_Us)
                '第0行
                Input(nFileNum, Mwk)
                '第0行
                Input(nFileNum, Wind_V1)
                '第0行
                Input(nFileNum, Wind_V2)
                '第0行
                Input(nFileNum, Wind_V3)
                '第0行
                Input(nFileNum, Sigma_Val)
                '第0行
                Input(nFileNum, Wind_V1)
                '第0行
                Input(nFileNum, Wind_V2)
                '第0行
                Input(nFileNum, Wind_V3)
                '第0行
                Input(nFileNum, Wind_V4)
                '第0行
                Input(nFileNum, Sigma_Val)
                '第0行
                Input(nFileNum, Wind_V1)
                '第0行
                Input(nFileNum, nSpanN)
                '第0行
                Input(nFileNum, Wind_V2)
                '第0行
                Input(nFileNum, Nw_Total)
                '第0行
                Input(nFileNum, Nw_Base)
                '第0行
                Input(nFileNum, Gk)
                '第0行
                Input(nFileNum, Sigma_N2)
                '第0行
                Input(nFileNum, Pole_Lambda)
                '第0行
                Input(nFileNum, Pole_Fai)
                '第0行
                Input(nFileNum, nOiLaN0)
                '第0行
                Input(nFileNum, Sigma_Val)
                '第0行
                Input(nFileNum, nResult_A)
            End If

        End With
    End Sub

    '2.3 扣件抗滑承载力的设计计算
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the clip anti-slip check. A mode code selects the formula and is followed by the
        ' single clip capacity. Mode 0 ends with a no-calculation sentence; any other mode goes on
        ' to read the reaction and a verdict code.
        Dim nKouJian_F As Single
        Dim nKouJian As Integer
        With frmTestMyControl.MyRechTxt1
            '第0行
            Input(nFileNum, nKouJian)

            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            ' Mode 2 prints the 1.05R form; every other mode prints R ≤ Rc.
            If nKouJian = 2 Then
                .InsertString("1.05R ≤ R", False)
            Else
                .InsertString("R ≤ R", False)
            End If

            Call WriteDownNote("c", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, nKouJian_F)
            .InsertString("其中 R", False)

            Call WriteDownNote("c", False)
            ' The double-clip capacity is derived here as the single capacity ×12/8; for example,
            ' 8.00 prints 12.00 kN.
            .InsertString(" —— 扣件抗滑承载力设计值,单扣件取" & Format(nKouJian_F, "###0.00") & "kN,双扣件取" & Format(nKouJian_F * 12.0 / 8.0, "###0.00") & "kN；", False)
            .InsertLineString("", False)
            .InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
            .InsertLineString("", False)

            '如果是上部荷载没有通过纵向或横向水平杆传给立杆那么RC就小于R～无需计算;
            '如果是上部荷载通过纵向或横向水平杆传给立杆那么RC就大于R～需计算;
            If nKouJian = 0 Then
                ' In mode 0 no further values are read, so the file must hold none for this
                ' section.
                .InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
            Else
                '第0行
                Input(nFileNum, nKouJian_F)
                .InsertString("计算中R取最大支座反力，R=" & Format(nKouJian_F, "###0.00") & "kN", False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, nKouJian)
                ' Verdict 1 means a single clip is enough. Verdict 2 means the single clip fails
                ' but a double clip passes. Any other value fails and clears gblnOpt.
                If nKouJian = 1 Then
                    Call WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
                ElseIf nKouJian = 2 Then
                    Call WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
                Else
                    Call WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                    gblnOpt = False
                End If

                .InsertLineString("", False)
                Call SetDefault(False)
            End If
        End With
    End Sub

    '2.4 小钢管横杆的计算  禁用
    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        ' Writes one fixed sentence and reads nothing from the file, so calling it does not move
        ' the read position.
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)
            .InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub

    '7.木方的计算
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes a timber joist section: a label, the load lines from WriteLianLoad, a
        ' concentrated force, then helper code 4 and, when nMark_GuiFan is 3, helper code 26. The
        ' reads must stay in this order, because WriteLianLoad and the helper use the same file.
        Dim Lian_fG_Q As Single
        Dim Lian_fG_H As Single
        Dim Lian_fG_C As Single
        Dim strTemp As String = ""
        '第0行
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("木方按照均布荷载计算。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            Call WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)

            Call WriteLianLoad(nFileNum, strPath)

            '第0行
            Input(nFileNum, Lian_fG_Q)
            '第0行
            Input(nFileNum, Lian_fG_H)
            '第0行
            Input(nFileNum, Lian_fG_C)
            ' Unlike most lines, this result is computed here: for example, (2.000+1.500)×0.300
            ' prints =1.050kN.
            .InsertString("计算单元内的木方集中力为(" & Format(Lian_fG_Q, "###0.000") & "+", False)
            .InsertString(Format(Lian_fG_H, "###0.000") & ")×", False)
            .InsertString(Format(Lian_fG_C, "###0.000"), False)
            .InsertString("=" & Format((Lian_fG_Q + Lian_fG_H) * Lian_fG_C, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With

        '2.木方的计算
        With frmTestMyControl.MyRechTxt1
            SetBlackBold(False)
            Call WriteT3("2.木方的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            '木方按照三跨连续梁计算。
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
            '大跨度梁板支撑体系  4.45模板面板抗剪计算
            If nMark_GuiFan = 3 Then
                ' Code 4 is written in every case. Code 26 is added only under nMark_GuiFan 3, and
                ' the file must carry its values only then.
                ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath, 1, False)
            End If
        End With
    End Sub

    '4.钢管计算
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String) '菊花连续梁
        ' Writes a longitudinal steel tube checked as a continuous beam: section properties
        ' through the helper, a picture, line loads, bending strength with support force, and
        ' deflection, each check followed by its read verdict. Every number shown comes from the
        ' file in the listed order. The limits printed in the verdicts come from fSteelT_Strength
        ' and from the read span.
        Dim FA As Single '纵向钢管抗弯计算强度
        Dim Lian_Aa2 As Single '钢管毛截面面积 (mm2)
        Dim Lian_Wa2 As Single '钢管毛截面抵抗矩 ( mm3)
        Dim f1 As Single  '静荷载标准值
        Dim f12 As Single  '活荷载标准值 f2
        Dim f5 As Single '小横杆上的集中荷载
        Dim qmax As Single '线荷载
        Dim nJG_Zhi As Integer
        Dim f_V As Single '挠度系数v1
        Dim f_l As Single  '计算跨度（内排架距离或立杆纵距l' = （la'+2k×a)
        Dim fS_YXB As Single '钢管弹性模量 ( N/mm2) 225
        Dim HV As Single  '最大挠度h.v
        Dim strTemp As String = ""
        Dim F As Single
        Dim f4 As Single
        Dim fG4 As Single
        Dim fG_Q As Single
        Dim fG2 As Single

        '第0行
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            ' The helper writes the section properties and consumes their values before the load
            ' values read below.
            Call ComMB_Fun.WritePlateSect(nFileNum)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
            Call SetDefault(False)
            Call WriteSpace(28, False)
            .InsertString("纵向钢管计算简图", False)
            .InsertLineString("", False)

            Call WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, f4)
            '第0行
            Input(nFileNum, fG4)
            '第0行
            Input(nFileNum, fG_Q)

            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("1", False)
            .InsertString(" =" & Format(f1, "###0.000") & "+", False)
            .InsertString(Format(f4, "###0.000") & "×", False)
            .InsertString(Format(fG4, "###0.000") & "", False)
            .InsertString("=" & Format(fG_Q, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            .InsertLineString("", False)

            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, f4)
            '第0行
            Input(nFileNum, fG_Q)

            .InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("21", False)
            .InsertString(" = " & Format(f1, "###0.000") & "×", False)
            .InsertString(Format(f4, "###0.000"), False)
            .InsertString("=" & Format(fG_Q, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)施工荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, f4)
            '第0行
            Input(nFileNum, fG_Q)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("22", False)
            .InsertString(" = " & Format(f1, "###0.000") & "×", False)
            .InsertString(Format(f4, "###0.000"), False)
            .InsertString("=" & Format(fG_Q, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, f4)
            '第0行
            Input(nFileNum, fG_Q)
            .InsertString("经计算得到，活荷载标准值 q", False)
            Call WriteDownNote("2", False)
            .InsertString(" = " & Format(f1, "###0.000") & "+", False)
            .InsertString(Format(f4, "###0.000"), False)
            .InsertString("=" & Format(fG_Q, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            Call WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
            .InsertLineString("", False)

            .InsertLineString("", False)

            .InsertString("最大弯矩计算公式如下:", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("", False)

            .InsertString("最大支座力计算公式如下:", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
            Call SetDefault(False)
            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, f4)
            ' The design loads that follow are printed from the read factors' products. Only the
            ' factor itself comes from the field set in WriteBasicValue.
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(f1, "###0.000") & "=", False)
            .InsertString(Format(f4, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, f4)
            '第0行
            Input(nFileNum, fG_Q)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(f1, "###0.000") & "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(f4, "###0.000") & "=", False)
            .InsertString(Format(fG_Q, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            .InsertLineString("", False)

            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, fG_Q)
            '第0行
            Input(nFileNum, f4)
            '第0行
            Input(nFileNum, fG2)
            .InsertString("最大弯矩 M", False)
            Call WriteDownNote("max", False)
            ' M = (0.10q1 + 0.117q2)l². For example, q1 2.000, q2 1.000 and l 1.200 give
            ' (0.200+0.117)×1.44 = 0.456 kN.m.
            .InsertString("=(0.10×" & Format(f1, "###0.000") & "+", False)
            .InsertString("0.117×" & Format(fG_Q, "###0.000") & ")×", False)
            .InsertString(Format(f4, "###0.000"), False)
            Call WriteUpNote("2", False)
            .InsertString("=" & Format(fG2, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, fG2)
            ' N = (1.1q1 + 1.2q2)l reuses f1, fG_Q and f4, which still hold the values read for
            ' the moment line; only the result is newly read.
            .InsertString("最大支座力 N = (1.1×" & Format(f1, "###0.000"), False)
            .InsertString("+1.2×" & Format(fG_Q, "###0.00"), False)
            .InsertString(")×" & Format(f4, "###0.00"), False)
            .InsertString("=" & Format(fG2, "###0.000") & "kN", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, f4)
            '第0行
            Input(nFileNum, fG2)
            .InsertString("抗弯计算强度 f", False)
            ' Stress = M×10⁶/W, which turns kN·m into N·mm over W in mm³.
            .InsertString("=" & Format(f1, "###0.000") & "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" & Format(f4, "###0.0"), False)
            .InsertString("=" & Format(fG2, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, nJG_Zhi)
            If nJG_Zhi = 1 Then
                ' The strength limit printed is fSteelT_Strength from WriteBasicValue; the verdict
                ' itself comes from the read flag.
                Call WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            .InsertLineString("", False)
            SetBlackBold(False)
            Call WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)

            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("", False)

            .InsertLineString("", False)

            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            '第0行
            Input(nFileNum, f1)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(f1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, f4)
            '第0行
            Input(nFileNum, fG_Q)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(f1, "###0.000") & "+", False)
            .InsertString(Format(f4, "###0.000") & "=", False)
            .InsertString(Format(fG_Q, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, FA)
            '第0行
            Input(nFileNum, f4)
            '第0行
            Input(nFileNum, fG_Q)
            '第0行
            Input(nFileNum, fS_YXB)
            '第0行
            Input(nFileNum, fG2)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            ' Deflection of a three-span beam, (0.677q1 + 0.990q2)l⁴ over a stiffness term. The
            ' text prints the fourth and fifth read values with a fixed ×10⁵ between them, and the
            ' result is the sixth value.
            .InsertString("V=(0.677×", False)
            .InsertString(Format(f1, "###0.000") & "+0.990×", False)
            .InsertString(Format(FA, "###0.000") & ")×", False)
            .InsertString(Format(f4, "###0.0"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fG_Q, "###0.00") & "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" & Format(fS_YXB, "###0.0") & ")", False)
            .InsertString("=" & Format(fG2, "###0.000") & "mm", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, nJG_Zhi)
            If nJG_Zhi = 1 Then
                ' The deflection limit shows the read span divided by 150, together with 10 mm.
                Call WriteW("纵向钢管的最大挠度小于" & Format(f1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的最大挠度大于" & Format(f1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
        End With
    End Sub

    '4. 扣件的计算
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The same tube check as WriteSlabGang1, except that the loads are written by
        ' WriteLianLoad and the moment, shear and support force by WriteLianMQ. The file must
        ' therefore hold their read sequences in place of the explicit load lines.
        Dim FA As Single '纵向钢管抗弯计算强度
        Dim Lian_Aa2 As Single '钢管毛截面面积 (mm2)
        Dim Lian_Wa2 As Single '钢管毛截面抵抗矩 ( mm3)
        Dim f1 As Single  '静荷载标准值
        Dim f12 As Single  '活荷载标准值 f2
        Dim f5 As Single '小横杆上的集中荷载
        Dim qmax As Single '线荷载
        Dim nJG_Zhi As Integer
        Dim f_V As Single '挠度系数v1
        Dim f_l As Single  '计算跨度（内排架距离或立杆纵距l' = （la'+2k×a)
        Dim fS_YXB As Single '钢管弹性模量 ( N/mm2) 225
        Dim HV As Single  '最大挠度h.v
        Dim strTemp As String = ""
        Dim f_V2 As Single
        Dim F As Single
        Dim Lian_Aq1 As Single
        Dim f4 As Single
        Dim fG_Q As Single
        Dim fG2 As Single
        '第0行
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            Call ComMB_Fun.WritePlateSect(nFileNum)
            Call WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            ' WriteLianLoad reads 16 values here, and WriteLianMQ below reads nine more, before
            ' the stress values of this method.
            Call WriteLianLoad(nFileNum, strPath)

        End With
        With frmTestMyControl.MyRechTxt1
            Call WriteT3("2.抗弯强度计算", False)

            .InsertLineString("", False)
            Call SetDefault(False)
            Call WriteLianMQ(nFileNum, strPath)

            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, f4)
            '第0行
            Input(nFileNum, fG2)

            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" & Format(f1, "###0.000") & "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" & Format(f4, "###0.0"), False)
            .InsertString("=" & Format(fG2, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, nJG_Zhi)
            If nJG_Zhi = 1 Then
                Call WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertLineString("", False)

            Call WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            Call SetDefault(False)

            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, F)
            '第0行
            Input(nFileNum, f4)
            '第0行
            Input(nFileNum, fG_Q)
            '第0行
            Input(nFileNum, fS_YXB)
            '第0行
            Input(nFileNum, fG2)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            ' Same deflection line as in WriteSlabGang1, with F as the second coefficient's load.
            .InsertString("V=(0.677×", False)
            .InsertString(Format(f1, "###0.000") & "+0.990×", False)
            .InsertString(Format(F, "###0.000") & ")×", False)
            .InsertString(Format(f4, "###0.0"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fG_Q, "###0.00") & "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" & Format(fS_YXB, "###0.0") & ")", False)
            .InsertString("=" & Format(fG2, "###0.000") & "mm", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, nJG_Zhi)
            If nJG_Zhi = 1 Then
                Call WriteW("纵向钢管的最大挠度小于" & Format(f1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("纵向钢管的最大挠度大于" & Format(f1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub


    '3.模板面板的计算 
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes the slab formwork panel check. BhQ_P0 = 0 means a three-span beam, and any other
        ' value means simply supported. It also picks the helper code (7 or 18) and, under
        ' nMark_GuiFan 3, an extra one (24 or 25). Both load layouts read nine values, but in
        ' different orders.
        Dim n_MR As Single
        Dim n_Q1 As Single
        Dim q As Single
        Dim trend_150 As Single
        Dim trend_500 As Single
        Dim d_bh0 As Single
        Dim y_fy As Single
        Dim Mq As Single
        Dim BhQ_P0 As Long
        Dim nFZQ_D As Single
        Dim Gk_XiShu As Single
        Dim Q1_XiShu As Single

        Dim fAverageG As Single
        Dim fG0 As Single
        Dim fQ0 As Single

        Dim d_Ga, y_Ka, d_Kdc, d_Kps, d_Gps As Single
        Dim Ga, Ma, Dc, Ps, Gps As Single

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)
            '第0行
            Input(nFileNum, BhQ_P0)
            '多跨
            If BhQ_P0 = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If
            .InsertLineString("", False)

            ' Equipment layout: the dead load is q1 = d_Kps×d_Ga, and the live load is q2 =
            ' (y_Ka+Q1_XiShu+Gk_XiShu)×nFZQ_D.
            If nMark_nTypeYG = 2 Then
                '第0行
                Input(nFileNum, d_Ga)
                '第0行
                Input(nFileNum, y_Ka)
                '第0行
                Input(nFileNum, d_Kdc)
                '第0行
                Input(nFileNum, d_Kps)
                '第0行
                Input(nFileNum, d_Gps)

                '第0行
                Input(nFileNum, nFZQ_D)
                '第0行
                Input(nFileNum, Q1_XiShu)
                '第0行
                Input(nFileNum, Gk_XiShu)

                '第0行
                Input(nFileNum, q)

                .InsertString("静荷载标准值 q1 = " & Format(d_Kps, "###0.000"), False)
                .InsertString("×" & Format(d_Ga, "###0.000"), False)
                .InsertString("=" & Format(d_Gps, "###0.000") & "kN/m", False)
                .InsertLineString("", False)

                .InsertString("活荷载标准值 q2 = (" & Format(y_Ka, "###0.000") & "+" & Format(Q1_XiShu, "###0.000"), False)
                .InsertString("+" & Format(Gk_XiShu, "###0.000"), False)
                .InsertString(")×" & Format(nFZQ_D, "###0.000"), False)
                .InsertString("=" & Format(q, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            Else
                '第0行
                Input(nFileNum, Ga)
                '第0行
                Input(nFileNum, Ma)
                '第0行
                Input(nFileNum, Dc)
                '第0行
                Input(nFileNum, Ps)
                '第0行
                Input(nFileNum, Gps)

                ' Under nMark_GuiFan 3 the sum is wrapped in 0.9×( … ), and the matching test
                ' below adds the closing bracket.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(Ma, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(Ma, "###0.000"), False)
                End If

                .InsertString("×" & Format(Dc, "###0.000"), False)

                .InsertString("×" & Format(Ga, "###0.000"), False)
                .InsertString("+" & Format(Ps, "###0.000"), False)
                .InsertString("×" & Format(Ga, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(Gps, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & Format(Gps, "###0.000") & "kN/m", False)
                End If

                .InsertLineString("", False)
                '第0行
                Input(nFileNum, Ga)
                '第0行
                Input(nFileNum, Ma)
                '第0行
                Input(nFileNum, Dc)
                '第0行
                Input(nFileNum, Gps)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(Ma, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(Ma, "###0.000"), False)
                End If
                .InsertString("+" & Format(Dc, "###0.000"), False)
                .InsertString(")×" & Format(Ga, "###0.000"), False)
                .InsertString("=" & Format(Gps, "###0.000") & "kN/m", False)
                .InsertLineString("", False)

            End If

            If BhQ_P0 = 0 Then
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
            Else
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
            End If

            ' The extra helper sections follow the same simply supported or three-span choice as
            ' the main one.
            If nMark_GuiFan = 3 Then
                If BhQ_P0 = 0 Then
                    ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1, False)
                Else
                    ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1, False)
                End If
            End If

        End With
    End Sub

    '3.模板面板的计算  梁模板支撑专用计算面板
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes the beam formwork panel check. After a label, nFangZhanType 8 selects the
        ' multi-span form with the load block and helper code 5. Other types print the simply
        ' supported (5) or three-span wording, the dead and live line loads, and helper code 7.
        ' Both helper calls pass gfImp_XiShu and bln, set in Write_Jing_Book.
        Dim strHead As String ' 根式木梁模板;
        Dim Beam_MoveD As Single '梁模板支撑移动间距
        Dim nFZQ_D As Single
        Dim Q1, Q2, Q3, Q4, Q6, B1, B2 As Single
        Dim strTemp As String = ""
        Dim nFangZhanType As Long
        '第0行
        Input(nFileNum, strTemp)
        '第0行
        Input(nFileNum, nFangZhanType)
        With frmTestMyControl.MyRechTxt1
            If nFangZhanType = 8 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
                .InsertLineString("", False)

                ' This load block reads 19 values before the helper starts reading its own.
                Call Write_MB_ProduceA(nFileNum, strWork)

                ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            Else
                If nFangZhanType = 5 Then  ' 单层简支
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
                End If
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, Q1)
                '第0行
                Input(nFileNum, Q2)
                '第0行
                Input(nFileNum, Beam_MoveD)
                '第0行
                Input(nFileNum, Q6)
                '第0行
                Input(nFileNum, B1)
                ' q1 = Q2×spacing×Q1 + Q6×Q1; for example, 25.500×0.600×1.000+0.300×1.000 prints
                ' =15.600. Q1 is printed twice because it multiplies both terms.
                .InsertString("静荷载标准值 q1 = " & Format(Q2, "###0.000"), False)
                .InsertString("×" & Format(Beam_MoveD, "###0.000"), False)
                .InsertString("×" & Format(Q1, "###0.000"), False)
                .InsertString("+" & Format(Q6, "###0.000"), False)
                .InsertString("×" & Format(Q1, "###0.000"), False)
                .InsertString("=" & Format(B1, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                '第0行
                Input(nFileNum, Q1)
                '第0行
                Input(nFileNum, Q2)
                '第0行
                Input(nFileNum, Beam_MoveD)
                '第0行
                Input(nFileNum, B1)
                ' Variables are reused: the second block reads four new values into Q1, Q2,
                ' Beam_MoveD and B1 for q2 = (Q2+Beam_MoveD)×Q1.
                .InsertString("活荷载标准值 q2 = (" & Format(Q2, "###0.000"), False)
                .InsertString("+" & Format(Beam_MoveD, "###0.000"), False)
                .InsertString(")×" & Format(Q1, "###0.000"), False)
                .InsertString("=" & Format(B1, "###0.000") & "kN/m", False)
                .InsertLineString("", False)

                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            End If

        End With
    End Sub

    '6.2 模板强度要求的楼板承载力验算计算书
    Private Sub Write_MB_ProduceA_Bak(ByVal nFileNum As Integer, ByVal strWork As String)
        ' Writes a load block like Write_MB_ProduceA and reads the same count of values (19) in
        ' five groups. It states the live load as a concentrated force P in kN, and it ends with
        ' separate lines for q and P rather than one combined design value.
        Dim d_Qk As Single             '作用在楼板上的均布线荷载标准值(kN/m)
        Dim d_Gk1 As Single           '模板计算单元承受钢筋混凝土线荷载(kN/m)  标准值
        Dim d_Gk2 As Single           '模板的自重线荷载(kN/m)  标准值
        Dim d_Gk21 As Single           '模板的自重线荷载(kN/m)  标准值 设备用
        Dim n_Pk As Single              ' 设备下小横木带转换为线荷载
        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)

            '1.
            Call WriteT3("1.荷载的计算：", False)
            '第0行
            Input(nFileNum, d_Gk1)
            '第0行
            Input(nFileNum, d_Gk2)
            '第0行
            Input(nFileNum, d_Gk21)
            '第0行
            Input(nFileNum, d_Qk)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("1", False)
            .InsertString(" = " & Format(d_Gk1, "###0.000") & "×", False)
            .InsertString(Format(d_Gk2, "###0.000") & "×", False)
            .InsertString(Format(d_Gk21, "###0.000"), False)
            .InsertString("=" & Format(d_Qk, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, d_Gk1)
            '第0行
            Input(nFileNum, d_Gk2)
            '第0行
            Input(nFileNum, d_Gk21)
            '第0行
            Input(nFileNum, n_Pk)
            '第0行
            Input(nFileNum, d_Qk)

            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("2", False)
            .InsertString(" = " & Format(d_Gk1, "###0.000") & "×", False)
            .InsertString(Format(d_Gk2, "###0.000") & "×(2×", False)
            .InsertString(Format(d_Gk21, "###0.000") & "+", False)
            .InsertString(Format(n_Pk, "###0.000") & ")/", False)
            .InsertString(Format(n_Pk, "###0.000"), False)
            .InsertString("=" & Format(d_Qk, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, d_Gk1)
            '第0行
            Input(nFileNum, d_Gk2)
            '第0行
            Input(nFileNum, d_Gk21)

            '第0行
            Input(nFileNum, n_Pk)
            '第0行
            Input(nFileNum, d_Qk)

            .InsertString("经计算得到，活荷载标准值 P", False)
            Call WriteDownNote("1", False)
            .InsertString(" = (" & Format(d_Gk1, "###0.000") & "+", False)
            .InsertString(Format(d_Gk2, "###0.000") & ")×", False)
            .InsertString(Format(d_Gk21, "###0.000") & "×", False)
            .InsertString(Format(n_Pk, "###0.000"), False)
            .InsertString("=" & Format(d_Qk, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, d_Gk1)
            '第0行
            Input(nFileNum, d_Gk2)
            '第0行
            Input(nFileNum, d_Gk21)
            ' q = γG×g1 + γG×g2, with the third value of this group as the result.
            .InsertString("均布荷载 q = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(d_Gk1, "###0.000") & "+", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(d_Gk2, "###0.000") & "=", False)
            .InsertString(Format(d_Gk21, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, d_Gk1)
            '第0行
            Input(nFileNum, d_Gk2)
            ' P = γQ×P1, with the product as the second read value.
            .InsertString("集中荷载 P = ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(d_Gk1, "###0.000") & "=", False)
            .InsertString(Format(d_Gk2, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub

    '6.2 模板强度要求的楼板承载力验算计算书
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String) '梁底顶部采用横向双槽钢托梁
        ' Writes the load block used before helper codes 3 and 5: concrete line load, formwork
        ' self-weight, live load and the combined design value. It reads 19 values in five groups.
        ' The last group of two is consumed without being printed, so the next section starts at
        ' its own data.
        Dim d_Qk As Single             '作用在楼板上的均布线荷载标准值(kN/m)
        Dim d_Gk1 As Single           '模板计算单元承受钢筋混凝土线荷载(kN/m)  标准值
        Dim d_Gk2 As Single           '模板的自重线荷载(kN/m)  标准值
        Dim d_Gk21 As Single           '模板的自重线荷载(kN/m)  标准值 设备用
        Dim n_Pk As Single              ' 设备下小横木带转换为线荷载
        Dim d_GBb As Single
        Dim fyGk1 As Single, fyGk2 As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)
            '1.
            Call WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            '第0行

            Input(nFileNum, d_Gk1)
            '第0行
            Input(nFileNum, d_Gk2)
            '第0行
            Input(nFileNum, d_Gk21)

            '第0行
            Input(nFileNum, d_Qk)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("1", False)
            .InsertString(" = " & Format(d_Gk1, "###0.000") & "×", False)
            .InsertString(Format(d_Gk2, "###0.000") & "×", False)
            .InsertString(Format(d_Gk21, "###0.000"), False)
            .InsertString("=" & Format(d_Qk, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, d_Gk1)
            '第0行
            Input(nFileNum, d_Gk2)
            '第0行
            Input(nFileNum, d_Gk21)
            '第0行
            Input(nFileNum, n_Pk)
            '第0行
            Input(nFileNum, d_Qk)

            ' q2 = a×b×(2c+d)/d; for example, 0.500×1.000×(2×0.800+0.400)/0.400 = 2.500 kN/m. The
            ' printed total is the file's value.
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("2", False)
            .InsertString(" = " & Format(d_Gk1, "###0.000") & "×", False)
            .InsertString(Format(d_Gk2, "###0.000") & "×(2×", False)
            .InsertString(Format(d_Gk21, "###0.000") & "+", False)
            .InsertString(Format(n_Pk, "###0.000") & ")/", False)
            .InsertString(Format(n_Pk, "###0.000"), False)
            .InsertString("=" & Format(d_Qk, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, d_Gk1)
            '第0行
            Input(nFileNum, d_Gk2)
            '第0行
            Input(nFileNum, d_Gk21)

            '第0行
            Input(nFileNum, n_Pk)
            '第0行
            Input(nFileNum, d_Qk)
            ' Live load (a+b)×c×d/c, with c printed twice.
            .InsertString("经计算得到，活荷载标准值 q", False)
            Call WriteDownNote("3", False)
            .InsertString(" = (" & Format(d_Gk1, "###0.000") & "+", False)
            .InsertString(Format(d_Gk2, "###0.000") & ")×", False)
            .InsertString(Format(d_Gk21, "###0.000") & "×", False)
            .InsertString(Format(n_Pk, "###0.000") & "/", False)
            .InsertString(Format(d_Gk21, "###0.000"), False)
            .InsertString("=" & Format(d_Qk, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, d_Gk1)
            '第0行
            Input(nFileNum, d_Gk2)
            '第0行
            Input(nFileNum, d_Gk21)
            WriteZW_U_D("均布荷载设计值 q = ", False, False)
            ' The live value printed here is d_Qk from the third group, because this fourth group
            ' reads only three values and leaves d_Qk untouched. Example:
            ' 1.30×(15.000+0.50)+1.50×3.000 = 24.650.
            WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") & "×(" & Format(d_Gk1, "###0.000") & "+" & Format(d_Gk2, "###0.00") & ")+", False, False)
            WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") & "×" & Format(d_Qk, "###0.000") & "=", False, False)
            WriteZWL_U_D(Format(d_Gk21, "###0.000") & "kN/m", True, False)
            '第0行

            Input(nFileNum, d_Gk1)
            '第0行
            Input(nFileNum, d_Gk2)
            WriteZWL_U_D("", True, False)
        End With
    End Sub

    '2.活荷载的计算
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the line loads of a joist or tube: slab self-weight or equipment load, formwork
        ' weight, live load, and the factored dead and live loads. It reads 4, 3, 4, 3 and 2
        ' values in that order, whatever the branch. Only the equipment line computes a product
        ' itself.
        Dim f1 As Single '标准值  活荷载标准值
        '线荷载1.
        Dim fg As Single '恒载标准值  线荷载2.
        Dim f3 As Single '恒载活载  集中荷载7.
        Dim f4 As Single '均布荷载
        Dim fG_Q As Single '线荷载
        Dim fg6 As Single
        Dim qw As Single
        '第0行
        Input(nFileNum, f1)
        '第0行
        Input(nFileNum, fg)
        '第0行
        Input(nFileNum, f3)
        '第0行
        Input(nFileNum, fG_Q)
        With frmTestMyControl.MyRechTxt1
            If nMark_nTypeYG = 2 Then '大型设备或构件
                .InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
                .InsertLineString("", False)
                Call WriteSpace(12, False)
                .InsertString("q", False)
                Call WriteDownNote("11", False)
                .InsertString(" = " & Format(f1, "###0.000") & "×", False)
                .InsertString(Format(f3, "###0.000"), False)
                ' Computed here: for example, 4.000×0.300 prints =1.200. The product is kept in
                ' fg6 for the live load sum.
                .InsertString("=" & Format(f1 * f3, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                fg6 = f1 * f3
            Else '非设备构件
                .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
                .InsertLineString("", False)
                Call WriteSpace(12, False)
                .InsertString("q", False)
                Call WriteDownNote("11", False)
                .InsertString(" = " & Format(f1, "###0.000") & "×", False)
                .InsertString(Format(fg, "###0.000") & "×", False)
                .InsertString(Format(f3, "###0.000"), False)
                .InsertString("=" & Format(fG_Q, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            End If

            .InsertLineString("", False)

            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, fg)
            '第0行
            Input(nFileNum, fG_Q)

            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            Call WriteSpace(12, False)
            .InsertString("q", False)
            Call WriteDownNote("12", False)
            .InsertString(" = " & Format(f1, "###0.000") & "×", False)
            .InsertString(Format(fg, "###0.000"), False)
            .InsertString("=" & Format(fG_Q, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            If nMark_nTypeYG = 2 Then '大型设备或构件
                .InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            Else
                .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            End If

            .InsertLineString("", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, fg)
            '第0行
            Input(nFileNum, qw)

            '第0行
            Input(nFileNum, fG_Q)
            .InsertString("经计算得到，活荷载标准值 q", False)
            Call WriteDownNote("2", False)
            .InsertString(" = (" & Format(f1, "###0.000") & "+", False)
            .InsertString(Format(fg, "###0.000") & ")×", False)
            .InsertString(Format(qw, "###0.000"), False)
            ' fg6 is added only for equipment loads. In the other case it keeps its default 0 and
            ' is not printed.
            If nMark_nTypeYG = 2 Then
                .InsertString("+" & Format(fg6, "###0.000"), False)
            End If
            .InsertString("=" & Format(fG_Q, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, fg)
            '第0行
            Input(nFileNum, f3)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
            Else
                .InsertString("静荷载 q1 = ", False)
            End If
            ' Prints the global factors copied in WriteBasicValue, not the fields. The bracket
            ' opened for the 0.9 form is closed by the matching test two lines down.
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(f1, "###0.000") & "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            If nMark_GuiFan = 3 Then
                .InsertString(Format(fg, "###0.000") & ")=", False)
            Else
                .InsertString(Format(fg, "###0.000") & "=", False)
            End If
            .InsertString(Format(f3, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, fg)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
            Else
                .InsertString("活荷载 q2 = ", False)
            End If

            ' The live factor line has no closing bracket in either wording; only the prefix
            ' changes.
            .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(f1, "###0.000") & "=", False)
            .InsertString(Format(fg, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
        End With
    End Sub

    '3. 面板抗弯和最大剪力计算
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the moment, shear and support force of a uniformly loaded continuous beam. Each
        ' line reads three values: the span, the line load and the file's result.
        Dim f1 As Single '线荷载
        Dim fg As Single
        Dim f3 As Single
        With frmTestMyControl.MyRechTxt1
            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, fg)
            '第0行
            Input(nFileNum, f3)

            ' M = 0.1ql², printed as 0.1×q×l×l; for example, q 5.00 and l 0.30 give 0.045 kN.m.
            ' The second value read is the load, and the first is the span.
            .InsertString("最大弯矩 M = 0.1ql", False)
            Call WriteUpNote("2", False)
            .InsertString("=0.1×" & Format(fg, "###0.00"), False)
            .InsertString("×" & Format(f1, "###0.00"), False)
            .InsertString("×" & Format(f1, "###0.00"), False)
            .InsertString("=" & Format(f3, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, fg)
            '第0行
            Input(nFileNum, f3)

            ' Q = 0.6×l×q, and then N = 1.1×l×q, each with its own three freshly read values.
            .InsertString("最大剪力 Q=0.6×", False)
            .InsertString(Format(f1, "###0.000") & "×", False)
            .InsertString(Format(fg, "###0.000") & "=", False)
            .InsertString(Format(f3, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, f1)
            '第0行
            Input(nFileNum, fg)
            '第0行
            Input(nFileNum, f3)

            .InsertString("最大支座力 N=1.1×", False)
            .InsertString(Format(f1, "###0.000") & "×", False)
            .InsertString(Format(fg, "###0.000") & "=", False)
            .InsertString(Format(f3, "###0.000") & "kN", False)
            .InsertLineString("", False)

        End With
    End Sub


    '4. 整体稳定性计算
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Writes the overall overturning check when blnWind is 1. Otherwise it reads the same ten
        ' values after the label and prints only a sentence saying that no check is needed. In
        ' both branches the pass flag is the last value read.
        Dim nOiHouZai As Single '后部倾覆力矩设计值　
        Dim fk0 As Single '人群荷载标准值
        Dim nOiNei As Single '内力稳定系数
        Dim Stability_Q2 As Single
        Dim Stability_Q1 As Single
        Dim Lan_BuShu As Single
        Dim Lan_Pai As Single
        Dim fai_w As Single
        Dim u_zs As Single
        Dim nOiQianHouCha As Single
        Dim fk1 As Single '风荷载标
        Dim nMark_A As Single
        Dim nFti As Integer
        Dim fa3 As Single '钢管承受的轴力
        Dim fGamao As Single
        Dim nJG_Zhi As Integer
        Dim strTemp As String = ""
        '第0行
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            If blnWind = 1 Then
                .InsertLineString("依据规范模板支架应进行整体抗倾覆验算。", False)
                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                WriteS_U_D("        M&T&<M&R&", True, False)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
                WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100, True, False)
                Call SetDefault(False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, Stability_Q2)
                '第0行
                Input(nFileNum, Stability_Q1)
                '第0行
                Input(nFileNum, Lan_BuShu)
                '第0行
                Input(nFileNum, Lan_Pai)
                '第0行
                Input(nFileNum, fai_w)
                '第0行
                Input(nFileNum, u_zs)
                '第0行
                Input(nFileNum, nOiQianHouCha)
                WriteZWL_U_D("抗倾覆力矩:", True, False)
                ' The first read value is printed squared and again as the last factor. The only
                ' figure computed here is Lan_BuShu/Stability_Q1/Lan_Pai, for example 120/0.900/10
                ' = 13.333. The total is the file's nOiQianHouCha.
                WriteZWL_U_D("M&R&=" & Format(Stability_Q2, "###0.000") & "#2#×" & Format(Stability_Q1, "###0.000") & "×(" & Format(Lan_BuShu / Stability_Q1 / Lan_Pai, "###0.000") & "+" & Format(fai_w, "###0.000") &
                ")+2×(" & Format(u_zs, "###0.000") & "×" & Format(Stability_Q2, "###0.000") & "×" & Format(Stability_Q1, "###0.000") & ")×" & Format(Stability_Q2, "###0.000") & "/2=" & Format(nOiQianHouCha, "###0.000") & "kN.m", True, False)

                '第0行
                Input(nFileNum, Stability_Q2)
                '第0行
                Input(nFileNum, Stability_Q1)
                WriteZWL_U_D("倾覆力矩:", True, False)
                ' M_T is printed as 3×gfImp_XiShu×the read value, where the 3 is fixed text; the
                ' result is read from the file.
                WriteZWL_U_D("M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(Stability_Q2, "###0.000") & " = " & Format(Stability_Q1, "###0.000") & "kN.m", True, False)
                '第0行
                Input(nFileNum, nJG_Zhi)
                ' Flag 1 passes. Any other value prints the failure and advice lines and clears
                ' gblnOpt.
                If nJG_Zhi = 1 Then
                    SetRed_Color(False)
                    WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    gblnOpt = False
                End If
                Call SetDefault(False)
            Else
                '第0行
                Input(nFileNum, Stability_Q2)
                '第0行
                Input(nFileNum, Stability_Q1)
                '第0行
                Input(nFileNum, Lan_BuShu)
                '第0行
                Input(nFileNum, Lan_Pai)
                '第0行
                Input(nFileNum, fai_w)
                '第0行
                Input(nFileNum, u_zs)
                '第0行
                Input(nFileNum, nOiQianHouCha)

                '第0行
                Input(nFileNum, Stability_Q2)
                '第0行
                Input(nFileNum, Stability_Q1)
                '第0行
                Input(nFileNum, nJG_Zhi)

                ' The values read in this branch are discarded, which keeps the file aligned for
                ' the base section.
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
                Call SetDefault(False)

            End If
        End With
    End Sub


    '2.5基础承载力的设计计算
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the pole base bearing check p ≤ fa, with fa = kc×fak. After the label, the six
        ' numbers and the flag are read in the order p, N, Ag, fa, kc, fak, flag, all through the
        ' same few variables, so the meaning of each printed value rests entirely on that order.
        Dim NPa As Single
        Dim nJG_Zhi As Integer
        Dim strTemp As String = ""
        '第0行
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            .InsertString("                   p ≤ f", False)
            Call WriteDownNote("a", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, NPa)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString(")，p = N/Ag；p = " & Format(NPa, "###0.00"), False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, NPa)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(NPa, "###0.00"), False)
            .InsertLineString("", False)
            '第0行
            Input(nFileNum, NPa)
            .InsertString("      Ag", False)
            .InsertString(" —— 立杆基础底面面积 (m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；Ag", False)
            .InsertString(" = " & Format(NPa, "###0.00"), False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, NPa)
            .InsertString("     f", False)
            Call WriteDownNote("a", False)
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；f", False)
            Call WriteDownNote("a", False)
            .InsertString(" = " & Format(NPa, "###0.00"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            Call WriteDownNote("a", False)
            .InsertString(" = k", False)
            Call WriteDownNote("c", False)
            .InsertString(" × f", False)
            Call WriteDownNote("ak", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, NPa)
            .InsertString("其中  k", False)
            Call WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            Call WriteDownNote("c", False)
            .InsertString(" = " & Format(NPa, "###0.00"), False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, NPa)
            .InsertString("     f", False)
            Call WriteDownNote("ak", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            Call WriteDownNote("ak", False)
            .InsertString(" = " & Format(NPa, "###0.00"), False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, nJG_Zhi)
            ' Flag 1 passes; any other value fails and clears gblnOpt.
            If nJG_Zhi = 1 Then
                Call WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                Call WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
        End With
    End Sub

    '1.4. 楼板强度计算
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the floor slab strength check over successive concrete ages. After the general
        ' slab data it loops LBTs_n times. Each pass reads the loads, the moment demand, the
        ' concrete strength at that age, the capacity, the capacities of all floors so far, and a
        ' verdict. The count read per pass grows with the pass number, so the file must be written
        ' with the same loop structure.
        Dim d_fy As Single
        Dim d_Ma As Single
        Dim d_Gk As Single
        Dim d_Qk As Single
        Dim d_bh0 As Single
        Dim d_ks As Single
        Dim d_Ns As Single
        Dim d_Md As Integer
        Dim n_cd As Single
        Dim i_Mj_i As Integer
        Dim i_Ts_i As Integer
        Dim d_Rcd As Single
        Dim n_Fc As Single
        Dim d_LBmax As Single
        Dim d_Da As Single
        Dim d_Db As Single
        Dim d_h0 As Single
        Dim LBTs_n As Integer
        Dim i_Ts As Integer
        Dim strTemp As String = ""
        Dim BJk_H As Integer
        Dim fy As Integer
        Dim n_Ls1 As Integer
        Dim n_Ls2 As Integer
        Dim fa1 As Single
        Dim n_bid As Integer
        '第0行
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.计算楼板强度说明", False)
            .InsertLineString("", False)
            SetDefault(False)

            .InsertLineString("", False)

            '第0行
            Input(nFileNum, d_Db)
            ' d_Db here is the slab span stated for the whole check; the same variable is reused
            ' for other values later.
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
            .InsertString(Format(d_Db, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, d_Md)
            '第0行
            Input(nFileNum, d_Ma)
            '第0行
            Input(nFileNum, d_fy)
            .InsertString("宽度范围内配筋" & Format(d_Md, "###0") & "级钢筋，", False)
            .InsertString("配筋面积A", False)
            Call WriteDownNote("s", False)
            .InsertString("=" & Format(d_Ma, "###0.0") & "mm", False)
            Call WriteUpNote("2", False)
            .InsertString("，f", False)
            Call WriteDownNote("y", False)
            .InsertString("=" & Format(d_fy, "###0.0") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, d_Ma)
            '第0行
            Input(nFileNum, d_fy)
            '第0行
            Input(nFileNum, d_bh0)

            .InsertString("板的截面尺寸为 b×h=", False)
            .InsertString(Format(d_Ma, "###0") & "mm×", False)
            .InsertString(Format(d_fy, "###0") & "mm，截面有效高度 h", False)
            Call WriteDownNote("0", False)
            .InsertString("=" & Format(d_bh0, "###0") & "mm。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            '第0行
            Input(nFileNum, BJk_H)
            ' BJk_H days per floor gives the ages BJk_H, 2×BJk_H, 3×BJk_H and so on; for example,
            ' 7 prints 7, 14 and 21.
            .InsertString("按照楼板每" & Format(BJk_H, "###0") & "天浇筑一层，所以需要验算", False)
            .InsertString(Format(BJk_H, "###0") & "天、", False)
            .InsertString(Format(2 * BJk_H, "###0") & "天、", False)
            .InsertString(Format(3 * BJk_H, "###0") & "天...的", False)
            .InsertLineString("", False)
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)

            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100, True, False)
            Call SetDefault(False)

            '第0行
            Input(nFileNum, LBTs_n)
            ' With LBTs_n at 0 or below, the loop does not run, and only the introduction and the
            ' picture are written.
            For i_Ts_i = 1 To LBTs_n
                SetBlackBold(False)
                ' Sub-headings start at 2 because 1 is the introduction. The age is i×BJk_H days,
                ' so with 7 days the third pass checks 21 days.
                .InsertString(Format(i_Ts_i + 1, "###0") & ".计算楼板混凝土", False)
                .InsertString(Format(i_Ts_i * BJk_H, "###0") & "天的强度是否满足承载力要求", False)
                .InsertLineString("", False)
                SetDefault(False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, d_Da)
                '第0行
                Input(nFileNum, d_Db)
                '第0行
                Input(nFileNum, d_h0)
                .InsertString("楼板计算长边" & Format(d_Da, "###0.00") & "m，", False)
                .InsertString("短边" & Format(d_Da, "###0.00"), False)
                .InsertString("×" & Format(d_Db, "###0.00"), False)
                .InsertString("=" & Format(d_h0, "###0.00") & "m，", False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, n_Ls1)
                '第0行
                Input(nFileNum, n_Ls2)
                .InsertString("楼板计算范围内摆放" & Format(n_Ls1, "#0"), False)
                .InsertString("×" & Format(n_Ls2, "#0") & "排脚手架，", False)
                .InsertString("将其荷载转换为计算宽度内均布荷载。", False)
                .InsertLineString("", False)
                .InsertString("第" & Format(i_Ts_i + 1, "###0") & "层楼板所需承受的荷载为", False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, d_Gk)
                '第0行
                Input(nFileNum, d_Da)
                '第0行
                Input(nFileNum, d_Db)
                '第0行
                Input(nFileNum, d_h0)
                '第0行
                Input(nFileNum, fa1)
                Call WriteSpace(12, False)
                ' The load sum starts with the first read value plus 1×γG×(…). The lines below add
                ' a term with multiplier i−1 from the second pass on, then a term with multiplier
                ' i for the support weights, then γQ times the live value.
                .InsertString("q=" & Format(d_Gk, "###0.00") & "+" & Format(1, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(d_Da, "###0.00") & "+", False)
                .InsertString(Format(d_Db, "###0.00") & "×", False)
                .InsertString(Format(d_h0, "###0.00") & ")+", False)
                .InsertLineString("", False)

                ' The middle term is written only from the second pass, with the multiplier i−1.
                If i_Ts_i > 1 Then
                    Call WriteSpace(12, False)
                    .InsertString("  " & Format(i_Ts_i - 1, "###0") & "×", False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    .InsertString(Format(d_Da, "###0.00") & "+", False)
                    .InsertString(Format(d_Db, "###0.00") & "×", False)
                    .InsertString(Format(fa1, "###0.00") & ")+", False)
                    .InsertLineString("", False)
                End If
                '第0行
                Input(nFileNum, d_Da)
                '第0行
                Input(nFileNum, d_Db)
                '第0行
                Input(nFileNum, d_h0)

                Call WriteSpace(12, False)
                .InsertString("  " & Format(i_Ts_i, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(d_Da, "###0.00") & "×", False)
                .InsertString(Format(n_Ls1, "###0") & "×", False)
                .InsertString(Format(n_Ls2, "###0") & "/", False)
                .InsertString(Format(d_Db, "###0.00") & "/", False)
                .InsertString(Format(d_h0, "###0.00") & ")+", False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, d_Da)
                '第0行
                Input(nFileNum, d_Db)
                '第0行
                Input(nFileNum, d_Gk)

                Call WriteSpace(12, False)
                .InsertString("  ", False)
                .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(d_Db, "###0.00") & " = ", False)
                .InsertString(Format(d_Gk, "###0.00") & "kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString("", False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, d_Da)
                .InsertString("计算单元板带所承受均布荷载q=", False)
                .InsertString(Format(d_Da, "###0.00") & "×", False)
                .InsertString(Format(d_Gk, "###0.00") & "=", False)
                ' The strip load is computed here as width×q; for example, 1.00×12.50 prints
                ' =12.50kN/m.
                .InsertString(Format(d_Gk * d_Da, "###0.00") & "kN/m", False)
                .InsertLineString("", False)
                '第0行
                Input(nFileNum, d_ks)
                ' d_ks below 0.5 uses the one-way slab moment ql²/12 and reads three values.
                ' Otherwise the two-way coefficient form is used and four values are read. The
                ' branch therefore decides how many values are consumed.
                If d_ks < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                    .InsertLineString("", False)

                    '第0行
                    Input(nFileNum, d_Da)
                    '第0行
                    Input(nFileNum, d_Db)
                    '第0行
                    Input(nFileNum, d_Gk)

                    Call WriteSpace(12, False)
                    .InsertString("M", False)
                    Call WriteDownNote("max", False)
                    .InsertString("=ql", False)
                    Call WriteUpNote("2", False)
                    .InsertString("/12=" & Format(d_Da, "###0.00") & "×", False)
                    .InsertString(Format(d_Db, "###0.00"), False)
                    Call WriteUpNote("2", False)
                    .InsertString("/12=" & Format(d_Gk, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                    .InsertLineString("", False)

                    '第0行
                    Input(nFileNum, d_Da)
                    '第0行
                    Input(nFileNum, d_Db)
                    '第0行
                    Input(nFileNum, d_h0)
                    '第0行
                    Input(nFileNum, d_Gk)

                    Call WriteSpace(12, False)
                    .InsertString("M", False)
                    Call WriteDownNote("max", False)
                    .InsertString("=" & Format(d_Da, "###0.0000") & "×ql", False)
                    Call WriteUpNote("2", False)
                    .InsertString("=" & Format(d_Da, "###0.0000") & "×", False)
                    .InsertString(Format(d_Db, "###0.00") & "×", False)
                    .InsertString(Format(d_h0, "###0.00"), False)
                    Call WriteUpNote("2", False)
                    .InsertString("=" & Format(d_Gk, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)
                '第0行
                Input(nFileNum, d_Da)
                '第0行
                Input(nFileNum, d_Db)
                Call WriteSpace(12, False)
                .InsertString("按照混凝土的强度换算", False)
                .InsertLineString("", False)
                .InsertString("得到" & Format(i_Ts_i * BJk_H, "###0"), False)
                .InsertString("天后混凝土强度达到", False)
                .InsertString(Format(d_Db, "###0.00") & "%，C", False)

                '第0行
                Input(nFileNum, d_Da)
                '第0行
                Input(nFileNum, d_Db)
                .InsertString(Format(d_Da, "###0.0") & "混凝土强度近似等效为C", False)
                .InsertString(Format(d_Db, "###0.0") & "。", False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, d_Da)
                .InsertString("混凝土轴心抗压强度设计值为f", False)
                Call WriteDownNote("c", False)
                .InsertString("=" & Format(d_Da, "###0.00") & "N/mm", False)
                Call WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("则可以得到矩形截面相对受压区高度：", False)
                .InsertLineString("", False)
                Call WriteSpace(12, False)
                Call PowerBmp.InsertLaDing(strPath, 10, False)
                .InsertString("= A", False)
                Call WriteDownNote("s", False)
                .InsertString("f", False)
                Call WriteDownNote("y", False)
                .InsertString("/bh", False)
                Call WriteDownNote("0", False)
                .InsertString("f", False)
                Call WriteDownNote("c", False)
                .InsertString(" = ", False)
                '第0行
                Input(nFileNum, d_Da)
                '第0行
                Input(nFileNum, d_Db)
                .InsertString(Format(d_Da, "###0.00") & "×", False)
                .InsertString(Format(d_Db, "###0.00") & "/(", False)

                '第0行
                Input(nFileNum, d_Da)
                '第0行
                Input(nFileNum, d_Db)
                '第0行
                Input(nFileNum, d_h0)
                '第0行
                Input(nFileNum, d_Gk)
                .InsertString(Format(d_Da, "###0.00") & "×", False)
                .InsertString(Format(d_Db, "###0.00") & "×", False)
                .InsertString(Format(d_h0, "###0.00") & ")=", False)
                .InsertString(Format(d_Gk, "###0.00"), False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, d_Da)
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
                .InsertLineString("", False)
                Call WriteSpace(12, False)
                .InsertString("", False)
                Call PowerBmp.InsertLaDing(strPath, 1, False)
                Call WriteDownNote("s", False)
                .InsertString("=" & Format(d_Da, "###0.000"), False)
                .InsertLineString("", False)

                '第0行
                Input(nFileNum, d_Da)
                '第0行
                Input(nFileNum, d_Db)
                '第0行
                Input(nFileNum, d_h0)
                .InsertLineString("", False)
                .InsertString("此层楼板所能承受的最大弯矩为：", False)
                .InsertLineString("", False)
                Call WriteSpace(12, False)
                .InsertString("M", False)
                ' The subscript of this moment is the pass number, so the third pass prints M₃.
                Call WriteDownNote(Format(i_Ts_i, "###0"), False)
                .InsertString("=", False)
                Call PowerBmp.InsertLaDing(strPath, 1, False)
                Call WriteDownNote("s", False)
                .InsertString("bh", False)
                Call WriteDownNote("0", False)
                Call WriteUpNote("2", False)
                .InsertString("f", False)
                Call WriteDownNote("c", False)
                .InsertString(" = " & Format(d_Da, "###0.000") & "×", False)
                .InsertString(Format(d_Db, "###0.000") & "×", False)
                .InsertString(Format(d_h0, "###0.000"), False)
                Call WriteUpNote("2", False)
                '第0行
                Input(nFileNum, d_Da)
                '第0行
                Input(nFileNum, d_Db)
                ' ×10⁻⁶ converts the N·mm product into kN·m for the capacity of this floor.
                .InsertString("×" & Format(d_Da, "###0.0") & "×10", False)
                Call WriteUpNote("-6", False)
                .InsertString("=" & Format(d_Db, "###0.0") & "kN.m", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                .InsertString("结论：由于", False)
                Call PowerBmp.InsertLaDing(strPath, 9, False)
                .InsertString("M", False)
                Call WriteDownNote("i", False)
                .InsertString(" = ", False)

                ' Reads one capacity per floor checked so far, that is, i values on pass i, joined
                ' with +. For example, the third pass reads three values.
                For i_Mj_i = 1 To i_Ts_i
                    '第0行
                    Input(nFileNum, d_Da)
                    If i_Mj_i <> 1 Then
                        .InsertString("+", False)
                    End If
                    .InsertString(Format(d_Da, "###0.00"), False)
                Next
                '第0行
                Input(nFileNum, d_Db)
                .InsertString("=" & Format(d_Db, "###0.00"), False)

                '第0行
                Input(nFileNum, d_Da)
                '第0行
                Input(nFileNum, n_bid)
                ' n_bid 0 means the summed capacity is below the demand, so the supports under
                ' floor i+1 must stay. Any other value means they may be removed. The wording is
                ' chosen only from the flag, not by comparing the printed numbers.
                If n_bid = 0 Then
                    .InsertString(" < M", False)
                    Call WriteDownNote("max", False)
                    .InsertString("=" & Format(d_Da, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(i_Ts_i * BJk_H, "###0"), False)
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(i_Ts_i + 1, "###0"), False)
                    .InsertString("层以下的模板支撑必须保存。", False)
                    .InsertLineString("", False)
                Else
                    .InsertString(" > M", False)
                    Call WriteDownNote("max", False)
                    .InsertString("=" & Format(d_Da, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(i_Ts_i * BJk_H, "###0"), False)
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(i_Ts_i + 1, "###0"), False)
                    .InsertString("层以下的模板支撑可以拆除。", False)
                    .InsertLineString("", False)
                End If

                .InsertLineString("", False)
            Next
            .InsertLineString("", False)
        End With
    End Sub

End Class
