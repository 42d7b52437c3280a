''' <summary>
''' Writes the calculation report for a ring-lock steel-tube beam formwork support frame whose poles
''' are shared by the beam and the slab. It turns results from a sequential data file, plus
''' parameters fetched through FindValue and getdata, into headings, formulas, pictures and
''' pass/fail lines in a rich text control. WriteJiSuanShu writes the title and calls
''' Write_Jing_Book, which opens CAL_XXXX.DAT and calls the section writers in a fixed order. Each
''' writer reads its own run of fields with Input, so the read order across all methods must match
''' the file layout exactly. Load factors, the wind switch and gblnOpt are shared between sections.
''' </summary>
Public Class Jsj_LunKouBeamGZA
    Inherits ClsBK

    ''' <summary>
    ''' Class-level load fields. Several methods below declare locals with these same names, so
    ''' inside those methods the locals hide these fields.
    ''' </summary>
    Private NGk As Double
    Private NQk As Double
    ''' <summary>
    ''' Inserts bitmap files and symbol glyphs into the report. WriteJiSuanShu sets it to Nothing
    ''' once the report is written, so every picture in a report has to be written before that
    ''' point.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim yFunc As New Jsj_Function

    Dim IndexLian As Integer
    Dim NumBigPole As Integer

    ''' <summary>
    ''' Shared report writer for the standard member checks. WriteBookFunction takes a section code
    ''' (1, 3, 4, 5, 7, 13, 18, 24, 25, 26 here) and reads that section's values from the same open
    ''' file number, so each call moves the read position that the local Input calls also use.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Dead-load partial factor, read from the data file header in WriteBasicValue. Later sections
    ''' print it as the multiplier in their design formulas, so they must run after WriteBasicValue.
    ''' </summary>
    Dim fDeadL_XiShu As Single
    ''' <summary>
    ''' Live-load partial factor, read right after the dead-load factor and used the same way,
    ''' including in the 0.6 combination terms of the wind checks.
    ''' </summary>
    Dim fLiveL_XiShu As Single

    ''' <summary>
    ''' Chooses the layout in WriteSlabLoad: 1 reads and prints formwork loads (template and
    ''' concrete), any other value reads and prints scaffold loads (railing, boards and stacked
    ''' material).
    ''' </summary>
    Dim nMark_SB As Integer

    ''' <summary>
    ''' Set True in Write_Jing_Book and passed by WriteBeamPlate to ComMB_Fun.WriteBookFunction as
    ''' its last argument.
    ''' </summary>
    Dim bln As Boolean
    ''' <summary>
    ''' Wind switch, taken with Val from the parameter set in WriteBasicValue. A value of 1 makes
    ''' WritePoleStability and WriteFrameStability print their wind sections; any other value makes
    ''' them read the same fields without printing.
    ''' </summary>
    Dim blnWind As Integer

    ''' <summary>
    ''' Second value in the data file. It is copied into gfImp_XiShu, which is passed to ComMB_Fun
    ''' and printed in the overturning moment.
    ''' </summary>
    Dim n_fXishu As Single

    Dim fSteelStrLG As Single '钢材强度（立杆水平杆）
    Dim fSteelStrHG As Single '钢材强度（槽钢）

    ''' <summary>
    ''' First value in the data file. WriteBasicValue prints the short standards list for 2 or 3,
    ''' and the full list for 1 or any other value.
    ''' </summary>
    Dim nMarkIndex As Integer = 1

    ''' <summary>
    ''' Number of beam-end reactions one side pole carries. Write_Jing_Book estimates it from the
    ''' spacing parameters, but WriteBeamSlabPoleCalculation reads it again from the file before
    ''' using it, so the printed multiplier is the file value.
    ''' </summary>
    Dim nnTimes As Integer = 1
    '-----------------------------------------------
    Public Sub WriteJiSuanShu(strPath As String, strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        ' gblnOpt is only ever cleared in this class, never set. The closing line therefore
        ' depends on the caller having set it True before the report, and any failing check below
        ' sets it False.
        If gblnOpt Then
            WriteW("轮扣式梁模板钢管支撑架计算满足要求！", True, True, True)
        End If
        PowerBmp = Nothing
    End Sub

    '结构施工图计算书的标题
    Private Sub JSS_Title()
        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        ' Writes the report title, then a version line in green. The default style is restored
        ' afterwards so the following text is not coloured.
        WriteT1("轮扣式梁模板钢管支撑架(梁板共用立杆)计算书")
        SetGreen_Color()
        WriteS_U_D(strTestVersionBookTitle)
        SetDefault()


        a = Nothing
    End Sub
    ''' <summary>
    ''' Drives the report body. It opens the data file once, reads the two header values itself, and
    ''' hands the same file number to each section writer in turn, numbering the section headings as
    ''' it goes.
    ''' </summary>
    Public Sub Write_Jing_Book(strPath As String, strWork As String)
        Dim nFileNum As Integer
        Dim strVerSion As String = ""
        ' Section counter. It starts at 1 and grows only when a heading is written, so skipped
        ' sections leave no gap in the numbering.
        Dim nIndex As Integer = 1
        ' Reused for each selector read from the file: first the sub-joist layout after the panel
        ' section, then the integers that follow the stability sections.
        Dim nTP_Zhi As Integer
        Dim fTmp As Single

        ' The multiplier is the slab-bottom longitudinal spacing divided by the beam-span pole
        ' spacing, rounded up unless the fraction is under 0.2. For example, 1.2/0.9 = 1.333 gives
        ' Int(2.133) = 2, while 0.9/0.9 = 1 gives Int(1.8) = 1. Both parameters come back as text
        ' and pass through Val, so a non-numeric entry counts as 0. A zero beam-span spacing makes
        ' the ratio non-finite; it is then taken as 0.
        fTmp = Val(getdata(FindValue("LKBZ立杆板底纵向间距数值"))) / Val(getdata(FindValue("LKBZ立杆梁跨度方向间距数值")))
        If Single.IsInfinity(fTmp) Or Single.IsNaN(fTmp) Then fTmp = 0
        nnTimes = Int(fTmp + 0.8)
        ' The floor keeps at least one reaction per side pole. For example, a ratio of 0.1 gives
        ' Int(0.9) = 0, which is raised to 1.
        If nnTimes < 1 Then
            nnTimes = 1
        End If
        Dim MyFile As String

        ' strWork is joined directly to the file name, so it must already end with a path
        ' separator.
        MyFile = strWork + "CAL_XXXX.DAT"

        ' FreeFile supplies an unused file number. The file is opened for sequential input and
        ' stays open until the FileClose at the end of this method, including when the stability
        ' sections are skipped.
        nFileNum = FreeFile()
        FileOpen(nFileNum, MyFile, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        ' The header order is fixed: standards selector, then importance factor, then the blocks
        ' that WriteBasicValue reads.
        Input(nFileNum, nMarkIndex)
        Input(nFileNum, n_fXishu)
        gfImp_XiShu = n_fXishu
        ' bln is passed on by WriteBeamPlate. nMark_GuiFan is pinned to 1, so every branch
        ' elsewhere that tests for 3 prints its form without the 0.9 prefix during this report.
        bln = True
        nMark_GuiFan = 1

        ' Each heading follows the same steps: heading style, Change2Num formats nIndex as the
        ' section number, nIndex moves on, and the default style is restored.
        SetHead_2()
        a.InsertLineString(Change2Num(nIndex) + "、参数信息和规范依据")
        nIndex += 1
        SetDefault()

        ' This must be the first section because it reads the load factors, steel strength and
        ' wind switch that the later sections use.
        WriteBasicValue(nFileNum, strPath, strWork)

        SetHead_2()
        a.InsertLineString(Change2Num(nIndex) + "、模板面板计算")
        nIndex += 1
        SetDefault()

        ' The panel section reads its own selector and values. The two Input calls after it read
        ' the sub-joist selector and a string that is read only to move past it.
        WriteBeamPlate(nFileNum, strWork, strPath)

        Input(nFileNum, nTP_Zhi)
        Input(nFileNum, strVerSion)
        ''--------------------------------
        SetHead_2()
        a.InsertLineString(Change2Num(nIndex) + "、梁底次龙骨的计算")
        nIndex += 1
        SetDefault()

        ' Selector 7 prints the load derivation here before ComMB_Fun writes code 3. Any other
        ' value goes straight to code 4, which reads a different block.
        If nTP_Zhi = 7 Then
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, True)
        Else
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, True)
        End If

        SetHead_2()
        a.InsertLineString(Change2Num(nIndex) + "、梁底顶托梁计算")
        nIndex += 1
        SetDefault()
        ' Code 1 writes the top support beam under the beam bottom, reading its block right after
        ' the sub-joist block.
        ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, True)

        SetHead_2()
        a.InsertLineString(Change2Num(nIndex) + "、梁板共用立杆受力计算")
        nIndex += 1
        SetDefault()
        ' Reads the shared-pole loads and takes nnTimes from the file. The fastener slip check
        ' inside uses that value.
        WriteBeamSlabPoleCalculation(nFileNum, 2, strPath)

        SetHead_2()
        a.InsertLineString(Change2Num(nIndex) + "、立杆的稳定性计算")
        nIndex += 1
        SetDefault()

        ' When yFuncTestAccount returns True, the remaining sections are left out and the rest of
        ' the file is not read. The stability heading above has already been written and keeps its
        ' number.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then

        Else
            ' After pole stability, one integer in the file is read only to move on. After frame
            ' stability, the next integer turns the foundation section on when it is 1, and the
            ' integer after that does the same for slab strength.
            WritePoleStability(nFileNum, 2, strPath)
            Input(nFileNum, nTP_Zhi)

            SetHead_2()
            a.InsertLineString(Change2Num(nIndex) + "、梁模板支架整体稳定性计算")
            nIndex += 1
            SetDefault()

            WriteFrameStability(nFileNum, 2, strPath)
            Input(nFileNum, nTP_Zhi)
            If nTP_Zhi = 1 Then
                SetHead_2()
                a.InsertLineString(Change2Num(nIndex) + "、基础承载力计算")
                nIndex += 1
                SetDefault()
                WriteBaseForce(nFileNum, strPath)
            End If

            Input(nFileNum, nTP_Zhi)
            If nTP_Zhi = 1 Then
                SetHead_2()
                ' An empty line precedes this heading, unlike the other headings.
                a.InsertLineString("")
                a.InsertLineString(Change2Num(nIndex) + "、楼板强度的计算")
                nIndex += 1
                SetDefault()

                ' Slab strength is handed to ComMB_Fun with mode 0, which reads the slab block
                ' from the same file number.
                ComMB_Fun.y_WriteSlabQiangDu(0, nFileNum, strPath)
            End If
            a = Nothing
        End If

        ' Closes the data file on every path that returns normally.
        FileClose(nFileNum)

    End Sub

    ''' <summary>
    ''' Reads the header block of the data file, prints the standards and the parameter summary,
    ''' then reads the concentrated-load block. Most of the summary text comes from FindValue and
    ''' getdata rather than from the file, so only the Input calls here affect the read position.
    ''' </summary>
    Private Sub WriteBasicValue(nFileNum As Integer, strPath As String, strWork As String)
        Dim strTmp As String
        Dim nMark1 As Integer
        Dim NSize1 As Single
        Dim NSize2 As Single
        Dim nSize3 As Single
        Dim NSize4 As Single
        ' This local NGk hides the class field. The value read into it is only printed.
        Dim NGk As Single
        Dim nNum As Integer

        '-----------------------
        strTmp = ""
        nNum = 0
        strTmp = ""

        Input(nFileNum, strTmp) '设备情况

        ' Four numbers in fixed order: dead factor, live factor, pole steel strength, channel
        ' steel strength.
        Input(nFileNum, fDeadL_XiShu)
        Input(nFileNum, fLiveL_XiShu)
        Input(nFileNum, fSteelStrLG)
        Input(nFileNum, fSteelStrHG)

        ' Copied into globals so that ComMB_Fun and the slab sections, which print gfDeadL_XiShu
        ' and gfLiveL_XiShu, show the same factors as this class.
        fSteelT_Strength = fSteelStrLG
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu
        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        SetHead_2()
        a.InsertLineString("依据规范:")
        SetDefault()
        ' Lists the standards the report cites. 2 and 3 give the same short list; 1 and any other
        ' value give the same full list.
        If nMarkIndex = 1 Then
            a.InsertLineString("《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019")
            a.InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018")
            a.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016")
            a.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011")
            a.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008")
            a.InsertLineString("《建筑结构荷载规范》GB50009-2012")
            a.InsertLineString("《钢结构设计标准》GB50017-2017")
            a.InsertLineString("《混凝土结构设计规范》GB50010-2010")
            a.InsertLineString("《建筑地基基础设计规范》GB50007-2011")
        ElseIf nMarkIndex = 2 Then
            a.InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》")
            a.InsertLineString("《建筑结构荷载规范》GB50009-2012")
            a.InsertLineString("《钢结构设计标准》GB50017-2017")
            a.InsertLineString("《混凝土结构设计规范》GB50010-2010")
            a.InsertLineString("《建筑地基基础设计规范》GB50007-2011")
        ElseIf nMarkIndex = 3 Then
            a.InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》")
            a.InsertLineString("《建筑结构荷载规范》GB50009-2012")
            a.InsertLineString("《钢结构设计标准》GB50017-2017")
            a.InsertLineString("《混凝土结构设计规范》GB50010-2010")
            a.InsertLineString("《建筑地基基础设计规范》GB50007-2011")
        Else
            a.InsertLineString("《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019")
            a.InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018")
            a.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016")
            a.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011")
            a.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008")
            a.InsertLineString("《建筑结构荷载规范》GB50009-2012")
            a.InsertLineString("《钢结构设计标准》GB50017-2017")
            a.InsertLineString("《混凝土结构设计规范》GB50010-2010")
            a.InsertLineString("《建筑地基基础设计规范》GB50007-2011")
        End If

        SetHead_2()
        a.InsertLineString("计算参数:")
        SetDefault()

        '混凝土梁和架体计算参数

        strTmp = "    "
        WriteZWL("混凝土梁和架体计算参数：")
        ' Parameter text is inserted as stored, with only the unit added here. An empty value
        ' leaves just the label and the unit.
        WriteZW_U_D(strTmp + "梁截面宽度" + getdata(FindValue("LKBZ梁截面宽度")) + "m，", False, False)
        WriteZWL_U_D("截面高度" + getdata(FindValue("LKBZ梁截面高度")) + "m，")
        WriteZWL_U_D(strTmp + "梁两侧楼板厚度" + getdata(FindValue("LKBZ梁两侧楼板厚度")) + "m。")
        WriteZWL_U_D(strTmp + "梁底承重架支设方式：" + getdata(FindValue("LKBZ承重架支设方式数值")) + "，")
        Dim strTmp3 As String
        strTmp3 = gstrLKBeamPole
        ' Only the exact text of the automatic-adjustment option prints the uniform-layout
        ' sentence. Any other text prints the pole spacing held in gstrLKBeamPole.
        If getdata(FindValue("LKBZ梁底增加承重杆间距调整")) = "软件自动调整" Then

            WriteZWL_U_D(strTmp + "梁底按照均匀布置计算。")
        Else
            WriteZWL_U_D(strTmp + "梁底承重杆按照布置间距<" + strTmp3 + ">计算。")
        End If

        WriteZW_U_D(strTmp + "支撑架搭设高度" + getdata(FindValue("LKBZ脚手架搭设高度")) + "m，", False, False)
        WriteZW_U_D("架体纵向宽度" + getdata(FindValue("LKBZ脚手架纵向宽度")) + "m，", False, False)
        WriteZWL_U_D("横向宽度" + getdata(FindValue("LKBZ脚手架横向宽度")) + "m，")
        WriteZWL_U_D(strTmp + "架体横向跨数" + getdata(FindValue("LKBZ脚手架横向跨数")) + "跨。")

        ' The two spacings printed here are the same parameters that Write_Jing_Book divides to
        ' estimate nnTimes.
        WriteZW_U_D(strTmp + "立杆梁跨度方向间距" + getdata(FindValue("LKBZ立杆梁跨度方向间距数值")) + "m，", False, False)
        WriteZW_U_D("脚手架步距" + getdata(FindValue("LKBZ脚手架步距数值")) + "m，", False, False)
        WriteZWL_U_D("脚手架顶层步距" + getdata(FindValue("LKBZ脚手架顶层步距数值")) + "m。")
        WriteZW_U_D(strTmp + "梁两侧板底立杆横向间距" + getdata(FindValue("LKBZ立杆板底横向间距数值")) + "m，", False, False)
        WriteZWL_U_D("纵向间距" + getdata(FindValue("LKBZ立杆板底纵向间距数值")) + "m。")
        WriteZW_U_D(strTmp + "扫地杆高度" + getdata(FindValue("LKBZ扫地杆高度")) + "m，", False, False)
        WriteZWL_U_D("立杆顶端悬臂长度" + getdata(FindValue("LKBZ悬臂长度")) + "m。")
        WriteZWL_U_D(strTmp + "顶托梁材料选择为" + getdata(FindValue("LKBZ顶托内托梁材料选择")) + "，")
        WriteZWL_U_D(strTmp + "次龙骨材料选择为" + getdata(FindValue("LKBZ次龙骨材料选择")) + "，")

        ' The tube size is printed as diameter × wall thickness in mm, for both the pole and the
        ' horizontal tube.
        WriteZW_U_D(strTmp + "立杆钢管选择：φ" + getdata(FindValue("LKBZ立杆钢管直径")) + "×" + getdata(FindValue("LKBZ立杆钢管壁厚")) + "mm,", False, False)
        WriteZWL_U_D("立杆钢管材质选用" + getdata(FindValue("LKBZ立杆钢管材质数值")) + "，")
        WriteZW_U_D(strTmp + "水平杆钢管选择：φ" + getdata(FindValue("LKBZ水平杆钢管直径")) + "×" + getdata(FindValue("LKBZ水平杆钢管壁厚")) + "mm,", False, False)
        WriteZWL_U_D("水平杆钢管材质选用" + getdata(FindValue("LKBZ水平杆钢管材质数值")) + "。")

        ' The inertia and modulus formulas are fixed text. The section values they lead to are
        ' read later, in the stability and tube sections.
        WriteZWL_U_D(strTmp + "钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。")
        '荷载计算参数：
        WriteZWL("荷载计算参数：")

        WriteZW_U_D(strTmp + "模板自重" + getdata(FindValue("LKBZ模板自重")) + "kN/m#2#，", False, False)
        WriteZW_U_D("混凝土和钢筋自重" + getdata(FindValue("LKBZ混凝土和钢筋自重")) + "kN/m#3#，", False, False)
        WriteZWL_U_D("施工均布荷载标准值" + getdata(FindValue("LKBZ施工均布荷载标准值")) + "kN/m#2#。")

        Dim nMark_WDCal As Integer

        ' Val turns the stored selection into a number. 0, including text Val cannot read, names
        ' GB50068; 1 names the ring-lock code; any other number reports custom factors.
        nMark_WDCal = Val(getdata(FindValue("LKBZ分项系数选择")))
        If nMark_WDCal = 0 Then
            WriteZWL_U_D(strTmp + "荷载分项系数选用依据《建筑结构可靠性设计统一标准》GB50068-2018。")
        ElseIf nMark_WDCal = 1 Then
            WriteZWL_U_D(strTmp + "荷载分项系数选用依据《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019。")
        Else
            WriteZWL_U_D(strTmp + "荷载分项系数选用采用自定义方式。")
        End If
        WriteZW_U_D(strTmp + "永久荷载分项系数为" + getdata(FindValue("LKBZ永久荷载分项系数")) + "，", False, False)
        WriteZWL_U_D("可变荷载分项系数为" + getdata(FindValue("LKBZ可变荷载分项系数")) + "。")

        WriteZW_U_D(strTmp + "钢管强度折减系数为" + getdata(FindValue("LKBZ钢管强度折减系数")) + "，", False, False)
        WriteZWL_U_D("结构重要性系数为" + getdata(FindValue("LKBZ结构重要性系数")) + "。")


        WriteZW_U_D(strTmp + "面板厚度" + getdata(FindValue("LKBZ面板厚度")) + "mm，", False, False)
        WriteZW_U_D("剪切强度" + getdata(FindValue("LKBZ面板剪切强度")) + "N/mm#2#，", False, False)
        WriteZW_U_D("抗弯强度" + getdata(FindValue("LKBZ面板抗弯强度")) + "N/mm#2#，", False, False)
        WriteZWL_U_D("弹性模量" + getdata(FindValue("LKBZ面板弹性模量")) + "N/mm#2#。")
        ' Kept for the later sections. The wind parameters below are printed under the same test.
        blnWind = Val(getdata(FindValue("LKBZ是否计算风载")))


        '风荷载参数：
        If Val(getdata(FindValue("LKBZ是否计算风载"))) = 1 Then
            WriteZW_U_D(strTmp + "基本风压为" + getdata(FindValue("LKBZ基本风压")) + "kN/m#2#，", False, False)
            WriteZW_U_D("风荷载体型系数为" + getdata(FindValue("LKBZ风荷载体型系数")) + "，", False, False)
            WriteZWL_U_D("风荷载高度变化系数为" + getdata(FindValue("LKBZ风荷载高度变化系数")) + "。")
        End If

        ' The foundation and slab parameter blocks are printed only when their switches are 1.
        ' They read nothing from the file.
        If Val(getdata(FindValue("LKBZ支架是否算地基"))) = 1 Then
            WriteZWL("地基参数：")
            WriteZW_U_D(strTmp + "地基承载力特征值为" + getdata(FindValue("LKBZ支架地基承载力标准值")) + "kN/m#2#，", False, False)
            WriteZW_U_D("基础底面面积为" + getdata(FindValue("LKBZ支架基础底面面积")) + "m#2#，", False, False)
            WriteZWL_U_D("地基承载力调整系数为" + getdata(FindValue("LKBZ支架脚手架地基承载力调整系数")) + "。")
        End If


        If Val(getdata(FindValue("LKBZ支架是否算楼板"))) = 1 Then
            WriteZWL("楼板强度计算参数：")
            ' The grade is stored counting from 0 and printed counting from 1, so a stored 2
            ' prints as grade 3.
            WriteZWL_U_D(strTmp + "钢筋级别:" + CStr(Val(getdata(FindValue("LKBZ钢筋级别"))) + 1) + "级钢筋")
            WriteZWL_U_D(strTmp + "楼板的混凝土号:" + getdata(FindValue("LKBZ楼板的混凝土号")))
            WriteZWL_U_D(strTmp + "每标准层施工天数:" + getdata(FindValue("LKBZ每标准层施工天数")) + "天")
            WriteZWL_U_D(strTmp + "配筋率:" + getdata(FindValue("LKBZ每平方米楼板截面的钢筋面积")))
            WriteZWL_U_D(strTmp + "楼板短边与长边比值:" + getdata(FindValue("LKBZ计算楼板的宽度")))
            WriteZWL_U_D(strTmp + "计算楼板的厚度:" + getdata(FindValue("LKBZ计算楼板的厚度")) + "m")
            WriteZWL_U_D(strTmp + "计算楼板的长边长度:" + getdata(FindValue("LKBZ计算楼板的跨度")) + "m")
        End If

        ' Dir returns an empty string when the file is missing, so the elevation picture and its
        ' caption appear only when the drawing exists in the working folder.
        If Not Dir(strWork + "yCAL_BEAM_H.WMF") = "" Then
            PowerBmp.Pow_InsertBmpFile(strWork + "yCAL_BEAM_H.WMF", 100, 100)
            a.InsertString("图  承插型轮扣式梁模板支撑架立面示意图")
            a.InsertLineString("")
            SetDefault()
        End If


        ' Concentrated-load block: a mode, four factors and the resulting force. All six are read
        ' whatever the mode, so the read position does not depend on it.
        Input(nFileNum, nMark1)
        Input(nFileNum, NSize1)
        Input(nFileNum, NSize2)
        Input(nFileNum, nSize3)
        Input(nFileNum, NSize4)
        Input(nFileNum, NGk)

        ' Mode 1 means the slab on one side of the beam and mode 2 both sides. Any other mode
        ' prints nothing.
        If nMark1 = 1 Or nMark1 = 2 Then
            If nMark1 = 1 Then
                WriteS_U_D("梁单侧部分楼板混凝土荷载以集中力方式向下传递。")
            End If
            If nMark1 = 2 Then
                WriteS_U_D("梁两侧部分楼板混凝土荷载以集中力方式向下传递。")
            End If
            a.InsertString("集中力大小为 F = ")
            ' The printed product is the dead factor times the four factors, but the result NGk is
            ' the file value. With consistent data, 1.30×0.120×0.900×0.450×25.000 would show
            ' 1.580.
            WriteS_U_D(Format(fDeadL_XiShu, "###0.00") + "×" + Format(NSize1, "###0.000") + "×" + Format(NSize2, "###0.000") + "×" + Format(nSize3, "###0.000") + "×", False, False)
            WriteS_U_D(Format(NSize4, "###0.000") + "=" + Format(NGk, "###0.000") + "kN。")
        End If

        a = Nothing
    End Sub

    '荷载 ＝ 永久荷载 + 活荷载 + 风荷载
    Private Sub WriteSlabLoad(nFileNum As Integer, strPath As String)
        Dim nDeadLoad1 As Single
        Dim nDeadLoad2 As Single
        Dim nDeadLoad3 As Single
        Dim nDeadLoadXS As Single
        Dim nDeadLoad As Single
        Dim nDeadLoadSuo As Single
        Dim nSpace As Integer
        Dim nLiveLoad1 As Single
        Dim nLiveLoad2 As Single
        Dim nLiveLoad3 As Single
        Dim nLiveLoadXS As Single
        Dim nLiveLoadSuo As Single

        Dim nLoad1 As Single '临时局部荷载

        Dim strTmp As String
        strTmp = ""
        Input(nFileNum, strTmp) '设备情况

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1
        a.InsertLineString("")
        a.InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。")
        a.InsertLineString("")
        SetBlackBold()
        a.InsertString("1.静荷载标准值包括以下内容：")
        a.InsertLineString("")
        a.InsertLineString("")
        SetDefault()

        '1.脚手架结构自重

        Input(nFileNum, nDeadLoad1)
        Input(nFileNum, nDeadLoad2)
        ' Tube self-weight block: two factors and their product, printed as read.
        Input(nFileNum, nDeadLoad)


        a.InsertString("(1)脚手架钢管的自重(kN)：")
        a.InsertLineString("")
        WriteSpace(12)
        a.InsertString("N")
        WriteDownNote("G1")
        a.InsertString(" = " + Format(nDeadLoad1, "###0.000") + "×")
        a.InsertString(Format(nDeadLoad2, "###0.000"))
        a.InsertString("=" + Format(nDeadLoad, "###0.000") + "kN")
        a.InsertLineString("")
        a.InsertString("钢管的自重根据脚手架组成自动计算。")
        a.InsertLineString("")

        '2.模板的结构自重
        If nMark_SB = 1 Then
            '计算泵的模板或者普通模板
            Input(nFileNum, nDeadLoad1)
            Input(nFileNum, nDeadLoad2)
            Input(nFileNum, nDeadLoadXS)
            Input(nFileNum, nDeadLoadSuo)

            ' Template weight: three factors and their product, printed as read.
            a.InsertString("(2)模板的自重(kN)：")
            a.InsertLineString("")
            WriteSpace(12)
            a.InsertString("N")
            WriteDownNote("G2")
            a.InsertString(" = " + Format(nDeadLoad1, "###0.000") + "×")
            a.InsertString(Format(nDeadLoad2, "###0.000") + "×")
            a.InsertString(Format(nDeadLoadXS, "###0.000"))
            a.InsertString("=" + Format(nDeadLoadSuo, "###0.000") + "kN")
            a.InsertLineString("")


            '钢筋混凝土自重
            If nMark_nTypeYG = 2 Then
                '大型设备、结构件可变均布荷载
                Input(nFileNum, nDeadLoad1)
                Input(nFileNum, nDeadLoad2)
                Input(nFileNum, nDeadLoad3)
                Input(nFileNum, nDeadLoadXS)
                Input(nFileNum, nDeadLoadSuo)
                ' With large equipment loads this block is read but not printed. Its first value
                ' is kept in nLoad1 and later added to the live-load line.
                nLoad1 = nDeadLoad1 '大型设备及结构件可变荷载
            Else
                ' Otherwise the same five values are printed as the slab self-weight product G3.
                Input(nFileNum, nDeadLoad1)
                Input(nFileNum, nDeadLoad2)
                Input(nFileNum, nDeadLoad3)
                Input(nFileNum, nDeadLoadXS)
                Input(nFileNum, nDeadLoadSuo)

                a.InsertString("(3)钢筋混凝土楼板自重(kN)：")
                a.InsertLineString("")
                WriteSpace(12)
                a.InsertString("N")
                WriteDownNote("G3")
                a.InsertString(" = " + Format(nDeadLoad1, "###0.000") + "×")
                a.InsertString(Format(nDeadLoad2, "###0.000") + "×")
                a.InsertString(Format(nDeadLoad3, "###0.000") + "×")
                a.InsertString(Format(nDeadLoadXS, "###0.000"))
                a.InsertString("=" + Format(nDeadLoadSuo, "###0.000") + "kN")
                a.InsertLineString("")
            End If

            a.InsertLineString("")
            ' The total dead load is a separate field that follows the component blocks.
            Input(nFileNum, nDeadLoadSuo)

            ' Only the printed text changes with nMark_GuiFan; the total shown is the file value
            ' in both cases.
            If nMark_GuiFan = 3 Then
                '考虑0.9的结构重要系数
                a.InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N")
                WriteDownNote("G")
                a.InsertString(" = 0.9×(N")
            Else
                a.InsertString("经计算得到，静荷载标准值 N")
                WriteDownNote("G")
                a.InsertString(" = (N")
            End If

            WriteDownNote("G1")
            a.InsertString("+N")
            WriteDownNote("G2")
            ' The G3 term appears only when the slab self-weight line was printed above.
            If nMark_nTypeYG <> 2 Then
                a.InsertString("+N")
                WriteDownNote("G3")
            End If
            a.InsertString(") = " + Format(nDeadLoadSuo, "###0.000") + "kN。")
            a.InsertLineString("")

            '活荷载的计算
            SetBlackBold()
            If nMark_nTypeYG = 2 Then
                a.InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。")
            Else
                a.InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。")
            End If
            a.InsertLineString("")
            SetDefault()
            ' Live block: two loads, a multiplier, a factor and the product.
            Input(nFileNum, nLiveLoad1)
            Input(nFileNum, nLiveLoad2)
            Input(nFileNum, nLiveLoad3)
            Input(nFileNum, nLiveLoadXS)
            Input(nFileNum, nLiveLoadSuo)

            If nMark_GuiFan = 3 Then
                a.InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N")
                WriteDownNote("Q")
                a.InsertString(" = 0.9×(" + Format(nLiveLoad1, "###0.000") + "+")
            Else
                a.InsertString("经计算得到，活荷载标准值 N")
                WriteDownNote("Q")
                a.InsertString(" = (" + Format(nLiveLoad1, "###0.000") + "+")
            End If
            ' With large equipment loads, the value kept in nLoad1 is added as a third term inside
            ' the parentheses.
            If nMark_nTypeYG = 2 Then
                a.InsertString(Format(nLiveLoad2, "###0.000") + "+" + Format(nLoad1, "###0.000") + ")×")
            Else
                a.InsertString(Format(nLiveLoad2, "###0.000") + ")×")
            End If
            a.InsertString(Format(nLiveLoad3, "###0.000") + "×")
            a.InsertString(Format(nLiveLoadXS, "###0.000"))
            a.InsertString("=" + Format(nLiveLoadSuo, "###0.000") + "kN")
            a.InsertLineString("")
        Else
            '这是脚手架
            Input(nFileNum, nDeadLoad1)
            Input(nFileNum, nDeadLoad2)
            Input(nFileNum, nDeadLoadSuo)

            a.InsertString("(2)栏杆的自重(kN)：")
            a.InsertLineString("")
            WriteSpace(12)
            a.InsertString("N")
            WriteDownNote("G2")
            a.InsertString(" = " + Format(nDeadLoad1, "###0.000") + "×")
            a.InsertString(Format(nDeadLoad2, "###0.000"))
            a.InsertString("=" + Format(nDeadLoadSuo, "###0.000") + "kN")
            a.InsertLineString("")

            Input(nFileNum, nDeadLoad1)
            Input(nFileNum, nDeadLoad2)
            Input(nFileNum, nDeadLoadXS)
            Input(nFileNum, nDeadLoadSuo)

            a.InsertString("(3)脚手板自重(kN)：")
            a.InsertLineString("")
            WriteSpace(12)
            a.InsertString("N")
            WriteDownNote("G3")
            a.InsertString(" = " + Format(nDeadLoad1, "###0.000") + "×")
            a.InsertString(Format(nDeadLoad2, "###0.000") + "×")
            a.InsertString(Format(nDeadLoadXS, "###0.000"))
            a.InsertString("=" + Format(nDeadLoadSuo, "###0.000") + "kN")
            a.InsertLineString("")

            Input(nFileNum, nDeadLoad1)
            Input(nFileNum, nDeadLoad2)
            Input(nFileNum, nDeadLoadXS)
            Input(nFileNum, nDeadLoadSuo)


            a.InsertString("(4)堆放荷载(kN)：")
            a.InsertLineString("")
            WriteSpace(12)
            a.InsertString("N")
            WriteDownNote("G4")
            a.InsertString(" = " + Format(nDeadLoad1, "###0.000") + "×")
            a.InsertString(Format(nDeadLoad2, "###0.000") + "×")
            a.InsertString(Format(nDeadLoadXS, "###0.000"))
            a.InsertString("=" + Format(nDeadLoadSuo, "###0.000") + "kN")
            a.InsertLineString("")

            Input(nFileNum, nDeadLoadSuo)
            a.InsertString("经计算得到，静荷载标准值 N")
            WriteDownNote("G")
            a.InsertString(" = N")
            WriteDownNote("G1")
            a.InsertString("+N")
            WriteDownNote("G2")
            a.InsertString("+N")
            WriteDownNote("G3")
            a.InsertString("+N")
            WriteDownNote("G4")
            a.InsertString(" = " + Format(nDeadLoadSuo, "###0.000") + "kN。")
            a.InsertLineString("")


            a.InsertLineString("")
            SetBlackBold()
            a.InsertString("2.活荷载为施工荷载标准值产生的荷载。")
            a.InsertLineString("")
            SetDefault()

            Input(nFileNum, nLiveLoad1)
            Input(nFileNum, nLiveLoad2)
            Input(nFileNum, nLiveLoad3)
            Input(nFileNum, nLiveLoadSuo)

            a.InsertString("经计算得到，活荷载标准值 N")
            WriteDownNote("Q")
            a.InsertString(" = " + Format(nLiveLoad1, "###0.000") + "×")
            a.InsertString(Format(nLiveLoad2, "###0.000") + "×")
            a.InsertString(Format(nLiveLoad3, "###0.000"))
            a.InsertString("=" + Format(nLiveLoadSuo, "###0.000") + "kN")
            a.InsertLineString("")
        End If

        ' Two integers follow the load blocks. Both are read into nSpace only to move the read
        ' position on.
        Input(nFileNum, nSpace)
        Input(nFileNum, nSpace)



        SetBlackBold()
        a.InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式")

        a.InsertLineString("")
        SetDefault()
        a.InsertString("                 N = ")
        ' The factors printed here are the class fields, so WriteBasicValue must have run first.
        a.InsertString(Format(fDeadL_XiShu, "###0.00") + "N")
        WriteDownNote("G")
        a.InsertString(" + ")
        a.InsertString(Format(fLiveL_XiShu, "###0.00") + "N")
        WriteDownNote("Q")
        a.InsertLineString("")


        a.InsertLineString("")
        a.InsertLineString("")
        a = Nothing
    End Sub

    '4 梁底顶托木方的计算
    Private Sub Cal_Beam_Down_WoodTuo(nFileNum As Integer, nTP_Zhi As Integer, strWork As String, strPath As String)


        Dim strTmp As String
        strTmp = ""
        Input(nFileNum, strTmp) '设备情况

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1


        If nTP_Zhi = 7 Then
            SetBlackBold()
            a.InsertString("（一）梁底木方计算")
            a.InsertLineString("")
            SetDefault()
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1)

            SetBlackBold()
            a.InsertString("（二）梁底顶托梁计算")
            a.InsertLineString("")
            SetDefault()
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1)


        ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
            SetBlackBold()
            a.InsertString("（一）梁底木方计算")
            a.InsertLineString("")
            SetDefault()
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1)

        ElseIf nTP_Zhi = 9 Then
            SetBlackBold()
            a.InsertString("（一）上层木方计算")
            a.InsertLineString("")
            SetDefault()
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1)

            SetBlackBold()
            a.InsertString("（二）下层木方计算")
            a.InsertLineString("")
            SetDefault()
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1)
        ElseIf nTP_Zhi = 6 Then
            SetBlackBold()
            a.InsertString("（一）梁底顶托梁计算")
            a.InsertLineString("")
            SetDefault()
            ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1)
        End If
        a = Nothing
    End Sub

    ''' <summary>
    ''' Writes the double-channel support beam check: bending as M = F×c and M/W, then deflection.
    ''' Eleven values are read at the start in fixed order, and the printed slots are filled from
    ''' them by position, not by name.
    ''' </summary>
    Private Sub WriteCaoGangTuoBeam(nFileNum As Integer, nType As Integer, strPath As String)
        '计算槽钢托梁，双槽钢在梁底顶托上放置
        Dim strModel As String
        strModel = ""

        Dim GBeamWidth As Single
        Dim GBeamHeight As Single
        Dim GSlabHeight As Single
        Dim GankDistace As Single
        Dim GFloorDisY As Single
        Dim GFloorDisX As Single
        Dim GNtM As Single
        Dim GbeamM As Single
        Dim GXX As Single
        Dim GYY As Single
        Dim nTmp As Integer

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        Input(nFileNum, strModel)
        ' GBeamWidth, GNtM and GXX are read only to keep the read position. The other values fill
        ' the formulas below.
        Input(nFileNum, GBeamWidth)
        Input(nFileNum, GBeamHeight)
        Input(nFileNum, GSlabHeight)
        Input(nFileNum, GankDistace)
        Input(nFileNum, GFloorDisY)
        Input(nFileNum, GFloorDisX)
        Input(nFileNum, GNtM)
        Input(nFileNum, GbeamM)
        Input(nFileNum, GXX)
        Input(nFileNum, GYY)

        a.InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。")
        a.InsertLineString("双槽钢型钢类型选择为" + strModel)
        WriteT3("1、双槽钢托梁受弯承载力计算")
        a.InsertLineString("双槽钢水平杆上的弯矩按下式计算：")
        a.InsertLineString("    M = F×c")
        a.InsertLineString("式中：M－双槽钢弯矩；")
        a.InsertLineString("　　：F－单根双槽钢托梁承担的竖向荷载一半；")
        a.InsertLineString("　　：c－模板木楞梁至双槽钢托梁端部水平距离。")
        a.InsertLineString("双槽钢托梁的受弯承载力应满足：")
        a.InsertLineString("    M / W < f")
        a.InsertLineString("式中：W－双槽钢的截面模量;")
        a.InsertLineString("     f－钢材强度取215N/mm2。")

        a.InsertLineString("")

        ' The M line prints GBeamHeight × GSlabHeight = GankDistace. The stress line divides that
        ' moment by GbeamM and multiplies by 1000, giving GFloorDisY in N/mm2.
        a.InsertLineString("      M=" + Format(GBeamHeight, "###0.00") + "×" + Format(GSlabHeight, "###0.00") + "=" + Format(GankDistace, "###0.00") + " kN.m")
        a.InsertLineString("      M / W = " + Format(GankDistace, "###0.00") + "/" + Format(GbeamM, "###0.00") + "×1000 = " + Format(GFloorDisY, "###0.00") + "N/mm2")

        ' Each check is followed by a pass flag in the file. A flag of 1 passes; anything else
        ' prints the failure and clears gblnOpt.
        Input(nFileNum, nTmp)
        If nTmp = 1 Then
            WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!")
        Else
            WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
            gblnOpt = False
        End If

        WriteT3("2、双槽钢托梁挠度计算")
        a.InsertLineString("双槽钢托梁的挠度应符合下式规定：")
        ' The deflection formula is a picture under strPath's BMP folder; the only number printed
        ' is Vmax from GYY.
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "pk_v.BMP", 100, 100)
        a.InsertLineString(" 经计算　Vmax = " + Format(GYY, "###0.00") + "mm")

        Input(nFileNum, nTmp)
        If nTmp = 1 Then
            ' The limit shows GFloorDisX in millimetres, so a span of 0.9 m prints as 900/150.
            WriteW("双槽钢托梁挠度　Vmax <  [v]=" + Format(GFloorDisX * 1000, "###0") + "/150和10mm，满足要求!")
        Else
            WriteW("双槽钢托梁挠度　Vmax >  [v]=" + Format(GFloorDisX * 1000, "###0") + "/150和10mm，不满足要求!", False, True, True)
            gblnOpt = False
        End If
        a = Nothing
    End Sub

    ''' <summary>
    ''' Writes the shared-pole loads: slab load N0, the left and right pole totals, the largest pole
    ''' force, then the fastener slip check. It reads fourteen values, then nnTimes, then eight
    ''' more.
    ''' </summary>
    Private Sub WriteBeamSlabPoleCalculation(nFileNum As Integer, nType As Long, strPath As String)
        Dim strTmp As String
        strTmp = ""
        Input(nFileNum, strTmp) '设备情况

        Dim ND As Single
        Dim NL As Single
        Dim Nsize1 As Single
        Dim NsizeL As Single
        Dim NV As Single
        Dim NVl As Single
        Dim nsize3 As Single
        Dim NSize4 As Single
        Dim nSize5 As Single
        Dim nSize6 As Single
        Dim nSize7 As Single
        Dim nSize8 As Single
        Dim nSize9 As Single
        Dim nSize10 As Single
        Dim nSize11 As Single
        Dim nSize12 As Single
        Dim nSize14 As Single
        Dim NMid As Single
        Dim nTmp3 As Integer
        Dim nBigPole As Integer
        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        Input(nFileNum, NL)
        Input(nFileNum, NsizeL)
        Input(nFileNum, NVl)
        Input(nFileNum, NSize4)
        Input(nFileNum, nSize10)
        Input(nFileNum, nSize6)
        Input(nFileNum, nSize5)
        Input(nFileNum, Nsize1)
        Input(nFileNum, nSize8)
        Input(nFileNum, nSize7)
        Input(nFileNum, nSize9)
        Input(nFileNum, nSize11)
        Input(nFileNum, nSize12)
        ' Replaces the estimate that Write_Jing_Book made from the spacing parameters.
        Input(nFileNum, nnTimes)
        '--------------
        Input(nFileNum, nSize9)
        Input(nFileNum, ND)
        Input(nFileNum, NV)
        Input(nFileNum, nsize3)
        Input(nFileNum, nTmp3)
        Input(nFileNum, nBigPole)
        Input(nFileNum, NMid)
        Input(nFileNum, nSize14)
        WriteZWL_U_D("(1)梁板共用立杆荷载计算 ")

        WriteZWL_U_D("梁两侧梁板共用立杆承受楼板荷载计算： ")

        ' The formula slots in order are NSize4, nSize10, nSize5, Nsize1, nSize7, nSize6, nSize8,
        ' nSize9, nSize11 and nSize12, with NVl from the file as the result. {n:f} uses the
        ' culture's default fixed-point decimals.
        WriteZWL_U_D(String.Format("N&0& = {0:f}×({1:f}×({2:f}+{3:f}×{4:f})+{5:f}×{6:f})×({7:f}+{8:f}/2)×{9:f} = {10:f} kN", NSize4, nSize10, nSize5, Nsize1, nSize7, nSize6, nSize8, nSize9, nSize11, nSize12, NVl))

        ' The side-pole end load is computed here as nnTimes × NL; with nnTimes 2 and NL 3.456 it
        ' prints 6.91. The totals ND and NV on the following lines come from the file.
        WriteZWL_U_D("左侧立杆承受梁端荷载为 N&L& = n×N&L0& = " + Format(nnTimes, "###0") + "×" + Format(NL, "###0.000") + "=" + Format(nnTimes * NL, "###0.00") + "kN")
        WriteZWL_U_D("左侧立杆承受总荷载为 N&1& = N&L&+N&0& = " + Format(nnTimes * NL, "###0.00") + "+" + Format(NVl, "###0.00") + "=" + Format(ND, "###0.00") + "kN")
        WriteZWL_U_D("")
        WriteZWL_U_D("右侧立杆承受梁端荷载为 N&R& = n×N&R0& = " + Format(nnTimes, "###0") + "×" + Format(NsizeL, "###0.000") + "=" + Format(nnTimes * NsizeL, "###0.00") + "kN")
        WriteZWL_U_D("右侧立杆承受总荷载为 N&2& = N&R&+N&0& = " + Format(nnTimes * NsizeL, "###0.00") + "+" + Format(NVl, "###0.00") + "=" + Format(NV, "###0.00") + "kN")

        Dim NHL As Single

        ' With more than two poles under the beam, the largest beam-bottom force NMid is included
        ' in the maximum. Otherwise only the two side poles are compared.
        If nBigPole > 2 Then
            NHL = Max(Max(ND, NV), NMid)
            WriteZWL_U_D("梁底立杆受力最大值为 N&m& = " + Format(NMid, "###0.00") + "kN")
            WriteZWL_U_D("梁两侧及梁底立杆受力最大值为 N&max& = max(N&1&,N&m&,N&2&) = " + Format(NHL, "###0.00") + "kN")
        Else
            NHL = Max(ND, NV)
            WriteZWL_U_D("梁两侧立杆受力最大值为 N&max& = max(N&1&,N&2&) = " + Format(NHL, "###0.00") + "kN")
        End If

        WriteZWL_U_D("(2)扣件抗滑力计算 ")
        a.InsertLineString("龙骨与梁两侧立杆连接时，扣件的抗滑承载力按照下式计算:")
        WriteSpace(32)
        WriteZWL_U_D("R ≤ R&c&")
        WriteZWL_U_D("其中  R&c& —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；")
        WriteZWL_U_D("     R —— 龙骨传给两侧共用立杆的竖向作用力设计值。")
        ' NHL is reused here. The slip check compares only the beam-end shares nnTimes×NL and
        ' nnTimes×NsizeL, without the slab load N0.
        NHL = Max(nnTimes * NL, nnTimes * NsizeL)
        WriteZWL_U_D("荷载的计算值  R = max(N&L&,N&R&) = max(" + Format(nnTimes * NL, "###0.00") + "," + Format(nnTimes * NsizeL, "###0.00") + ") = " + Format(NHL, "###0.00") + "kN")
        ' The limits are 8 kN for one fastener and 12 kN for two. For example, R = 9.50 passes
        ' with a double fastener, while R = 12.01 fails and clears gblnOpt.
        If NHL <= 8 Then
            WriteW("采用单扣件，抗滑承载力的设计计算满足要求!")
        ElseIf NHL <= 12 Then
            WriteW("单扣件抗滑承载力的设计计算不满足要求,采用双扣件满足抗滑承载力要求!")
        Else
            WriteW("双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        WriteZWL_U_D("")
        SetDefault()
        WriteZWL_U_D("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN.")
        a = Nothing
    End Sub
    '立杆的稳定性计算
    Private Sub WritePoleStability(nFileNum As Integer, nType As Long, strPath As String)
        Dim strTmp As String
        strTmp = ""
        Input(nFileNum, strTmp) '设备情况

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        Dim nMark As Integer

        Dim size1 As Single
        Dim size2 As Single
        Dim size3 As Single
        Dim size4 As Single
        Dim size5 As Single
        Dim size6 As Single
        Dim size7 As Single
        Dim size8 As Single
        Dim size9 As Single
        Dim size10 As Single
        Dim size11 As Single
        Dim size12 As Single
        Dim size13 As Single
        Dim size14 As Single
        Dim size15 As Single
        Dim size16 As Single
        Dim size17 As Single
        Dim size18 As Single
        Dim size19 As Single
        Dim size20 As Single
        Dim size21 As Integer
        Dim size22 As Integer
        Dim size23 As Single
        Dim size25 As Single
        Dim size26 As Integer

        Dim nTmp3 As Integer
        Dim nSS1 As Single
        Dim nSS2 As Single
        Dim nSS3 As Single
        Dim nSS8 As Single
        Dim nSS10 As Single
        Dim nSS12 As Single
        Dim nSS13 As Single
        Dim nSS14 As Single
        Dim nSS15 As Single

        Dim nSize26 As Single

        Dim ntemp1 As Single
        Dim ntemp2 As Single
        Dim ntemp3 As Single
        Dim ntemp4 As Single
        Dim ntemp5 As Single
        Dim ntemp6 As Single
        Dim ntemp7 As Integer
        Dim ntemp14 As Single
        Dim ntemp15 As Single
        Dim ntemp16 As Single
        Dim ntemp16A As Single
        Dim ntemp17 As Single

        ' Six leading values: the bracing mode, then the values both stiffness formulas share
        ' (size20, the step size6, size12, size16 and size18).
        Input(nFileNum, nMark)
        Input(nFileNum, size20)
        Input(nFileNum, size6)
        Input(nFileNum, size12)
        Input(nFileNum, size16)
        Input(nFileNum, size18)

        ' Mode 0 is a frame without scissor bracing and reads eleven values. Any other mode reads
        ' sixteen for the two-direction braced case. Both branches re-read size6 and leave the
        ' effective length in size7.
        If nMark = 0 Then
            Input(nFileNum, size25)
            Input(nFileNum, size22)
            Input(nFileNum, size1)
            Input(nFileNum, size4)
            Input(nFileNum, size10)
            Input(nFileNum, size7)
            Input(nFileNum, size5)
            Input(nFileNum, size6)
            Input(nFileNum, size8)
            Input(nFileNum, size2)
            Input(nFileNum, size3)

            WriteZWL_U_D("按照无剪刀撑框架式支撑结构计算")
            WriteZWL_U_D(String.Format("经计算立杆步数 n&z&=(H-h&1&-h&2&-h&顶&)/h+1=({0:f}-{1:f}-{2:f}-{3:f})/{4:f}+1={5:f}", size5, size2, size3, size8, size6, size25))
            WriteZWL_U_D("  取整得到 n&z& = " + Format(size22, "###0"))

            WriteZWL_U_D("支撑结构的刚度比K为:")
            ' K is printed with the file result size1. The larger of size16 and size18 is the pole
            ' spacing term in the formula.
            WriteZWL_U_D(String.Format(" K=EI/hk+l&max&/6h=2.06×{0:f}/({1:f}×{2:f})+max({3:f},{4:f})/(6×{5:f})={6:f}", size20, size6, size12, size16, size18, size6, size1))
            WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " + Format(size4, "###0.00"))
            WriteZWL_U_D("依据规范附录G并对K和α做双向插值，可得计算长度系数 μ = " + Format(size10, "###0.00"))
            WriteZWL_U_D("所以，立杆计算长度：")
            WriteZWL_U_D("  l&0& = max(μh,h'+2k&0&h&2&)")
            WriteZW_U_D("     = max(" + Format(size10, "###0.00") + "×" + Format(size6, "###0.00"), False, False)
            ' l0 is the larger of μh and h' + 2×0.7×h2, using size8 for h' and size3 for h2, with
            ' the result size7 from the file.
            WriteZWL_U_D("," + Format(size8, "###0.00") + "+2×0.7×" + Format(size3, "###0.00") + ") = " + Format(size7, "###0.00") + " m")


        Else

            Input(nFileNum, size21)
            Input(nFileNum, size23)
            Input(nFileNum, size14)
            Input(nFileNum, size19)
            Input(nFileNum, size26)
            Input(nFileNum, size17)
            Input(nFileNum, size15)
            Input(nFileNum, size9)
            Input(nFileNum, size10)
            Input(nFileNum, size11)
            Input(nFileNum, size4)
            Input(nFileNum, size13)
            Input(nFileNum, size7)
            Input(nFileNum, size6)
            Input(nFileNum, size8)
            Input(nFileNum, size3)

            WriteZWL_U_D("按照有剪刀撑框架式支撑结构计算")
            WriteZWL_U_D("x向取纵向计算：")
            WriteZWL_U_D("单元框架x向跨数 n&x& = " + Format(size21, "###0"))
            ' The longitudinal stiffness uses size18 as the spacing; the transverse one below uses
            ' size16. Each gives its own μ.
            WriteZWL_U_D(String.Format("支撑结构的刚度比 K = EI/hk+l&y&/6h = 2.06×{0:f}/({1:f}×{2:f})+{3:f}/(6×{4:f}) = {5:f}", size20, size6, size12, size18, size6, size23))

            WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " + Format(size14, "###0.00"))
            WriteZWL_U_D("依据规范附录G并对K和α&x&做双向插值，可得计算长度系数 μ = " + Format(size19, "###0.00"))

            WriteZWL_U_D("x向取横向计算：")
            WriteZWL_U_D("单元框架x向跨数 n&x& = " + Format(size26, "###0"))
            WriteZWL_U_D(String.Format("支撑结构的刚度比 K = EI/hk+l&y&/6h = 2.06×{0:f}/({1:f}×{2:f})+{3:f}/(6×{4:f}) = {5:f}", size20, size6, size12, size16, size6, size17))

            WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " + Format(size15, "###0.00"))
            WriteZWL_U_D("依据规范附录G并对K和α&x&做双向插值，可得计算长度系数 μ = " + Format(size9, "###0.00"))

            ' The larger of the two directional factors is taken, and its value size10 comes from
            ' the file.
            WriteZWL_U_D("μ取计算结果的较大值，所以计算长度系数 μ = max(" + Format(size19, "###0.00") + "," + Format(size9, "###0.00") + ")=" + Format(size10, "###0.00"))
            WriteZWL_U_D("依据规范表5.3.9并做插值可得高度修正系数 β&H& = " + Format(size11, "###0.00"))
            WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " + Format(size4, "###0.00"))
            WriteZWL_U_D("依据规范附录G并对α做插值,可得扫地杆高度与悬臂杆长度修正系数β&a& = " + Format(size13, "###0.00"))
            WriteZWL_U_D("所以，立杆计算长度：")
            WriteZWL_U_D("  l&0& = max(β&H&β&a&μh,h'+2k&0&h&2&)")
            ' l0 is the larger of βH×βa×μ×h and h' + 2×0.7×h2, printed with the file result size7.
            WriteZW_U_D("      = max(" + Format(size11, "###0.00") + "×" + Format(size13, "###0.00") + "×" + Format(size10, "###0.00") + "×" + Format(size6, "###0.00"), False, False)
            WriteZWL_U_D("," + Format(size8, "###0.00") + "+2×0.7×" + Format(size3, "###0.00") + ") = " + Format(size7, "###0.00") + " m")
        End If

        ' Section block: pole force N1, tube self-weight N2, total N, radius of gyration i (cm),
        ' area A (cm2), modulus W (cm3), design strength [f] and slenderness λ.
        Input(nFileNum, nSS14)
        Input(nFileNum, nSS15)
        Input(nFileNum, nSS12)
        Input(nFileNum, nSS3)
        Input(nFileNum, nSS10)
        Input(nFileNum, nSS13)
        Input(nFileNum, nSS8)
        Input(nFileNum, nSS1)


        ' The slenderness check uses the step h as l0. Metres become millimetres and i in cm
        ' becomes mm, so h 1.5 with i 1.59 prints 1500/15.9. The limit test uses the file's λ, not
        ' the printed quotient.
        WriteZWL_U_D("验算立杆长细比：l&0& = h = " + Format(size6, "###0.00") + "m；")
        WriteZWL_U_D("     λ=l&0&/i=" + Format(size6 * 1000, "###0") + "/" + Format(nSS3 * 10, "###0.0") + "=" + Format(nSS1, "###0.000"))
        If nSS1 <= 150 Then

            WriteW("     长细比验算 λ < 150,满足要求!")

        Else
            WriteW("     长细比验算 λ > 150,,不满足要求，建议减小步距或调整立杆钢管类型!", False, True, True)
            gblnOpt = False
        End If

        a.InsertString("不考虑风荷载时，立杆的稳定性计算公式")
        a.InsertLineString("")
        a.InsertLineString("")
        WriteSpace(16)
        ' The formula without wind is a picture. The lines after it fill in the values that the
        ' picture names.
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "CAL_POL2.BMP", 100, 100)
        SetDefault()
        a.InsertLineString("")
        a.InsertString("其中 N —— 立杆的轴心压力设计值，它包括：")
        a.InsertLineString("")
        WriteSpace(16)
        a.InsertString("最大支座反力 N")
        WriteDownNote("1")
        a.InsertString("=" + Format(nSS14, "###0.00") + "kN (已经包括组合系数)")

        a.InsertLineString("")
        WriteSpace(16)

        a.InsertString("脚手架钢管的自重 N")
        WriteDownNote("2")
        a.InsertString(" = ")
        a.InsertString(Format(fDeadL_XiShu, "###0.00") + "×")
        ' The self-weight is shown as factor × standard value by dividing nSS15 back by
        ' fDeadL_XiShu, so that factor must be non-zero for the figure to be finite.
        a.InsertString(Format(nSS15 / fDeadL_XiShu, "###0.000"))
        a.InsertString("=" + Format(nSS15, "###0.000") + "kN")

        a.InsertLineString("")
        WriteSpace(16)
        a.InsertString(" N = " + Format(nSS14, "###0.000"))
        a.InsertString("+" + Format(nSS15, "###0.000"))
        a.InsertString("=" + Format(nSS12, "###0.000") + "kN")

        a.InsertLineString("")
        a.InsertString("     ")
        PowerBmp.InsertLaDing(strPath, 5)
        a.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
        WriteDownNote("0")
        a.InsertString("/i 查表得到；")

        a.InsertLineString("")
        a.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(nSS3, "###0.00"))
        a.InsertLineString("")
        a.InsertString("      A")
        a.InsertString(" —— 立杆净截面面积 (cm")
        WriteUpNote("2")
        a.InsertString(")； A")
        a.InsertString(" = " + Format(nSS10, "###0.00"))
        a.InsertLineString("")
        a.InsertString("      W —— 立杆净截面抵抗矩(cm")
        WriteUpNote("3")
        a.InsertString(")；W = " + Format(nSS13, "###0.00"))
        a.InsertLineString("")
        a.InsertString("     ")
        PowerBmp.InsertLaDing(strPath, 6)
        a.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm")
        WriteUpNote("2")
        a.InsertString(")；")
        a.InsertLineString("")
        a.InsertString("    [f] —— 钢管立杆抗压强度设计值，")
        a.InsertString("[f] = " + Format(nSS8, "###0.00") + "N/mm")
        WriteUpNote("2")
        a.InsertString("；")
        a.InsertLineString("")
        a.InsertString("      l")
        WriteDownNote("0")
        a.InsertString(" —— 计算长度 (m)；")
        a.InsertLineString("")
        ' λ and φ are read again for the effective length size7, replacing the values from the
        ' slenderness check.
        Input(nFileNum, nSS1)
        Input(nFileNum, nSS2)
        WriteZWL_U_D("立杆稳定性验算：l&0&=" + Format(size7, "###0.000") + "m；")
        WriteZWL_U_D("     λ=l&0&/i=" + Format(size7 * 1000, "###0") + "/" + Format(nSS3 * 10, "###0.0") + "=" + Format(nSS1, "###0.000"))
        WriteZWL_U_D("     查规范附表可得 φ=" + Format(nSS2, "###0.000"))

        Input(nFileNum, nSS8)
        Input(nFileNum, nTmp3)
        ' σ = N×1000/(φ×A×100), turning kN into N and cm2 into mm2. For example, 20 kN with φ
        ' 0.500 and A 4.50 gives 20000/(0.500×450) = 88.9. nSS8 now holds σ from the file instead
        ' of [f].
        WriteZWL_U_D("     σ=" + Format(nSS12 * 1000, "###0") + "/(" + Format(nSS2, "###0.000") + "×" + CStr(nSS10 * 100) + ")=" + Format(nSS8, "###0.000") + "N/mm#2#")
        If nTmp3 = 1 Then
            WriteW("     不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!")
        Else
            WriteW("     不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
            gblnOpt = False
        End If


        SetDefault()
        a.InsertLineString("")
        ' The wind branch prints wind pressure, wind moment, the axial force from overturning and
        ' the combined stress. The else branch reads the same twenty-six fields in the same order
        ' and types.
        If blnWind = 1 Then
            WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "CAL_POL5.BMP", 100, 100)
            SetDefault()
            WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)")
            WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；")
            WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " + Format(nSS10, "###0.00"))
            WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " + Format(nSS13, "###0.00"))
            WriteZWL_U_D("      M—— 立杆弯矩设计值；")
            WriteZWL_U_D("      N'&E&—— 立杆的欧拉临界力，N'&E& = π#2#EA / λ#2#；")
            WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；")
            WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(nSS3, "###0.00"))

            Input(nFileNum, ntemp17)
            Input(nFileNum, ntemp16)
            Input(nFileNum, ntemp15)
            Input(nFileNum, ntemp14)

            ' Wk is printed as μz × μs × w0 from ntemp15, ntemp14 and ntemp16. The product ntemp17
            ' comes first in the file.
            WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " + Format(ntemp15, "###0.000") + "×" + Format(ntemp14, "###0.000") + "×" + Format(ntemp16, "###0.000"), False, False)
            WriteZWL_U_D("=" + Format(ntemp17, "###0.000") + "kN/m#2#")

            Input(nFileNum, ntemp16A)
            Input(nFileNum, ntemp3)
            Input(nFileNum, ntemp4)
            Input(nFileNum, ntemp5)

            a.InsertString("风荷载产生的弯矩 M")
            WriteDownNote("w")
            ' Mw = live factor × 0.6 × ntemp3 × ntemp4 × step² / 10, with ntemp5 printed twice as
            ' the squared step. The result ntemp16A is read before its factors.
            a.InsertString("=" + Format(fLiveL_XiShu, "###0.00") + "×0.6×" + Format(ntemp3, "###0.000") + "×" + Format(ntemp4, "###0.000") + "×" + Format(ntemp5, "###0.000") + "×" + Format(ntemp5, "###0.000") + "/10=")
            a.InsertString(Format(ntemp16A, "###0.000") + "kN.m；")
            a.InsertLineString("")
            a.InsertString("风荷载设计值产生的立杆段轴力 N")
            WriteDownNote("wk")
            a.InsertString("计算公式")
            a.InsertLineString("")
            a.InsertString("                 N")
            WriteDownNote("wk")
            a.InsertString("=(6n/(n+1)(n+2))*M")
            WriteDownNote("Tk")
            a.InsertString("/B")
            a.InsertLineString("")
            a.InsertString("其中  M")
            WriteDownNote("Tk")
            a.InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：")
            WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&")

            a.InsertString("      B —— 模板支撑架横向宽度(m)；")
            a.InsertLineString("")
            a.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；")
            a.InsertLineString("")
            a.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。")

            a.InsertLineString("")

            Input(nFileNum, nSS8)
            Input(nFileNum, ntemp3)
            Input(nFileNum, ntemp4)
            Input(nFileNum, ntemp5)
            Input(nFileNum, ntemp6)
            WriteSpace(16)
            ' MTk = ntemp3 × ntemp4 × ntemp5 × (0.5 × ntemp4 + ntemp6), with ntemp4 as the height
            ' H. The result nSS8 is read before its factors.
            WriteZWL_U_D("M&Tk& = " + Format(ntemp3, "###0.000") + "×" + Format(ntemp4, "###0.0") + "×" + Format(ntemp5, "###0.00") + "×(0.5×" + Format(ntemp4, "###0.0") + "+" + Format(ntemp6, "###0.00") + ")=" + Format(nSS8, "###0.000") + "kN.m")

            Input(nFileNum, nSS8)
            Input(nFileNum, ntemp3)
            Input(nFileNum, ntemp7)
            Input(nFileNum, ntemp4)

            WriteSpace(16)
            ' Nwk = 6n/((n+1)(n+2)) × MTk/B, with n = ntemp7, MTk = ntemp4 and B = ntemp3. For n =
            ' 3 the factor is 18/20 = 0.9.
            WriteZWL_U_D("N&wk& = 6×" + Format(ntemp7, "###0") + "/(" + Format(ntemp7, "###0") + "+1)/(" + Format(ntemp7, "###0") + "+2)×(" + Format(ntemp4, "###0.000") + "/" + Format(ntemp3, "###0.00") + ")=" + Format(nSS8, "###0.000") + "kN")
            a.InsertString("      N")
            WriteDownNote("w")
            a.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；")

            a.InsertLineString("")

            WriteSpace(16)

            Input(nFileNum, ntemp1)
            Input(nFileNum, ntemp2)
            Input(nFileNum, nSS15)
            Input(nFileNum, nSS14)

            a.InsertString("N")
            WriteDownNote("w")
            a.InsertString("=" + Format(ntemp2, "###0.000"))
            a.InsertString("+" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(nSS15, "###0.000"))
            ' Nw = ntemp2 + dead factor × nSS15 + live factor × 0.6 × nSS14. The total ntemp1
            ' comes from the file.
            a.InsertString("+ " + Format(fLiveL_XiShu, "###0.00") + "×0.6×" + Format(nSS14, "###0.000") + "=" + Format(ntemp1, "###0.000") + "kN")
            a.InsertLineString("")

            Input(nFileNum, nSS1)
            Input(nFileNum, nSS2)

            WriteZWL_U_D("立杆稳定性验算：l&0&=" + Format(size7, "###0.000") + "m；")
            WriteZWL_U_D("     λ=l&0&/i=" + Format(size7 * 1000, "###0") + "/" + Format(nSS3 * 10, "###0.0") + "=" + Format(nSS1, "###0.000"))
            WriteZWL_U_D("     查规范附表可得 φ=" + Format(nSS2, "###0.000"))

            Input(nFileNum, nSize26)
            ' N'E is read as its own field between φ and the stress block, and is printed in kN.
            WriteZWL_U_D("立杆的欧拉临界力为：N'&E& = π#2#EA / λ#2# = " + Format(nSize26, "###0.000") + "kN", True, False)

            Input(nFileNum, nSS8)
            Input(nFileNum, nTmp3)
            ' Combined stress: the axial part N×1000/(φ×A×100) plus the moment part
            ' Mw×10^6/(W×1000), divided by (1 − 1.1φN/N'E), with N and N'E turned from kN into N.
            WriteZWL_U_D("     σ=" + Format(ntemp1 * 1000, "###0") + "/(" + Format(nSS2, "###0.000") + "×" + CStr(nSS10 * 100) + ")+" + Format(ntemp16A * 1000 * 1000, "###0") + "/" + Format(nSS13 * 1000, "###0") + "/(1-1.1×" + Format(nSS2, "###0.000") + "×" + Format(ntemp1 * 1000, "###0") + "/" + Format(nSize26 * 1000, "###0") + ")=" + Format(nSS8, "###0.000") + "N/mm#2#,", True, False)
            If nTmp3 = 1 Then
                WriteW("     考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!")
            Else
                WriteW("     考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If


            SetDefault()
            a.InsertLineString("")
        Else

            '如果不考虑风荷载，不计算风荷载产生轴心压力以及风荷载产生弯矩设计值
            Input(nFileNum, ntemp17)
            Input(nFileNum, ntemp16)
            Input(nFileNum, ntemp15)
            Input(nFileNum, ntemp14)
            Input(nFileNum, ntemp16A)
            Input(nFileNum, ntemp3)
            Input(nFileNum, ntemp4)
            Input(nFileNum, ntemp5)
            Input(nFileNum, nSS8)
            Input(nFileNum, ntemp3)
            Input(nFileNum, ntemp4)
            Input(nFileNum, ntemp5)
            Input(nFileNum, ntemp6)
            Input(nFileNum, nSS8)
            Input(nFileNum, ntemp3)
            Input(nFileNum, ntemp7)
            Input(nFileNum, ntemp4)
            Input(nFileNum, ntemp1)
            Input(nFileNum, ntemp2)
            Input(nFileNum, nSS15)
            Input(nFileNum, nSS14)
            Input(nFileNum, nSS1)
            Input(nFileNum, nSS2)
            Input(nFileNum, nSize26)
            Input(nFileNum, nSS8)
            Input(nFileNum, nTmp3)

        End If

        a = Nothing
    End Sub
    '12 扣件抗滑承载力的计算-方向和扣件个数都需要不同
    Private Sub WriteKouJian_FF(nFileNum As Integer, strPath As String)
        Dim nNum As Single
        Dim nNum1 As Integer

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        Input(nFileNum, nNum1)

        a.InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:")
        WriteSpace(32)

        If nNum1 = 2 Then
            a.InsertString("1.05R ≤ R")
        Else
            a.InsertString("R ≤ R")
        End If

        WriteDownNote("c")
        a.InsertLineString("")
        a.InsertLineString("")
        Input(nFileNum, nNum)
        a.InsertString("其中 R")
        WriteDownNote("c")
        ' The double-fastener capacity is printed as the single value times 12/8, so 8.00 kN
        ' prints as 12.00 kN.
        a.InsertString(" —— 扣件抗滑承载力设计值,单扣件取" + Format(nNum, "###0.00") + "kN,双扣件取" + Format(nNum * 12 / 8, "###0.00") + "kN；")
        a.InsertLineString("")
        a.InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；")
        a.InsertLineString("")

        If nNum1 = 0 Then
            a.InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。")
        Else
            Input(nFileNum, nNum)
            a.InsertString("计算中R取最大支座反力，R=" + Format(nNum, "###0.00") + "kN")
            a.InsertLineString("")

            ' The mode variable is reused for the result code, so the earlier mode is gone after
            ' this read.
            Input(nFileNum, nNum1)
            If nNum1 = 1 Then
                WriteW("单扣件抗滑承载力的设计计算满足要求!")
            ElseIf nNum1 = 2 Then
                WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!")
            Else
                WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                gblnOpt = False
            End If
            a.InsertLineString("")
            SetDefault()
        End If
        a = Nothing
    End Sub

    ' 梁小横杆的设置

    Private Sub WriteBeamSmallGan2(nFileNum As Integer, strWork As String, strPath As String)
        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1


        a.InsertLineString("")
        a.InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。")
        a.InsertLineString("")
        a.InsertLineString("")
        a = Nothing
    End Sub

    '3 楼面模板的计算
    Private Sub WriteSlabWood(nFileNum As Integer, strWork As String, strPath As String)
        Dim strTmp As String
        Dim NGk As Single
        Dim NQk As Single
        Dim GankDistace As Single

        strTmp = ""
        Input(nFileNum, strTmp)

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        a.InsertLineString("")
        a.InsertString("木方按照均布荷载计算。")
        a.InsertLineString("")
        SetBlackBold()
        WriteT3("1.荷载的计算")
        a.InsertLineString("")
        SetDefault()

        WriteLianLoad(nFileNum, strPath)
        Input(nFileNum, NGk)
        Input(nFileNum, NQk)
        Input(nFileNum, GankDistace)

        a.InsertString("计算单元内的木方集中力为(" + Format(NGk, "###0.000") + "+")
        a.InsertString(Format(NQk, "###0.000") + ")×")
        a.InsertString(Format(GankDistace, "###0.000"))
        a.InsertString("=" + Format((NGk + NQk) * GankDistace, "###0.000") + "kN")
        a.InsertLineString("")

        a = Nothing

        a = frmTestMyControl.MyRechTxt1

        SetBlackBold()
        WriteT3("2.木方的计算")
        a.InsertLineString("")
        SetDefault()

        ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1)
        If nMark_GuiFan = 3 Then
            ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath, 1)
        End If
        a = Nothing

    End Sub
    '4 梁截面大横杆（纵向）的计算
    Private Sub WriteSlabGang1(nFileNum As Integer, strPath As String)
        Dim strTmp As String
        strTmp = ""
        Input(nFileNum, strTmp)
        Dim fTmp As Single
        Dim nFTmp As Integer

        Dim NL As Single

        Dim NGK3 As Single
        Dim NGK4 As Single

        Dim NGK1 As Single
        Dim NGK2 As Single

        Dim a As MyRechTxt2

        a = frmTestMyControl.MyRechTxt1

        a.InsertLineString("")
        a.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
        a.InsertLineString("")
        ' WritePlateSect reads and prints the section properties from the same file number before
        ' the load blocks.
        ComMB_Fun.WritePlateSect(nFileNum)

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "CAL_1_4.BMP", 100, 100)
        SetDefault()

        WriteSpace(28)
        a.InsertString("纵向钢管计算简图")
        a.InsertLineString("")
        WriteT3("1.荷载的计算：")
        a.InsertLineString("")
        SetDefault()

        ' Board and railing line load: q1 = NGK1 + NGK2 × NGK3 = NGK4.
        Input(nFileNum, NGK1)
        Input(nFileNum, NGK2)
        Input(nFileNum, NGK3)
        Input(nFileNum, NGK4)

        a.InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：")
        a.InsertLineString("")

        WriteSpace(12)
        a.InsertString("q")
        WriteDownNote("1")
        a.InsertString(" =" + Format(NGK1, "###0.000") + "+")
        a.InsertString(Format(NGK2, "###0.000") + "×")
        a.InsertString(Format(NGK3, "###0.000") + "")
        a.InsertString("=" + Format(NGK4, "###0.000") + "kN/m")
        a.InsertLineString("")
        a.InsertLineString("")

        ' The stacked-material, construction and total live blocks each read three values: two
        ' factors and their result.
        Input(nFileNum, NGK1)
        Input(nFileNum, NGK2)
        Input(nFileNum, NGK4)
        a.InsertString("(2)堆放材料的自重线荷载(kN/m)：")
        a.InsertLineString("")
        WriteSpace(12)
        a.InsertString("q")
        WriteDownNote("21")
        a.InsertString(" = " + Format(NGK1, "###0.000") + "×")
        a.InsertString(Format(NGK2, "###0.000"))
        a.InsertString("=" + Format(NGK4, "###0.000") + "kN/m")
        a.InsertLineString("")

        a.InsertLineString("")


        a.InsertString("(3)施工荷载标准值(kN/m)：")
        a.InsertLineString("")
        a.InsertLineString("")
        Input(nFileNum, NGK1)
        Input(nFileNum, NGK2)
        Input(nFileNum, NGK4)
        WriteSpace(12)
        a.InsertString("q")
        WriteDownNote("22")
        a.InsertString(" = " + Format(NGK1, "###0.000") + "×")
        a.InsertString(Format(NGK2, "###0.000"))
        a.InsertString("=" + Format(NGK4, "###0.000") + "kN/m")
        a.InsertLineString("")
        a.InsertLineString("")

        Input(nFileNum, NGK1)
        Input(nFileNum, NGK2)
        Input(nFileNum, NGK4)
        a.InsertString("经计算得到，活荷载标准值 q")
        WriteDownNote("2")
        a.InsertString(" = " + Format(NGK1, "###0.000") + "+")
        a.InsertString(Format(NGK2, "###0.000"))
        a.InsertString("=" + Format(NGK4, "###0.000") + "kN/m")
        a.InsertLineString("")

        WriteT3("2.抗弯强度计算")
        a.InsertLineString("")
        SetDefault()
        a.InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。")
        a.InsertLineString("")
        a.InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:")
        a.InsertLineString("")
        a.InsertLineString("")
        a.InsertString("最大弯矩计算公式如下:")
        a.InsertLineString("")
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "CAL_1_3.BMP", 100, 100)
        SetDefault()
        a.InsertLineString("")
        a.InsertString("最大支座力计算公式如下:")
        a.InsertLineString("")
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "CAL_1_5.BMP", 100, 100)
        SetDefault()


        ' Factored dead load: a standard value and its result. The printed factor is the class
        ' field.
        Input(nFileNum, NGK1)
        Input(nFileNum, NGK2)
        a.InsertString("静荷载 q1 = ")
        a.InsertString(Format(fDeadL_XiShu, "###0.00") + "×")
        a.InsertString(Format(NGK1, "###0.000") + "=")
        a.InsertString(Format(NGK2, "###0.000") + "kN/m")
        a.InsertLineString("")

        Input(nFileNum, NGK1)
        Input(nFileNum, NGK2)
        Input(nFileNum, NGK3)
        a.InsertString("活荷载 q2 = ")
        a.InsertString(Format(fLiveL_XiShu, "###0.00") + "×")
        a.InsertString(Format(NGK1, "###0.000") + "+")
        a.InsertString(Format(fLiveL_XiShu, "###0.00") + "×")
        a.InsertString(Format(NGK2, "###0.000") + "=")
        a.InsertString(Format(NGK3, "###0.000") + "kN/m")
        a.InsertLineString("")
        a.InsertLineString("")

        ' Read order here is q1, q2, span, moment, so NGK3 holds q2 and NGK2 the span. The
        ' support-force line below reuses these three and reads only its own result.
        Input(nFileNum, NGK1)
        Input(nFileNum, NGK3)
        Input(nFileNum, NGK2)
        Input(nFileNum, NGK4)
        a.InsertString("最大弯矩 M")
        WriteDownNote("max")
        ' The moment is printed as (0.10 q1 + 0.117 q2) × l².
        a.InsertString("=(0.10×" + Format(NGK1, "###0.000") + "+")
        a.InsertString("0.117×" + Format(NGK3, "###0.000") + ")×")
        a.InsertString(Format(NGK2, "###0.000"))
        WriteUpNote("2")
        a.InsertString("=" + Format(NGK4, "###0.000") + "kN.m")
        a.InsertLineString("")

        Input(nFileNum, NGK4)
        ' The support force is printed as (1.1 q1 + 1.2 q2) × l.
        a.InsertString("最大支座力 N = (1.1×" + Format(NGK1, "###0.000"))
        a.InsertString("+1.2×" + Format(NGK3, "###0.00"))
        a.InsertString(")×" + Format(NGK2, "###0.00"))
        a.InsertString("=" + Format(NGK4, "###0.000") + "kN")
        a.InsertLineString("")

        Input(nFileNum, NGK1)
        Input(nFileNum, NGK2)
        Input(nFileNum, NGK4)
        ' Stress = M × 10^6 / W, with M in kN·m and W in mm3.
        a.InsertString("抗弯计算强度 f")
        a.InsertString("=" + Format(NGK1, "###0.000") + "×10")
        WriteUpNote("6")
        a.InsertString("/" + Format(NGK2, "###0.0"))
        a.InsertString("=" + Format(NGK4, "###0.00") + "N/mm")
        WriteUpNote("2")
        a.InsertLineString("")

        ' Pass flag from the file. The limit shown is fSteelT_Strength, set from the pole steel
        ' strength in WriteBasicValue.
        Input(nFileNum, nFTmp)
        If nFTmp = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!")
        Else
            WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If
        SetDefault()
        a.InsertLineString("")

        '3.挠度计算
        SetBlackBold()
        WriteT3("3.挠度计算")
        a.InsertLineString("")
        SetDefault()
        a.InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度")
        a.InsertLineString("")
        a.InsertLineString("")
        a.InsertString("计算公式如下:")
        a.InsertLineString("")
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "CAL_1_2.BMP", 100, 100)
        SetDefault()

        Input(nFileNum, NGK1)
        a.InsertString("静荷载 q1 = ")
        a.InsertString(Format(NGK1, "###0.000") + "kN/m")
        a.InsertLineString("")

        Input(nFileNum, NGK1)
        Input(nFileNum, NGK2)
        Input(nFileNum, NGK3)
        a.InsertString("活荷载 q2 = ")
        a.InsertString(Format(NGK1, "###0.000") + "+")
        a.InsertString(Format(NGK2, "###0.000") + "=")
        a.InsertString(Format(NGK3, "###0.000") + "kN/m")
        a.InsertLineString("")


        Input(nFileNum, NGK1)
        Input(nFileNum, fTmp)
        Input(nFileNum, NGK2)
        Input(nFileNum, NGK3)
        Input(nFileNum, NL)
        Input(nFileNum, NGK4)

        a.InsertLineString("")
        a.InsertString("三跨连续梁均布荷载作用下的最大挠度")
        a.InsertLineString("")
        ' Deflection is printed as (0.677 q1 + 0.990 q2) × l⁴ / (100 × E × 10⁵ × I), filled from
        ' NGK1, fTmp, NGK2, NGK3 and NL. The result NGK4 comes from the file.
        a.InsertString("V=(0.677×")
        a.InsertString(Format(NGK1, "###0.000") + "+0.990×")
        a.InsertString(Format(fTmp, "###0.000") + ")×")
        a.InsertString(Format(NGK2, "###0.0"))
        WriteUpNote("4")
        a.InsertString("/(100×" + Format(NGK3, "###0.00") + "×10")
        WriteUpNote("5")
        a.InsertString("×" + Format(NL, "###0.0") + ")")
        a.InsertString("=" + Format(NGK4, "###0.000") + "mm")
        a.InsertLineString("")

        ' Span length and pass flag. The message shows the span over 150 and the 10 mm cap.
        Input(nFileNum, NGK1)
        Input(nFileNum, nFTmp)
        If nFTmp = 1 Then
            WriteW("纵向钢管的最大挠度小于" + Format(NGK1, "###0.0") + "/150与10mm,满足要求!")
        Else
            WriteW("纵向钢管的最大挠度大于" + Format(NGK1, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If

        a.InsertLineString("")

        a = Nothing
    End Sub

    '4 大横杆（纵向）的计算
    Private Sub WriteSlabGang0(nFileNum As Integer, strPath As String)
        Dim strTmp As String
        strTmp = ""
        Input(nFileNum, strTmp)
        Dim fTmp As Single
        Dim nTmpValue As Single
        Dim nFTmp As Integer

        Dim nMaxM As Single
        Dim nGangWidth As Single
        Dim NL As Single
        Dim NStrZ As Single


        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        a.InsertLineString("")
        a.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
        a.InsertLineString("")
        ComMB_Fun.WritePlateSect(nFileNum)

        WriteT3("1.荷载的计算")
        a.InsertLineString("")
        SetDefault()
        WriteLianLoad(nFileNum, strPath)
        a = Nothing
        a = frmTestMyControl.MyRechTxt1

        WriteT3("2.抗弯强度计算")
        a.InsertLineString("")
        SetDefault()
        WriteLianMQ(nFileNum, strPath)

        ' Moment, section modulus and stress follow the WriteLianMQ blocks.
        Input(nFileNum, nMaxM)
        Input(nFileNum, nGangWidth)
        Input(nFileNum, NStrZ)
        a.InsertString("抗弯计算强度 f")
        a.InsertString("=" + Format(nMaxM, "###0.000") + "×10")
        WriteUpNote("6")
        a.InsertString("/" + Format(nGangWidth, "###0.0"))
        a.InsertString("=" + Format(NStrZ, "###0.00") + "N/mm")
        WriteUpNote("2")
        a.InsertLineString("")

        Input(nFileNum, nFTmp)
        If nFTmp = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!")
        Else
            WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False

        End If
        a.InsertLineString("")
        SetDefault()

        a.InsertLineString("")
        WriteT3("3.挠度计算")
        a.InsertLineString("")
        SetDefault()
        Input(nFileNum, nMaxM)
        Input(nFileNum, NL)
        Input(nFileNum, nGangWidth)
        Input(nFileNum, fTmp)
        Input(nFileNum, nTmpValue)
        Input(nFileNum, NStrZ)

        a.InsertLineString("")
        a.InsertString("三跨连续梁均布荷载作用下的最大挠度")
        a.InsertLineString("")
        a.InsertString("V=(0.677×")
        a.InsertString(Format(nMaxM, "###0.000") + "+0.990×")
        a.InsertString(Format(NL, "###0.000") + ")×")
        a.InsertString(Format(nGangWidth, "###0.0"))
        WriteUpNote("4")
        a.InsertString("/(100×" + Format(fTmp, "###0.00") + "×10")
        WriteUpNote("5")
        a.InsertString("×" + Format(nTmpValue, "###0.0") + ")")
        a.InsertString("=" + Format(NStrZ, "###0.000") + "mm")
        a.InsertLineString("")

        Input(nFileNum, nMaxM)
        Input(nFileNum, nFTmp)

        If nFTmp = 1 Then
            WriteW("纵向钢管的最大挠度小于" + Format(nMaxM, "###0.0") + "/150与10mm,满足要求!")
        Else
            WriteW("纵向钢管的最大挠度大于" + Format(nMaxM, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        SetDefault()

        a.InsertLineString("")
        a = Nothing
    End Sub

    '3 模板的计算
    Private Sub WriteSlabPlate(nFileNum As Integer, strWork As String, strPath As String)
        Dim NGk As Single
        Dim nLk As Single
        Dim GankDistace As Single
        Dim nDy As Single
        Dim nLy As Single

        Dim nGankSn As Single
        Dim n1 As Single
        Dim n2 As Single
        Dim n3 As Single
        Dim n4 As Single
        Dim n5 As Single
        Dim n6 As Single
        Dim n7 As Single
        Dim n8 As Single
        Dim nMarkYG As Long

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1
        a.InsertLineString("")
        Input(nFileNum, nMarkYG)
        If nMarkYG = 0 Then
            a.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
        Else
            a.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
        End If
        a.InsertLineString("")

        ' The large-equipment layout reads nine values in one go. Otherwise five values are read
        ' for the dead load and four for the live load.
        If nMark_nTypeYG = 2 Then
            Input(nFileNum, NGk)
            Input(nFileNum, nLk)
            Input(nFileNum, GankDistace)
            Input(nFileNum, nDy)
            Input(nFileNum, nLy)
            Input(nFileNum, nGankSn)
            Input(nFileNum, n1)
            Input(nFileNum, n2)
            Input(nFileNum, n3)
            a.InsertString("静荷载标准值 q1 = " + Format(nDy, "###0.000"))
            a.InsertString("×" + Format(NGk, "###0.000"))
            a.InsertString("=" + Format(nLy, "###0.000") + "kN/m")
            a.InsertLineString("")
            a.InsertString("活荷载标准值 q2 = (" + Format(nLk, "###0.000") + "+" + Format(n1, "###0.000"))
            a.InsertString("+" + Format(n2, "###0.000"))
            a.InsertString(")×" + Format(nGankSn, "###0.000"))
            a.InsertString("=" + Format(n3, "###0.000") + "kN/m")
            a.InsertLineString("")
        Else
            Input(nFileNum, n4)
            Input(nFileNum, n5)
            Input(nFileNum, n6)
            Input(nFileNum, n7)
            Input(nFileNum, n8)
            If nMark_GuiFan = 3 Then
                '考虑0.9的结构重要系数
                a.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" + Format(n5, "###0.000"))
            Else

                a.InsertString("静荷载标准值 q1 = " + Format(n5, "###0.000"))
            End If
            ' The dead load is printed as n5 × n6 × n4 + n7 × n4 = n8, with n4 as the strip width
            ' in both terms.
            a.InsertString("×" + Format(n6, "###0.000"))
            a.InsertString("×" + Format(n4, "###0.000"))
            a.InsertString("+" + Format(n7, "###0.000"))
            a.InsertString("×" + Format(n4, "###0.000"))
            If nMark_GuiFan = 3 Then
                '考虑0.9的结构重要系数
                a.InsertString(")=" + Format(n8, "###0.000") + "kN/m")
            Else
                a.InsertString("=" + Format(n8, "###0.000") + "kN/m")
            End If
            a.InsertLineString("")

            Input(nFileNum, n4)
            Input(nFileNum, n5)
            Input(nFileNum, n6)
            Input(nFileNum, n8)
            If nMark_GuiFan = 3 Then
                '考虑0.9的结构重要系数
                a.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" + Format(n5, "###0.000"))
            Else
                a.InsertString("活荷载标准值 q2 = (" + Format(n5, "###0.000"))
            End If
            a.InsertString("+" + Format(n6, "###0.000"))
            a.InsertString(")×" + Format(n4, "###0.000"))
            a.InsertString("=" + Format(n8, "###0.000") + "kN/m")
            a.InsertLineString("")
        End If

        If nMarkYG = 0 Then
            ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1)
        Else
            ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1)
        End If

        '增加挠度公式
        If nMark_GuiFan = 3 Then

            If nMarkYG = 0 Then
                ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1)
            Else
                ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1)
            End If
        End If

        a = Nothing
    End Sub
    '梁板模板的计算

    Private Sub WriteBeamPlate(nFileNum As Integer, strWork As String, strPath As String)

        Dim NGk As Single
        Dim nLK As Single
        Dim GankDistace As Single
        Dim nDy As Single
        Dim nLy As Single
        Dim nTmp As Long
        Dim strTmp As String
        strTmp = ""
        Input(nFileNum, strTmp)

        Input(nFileNum, nTmp)

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1
        If nTmp = 8 Then


            a.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。")
            a.InsertLineString("")

            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)

        Else

            If nTmp = 5 Then
                a.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
            Else
                a.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
            End If

            a.InsertLineString("")
            Input(nFileNum, NGk)
            Input(nFileNum, nLK)
            Input(nFileNum, GankDistace)
            Input(nFileNum, nDy)
            Input(nFileNum, nLy)
            ' The dead load is printed as nLK × GankDistace × NGk + nDy × NGk = nLy, with NGk as
            ' the strip width.
            a.InsertString("静荷载标准值 q1 = " + Format(nLK, "###0.000"))
            a.InsertString("×" + Format(GankDistace, "###0.000"))
            a.InsertString("×" + Format(NGk, "###0.000"))
            a.InsertString("+" + Format(nDy, "###0.000"))
            a.InsertString("×" + Format(NGk, "###0.000"))
            a.InsertString("=" + Format(nLy, "###0.000") + "kN/m")
            a.InsertLineString("")

            ' Live block: width, two loads and result, printed as q2 = (load + load) × width.
            Input(nFileNum, NGk)
            Input(nFileNum, nLK)
            Input(nFileNum, GankDistace)
            Input(nFileNum, nLy)
            a.InsertString("活荷载标准值 q2 = (" + Format(nLK, "###0.000"))
            a.InsertString("+" + Format(GankDistace, "###0.000"))
            a.InsertString(")×" + Format(NGk, "###0.000"))
            a.InsertString("=" + Format(nLy, "###0.000") + "kN/m")
            a.InsertLineString("")


            ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        End If
        a = Nothing
    End Sub

    ''' <summary>
    ''' Writes a beam load derivation from nineteen fields: concrete line load, template line load,
    ''' live point load in kN, then a uniform design load from the dead factor and a point design
    ''' load from the live factor.
    ''' </summary>
    Private Sub Write_MB_ProduceA_Bak(nFileNum As Integer, strWork As String)
        Dim n1 As Single
        Dim n2 As Single
        Dim n3 As Single
        Dim n4 As Single
        Dim n7 As Single


        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        a.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。")
        a.InsertLineString("")

        WriteT3("1.荷载的计算：")

        Input(nFileNum, n1)
        Input(nFileNum, n2)
        Input(nFileNum, n3)
        Input(nFileNum, n7)

        a.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：")
        a.InsertLineString("")
        WriteSpace(12)
        a.InsertString("q")
        WriteDownNote("1")
        a.InsertString(" = " + Format(n1, "###0.000") + "×")
        a.InsertString(Format(n2, "###0.000") + "×")
        a.InsertString(Format(n3, "###0.000"))
        a.InsertString("=" + Format(n7, "###0.000") + "kN/m")
        a.InsertLineString("")

        Input(nFileNum, n1)
        Input(nFileNum, n2)
        Input(nFileNum, n3)
        Input(nFileNum, n4)
        Input(nFileNum, n7)
        a.InsertString("(2)模板的自重线荷载(kN/m)：")
        a.InsertLineString("")
        WriteSpace(12)
        a.InsertString("q")
        WriteDownNote("2")
        a.InsertString(" = " + Format(n1, "###0.000") + "×")
        ' The template line load is printed as n1 × n2 × (2 × n3 + n4) / n4, with the result n7
        ' from the file.
        a.InsertString(Format(n2, "###0.000") + "×(2×")
        a.InsertString(Format(n3, "###0.000") + "+")
        a.InsertString(Format(n4, "###0.000") + ")/")
        a.InsertString(Format(n4, "###0.000"))
        a.InsertString("=" + Format(n7, "###0.000") + "kN/m")
        a.InsertLineString("")


        a.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：")
        a.InsertLineString("")
        a.InsertLineString("")
        Input(nFileNum, n1)
        Input(nFileNum, n2)
        Input(nFileNum, n3)
        Input(nFileNum, n4)
        Input(nFileNum, n7)
        a.InsertString("经计算得到，活荷载标准值 P")
        WriteDownNote("1")
        a.InsertString(" = (" + Format(n1, "###0.000") + "+")
        a.InsertString(Format(n2, "###0.000") + ")×")
        a.InsertString(Format(n3, "###0.000") + "×")
        a.InsertString(Format(n4, "###0.000"))
        a.InsertString("=" + Format(n7, "###0.000") + "kN")
        a.InsertLineString("")

        Input(nFileNum, n1)
        Input(nFileNum, n2)
        Input(nFileNum, n3)
        a.InsertString("均布荷载 q = ")
        a.InsertString(Format(fDeadL_XiShu, "###0.00") + "×")
        a.InsertString(Format(n1, "###0.000") + "+")
        a.InsertString(Format(fDeadL_XiShu, "###0.00") + "×")
        a.InsertString(Format(n2, "###0.000") + "=")
        a.InsertString(Format(n3, "###0.000") + "kN/m")
        a.InsertLineString("")

        Input(nFileNum, n1)
        Input(nFileNum, n2)
        a.InsertString("集中荷载 P = ")
        a.InsertString(Format(fLiveL_XiShu, "###0.00") + "×")
        a.InsertString(Format(n1, "###0.000") + "=")
        a.InsertString(Format(n2, "###0.000") + "kN")
        a.InsertLineString("")
        a.InsertLineString("")

        a = Nothing
    End Sub
    ''' <summary>
    ''' Writes the load derivation that precedes ComMB_Fun codes 3 and 5. It reads nineteen fields
    ''' in five blocks: concrete line load, template line load, live line load, design load and two
    ''' trailing values.
    ''' </summary>
    Private Sub Write_MB_ProduceA(nFileNum As Integer, strWork As String)
        Dim n1 As Single
        Dim n2 As Single
        Dim n3 As Single
        Dim n4 As Single
        Dim n7 As Single


        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        a.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。")
        a.InsertLineString("")

        WriteT3("1.荷载的计算：")
        a.InsertLineString("")
        Input(nFileNum, n1)
        Input(nFileNum, n2)
        Input(nFileNum, n3)
        Input(nFileNum, n7)

        a.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：")
        a.InsertLineString("")
        WriteSpace(12)
        a.InsertString("q")
        WriteDownNote("1")
        a.InsertString(" = " + Format(n1, "###0.000") + "×")
        a.InsertString(Format(n2, "###0.000") + "×")
        a.InsertString(Format(n3, "###0.000"))
        a.InsertString("=" + Format(n7, "###0.000") + "kN/m")
        a.InsertLineString("")
        a.InsertLineString("")
        Input(nFileNum, n1)
        Input(nFileNum, n2)
        Input(nFileNum, n3)
        Input(nFileNum, n4)
        Input(nFileNum, n7)
        a.InsertString("(2)模板的自重线荷载(kN/m)：")
        a.InsertLineString("")
        WriteSpace(12)
        a.InsertString("q")
        WriteDownNote("2")
        a.InsertString(" = " + Format(n1, "###0.000") + "×")
        a.InsertString(Format(n2, "###0.000") + "×(2×")
        a.InsertString(Format(n3, "###0.000") + "+")
        a.InsertString(Format(n4, "###0.000") + ")/")
        a.InsertString(Format(n4, "###0.000"))
        a.InsertString("=" + Format(n7, "###0.000") + "kN/m")
        a.InsertLineString("")
        a.InsertLineString("")

        a.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：")
        a.InsertLineString("")
        a.InsertLineString("")
        Input(nFileNum, n1)
        Input(nFileNum, n2)
        Input(nFileNum, n3)
        Input(nFileNum, n4)
        Input(nFileNum, n7)
        a.InsertString("经计算得到，活荷载标准值 q")
        WriteDownNote("3")
        a.InsertString(" = (" + Format(n1, "###0.000") + "+")
        a.InsertString(Format(n2, "###0.000") + ")×")
        a.InsertString(Format(n3, "###0.000") + "×")
        ' The live line load is shown as (n1 + n2) × n3 × n4 / n3, with n3 printed in both the
        ' numerator and the denominator.
        a.InsertString(Format(n4, "###0.000") + "/")
        a.InsertString(Format(n3, "###0.000"))
        a.InsertString("=" + Format(n7, "###0.000") + "kN/m")
        a.InsertLineString("")
        a.InsertLineString("")

        Input(nFileNum, n1)
        Input(nFileNum, n2)
        Input(nFileNum, n3)
        ' Design load = dead factor × (concrete + template) + live factor × n7. n7 still holds the
        ' live line load from the previous block, because this block reads only three values.
        WriteZW_U_D("均布荷载设计值 q = ", False, False)
        WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") + "×(" + Format(n1, "###0.000") + "+" + Format(n2, "###0.00") + ")+", False, False)
        WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") + "×" + Format(n7, "###0.000") + "=", False, False)
        WriteZWL_U_D(Format(n3, "###0.000") + "kN/m")


        ' Two more values end the block. They are read to move on and are not printed.
        Input(nFileNum, n1)
        Input(nFileNum, n2)

        WriteZWL_U_D("")

        a = Nothing
    End Sub

    '板的计算中可变均布荷载与集中荷载
    Private Sub WriteLianLoad(nFileNum As Integer, strPath As String)
        Dim NGk As Single
        Dim NQk As Single
        Dim nDy As Single
        Dim NL As Single
        Dim n1 As Single
        Dim n2 As Single

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        Input(nFileNum, NGk)
        Input(nFileNum, NQk)
        Input(nFileNum, nDy)
        Input(nFileNum, NL)

        ' For large equipment loads, q11 is computed here as NGk × nDy and kept in n1, which is
        ' then added to the live-load line. The NL read above is not printed in that case.
        If nMark_nTypeYG = 2 Then
            a.InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：")
            a.InsertLineString("")
            WriteSpace(12)
            a.InsertString("q")
            WriteDownNote("11")
            a.InsertString(" = " + Format(NGk, "###0.000") + "×")
            a.InsertString(Format(nDy, "###0.000"))
            a.InsertString("=" + Format(NGk * nDy, "###0.000") + "kN/m")
            a.InsertLineString("")
            n1 = NGk * nDy
        Else

            a.InsertString("(1)钢筋混凝土板自重(kN/m)：")
            a.InsertLineString("")
            WriteSpace(12)
            a.InsertString("q")
            WriteDownNote("11")
            a.InsertString(" = " + Format(NGk, "###0.000") + "×")
            a.InsertString(Format(NQk, "###0.000") + "×")
            a.InsertString(Format(nDy, "###0.000"))
            a.InsertString("=" + Format(NL, "###0.000") + "kN/m")
            a.InsertLineString("")
        End If

        a.InsertLineString("")
        Input(nFileNum, NGk)
        Input(nFileNum, NQk)
        Input(nFileNum, NL)
        a.InsertString("(2)模板的自重线荷载(kN/m)：")
        a.InsertLineString("")
        WriteSpace(12)
        a.InsertString("q")
        WriteDownNote("12")
        a.InsertString(" = " + Format(NGk, "###0.000") + "×")
        a.InsertString(Format(NQk, "###0.000"))
        a.InsertString("=" + Format(NL, "###0.000") + "kN/m")
        a.InsertLineString("")
        a.InsertLineString("")

        If nMark_nTypeYG = 2 Then
            a.InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：")
        Else
            a.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：")
        End If
        a.InsertLineString("")
        a.InsertLineString("")
        Input(nFileNum, NGk)
        Input(nFileNum, NQk)
        Input(nFileNum, n2)
        Input(nFileNum, NL)
        a.InsertString("经计算得到，活荷载标准值 q")
        WriteDownNote("2")
        a.InsertString(" = (" + Format(NGk, "###0.000") + "+")
        a.InsertString(Format(NQk, "###0.000") + ")×")
        a.InsertString(Format(n2, "###0.000"))

        If nMark_nTypeYG = 2 Then
            a.InsertString("+" + Format(n1, "###0.000"))
        End If

        a.InsertString("=" + Format(NL, "###0.000") + "kN/m")
        a.InsertLineString("")

        Input(nFileNum, NGk)
        Input(nFileNum, NQk)
        Input(nFileNum, nDy)
        ' With nMark_GuiFan 3 the dead line is wrapped in 0.9×(...), but the result nDy is the
        ' file value either way.
        If nMark_GuiFan = 3 Then
            a.InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(")
        Else
            a.InsertString("静荷载 q1 = ")
        End If
        a.InsertString(Format(gfDeadL_XiShu, "###0.00") + "×")
        a.InsertString(Format(NGk, "###0.000") + "+")
        a.InsertString(Format(gfDeadL_XiShu, "###0.00") + "×")
        If nMark_GuiFan = 3 Then
            a.InsertString(Format(NQk, "###0.000") + ")=")
        Else
            a.InsertString(Format(NQk, "###0.000") + "=")
        End If
        a.InsertString(Format(nDy, "###0.000") + "kN/m")

        a.InsertLineString("")
        Input(nFileNum, NGk)
        Input(nFileNum, NQk)

        If nMark_GuiFan = 3 Then
            a.InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×")
        Else
            a.InsertString("活荷载 q2 = ")
        End If
        a.InsertString(Format(gfLiveL_XiShu, "###0.00") + "×")

        a.InsertString(Format(NGk, "###0.000") + "=")
        a.InsertString(Format(NQk, "###0.000") + "kN/m")
        a.InsertLineString("")
        a = Nothing
    End Sub


    ''' <summary>
    ''' Writes the three-span moment, shear and support-force lines, each from a triple read just
    ''' before it. The moment is 0.1 × q × l × l with n1 the span and n2 the load, e.g.
    ''' 0.1×5.00×0.90×0.90 = 0.405 kN·m. Shear and support force use 0.6 and 1.1, with results from
    ''' the file.
    ''' </summary>
    Private Sub WriteLianMQ(nFileNum As Integer, strPath As String)

        Dim n1 As Single
        Dim n2 As Single
        Dim n3 As Single

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        Input(nFileNum, n1)
        Input(nFileNum, n2)
        Input(nFileNum, n3)
        a.InsertString("最大弯矩 M = 0.1ql")
        WriteUpNote("2")
        a.InsertString("=0.1×" + Format(n2, "###0.00"))
        a.InsertString("×" + Format(n1, "###0.00"))
        a.InsertString("×" + Format(n1, "###0.00"))
        a.InsertString("=" + Format(n3, "###0.000") + "kN.m")
        a.InsertLineString("")

        Input(nFileNum, n1)
        Input(nFileNum, n2)
        Input(nFileNum, n3)
        a.InsertString("最大剪力 Q=0.6×")
        a.InsertString(Format(n1, "###0.000") + "×")
        a.InsertString(Format(n2, "###0.000") + "=")
        a.InsertString(Format(n3, "###0.000") + "kN")
        a.InsertLineString("")

        Input(nFileNum, n1)
        Input(nFileNum, n2)
        Input(nFileNum, n3)
        a.InsertString("最大支座力 N=1.1×")
        a.InsertString(Format(n1, "###0.000") + "×")
        a.InsertString(Format(n2, "###0.000") + "=")
        a.InsertString(Format(n3, "###0.000") + "kN")
        a.InsertLineString("")
        a = Nothing
    End Sub

    '5 整体稳定性的验算
    Public Sub WriteFrameStability(nFileNum As Integer, nType As Long, strPath As String)
        Dim strTmp As String
        strTmp = ""
        Input(nFileNum, strTmp)

        Dim ntmp11 As Single
        Dim ntmp10 As Single
        Dim ntmp7 As Single
        Dim ntmp6 As Single
        Dim ntmp4 As Single
        Dim ntmp2 As Single
        Dim ntmp1 As Single
        Dim nTmp As Integer

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1
        a.InsertLineString("依据规范模板支架应进行整体抗倾覆验算。")
        a.InsertLineString("支架的抗倾覆验算应满足下式要求：")

        WriteS_U_D("        M&T&<M&R&")
        WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；")
        WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。")
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "WK-Stability.bmp", 100, 100)
        SetDefault()
        a.InsertLineString("")
        '1.倾覆力矩
        If blnWind = 1 Then
            Input(nFileNum, ntmp11)
            Input(nFileNum, ntmp10)
            Input(nFileNum, ntmp7)
            Input(nFileNum, ntmp6)
            Input(nFileNum, ntmp4)
            Input(nFileNum, ntmp2)
            Input(nFileNum, ntmp1)
            WriteZWL_U_D("抗倾覆力矩:")
            ' MR is printed with the first value squared and the quotient ntmp7 / ntmp10 / ntmp6
            ' worked out here, so ntmp10 and ntmp6 must be non-zero for a finite figure. The
            ' result ntmp1 comes from the file.
            WriteZWL_U_D("M&R&=" + Format(ntmp11, "###0.000") + "#2#×" + Format(ntmp10, "###0.000") + "×(" + Format(ntmp7 / ntmp10 / ntmp6, "###0.000") + "+" + Format(ntmp4, "###0.000") + ")+2×(" + Format(ntmp2, "###0.000") + "×" + Format(ntmp11, "###0.000") + "×" + Format(ntmp10, "###0.000") + ")×" + Format(ntmp11, "###0.000") + "/2=" + Format(ntmp1, "###0.000") + "kN.m")

            Input(nFileNum, ntmp11)
            Input(nFileNum, ntmp10)
            WriteZWL_U_D("倾覆力矩:")
            ' MT is printed as 3 × importance factor × ntmp11, with the result ntmp10 from the
            ' file.
            WriteZWL_U_D("M&T&=3×" + Format(gfImp_XiShu, "###0.000") + "×" + Format(ntmp11, "###0.000") + " = " + Format(ntmp10, "###0.000") + "kN.m")
            Input(nFileNum, nTmp)


            ' A flag of 1 prints the pass line. Any other value prints the failure and a
            ' suggestion, and clears gblnOpt.
            If nTmp = 1 Then

                SetRed_Color()
                WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！")
            Else

                SetGreen_Color()
                WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                gblnOpt = False
            End If
            SetDefault()

        Else

            Input(nFileNum, ntmp11)
            Input(nFileNum, ntmp10)
            Input(nFileNum, ntmp7)
            Input(nFileNum, ntmp6)
            Input(nFileNum, ntmp4)
            Input(nFileNum, ntmp2)
            Input(nFileNum, ntmp1)

            Input(nFileNum, ntmp11)
            Input(nFileNum, ntmp10)
            Input(nFileNum, nTmp)

            WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。")
            SetDefault()
        End If
        a = Nothing
    End Sub
    '基础承载力的计算
    Private Sub WriteBaseForce(nFileNum As Integer, strPath As String)

        Dim strTmp As String
        Dim NafAk As Single
        Dim nTmp As Integer

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1
        strTmp = ""


        Input(nFileNum, strTmp)
        a.InsertString("立杆基础底面的平均压力应满足下式的要求")
        a.InsertLineString("")
        a.InsertString("                   p ≤ f")
        WriteDownNote("a")
        a.InsertLineString("")
        a.InsertLineString("")
        Input(nFileNum, NafAk)
        a.InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m")
        WriteUpNote("2")
        a.InsertString(")，p = N/Ag；p = " + Format(NafAk, "###0.00"))
        a.InsertLineString("")
        Input(nFileNum, NafAk)
        a.InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " + Format(NafAk, "###0.00"))
        a.InsertLineString("")
        Input(nFileNum, NafAk)
        a.InsertString("      Ag")
        a.InsertString(" —— 立杆基础底面面积 (m")
        WriteUpNote("2")
        a.InsertString(")；Ag")
        a.InsertString(" = " + Format(NafAk, "###0.00"))
        a.InsertLineString("")
        Input(nFileNum, NafAk)
        a.InsertString("     f")
        WriteDownNote("a")
        a.InsertString(" —— 地基承载力设计值 (kN/m")
        WriteUpNote("2")
        a.InsertString(")；f")
        WriteDownNote("a")
        a.InsertString(" = " + Format(NafAk, "###0.00"))
        a.InsertLineString("")
        a.InsertLineString("")
        a.InsertString("地基承载力设计值应按下式计算")
        a.InsertLineString("")
        a.InsertLineString("")
        a.InsertString("                   f")
        WriteDownNote("a")
        a.InsertString(" = k")
        WriteDownNote("c")
        a.InsertString(" × f")
        WriteDownNote("ak")
        a.InsertLineString("")
        a.InsertLineString("")
        Input(nFileNum, NafAk)
        a.InsertString("其中  k")
        WriteDownNote("c")
        a.InsertString(" —— 脚手架地基承载力调整系数；k")
        WriteDownNote("c")
        a.InsertString(" = " + Format(NafAk, "###0.00"))
        a.InsertLineString("")
        Input(nFileNum, NafAk)
        a.InsertString("     f")
        WriteDownNote("ak")
        a.InsertString(" —— 地基承载力特征值；f")
        WriteDownNote("ak")
        a.InsertString(" = " + Format(NafAk, "###0.00"))
        a.InsertLineString("")

        Input(nFileNum, nTmp)
        If nTmp = 1 Then
            WriteW("地基承载力的计算满足要求!")
        Else
            WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
            gblnOpt = False
        End If
        a.InsertLineString("")
        SetDefault()
        a = Nothing
    End Sub

    '计算楼板强度
    Private Sub WriteSlabQiangDu(nFileNum As Integer, strPath As String)
        Dim strTmp As String
        Dim Ny As Integer

        Dim nL As Single
        Dim nB As Single
        Dim nLb As Single
        Dim nlxd As Single
        Dim nTKB As Single
        Dim nDianShu As Integer
        Dim nSlabWidth As Single '计算楼板的跨度

        Dim NGk As Integer
        Dim nNk As Integer

        Dim i As Integer
        Dim m As Integer


        Dim nN As Integer

        strTmp = ""
        Input(nFileNum, strTmp)

        Dim a As MyRechTxt2
        a = frmTestMyControl.MyRechTxt1

        a.InsertLineString("")
        SetBlackBold()
        a.InsertString("1.计算楼板强度说明")
        a.InsertLineString("")
        SetDefault()

        a.InsertLineString("")
        Input(nFileNum, nSlabWidth)

        a.InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取")
        a.InsertString(Format(nSlabWidth, "###0.00") + "m，楼板承受的荷载按照线均布考虑。")
        a.InsertLineString("")


        ' Steel grade, area As (mm2) and yield strength fy. Here the grade is printed as read.
        Input(nFileNum, nN)
        Input(nFileNum, nL)
        Input(nFileNum, nB)
        a.InsertString("宽度范围内配筋" + Format(nN, "###0") + "级钢筋，")
        a.InsertString("配筋面积A")
        WriteDownNote("s")
        a.InsertString("=" + Format(nL, "###0.0") + "mm")
        WriteUpNote("2")
        a.InsertString("，f")
        WriteDownNote("y")
        a.InsertString("=" + Format(nB, "###0.0") + "N/mm")
        WriteUpNote("2")
        a.InsertString("。")
        a.InsertLineString("")


        Input(nFileNum, nL)
        Input(nFileNum, nB)
        Input(nFileNum, nlxd)
        a.InsertString("板的截面尺寸为 b×h=")
        a.InsertString(Format(nL, "###0") + "mm×")
        a.InsertString(Format(nB, "###0") + "mm，截面有效高度 h")
        WriteDownNote("0")
        a.InsertString("=" + Format(nlxd, "###0") + "mm。")
        a.InsertLineString("")
        a.InsertLineString("")

        ' Ny is the number of days per floor. The text lists Ny, 2Ny and 3Ny, so 7 gives 7, 14 and
        ' 21 days.
        Input(nFileNum, Ny)
        a.InsertString("按照楼板每" + Format(Ny, "###0") + "天浇筑一层，所以需要验算")
        a.InsertString(Format(Ny, "###0") + "天、")
        a.InsertString(Format(2 * Ny, "###0") + "天、")
        a.InsertString(Format(3 * Ny, "###0") + "天...的")
        a.InsertLineString("")
        a.InsertString("承载能力是否满足荷载要求，其计算简图如下：")
        a.InsertLineString("")
        a.InsertLineString("")

        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\" + "CAL_SLAB.BMP", 100, 100)
        SetDefault()


        Input(nFileNum, nDianShu)

        ' Section numbers start at 2 because part 1 is the description. Iteration m checks layer m
        ' + 1 at m × Ny days.
        For m = 1 To nDianShu '按照浇筑的顺序楼板的验算
            SetBlackBold()
            a.InsertString(Format(m + 1, "###0") + ".计算楼板混凝土")
            a.InsertString(Format(m * Ny, "###0") + "天的强度是否满足承载力要求")
            a.InsertLineString("")
            SetDefault()
            a.InsertLineString("")

            Input(nFileNum, nL)
            Input(nFileNum, nB)
            Input(nFileNum, nlxd)
            a.InsertString("楼板计算长边" + Format(nL, "###0.00") + "m，")
            ' The short side is printed as the long side times a ratio, with the result nlxd from
            ' the file.
            a.InsertString("短边" + Format(nL, "###0.00"))
            a.InsertString("×" + Format(nB, "###0.00"))
            a.InsertString("=" + Format(nlxd, "###0.00") + "m，")
            a.InsertLineString("")

            ' NGk and nNk are Integer locals here, so these fields are read as whole numbers of
            ' scaffold rows.
            Input(nFileNum, NGk)
            Input(nFileNum, nNk)

            a.InsertString("楼板计算范围内摆放" + Format(NGk, "#0"))
            a.InsertString("×" + Format(nNk, "#0") + "排脚手架，")
            a.InsertString("将其荷载转换为计算宽度内均布荷载。")
            a.InsertLineString("")

            a.InsertString("第" + Format(m + 1, "###0") + "层楼板所需承受的荷载为")
            a.InsertLineString("")
            Input(nFileNum, nSlabWidth)
            Input(nFileNum, nL)
            Input(nFileNum, nB)
            Input(nFileNum, nlxd)
            Input(nFileNum, nTKB)

            WriteSpace(12)
            ' Load lines: the first term with the current layer's dead load, an extra line for the
            ' lower layers only when m > 1, the scaffold load, and the live load whose result
            ' nSlabWidth is reused below.
            a.InsertString("q=" + Format(nSlabWidth, "###0.00") + "+" + Format(1, "###0") + "×")
            a.InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(")
            a.InsertString(Format(nL, "###0.00") + "+")
            a.InsertString(Format(nB, "###0.00") + "×")
            a.InsertString(Format(nlxd, "###0.00") + ")+")
            a.InsertLineString("")
            If m > 1 Then
                WriteSpace(12)
                a.InsertString("  " + Format(m - 1, "###0") + "×")
                a.InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(")
                a.InsertString(Format(nL, "###0.00") + "+")
                a.InsertString(Format(nB, "###0.00") + "×")
                a.InsertString(Format(nTKB, "###0.00") + ")+")
                a.InsertLineString("")
            End If

            Input(nFileNum, nL)
            Input(nFileNum, nB)
            Input(nFileNum, nlxd)
            WriteSpace(12)
            a.InsertString("  " + Format(m, "###0") + "×")
            a.InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(")
            a.InsertString(Format(nL, "###0.00") + "×")
            a.InsertString(Format(NGk, "###0") + "×")
            a.InsertString(Format(nNk, "###0") + "/")
            a.InsertString(Format(nB, "###0.00") + "/")
            a.InsertString(Format(nlxd, "###0.00") + ")+")
            a.InsertLineString("")

            Input(nFileNum, nL)
            Input(nFileNum, nB)
            Input(nFileNum, nSlabWidth)
            WriteSpace(12)
            a.InsertString("  ")
            a.InsertString(Format(gfLiveL_XiShu, "###0.00") + "×")
            a.InsertString(Format(nB, "###0.00") + " = ")
            a.InsertString(Format(nSlabWidth, "###0.00") + "kN/m")
            WriteUpNote("2")
            a.InsertString("")
            a.InsertLineString("")

            Input(nFileNum, nL)
            a.InsertString("计算单元板带所承受均布荷载q=")
            a.InsertString(Format(nL, "###0.00") + "×")
            a.InsertString(Format(nSlabWidth, "###0.00") + "=")
            ' The strip load is multiplied here as nL × nSlabWidth rather than read from the file.
            a.InsertString(Format(nSlabWidth * nL, "###0.00") + "kN/m")
            a.InsertLineString("")

            Input(nFileNum, nLb)
            ' A ratio below 0.5 uses the one-way moment ql²/12 and reads three values. Otherwise
            ' the two-way coefficient form reads four, so the file must match the case.
            If nLb < 0.5 Then
                a.InsertString("板带所需承担的最大弯矩按照两边固接单向板计算")
                a.InsertLineString("")
                Input(nFileNum, nL)
                Input(nFileNum, nB)
                Input(nFileNum, nSlabWidth)
                WriteSpace(12)
                a.InsertString("M")
                WriteDownNote("max")
                a.InsertString("=ql")
                WriteUpNote("2")
                a.InsertString("/12=" + Format(nL, "###0.00") + "×")
                a.InsertString(Format(nB, "###0.00"))
                WriteUpNote("2")
                a.InsertString("/12=" + Format(nSlabWidth, "###0.00") + "kN.m")
                a.InsertLineString("")
            Else
                a.InsertString("板带所需承担的最大弯矩按照四边固接双向板计算")
                a.InsertLineString("")
                Input(nFileNum, nL)
                Input(nFileNum, nB)
                Input(nFileNum, nlxd)
                Input(nFileNum, nSlabWidth)
                WriteSpace(12)
                a.InsertString("M")
                WriteDownNote("max")
                a.InsertString("=" + Format(nL, "###0.0000") + "×ql")
                WriteUpNote("2")
                a.InsertString("=" + Format(nL, "###0.0000") + "×")
                a.InsertString(Format(nB, "###0.00") + "×")
                a.InsertString(Format(nlxd, "###0.00"))
                WriteUpNote("2")
                a.InsertString("=" + Format(nSlabWidth, "###0.00") + "kN.m")
                a.InsertLineString("")
            End If
            a.InsertLineString("")
            ' Strength block: two values for the age strength (percentage in nB), two for the
            ' nominal and equivalent grades, then fc.
            Input(nFileNum, nL)
            Input(nFileNum, nB)
            WriteSpace(12)
            a.InsertString("按照混凝土的强度换算")
            a.InsertLineString("")
            a.InsertString("得到" + Format(m * Ny, "###0") + "天后混凝土强度达到")
            a.InsertString(Format(nB, "###0.00") + "%，C")
            Input(nFileNum, nL)
            Input(nFileNum, nB)
            a.InsertString(Format(nL, "###0.0") + "混凝土强度近似等效为C")
            a.InsertString(Format(nB, "###0.0") + "。")
            a.InsertLineString("")
            Input(nFileNum, nL)
            a.InsertString("混凝土轴心抗压强度设计值为f")
            WriteDownNote("c")
            a.InsertString("=" + Format(nL, "###0.00") + "N/mm")
            WriteUpNote("2")
            a.InsertLineString("")
            a.InsertLineString("")

            a.InsertString("则可以得到矩形截面相对受压区高度：")
            a.InsertLineString("")
            WriteSpace(12)
            PowerBmp.InsertLaDing(strPath, 10)
            a.InsertString("= A")
            WriteDownNote("s")
            a.InsertString("f")
            WriteDownNote("y")
            a.InsertString("/bh")
            WriteDownNote("0")
            a.InsertString("f")
            WriteDownNote("c")
            a.InsertString(" = ")
            ' ξ = As fy / (b h0 fc). Two values fill the numerator; four fill the denominator and
            ' the result.
            Input(nFileNum, nL)
            Input(nFileNum, nB)
            a.InsertString(Format(nL, "###0.00") + "×")
            a.InsertString(Format(nB, "###0.00") + "/(")
            Input(nFileNum, nL)
            Input(nFileNum, nB)
            Input(nFileNum, nlxd)
            Input(nFileNum, nSlabWidth)
            a.InsertString(Format(nL, "###0.00") + "×")
            a.InsertString(Format(nB, "###0.00") + "×")
            a.InsertString(Format(nlxd, "###0.00") + ")=")
            a.InsertString(Format(nSlabWidth, "###0.00"))
            a.InsertLineString("")
            a.InsertLineString("")

            Input(nFileNum, nL)
            WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：")
            a.InsertLineString("")
            WriteSpace(12)
            a.InsertString("")
            PowerBmp.InsertLaDing(strPath, 1)
            WriteDownNote("s")
            a.InsertString("=" + Format(nL, "###0.000"))
            a.InsertLineString("")
            Input(nFileNum, nL)
            Input(nFileNum, nB)
            Input(nFileNum, nlxd)
            a.InsertLineString("")
            a.InsertString("此层楼板所能承受的最大弯矩为：")
            a.InsertLineString("")
            WriteSpace(12)
            a.InsertString("M")
            WriteDownNote(Format(m, "###0"))
            a.InsertString("=")
            PowerBmp.InsertLaDing(strPath, 1)
            WriteDownNote("s")
            a.InsertString("bh")
            WriteDownNote("0")
            WriteUpNote("2")

            a.InsertString("f")
            WriteDownNote("c")
            a.InsertString(" = " + Format(nL, "###0.000") + "×")
            a.InsertString(Format(nB, "###0.000") + "×")
            a.InsertString(Format(nlxd, "###0.000"))
            WriteUpNote("2")

            ' M = αs × b × h0² × fc × 10⁻⁶, with fc and the result read here.
            Input(nFileNum, nL)
            Input(nFileNum, nSlabWidth)
            a.InsertString("×" + Format(nL, "###0.0") + "×10")
            WriteUpNote("-6")
            a.InsertString("=" + Format(nSlabWidth, "###0.0") + "kN.m")
            a.InsertLineString("")
            a.InsertLineString("")

            a.InsertString("结论：由于")
            PowerBmp.InsertLaDing(strPath, 9)
            a.InsertString("M")
            WriteDownNote("i")
            a.InsertString(" = ")
            ' Reads one moment per layer checked so far, m in all, joined with plus signs. The sum
            ' and the required moment follow.
            For i = 1 To m
                Input(nFileNum, nL)
                If Not i = 1 Then
                    a.InsertString("+")
                End If
                a.InsertString(Format(nL, "###0.00"))
            Next

            Input(nFileNum, nSlabWidth)
            a.InsertString("=" + Format(nSlabWidth, "###0.00"))
            Input(nFileNum, nL)
            Input(nFileNum, nN)
            ' A flag of 0 means the summed capacity is below the required moment, so the supports
            ' under layer m + 1 must stay. Any other value allows them to be removed.
            If nN = 0 Then
                a.InsertString(" < M")
                WriteDownNote("max")
                a.InsertString("=" + Format(nL, "###0.00"))
                a.InsertLineString("")
                a.InsertString("所以第" + Format(m * Ny, "###0") + "天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。")
                a.InsertLineString("")
                a.InsertString("第" + Format(m + 1, "###0") + "层以下的模板支撑必须保存。")
                a.InsertLineString("")
            Else
                a.InsertString(" > M")
                WriteDownNote("max")
                a.InsertString("=" + Format(nL, "###0.00"))
                a.InsertLineString("")
                a.InsertString("所以第" + Format(m * Ny, "###0") + "天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。")
                a.InsertLineString("")
                a.InsertString("第" + Format(m + 1, "###0") + "层以下的模板支撑可以拆除。")
                a.InsertLineString("")
            End If
            a.InsertLineString("")

        Next
        a.InsertLineString("")

        a = Nothing
    End Sub

End Class
