''' <summary>
''' Builds the calculation report for a wheel-buckle slab formwork support frame. It reads values
''' already computed and stored in CAL_XXXX.DAT in the working folder, in a fixed order, and writes
''' them as text, tables, formulas and bitmaps into the shared rich-text control
''' frmTestMyControl.MyRechTxt1. WriteJiSuanShu writes the title and then calls Write_Jing_Book,
''' which opens the file and calls the section writers in turn: parameters, panel, secondary joists,
''' top beam, loads, pole stability, overall stability, foundation and slab strength. Each writer
''' consumes its own block of the sequential stream with Input, and ComMB_Fun reads some blocks from
''' the same handle, so the order of calls and reads has to match the file exactly. Load factors,
''' the wind flag and the helper objects are held in fields across the writers, and any failed check
''' clears gblnOpt, which decides whether the final pass sentence is written.
''' </summary>
Public Class Jsj_LunKou_HighA
    Inherits ClsBK
#Region "--初步定义"
    ''' <summary>
    ''' Inserts the bitmap figures and the special formula symbols (InsertLaDing with an index) into
    ''' the report.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    Private yFunc As New Jsj_Function
    ''' <summary>
    ''' Writes report blocks selected by the first argument of WriteBookFunction, plus the
    ''' section-property block. Each call reads its own values from the same open file handle, so it
    ''' moves the stream forward just like the local writers do.
    ''' </summary>
    Private ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Partial factors for permanent and variable loads, read from the file in WriteBasicValue.
    ''' They are printed as the multipliers in the design formulas for the axial force, the wind
    ''' moment and the beam loads.
    ''' </summary>
    Private fDeadL_XiShu As Single
    Private fLiveL_XiShu As Single
    ''' <summary>
    ''' Set to True in Write_Jing_Book before any section is written, then passed unchanged to every
    ''' ComMB_Fun.WriteBookFunction call.
    ''' </summary>
    Private bln As Boolean
    ''' <summary>
    ''' Wind option taken from the parameter store in WriteBasicValue. A value of 1 makes
    ''' WritePoleStability and WriteFrameStability print their wind parts. Any other value only
    ''' suppresses that text: those methods still read the same stored values.
    ''' </summary>
    Private blnWind As Integer
    Private nMark_SB As Integer
    ''' <summary>
    ''' Second value of the file header. It is copied to gfImp_XiShu for the stress and overturning
    ''' formulas, and printed as the importance factor in the nMark_GuiFan = 5 branches.
    ''' </summary>
    Private n_fXishu As Single
    ''' <summary>
    ''' Steel strengths read from the file. The first one is also copied to fSteelT_Strength, the
    ''' limit quoted in the pipe bending messages.
    ''' </summary>
    Private fSteelStrLG As Single
    Private fSteelStrHG As Single
    ''' <summary>
    ''' Code-list selector. Its initial 1 is replaced by the first value of the data file before
    ''' WriteBasicValue branches on it.
    ''' </summary>
    Private nMarkIndex As Integer = 1

#End Region

#Region "---------水平模板支架Jsj_LunKou模块------------"

    '-------------------模板支架计算书---------------
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        Dim i As Integer

        ' The title comes before the numbered body, and the closing pass sentence depends on
        ' gblnOpt, which the section writers clear when a check fails.
        Call JSS_Title()

        Call Write_Jing_Book(strPath, strWork)

        ' This class only ever sets gblnOpt to False, so its value on entry comes from the caller;
        ' the sentence appears only if no section reported a failure.
        If gblnOpt = True Then
            Call WriteW("轮扣式模板支撑架计算满足要求！", True, True, True)
        End If

        ' The helpers are released only after every section that uses them has run, so an instance
        ' produces one report.
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub

    '------------------JSS_Title 模板计算书的标题 ----------
    Private Sub JSS_Title()
        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' The main title is followed by the test-version line in green; SetDefault then restores
        ' the normal style so that the body text is not colored.
        Call WriteT1("轮扣式楼板模板支撑架计算书", False)
        Call SetGreen_Color(False)
        Call WriteS_U_D(strTestVersionBookTitle, True, False)
        Call SetDefault(False)

        mrt = Nothing
    End Sub

    '----------------Write_Jing_Book 显示板数据楼板数据成果 ----------------
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer, Kndlg As Integer, i As Integer
        ' Section counter. Change2Num turns it into the heading number, and it is incremented
        ' after each heading, so optional sections that are skipped leave no gaps in the
        ' numbering.
        Dim nNum As Integer = 1
        Dim nType As Integer, nLevel_High As Integer
        Dim iSingle As Integer, nM_SB As Integer
        ' The data file name is appended directly to strWork, so strWork must already end with a
        ' path separator.
        Dim FileName As String = strWork & "CAL_XXXX.DAT"
        Dim mrtTest As SGJSnet.MyRechTxt2

        ' Dir returns an empty string when no file matches. The method then warns and returns
        ' before opening anything, and the report keeps only its title.
        If Dir(FileName) = "" Then
            MsgBox("计算数据丢失，请查找！")
            Exit Sub
        End If

        ' FreeFile supplies an unused handle. Every writer below receives it and reads with Input,
        ' so the order of the calls fixes which stored value each writer sees.
        nFileNum = FreeFile()
        FileOpen(nFileNum, FileName, OpenMode.Input)
        mrtTest = frmTestMyControl.MyRechTxt1

        ' File header: the code-list selector, then the importance factor, which is also published
        ' in gfImp_XiShu for ComMB_Fun and for the stress lines.
        Input(nFileNum, nMarkIndex)
        Input(nFileNum, n_fXishu)
        gfImp_XiShu = n_fXishu
        bln = True
        ' With nMark_GuiFan fixed at 1, the importance-factor prefixes for modes 3 and 5 in
        ' WriteBeamPlate and Write_MB_ProduceA are not printed during this report.
        nMark_GuiFan = 1
        ' Each heading follows the same pattern: heading style, numbered text, counter increment,
        ' then the default style again.
        Call SetHead_2(False)
        mrtTest.InsertLineString(Change2Num(nNum) & "、参数信息和规范依据", False)
        nNum = nNum + 1
        Call SetDefault(False)

        ' This must be the first section of the body: it reads the load factors and the steel
        ' strength and sets blnWind, and later writers print or branch on these.
        Call WriteBasicValue(nFileNum, strPath, strWork)

        Call SetHead_2(False)
        mrtTest.InsertLineString(Change2Num(nNum) & "、模板面板计算", False)
        nNum = nNum + 1
        Call SetDefault(False)

        ' The panel block also contains the ComMB_Fun block chosen by the panel's beam model, so
        ' it consumes both.
        WriteSlabPlate(nFileNum, strWork, strPath)

        '-----支撑计算--
        Call Input(nFileNum, nM_SB)

        ' The single value read just above into nM_SB is not printed; the read only moves the
        ' stream to the joist block.
        Call SetHead_2(False)
        mrtTest.InsertLineString(Change2Num(nNum) & "、支撑次龙骨的计算", False)
        nNum = nNum + 1
        Call SetDefault(False)
        Call WriteSlabWood(nFileNum, strWork, strPath)

        Call SetHead_2(False)
        mrtTest.InsertLineString(Change2Num(nNum) & "、顶托梁计算", False)
        nNum = nNum + 1
        Call SetDefault(False)

        ' The top-beam section is written entirely by ComMB_Fun with selector 1, from the next
        ' block of the file.
        Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork,
                 strPath, gfImp_XiShu, bln)

        '-----立杆计算--
        '-----立杆的稳定性计算荷载标准值--
        Call SetHead_2(False)
        mrtTest.InsertLineString(Change2Num(nNum) & "、立杆的稳定性计算荷载标准值", False)
        nNum = nNum + 1
        Call SetDefault(False)
        ' This section only explains the loads; the design axial force itself is read later by
        ' WritePoleStability.
        Call WriteSlabLoad(nFileNum, strPath)


        Call SetHead_2(False)
        mrtTest.InsertLineString(Change2Num(nNum) & "、立杆的稳定性计算", False)
        nNum = nNum + 1
        Call SetDefault(False)
        ' When yFuncTestAccount returns True for the account flags and strTestVersionBookEnd, the
        ' pole, frame, foundation and slab sections are not written. The rest of the file is left
        ' unread and the handle is only closed.
        If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then

            Call WritePoleStability(nFileNum, 1, strPath)

            '-----轮扣式模板支架整体稳定性计算-
            Call Input(nFileNum, Kndlg)
            ' The value read just above into Kndlg is replaced by the next read before it is
            ' tested; it only moves the stream to the frame-stability block.
            Call SetHead_2(False)
            mrtTest.InsertLineString(Change2Num(nNum) & "、轮扣式模板支架整体稳定性计算", False)
            nNum = nNum + 1
            Call SetDefault(False)

            Call WriteFrameStability(nFileNum, 1, strPath)

            ' Stored flag for the foundation section. The block is written and read only when the
            ' flag is 1, so the reader assumes the file holds foundation values only in that case.
            Call Input(nFileNum, Kndlg)
            If Kndlg = 1 Then
                Call SetHead_2(False)
                mrtTest.InsertLineString(Change2Num(nNum) & "、基础承载力计算", False)
                nNum = nNum + 1
                Call SetDefault(False)
                Call WriteBaseForce(nFileNum, strPath)
            End If

            ' Second optional flag, for slab strength. The extra blank line separates this section
            ' from the one before it.
            Call Input(nFileNum, Kndlg)
            If Kndlg = 1 Then
                Call SetHead_2(False)
                mrtTest.InsertLineString("", False)
                mrtTest.InsertLineString(Change2Num(nNum) & "、楼板强度的计算", False)
                nNum = nNum + 1
                Call SetDefault(False)
                ' Slab strength is written by ComMB_Fun with selector 1 from the same handle, not
                ' by the local writer.
                ComMB_Fun.y_WriteSlabQiangDu(1, nFileNum, strPath)
            End If
            mrtTest = Nothing
        End If
        ' Reached on both account outcomes, so the handle is released even when the stability
        ' sections were skipped.
        FileClose(nFileNum)
    End Sub

    '------------------------基本参数----------------
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim strfilename As String = ""
        '无剪刀撑杆进行验算标志
        Dim nMark_CalJD As Integer = 0
        Dim nGangDesignStrength As Single = 0
        Dim nStrInfo As String = ""
        ' The block opens with a name string that is consumed but not printed.
        Input(nFileNum, strfilename)

        ' The order must match the file: dead-load factor, live-load factor, then the two steel
        ' strengths.
        Input(nFileNum, fDeadL_XiShu)
        Input(nFileNum, fLiveL_XiShu)
        Input(nFileNum, fSteelStrLG)
        Input(nFileNum, fSteelStrHG)
        ' Published globally so that the pipe bending checks quote the same limit.
        fSteelT_Strength = fSteelStrLG
        ' Global copies used by WriteLianLoad and the slab-strength output, so WriteBasicValue has
        ' to run before them.
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Call SetHead_2(False)
        mrt.InsertLineString("依据规范:", False)
        Call SetDefault(False)
        ' Selectors 1, 2, 3 and 4 choose a code list; any other value falls to the default list,
        ' which matches selector 1.
        If nMarkIndex = 1 Then
            mrt.InsertLineString("《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019", False)
            mrt.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            mrt.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            mrt.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            mrt.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        ElseIf nMarkIndex = 2 Then
            mrt.InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
            mrt.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            mrt.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            mrt.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            mrt.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        ElseIf nMarkIndex = 3 Then
            mrt.InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
            mrt.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            mrt.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            mrt.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            mrt.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        ElseIf nMarkIndex = 4 Then
            mrt.InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
            mrt.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            mrt.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            mrt.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            mrt.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            mrt.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            mrt.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
        Else
            mrt.InsertLineString("《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019", False)
            mrt.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            mrt.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            mrt.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            mrt.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        End If

        ' Parameter listing. From here on the values come from the parameter store, looked up by
        ' key, and not from the data file, so none of these lines moves the file position.
        Call SetHead_2(False)
        mrt.InsertLineString("计算参数:", False)
        Call SetDefault(False)

        ' Four-space indent placed at the start of each printed row. A row is built from
        ' WriteZW_U_D fragments with False as second argument and finished by a WriteZWL_U_D call
        ' with True.
        Dim strInfo As String = "    "
        Call WriteZWL("架体计算参数：", True, False)
        Call WriteZW_U_D(strInfo & "脚手架搭设高度" & Data.getdata(Data.FindValue("LKZ脚手架搭设高度", "")) & "m，", False, False)
        Call WriteZW_U_D("纵向宽度" & Data.getdata(Data.FindValue("LKZ脚手架纵向宽度", "")) & "m，", False, False)
        Call WriteZWL_U_D("横向宽度" & Data.getdata(Data.FindValue("LKZ脚手架横向宽度", "")) & "m，", True, False)
        Call WriteZWL_U_D(strInfo & "架体顶部栏杆或围挡高度" & Data.getdata(Data.FindValue("LKZ顶部围栏高度", "")) & "m。", True, False)
        Call WriteZW_U_D(strInfo & "立杆横向间距" & Data.getdata(Data.FindValue("LKZ横向间距与排距数值", "")) & "m，", False, False)
        Call WriteZWL_U_D("立杆纵向间距" & Data.getdata(Data.FindValue("LKZ立杆纵向间距数值", "")) & "m，", True, False)
        Call WriteZW_U_D(strInfo & "脚手架步距" & Data.getdata(Data.FindValue("LKZ脚手架步距数值", "")) & "m，", False, False)
        Call WriteZWL_U_D("脚手架顶层步距" & Data.getdata(Data.FindValue("LKZ脚手架顶层步距数值", "")) & "m。", True, False)
        Call WriteZW_U_D(strInfo & "扫地杆高度" & Data.getdata(Data.FindValue("LKZ扫地杆高度", "")) & "m，", False, False)
        Call WriteZWL_U_D("立杆顶端悬臂长度" & Data.getdata(Data.FindValue("LKZ悬臂长度", "")) & "m。", True, False)
        Call WriteZWL_U_D(strInfo & "顶托梁材料选择为" & Data.getdata(Data.FindValue("LKZ顶托内托梁材料选择", "")) & "，", True, False)
        Call WriteZW_U_D(strInfo & "次龙骨材料选择为" & Data.getdata(Data.FindValue("LKZ次龙骨材料选择", "")) & "，", False, False)
        Call WriteZWL_U_D("次龙骨间隔距离" & Data.getdata(Data.FindValue("LKZ次龙骨间隔距离", "")) & "mm，", True, False)
        Call WriteZWL_U_D(strInfo & "面板计算宽度" & Data.getdata(Data.FindValue("LKZ面板计算宽度", "")) & "m。", True, False)
        Call WriteZW_U_D(strInfo & "立杆钢管选择：φ" & Data.getdata(Data.FindValue("LKZ立杆钢管直径", "")) & "×" & Data.getdata(Data.FindValue("LKZ立杆钢管壁厚", "")) & "mm,", False, False)
        Call WriteZWL_U_D("立杆钢管材质选用" & Data.getdata(Data.FindValue("LKZ立杆钢管材质数值", "")) & "，", True, False)
        Call WriteZW_U_D(strInfo & "水平杆钢管选择：φ" & Data.getdata(Data.FindValue("LKZ水平杆钢管直径", "")) & "×" & Data.getdata(Data.FindValue("LKZ水平杆钢管壁厚", "")) & "mm,", False, False)
        Call WriteZWL_U_D("水平杆钢管材质选用" & Data.getdata(Data.FindValue("LKZ水平杆钢管材质数值", "")) & "。", True, False)
        ' Inertia and section-modulus formula text. The #…# pairs are the same markup used for
        ' unit powers such as kN/m#2#.
        Call WriteZWL_U_D(strInfo & "钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        Call WriteZWL("荷载计算参数：", True, False)
        Call WriteZW_U_D(strInfo & "模板自重" & Data.getdata(Data.FindValue("LKZ模板自重", "")) & "kN/m#2#，", False, False)
        Call WriteZWL_U_D("混凝土和钢筋自重" & Data.getdata(Data.FindValue("LKZ混凝土和钢筋自重", "")) & "kN/m#3#，", True, False)
        Call WriteZWL_U_D(strInfo & "楼板现浇厚度" & Data.getdata(Data.FindValue("LKZ楼板现浇厚度", "")) & "m，", True, False)
        Call WriteZWL_U_D(strInfo & "施工均布荷载标准值" & Data.getdata(Data.FindValue("LKZ施工均布荷载标准值", "")) & "kN/m#2#。", True, False)
        ' Val gives 0 for non-numeric text, so 0 and anything unparseable print the first basis; 1
        ' prints the second; every other number prints the custom-factor sentence.
        Dim FenXiangXiShu_XuanZhe As Integer = Val(Data.getdata(Data.FindValue("LKZ分项系数选择", "")))
        If FenXiangXiShu_XuanZhe = 0 Then
            Call WriteZWL_U_D(strInfo & "荷载分项系数选用依据《建筑结构可靠性设计统一标准》GB50068-2018。", True, False)
        ElseIf FenXiangXiShu_XuanZhe = 1 Then
            Call WriteZWL_U_D(strInfo & "荷载分项系数选用依据《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019。", True, False)
        Else
            Call WriteZWL_U_D(strInfo & "荷载分项系数选用采用自定义方式。", True, False)
        End If
        Call WriteZW_U_D(strInfo & "永久荷载分项系数为" & Data.getdata(Data.FindValue("LKZ永久荷载分项系数", "")) & "，", False, False)
        Call WriteZWL_U_D("可变荷载分项系数为" & Data.getdata(Data.FindValue("LKZ可变荷载分项系数", "")) & "。", True, False)
        Call WriteZW_U_D(strInfo & "钢管强度折减系数为" & Data.getdata(Data.FindValue("LKZ钢管强度折减系数", "")) & "，", False, False)
        Call WriteZWL_U_D("结构重要性系数为" & Data.getdata(Data.FindValue("LKZ结构重要性系数", "")) & "。", True, False)
        Call WriteZW_U_D(strInfo & "面板厚度" & Data.getdata(Data.FindValue("LKZ面板厚度", "")) & "mm，", False, False)
        Call WriteZW_U_D("剪切强度" & Data.getdata(Data.FindValue("LKZ面板剪切强度", "")) & "N/mm#2#，", False, False)
        Call WriteZW_U_D("抗弯强度" & Data.getdata(Data.FindValue("LKZ面板抗弯强度", "")) & "N/mm#2#，", False, False)
        Call WriteZWL_U_D("弹性模量" & Data.getdata(Data.FindValue("LKZ面板弹性模量", "")) & "N/mm#2#。", True, False)
        ' The flag is stored once here for the later writers; the check just below queries the
        ' store again rather than reading this field.
        blnWind = Val(Data.getdata(Data.FindValue("LKZ是否计算风载", "")))


        ' The three wind parameters appear only when wind is enabled, matching the wind parts that
        ' WritePoleStability prints.
        If Val(Data.getdata(Data.FindValue("LKZ是否计算风载", ""))) = 1 Then
            Call WriteZW_U_D(strInfo & "基本风压为" & Data.getdata(Data.FindValue("LKZ基本风压", "")) & "kN/m#2#，", False, False)
            Call WriteZW_U_D("风荷载体型系数为" & Data.getdata(Data.FindValue("LKZ风荷载体型系数", "")) & "，", False, False)
            Call WriteZWL_U_D("风荷载高度变化系数为" & Data.getdata(Data.FindValue("LKZ风荷载高度变化系数", "")) & "。", True, False)
        End If


        ' Foundation parameters depend on the store flag. This is separate from the flag in the
        ' data file that decides whether the foundation calculation is written.
        If Val(Data.getdata(Data.FindValue("LKZ支架是否算地基", ""))) = 1 Then
            Call WriteZWL("地基参数：", True, False)
            Call WriteZW_U_D(strInfo & "地基承载力特征值为" & Data.getdata(Data.FindValue("LKZ支架地基承载力标准值", "")) & "kN/m#2#，", False, False)
            Call WriteZW_U_D("基础底面面积为" & Data.getdata(Data.FindValue("LKZ支架基础底面面积", "")) & "m#2#，", False, False)
            Call WriteZWL_U_D("地基承载力调整系数为" & Data.getdata(Data.FindValue("LKZ支架脚手架地基承载力调整系数", "")) & "。", True, False)
        End If

        If Val(Data.getdata(Data.FindValue("LKZ支架是否算楼板", ""))) = 1 Then
            Call WriteZWL("楼板强度计算参数：", True, False)
            ' Val(...) + 1 is evaluated before the concatenations because + binds tighter than &.
            ' A stored grade index of 1 therefore prints as grade 2.
            Call WriteZWL_U_D(strInfo & "钢筋级别:" & Val(Data.getdata(Data.FindValue("LKZ钢筋级别", ""))) + 1 & "级钢筋", True, False)
            Call WriteZWL_U_D(strInfo & "楼板的混凝土号:" & Data.getdata(Data.FindValue("LKZ楼板的混凝土号", "")), True, False)
            Call WriteZWL_U_D(strInfo & "每标准层施工天数:" & Data.getdata(Data.FindValue("LKZ每标准层施工天数", "")) & "天", True, False)
            Call WriteZWL_U_D(strInfo & "配筋率:" & Data.getdata(Data.FindValue("LKZ每平方米楼板截面的钢筋面积", "")), True, False)
            Call WriteZWL_U_D(strInfo & "楼板短边与长边比值:" & Data.getdata(Data.FindValue("LKZ计算楼板的宽度", "")), True, False)
            Call WriteZWL_U_D(strInfo & "计算楼板的厚度:" & Data.getdata(Data.FindValue("LKZ计算楼板的厚度", "")) & "m", True, False)
            Call WriteZWL_U_D(strInfo & "计算楼板的长边长度:" & Data.getdata(Data.FindValue("LKZ计算楼板的跨度", "")) & "m", True, False)
            Call WriteZWL_U_D("", True, False)
        End If
        ' Figures are loaded from strPath & "BMP\…", so strPath also needs its trailing separator.
        ' WriteSpace sets the indent before each image.
        Call WriteSpace(32, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabPK.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Call WriteZWL("                  图  轮扣式楼板支撑架立面简图", True, False)

        Call WriteSpace(32, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh2.BMP", 100, 100, True, False)
        Call SetDefault(False)
        ' The caption follows its figure; the blank line and SetDefault leave the default style in
        ' place for the next section.
        Call WriteZWL("                  图  楼板支撑架立杆稳定性荷载计算单元", True, False)
        Call WriteZWL("", True, False)
        Call SetDefault(False)


        mrt = Nothing
    End Sub


    ''' <summary>
    ''' Table-layout version of the parameter section. It takes every value from the parameter store
    ''' and never reads nFileNum, so it does not shift the file. It also does not read the load
    ''' factors or set blnWind.
    ''' </summary>
    Private Sub WriteBasicValueCell(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strInfo As String = "    "

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Call mrt.InsertLineString("", False)
        Call SetHead_2(False)
        mrt.InsertLineString("依据规范:", False)
        Call SetDefault(False)

        ' Here selector 0 gives the list that WriteBasicValue shows for 1, selectors 1 and 2 give
        ' the shorter lists, and any other value gives the seven-entry list.
        If nMarkIndex = 0 Then
            mrt.InsertLineString("《建筑施工承插型轮扣式模板支架安全技术规程》T/CCIAT0003-2019", False)
            mrt.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            mrt.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            mrt.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            mrt.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        ElseIf nMarkIndex = 1 Then
            mrt.InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
            mrt.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            mrt.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            mrt.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            mrt.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        ElseIf nMarkIndex = 2 Then
            mrt.InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
            mrt.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            mrt.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            mrt.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            mrt.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        Else
            mrt.InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
            mrt.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            mrt.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            mrt.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            mrt.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            mrt.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            mrt.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
        End If

        Call SetHead_2(False)
        mrt.InsertLineString("计算参数:", False)
        Call SetDefault(False)

        ' Table handle passed to InsertTable and to every WriteCellS call; the number identifies
        ' which table the cells go into.
        Dim icell As Int16
        Call setFont(False, Color.Black, -1, False, 0, 0, True, False)
        icell = 12
        Call WriteZWL("架体计算参数：", True, False)
        ' Ten rows by two columns. Row 7 has only its first cell filled.
        Call InsertTable(icell, 10, 2, False)
        Call WriteCellS(icell, 1, 1, "顶托内托梁材料选择:" & Data.getdata(Data.FindValue("LKZ顶托内托梁材料选择", "")), False)
        Call WriteCellS(icell, 1, 2, "次龙骨材料选择:" & Data.getdata(Data.FindValue("LKZ次龙骨材料选择", "")), False)
        Call WriteCellS(icell, 2, 1, "次龙骨间隔距离:d=" & Data.getdata(Data.FindValue("LKZ次龙骨间隔距离", "")) & "mm", False)
        Call WriteCellS(icell, 2, 2, "横向间距与排距:La=" & Data.getdata(Data.FindValue("LKZ横向间距与排距数值", "")) & "m", False)
        Call WriteCellS(icell, 3, 1, "立杆纵向间距:Lb=" & Data.getdata(Data.FindValue("LKZ立杆纵向间距数值", "")) & "m", False)
        Call WriteCellS(icell, 3, 2, "脚手架步距:h=" & Data.getdata(Data.FindValue("LKZ脚手架步距数值", "")) & "m", False)
        Call WriteCellS(icell, 4, 1, "脚手架顶层步距:h'=" & Data.getdata(Data.FindValue("LKZ脚手架顶层步距数值", "")) & "m", False)
        Call WriteCellS(icell, 4, 2, "扫地杆高度:h1=" & Data.getdata(Data.FindValue("LKZ扫地杆高度", "")) & "m", False)
        Call WriteCellS(icell, 5, 1, "悬臂长度:h2=" & Data.getdata(Data.FindValue("LKZ悬臂长度", "")) & "m", False)
        Call WriteCellS(icell, 5, 2, "面板计算宽度:B=" & Data.getdata(Data.FindValue("LKZ面板计算宽度", "")) & "m", False)
        Call WriteCellS(icell, 6, 1, "脚手架搭设高度: H=" & Data.getdata(Data.FindValue("LKZ脚手架搭设高度", "")) & "m", False)
        Call WriteCellS(icell, 6, 2, "脚手架纵向宽度: B1=" & Data.getdata(Data.FindValue("LKZ脚手架纵向宽度", "")) & "m", False)
        Call WriteCellS(icell, 7, 1, "脚手架横向宽度: B2=" & Data.getdata(Data.FindValue("LKZ脚手架横向宽度", "")) & "m", False)
        Call WriteCellS(icell, 8, 1, "立杆钢管直径:" & Data.getdata(Data.FindValue("LKZ立杆钢管直径", "")) & "mm", False)
        Call WriteCellS(icell, 8, 2, "立杆钢管壁厚:" & Data.getdata(Data.FindValue("LKZ立杆钢管壁厚", "")) & "mm", False)
        Call WriteCellS(icell, 9, 1, "水平杆钢管直径:" & Data.getdata(Data.FindValue("LKZ水平杆钢管直径", "")) & "mm", False)
        Call WriteCellS(icell, 9, 2, "水平杆钢管壁厚:" & Data.getdata(Data.FindValue("LKZ水平杆钢管壁厚", "")) & "mm", False)
        Call WriteCellS(icell, 10, 1, "立杆钢管材质:" & Data.getdata(Data.FindValue("LKZ立杆钢管材质", "")) & "m", False)
        Call WriteCellS(icell, 10, 2, "水平杆钢管材质:" & Data.getdata(Data.FindValue("LKZ水平杆钢管材质", "")) & "m", False)


        Call setFont(False, Color.Black, -1, False, 0, 0, True, False)
        icell = 20
        ' Wind adds two rows, 4 + 2 = 6, and the last row holds only the height factor.
        Dim itotalcell As Integer = 0

        If Val(Data.getdata(Data.FindValue("LKZ是否计算风载", ""))) = 1 Then
            itotalcell = 2
        End If
        Call WriteZWL("荷载计算参数：", True, False)
        ' The row count is fixed before the cells are written, so it must agree with the wind test
        ' that guards rows 5 and 6.
        Call InsertTable(icell, 4 + itotalcell, 2, False)
        Call WriteCellS(icell, 1, 1, "模板自重:" & Data.getdata(Data.FindValue("LKZ模板自重", "")) & "kN/m2", False)
        Call WriteCellS(icell, 1, 2, "混凝土和钢筋自重:" & Data.getdata(Data.FindValue("LKZ混凝土和钢筋自重", "")) & "kN/m3", False)
        Call WriteCellS(icell, 2, 1, "楼板现浇厚度:D=" & Data.getdata(Data.FindValue("LKZ楼板现浇厚度", "")) & "m", False)
        Call WriteCellS(icell, 2, 2, "施工均布荷载标准值:" & Data.getdata(Data.FindValue("LKZ施工均布荷载标准值", "")) & "kN/m2", False)
        Call WriteCellS(icell, 3, 1, "永久荷载分项系数:" & Data.getdata(Data.FindValue("LKZ永久荷载分项系数", "")), False)
        Call WriteCellS(icell, 3, 2, "可变荷载分项系数:" & Data.getdata(Data.FindValue("LKZ可变荷载分项系数", "")), False)
        Call WriteCellS(icell, 4, 1, "钢管强度折减系数:" & Data.getdata(Data.FindValue("LKZ钢管强度折减系数", "")), False)
        Call WriteCellS(icell, 4, 2, "结构重要性系数:" & Data.getdata(Data.FindValue("LKZ结构重要性系数", "")), False)
        If Val(Data.getdata(Data.FindValue("LKZ是否计算风载", ""))) = 1 Then
            Call WriteCellS(icell, 5, 1, "基本风压:w0=" & Data.getdata(Data.FindValue("LKZ基本风压", "")) & "kN/m2", False)
            Call WriteCellS(icell, 5, 2, "风荷载体型系数:us=" & Data.getdata(Data.FindValue("LKZ风荷载体型系数", "")), False)
            Call WriteCellS(icell, 6, 1, "风荷载高度变化系数:uz=" & Data.getdata(Data.FindValue("LKZ风荷载高度变化系数", "")), False)
        End If

        Call setFont(False, Color.Black, -1, False, 0, 0, True, False)
        icell = 30
        ' The foundation table has 2 rows and the slab table 4. Each is inserted only when its
        ' store flag is 1, both reuse handle 30, and each InsertTable call comes right before its
        ' own cells.
        Dim itotalDC As Integer = 0, itotalLB As Integer = 0
        If Val(Data.getdata(Data.FindValue("LKZ支架是否算地基", ""))) = 1 Then
            itotalDC = 2
            Call WriteZWL("地基参数：", True, False)
            Call InsertTable(icell, itotalDC, 2, False)
            Call WriteCellS(icell, 1, 1, "地基承载力特征值:" & Data.getdata(Data.FindValue("LKZ支架地基承载力标准值", "")) & "kN/m2", False)
            Call WriteCellS(icell, 1, 2, "基础底面面积:" & Data.getdata(Data.FindValue("LKZ支架基础底面面积", "")) & "m2", False)
            Call WriteCellS(icell, 2, 1, "地基承载力调整系数:" & Data.getdata(Data.FindValue("LKZ支架脚手架地基承载力调整系数", "")), False)

        End If

        If Val(Data.getdata(Data.FindValue("LKZ支架是否算楼板", ""))) = 1 Then
            itotalLB = 4
            Call WriteZWL("楼板强度计算参数：", True, False)
            Call InsertTable(icell, itotalLB, 2, False)
            Call WriteCellS(icell, 1, 1, "钢筋级别:" & Val(Data.getdata(Data.FindValue("LKZ钢筋级别", ""))) + 1 & "级钢筋", False)
            Call WriteCellS(icell, 1, 2, "楼板的混凝土号:" & Data.getdata(Data.FindValue("LKZ楼板的混凝土号", "")), False)
            Call WriteCellS(icell, 2, 1, "每标准层施工天数:" & Data.getdata(Data.FindValue("LKZ每标准层施工天数", "")) & "天", False)
            Call WriteCellS(icell, 2, 2, "配筋率:" & Data.getdata(Data.FindValue("LKZ每平方米楼板截面的钢筋面积", "")), False)
            Call WriteCellS(icell, 3, 1, "楼板短边与长边比值:" & Data.getdata(Data.FindValue("LKZ计算楼板的宽度", "")), False)
            Call WriteCellS(icell, 3, 2, "计算楼板的厚度:" & Data.getdata(Data.FindValue("LKZ计算楼板的厚度", "")) & "m", False)
            Call WriteCellS(icell, 4, 1, "计算楼板的长边长度:" & Data.getdata(Data.FindValue("LKZ计算楼板的跨度", "")) & "m", False)
        End If

        Call WriteSpace(32, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabPK.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Call WriteZWL("                  图  轮扣式楼板支撑架立面简图", True, False)

        Call WriteSpace(32, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh2.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Call WriteZWL("                  图  楼板支撑架立杆稳定性荷载计算单元", True, False)
        Call WriteZWL("", True, False)
        Call SetDefault(False)

        Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        mrt = Nothing
    End Sub

    '------------WriteSlabLoad 立杆的稳定性计算荷载标准值---
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim NG1k As Single, NG1k1 As Single, NG2k As Single, NG2k1 As Single
        Dim NG3k As Single, NG3k1 As Single, NGk As Single, NQk As Single, NQk1 As Single, NQ1k As Single
        Dim NQ2k As Single, NQ2K1 As Single
        Dim nName As String = ""

        ' The name string comes first in this block.
        Input(nFileNum, nName)

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Call mrt.InsertLineString("", False)
        Call mrt.InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
        Call mrt.InsertLineString("", False)
        Call SetBlackBold(False)
        Call mrt.InsertString("1.静荷载标准值包括以下内容：", False)
        Call mrt.InsertLineString("", False)
        Call mrt.InsertLineString("", False)
        Call SetDefault(False)

        '--脚手钢管自重
        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, NG1k1)
        ' Block (1) uses three stored values: two factors and their product. Like every figure in
        ' this method, they are printed as read, with no arithmetic here.
        Call mrt.InsertString("(1)脚手架钢管的自重(kN)：", False)
        Call mrt.InsertLineString("", False)
        Call WriteSpace(12, False)
        Call mrt.InsertString("N", False)
        Call WriteDownNote("G1", False)
        Call mrt.InsertString(" = " & Format(NG1k, "###0.000") & "×", False)
        Call mrt.InsertString(Format(NQ2K1, "###0.000"), False)
        Call mrt.InsertString("=" & Format(NG1k1, "###0.000") & "kN", False)
        Call mrt.InsertLineString("", False)

        '-模板自重
        Call Input(nFileNum, NG1k)
        ' Block (2) takes four values: three factors and the result. NQ2K1 and NQk1 are reused as
        ' scratch, so their meaning comes only from their position in the file.
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, NQk1)
        Call Input(nFileNum, NG2k1)
        Call mrt.InsertString("(2)模板的自重(kN)：", False)
        Call mrt.InsertLineString("", False)
        Call WriteSpace(12, False)
        Call mrt.InsertString("N", False)
        Call WriteDownNote("G2", False)
        Call mrt.InsertString(" = " & Format(NG1k, "###0.000") & "×", False)
        Call mrt.InsertString(Format(NQ2K1, "###0.000") & "×", False)
        Call mrt.InsertString(Format(NQk1, "###0.000"), False)
        Call mrt.InsertString("=" & Format(NG2k1, "###0.000") & "kN", False)
        Call mrt.InsertLineString("", False)

        '--钢筋混凝土楼板自重
        Call Input(nFileNum, NG1k)
        ' Block (3) takes five values: four factors and the result.
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, NQk1)
        Call Input(nFileNum, NQk)
        Call Input(nFileNum, NG3k1)
        Call mrt.InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
        Call mrt.InsertLineString("", False)
        Call WriteSpace(12, False)
        Call mrt.InsertString("N", False)
        Call WriteDownNote("G3", False)
        Call mrt.InsertString(" = " & Format(NG1k, "###0.000") & "×", False)
        Call mrt.InsertString(Format(NQ2K1, "###0.000") & "×", False)
        Call mrt.InsertString(Format(NQk1, "###0.000") & "×", False)
        Call mrt.InsertString(Format(NQk, "###0.000"), False)
        Call mrt.InsertString("=" & Format(NG3k1, "###0.000") & "kN", False)
        Call mrt.InsertLineString("", False)
        Call mrt.InsertLineString("", False)

        ' One stored value, the total of the three self-weights, printed as NG = NG1 + NG2 + NG3.
        Call Input(nFileNum, NQk1)

        Call mrt.InsertString("经计算得到，静荷载标准值 N", False)
        Call WriteDownNote("G", False)
        Call mrt.InsertString(" = (N", False)
        Call WriteDownNote("G1", False)
        Call mrt.InsertString("+N", False)
        Call WriteDownNote("G2", False)
        Call mrt.InsertString("+N", False)
        Call WriteDownNote("G3", False)
        Call mrt.InsertString(") = " & Format(NQk1, "###0.000") & "kN。", False)
        Call mrt.InsertLineString("", False)

        Call SetBlackBold(False)
        Call mrt.InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
        Call mrt.InsertLineString("", False)
        Call SetDefault(False)
        '--活荷载
        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, NQk1)
        Call Input(nFileNum, NQk)
        Call Input(nFileNum, NQ2k)
        ' Live load takes five values, printed as (a+b)×c×d = result. For example, stored 1, 2,
        ' 0.9, 1.2 and 3.24 print (1.000+2.000)×0.900×1.200=3.240kN.
        Call mrt.InsertString("经计算得到，活荷载标准值 N", False)
        Call WriteDownNote("Q", False)
        Call mrt.InsertString(" = (" & Format(NQ1k, "###0.000") & "+", False)
        Call mrt.InsertString(Format(NQ2K1, "###0.000") & ")×", False)
        Call mrt.InsertString(Format(NQk1, "###0.000") & "×", False)
        Call mrt.InsertString(Format(NQk, "###0.000"), False)
        Call mrt.InsertString("=" & Format(NQ2k, "###0.000") & "kN", False)
        Call mrt.InsertLineString("", False)

        Call SetBlackBold(False)
        Call mrt.InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        Call mrt.InsertLineString("", False)
        Call SetDefault(False)
        ' Only the two factors from WriteBasicValue appear here, as in 1.30NG + 1.50NQ; the
        ' numeric N is printed later by WritePoleStability.
        Call mrt.InsertString("                 N = ", False)
        Call mrt.InsertString(Format(fDeadL_XiShu, "###0.00") & "N", False)
        Call WriteDownNote("G", False)
        Call mrt.InsertString(" + ", False)
        Call mrt.InsertString(Format(fLiveL_XiShu, "###0.00") & "N", False)
        Call WriteDownNote("Q", False)
        Call mrt.InsertLineString("", False)

        mrt = Nothing
    End Sub

    '-----WritePoleStability-------------------------
    '无剪刀撑杆进行验算标志mark_caljd=0,则按无剪刀撑框架式支撑结构计算
    '无剪刀撑杆进行验算标志mark_caljd=1,则按有剪刀撑框架式支撑结构计算

    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Most of these Singles hold whatever value comes next in the file, and several are reused
        ' for different quantities in later blocks.
        Dim nMark_CalJD As Integer, fKmax As Integer, zsbdlIndex As Integer, kndlg6 As Integer, n As Integer, YlGuiFanIndex As Integer
        Dim mNG2K As Single, LzTemp As Single, Lxx As Single, LXZD As Single, LYZD As Single
        Dim fNz As Single, fAW As Single, fAAG As Single, fKlf1 As Single, Lzyl As Single
        Dim fHeight As Single, fH1 As Single, fH2 As Single, fHTop As Single
        Dim fKx As Single, fAlphaX As Single, fMuX As Single, fKy As Single, fAlphaY As Single, fMuY As Single
        Dim fBetaH As Single, fBetaA As Single
        Dim fAG2 As Single, fAG1 As Single, fAFYV As Single, fAW1 As Single, fAfa As Single, Lamda As Single, FFYI As Single
        Dim fAGkHz As Single, fakw As Single, fZKLY As Single, A162 As Single
        Dim fMw As Single, fAFK1 As Single, nyAFK As Single, fAAW As Single, f4 As Single
        Dim FNW As Single, nKmaxf As Single, fAFANGXN As Single, fNWCal As Single
        Dim strName As String = ""

        Call Input(nFileNum, strName)
        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' Bracing mode. 0 reads the unbraced-frame block (11 values); any other value reads the
        ' braced block (16 values). The mode comes from the file itself, so the chosen layout
        ' always matches what follows it.
        Call Input(nFileNum, nMark_CalJD)
        ' Five values shared by both layouts and used in the stiffness-ratio text; LzTemp is the
        ' step h.
        Call Input(nFileNum, mNG2K)
        Call Input(nFileNum, LzTemp)
        Call Input(nFileNum, Lxx)
        Call Input(nFileNum, LXZD)
        Call Input(nFileNum, LYZD)
        If nMark_CalJD = 0 Then
            Call Input(nFileNum, fNz)
            Call Input(nFileNum, fKmax)
            Call Input(nFileNum, fAW)
            Call Input(nFileNum, fAAG)
            Call Input(nFileNum, fKlf1)
            Call Input(nFileNum, Lzyl)
            Call Input(nFileNum, fHeight)
            ' LzTemp is read a second time, and this later value replaces the one read above for
            ' all of the text below.
            Call Input(nFileNum, LzTemp)
            Call Input(nFileNum, fHTop)
            Call Input(nFileNum, fH1)
            Call Input(nFileNum, fH2)
            Call WriteZWL_U_D("按照无剪刀撑框架式支撑结构计算", True, False)
            ' {n:f} is the fixed-point format with the current culture's default number of
            ' decimals.
            Call WriteZWL_U_D(String.Format("经计算立杆步数n&z& = (H-h&1&-h&2&-h&顶&)/h+1 = ({0:f}-{1:f}-{2:f}-{3:f})/{4:f}+1 = {5:f}", fHeight, fH1, fH2, fHTop, LzTemp, fNz), True, False)
            ' fKmax is an Integer, so the rounded step count is stored and printed without
            ' decimals.
            Call WriteZWL_U_D("  取整得到 n&z& = " & Format(fKmax, "###0"), True, False)
            Call WriteZWL_U_D("支撑结构的刚度比K为:", True, False)
            Call WriteZWL_U_D(String.Format(" K = EI/hk+l&max&/6h = 2.06×{0:f}/({1:f}×{2:f})+max({3:f},{4:f})/(6×{5:f}) = {6:f}", mNG2K, LzTemp, Lxx, LXZD, LYZD, LzTemp, fAW), True, False)
            Call WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " & Format(fAAG, "###0.00"), True, False)
            Call WriteZWL_U_D("依据规范附录G并对K和α做双向插值，可得计算长度系数 μ = " & Format(fKlf1, "###0.00"), True, False)

            Call WriteZWL_U_D("所以，立杆计算长度：", True, False)
            ' l0 is shown as the larger of μh and h'+2k0h2, with k0 printed as the literal 0.7.
            ' Lzyl, the result, is read from the file and not computed here.
            Call WriteZWL_U_D("  l&0& = max(μh,h'+2k&0&h&2&)", True, False)
            Call WriteZW_U_D("     = max(" & Format(fKlf1, "###0.00") & "×" & Format(LzTemp, "###0.00"), False, False)
            Call WriteZWL_U_D("," & Format(fHTop, "###0.00") & "+2×0.7×" & Format(fH2, "###0.00") & ") = " & Format(Lzyl, "###0.00") & " m", True, False)


        Else

            ' Braced layout: span count, K, α and μ for the longitudinal direction, then the same
            ' for the transverse direction, then the combined μ, βH, α, βa, l0, step, top step and
            ' cantilever.
            Call Input(nFileNum, zsbdlIndex)
            Call Input(nFileNum, fKx)
            Call Input(nFileNum, fAlphaX)
            Call Input(nFileNum, fMuX)
            Call Input(nFileNum, kndlg6)
            Call Input(nFileNum, fKy)
            Call Input(nFileNum, fAlphaY)
            Call Input(nFileNum, fMuY)
            Call Input(nFileNum, fKlf1)
            Call Input(nFileNum, fBetaH)
            Call Input(nFileNum, fAAG)
            Call Input(nFileNum, fBetaA)
            Call Input(nFileNum, Lzyl)
            Call Input(nFileNum, LzTemp)
            Call Input(nFileNum, fHTop)
            Call Input(nFileNum, fH2)
            Call WriteZWL_U_D("按照有剪刀撑框架式支撑结构计算", True, False)
            Call WriteZWL_U_D("x向取纵向计算：", True, False)
            Call WriteZWL_U_D("单元框架x向跨数 n&x& = " & Format(zsbdlIndex, "###0"), True, False)
            ' The longitudinal pass prints LYZD in the K expression, and the transverse pass below
            ' prints LXZD.
            Call WriteZWL_U_D(String.Format("支撑结构的刚度比 K = EI/hk+l&y&/6h = 2.06×{0:f}/({1:f}×{2:f})+{3:f}/(6×{4:f}) = {5:f}", mNG2K, LzTemp, Lxx, LYZD, LzTemp, fKx), True, False)
            Call WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " & Format(fAlphaX, "###0.00"), True, False)
            Call WriteZWL_U_D("依据规范附录G并对K和α&x&做双向插值，可得计算长度系数 μ = " & Format(fMuX, "###0.00"), True, False)


            Call WriteZWL_U_D("x向取横向计算：", True, False)
            Call WriteZWL_U_D("单元框架x向跨数 n&x& = " & Format(kndlg6, "###0"), True, False)
            Call WriteZWL_U_D(String.Format("支撑结构的刚度比 K = EI/hk+l&y&/6h = 2.06×{0:f}/({1:f}×{2:f})+{3:f}/(6×{4:f}) = {5:f}", mNG2K, LzTemp, Lxx, LXZD, LzTemp, fKy), True, False)
            Call WriteZWL_U_D("单元框架x向跨距与步距h之比 α&x& = " & Format(fAlphaY, "###0.00"), True, False)
            Call WriteZWL_U_D("依据规范附录G并对K和α&x&做双向插值，可得计算长度系数 μ = " & Format(fMuY, "###0.00"), True, False)


            ' μ is shown as the larger directional value. For example, 1.10 and 1.25 print
            ' max(1.10,1.25)=1.25, where 1.25 is the stored fKlf1.
            Call WriteZWL_U_D("μ取计算结果的较大值，所以计算长度系数 μ = max(" & Format(fMuX, "###0.00") & "," & Format(fMuY, "###0.00") & ")=" & Format(fKlf1, "###0.00"), True, False)
            Call WriteZWL_U_D("依据规范表5.3.9并做插值可得高度修正系数 β&H& = " & Format(fBetaH, "###0.00"), True, False)
            Call WriteZWL_U_D("扫地杆高度、悬臂长度分布与步距之比的最大值 α = " & Format(fAAG, "###0.00"), True, False)
            Call WriteZWL_U_D("依据规范附录G并对α做插值,可得扫地杆高度与悬臂杆长度修正系数β&a& = " & Format(fBetaA, "###0.00"), True, False)

            Call WriteZWL_U_D("所以，立杆计算长度：", True, False)
            Call WriteZWL_U_D("  l&0& = max(β&H&β&a&μh,h'+2k&0&h&2&)", True, False)
            Call WriteZW_U_D("     = max(" & Format(fBetaH, "###0.00") & "×" & Format(fBetaA, "###0.00") & "×" & Format(fKlf1, "###0.00") & "×" & Format(LzTemp, "###0.00"), False, False)
            Call WriteZWL_U_D("," & Format(fHTop, "###0.00") & "+2×0.7×" & Format(fH2, "###0.00") & ") = " & Format(Lzyl, "###0.00") & " m", True, False)


        End If
        ' Six values are read after either layout: axial force, radius of gyration, area, section
        ' modulus, design strength and the first slenderness.
        Call Input(nFileNum, fAG2)
        Call Input(nFileNum, fAG1)
        Call Input(nFileNum, fAFYV)
        Call Input(nFileNum, fAW1)
        Call Input(nFileNum, fAfa)
        Call Input(nFileNum, Lamda)
        ' This first slenderness check uses l0 equal to the step h.
        WriteZWL_U_D("验算立杆长细比：l&0& = h = " & Format(LzTemp, "###0.00") & "m；", True, False)

        ' Units are converted only for display. h in m ×1000 and i in cm ×10 give millimetres, so
        ' 1.5 m and 1.59 cm print 1500/15.9.
        WriteZWL_U_D("     λ=l&0&/i=" & Format(LzTemp * 1000, "###0") & "/" & Format(fAG1 * 10, "###0.0") & "=" & Format(Lamda, "###0.000"), True, False)

        ' Decided here against 150, unlike the stability checks, which print a stored flag; a λ of
        ' exactly 150 passes.
        If Lamda <= 150 Then
            Call WriteW("     长细比验算 λ < 150,满足要求!", True, True, False)
        Else
            Call WriteW("     长细比验算 λ > 150,,不满足要求，建议减小步距或调整立杆钢管类型!", False, True, True)
            gblnOpt = False
        End If

        mrt.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)

        mrt.InsertLineString("", False)
        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)

        Call SetDefault(False)

        ' The legend prints the values read just above: N in kN, i in cm, A in cm², W in cm³, [f]
        ' in N/mm².
        Call mrt.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fAG2, "###0.00") & "kN", False)
        Call mrt.InsertLineString("", False)
        Call mrt.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        Call mrt.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        Call WriteDownNote("0", False)
        Call mrt.InsertString("/i 查表得到；", False)
        Call mrt.InsertLineString("", False)
        Call mrt.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fAG1, "###0.00"), False)
        Call mrt.InsertLineString("", False)
        Call mrt.InsertString("      A", False)
        Call mrt.InsertString(" —— 立杆净截面面积 (cm", False)
        Call WriteUpNote("2", False)
        Call mrt.InsertString(")； A", False)
        Call mrt.InsertString(" = " & Format(fAFYV, "###0.00"), False)
        Call mrt.InsertLineString("", False)
        Call mrt.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        Call WriteUpNote("3", False)
        Call mrt.InsertString(")；W = " & Format(fAW1, "###0.00"), False)
        Call mrt.InsertLineString("", False)
        Call mrt.InsertString("     ", False)
        Call PowerBmp.InsertLaDing(strPath, 6, False)
        Call mrt.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        Call WriteUpNote("2", False)
        Call mrt.InsertString(")；", False)
        Call mrt.InsertLineString("", False)
        Call mrt.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        Call mrt.InsertString("[f] = " & Format(fAfa, "###0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        Call mrt.InsertString("；", False)
        Call mrt.InsertLineString("", False)

        Call mrt.InsertString("      l", False)
        Call WriteDownNote("0", False)
        Call mrt.InsertString(" —— 计算长度 (m)；", False)
        Call mrt.InsertLineString("", False)
        ' λ and φ are read again for l0 = Lzyl and replace the values used in the h-based check.
        Call Input(nFileNum, Lamda)
        Call Input(nFileNum, FFYI)
        WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(Lzyl, "###0.000") & "m；", True, False)

        WriteZWL_U_D("     λ=l&0&/i=" & Format(Lzyl * 1000, "###0") & "/" & Format(fAG1 * 10, "###0.0") & "=" & Format(Lamda, "###0.000"), True, False)


        WriteZWL_U_D("     查规范附表可得 φ=" & Format(FFYI, "###0.000"), True, False)
        ' From here fAfa holds the computed stress, no longer [f]; the legend above already
        ' printed [f].
        Call Input(nFileNum, fAfa)
        Call Input(nFileNum, YlGuiFanIndex)
        ' N in kN ×1000 gives N and A in cm² ×100 gives mm², so σ = γ·N/(φA) reads in N/mm², with
        ' gfImp_XiShu as the leading factor.
        WriteZWL_U_D("     σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(fAG2 * 1000, "###0") & "/(" & Format(FFYI, "###0.000") & "×" & CStr(fAFYV * 100) & ")=" & Format(fAfa, "###0.000") & "N/mm#2#", True, False)
        ' Pass or fail comes from the stored flag (1 means pass), not from comparing σ here; a
        ' failure clears gblnOpt.
        If YlGuiFanIndex = 1 Then
            Call WriteW("     不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            Call WriteW("     不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
            gblnOpt = False
        End If
        Call SetDefault(False)
        Call mrt.InsertLineString("", False)

        '=========

        If blnWind = 1 Then
            WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", True, False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL5.BMP", 100, 100, True, False)
            Call SetDefault(False)
            WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)", True, False)
            WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", True, False)
            WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " & Format(fAFYV, "###0.00"), True, False)
            WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " & Format(fAW1, "###0.00"), True, False)
            WriteZWL_U_D("      M—— 立杆弯矩设计值；", True, False)
            WriteZWL_U_D("      N'&E&—— 立杆的欧拉临界力，N'&E& = π#2#EA / λ#2#；", True, False)
            WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；", True, False)
            WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fAG1, "###0.00"), True, False)

            ' The values are read as wk, w0, uz, us but printed in the order uz×us×w0 = wk.
            Call Input(nFileNum, fAGkHz)
            Call Input(nFileNum, fakw)
            Call Input(nFileNum, fZKLY)
            Call Input(nFileNum, A162)
            WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " & Format(fZKLY, "###0.000") & "×" & Format(A162, "###0.000") & "×" & Format(fakw, "###0.000"), False, False)
            WriteZWL_U_D("=" & Format(fAGkHz, "###0.000") & "kN/m#2#", True, False)


            ' Mw line: the live-load factor ×0.6 times the stored terms, with the last stored term
            ' printed twice (squared), /10. The result fMw is read.
            Call Input(nFileNum, fMw)
            Call Input(nFileNum, fAFK1)
            Call Input(nFileNum, nyAFK)
            Call Input(nFileNum, fAAW)
            mrt.InsertString("风荷载产生的弯矩 M", False)
            Call WriteDownNote("w", False)
            mrt.InsertString("=" & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(fAFK1, "###0.000") & "×", False)
            mrt.InsertString(Format(nyAFK, "###0.000") & "×", False)
            mrt.InsertString(Format(fAAW, "###0.000") & "×", False)
            mrt.InsertString(Format(fAAW, "###0.000") & "/10=", False)
            mrt.InsertString(Format(fMw, "###0.000") & "kN.m；", False)
            mrt.InsertLineString("", False)

            mrt.InsertString("风荷载设计值产生的立杆段轴力 N", False)
            Call WriteDownNote("wk", False)
            mrt.InsertString("计算公式", False)
            mrt.InsertLineString("", False)
            mrt.InsertString("                 N", False)
            Call WriteDownNote("wk", False)
            mrt.InsertString("=(6n/(n+1)(n+2))*M", False)
            Call WriteDownNote("Tk", False)
            mrt.InsertString("/B", False)
            mrt.InsertLineString("", False)
            mrt.InsertString("其中  M", False)
            Call WriteDownNote("Tk", False)
            mrt.InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
            Call WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)

            mrt.InsertString("      B —— 模板支撑架横向宽度(m)；", False)
            mrt.InsertLineString("", False)
            mrt.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
            mrt.InsertLineString("", False)
            mrt.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
            mrt.InsertLineString("", False)

            ' Overturning moment M_Tk, from five stored values.
            Call Input(nFileNum, fAfa)
            Call Input(nFileNum, fAFK1)
            Call Input(nFileNum, nyAFK)
            Call Input(nFileNum, fAAW)
            Call Input(nFileNum, f4)
            WriteSpace(16, False)
            Call WriteZWL_U_D("M&Tk& = " & Format(fAFK1, "###0.000") & "×" & Format(nyAFK, "###0.0") & "×" & Format(fAAW, "###0.00") & "×(0.5×" & Format(nyAFK, "###0.0") & "+" & Format(f4, "###0.00") & ")=" & Format(fAfa, "###0.000") & "kN.m", True, False)


            ' Nwk coefficient is 6n/((n+1)(n+2)). For n = 4 that is 24/30 = 0.8, which multiplies
            ' the moment over the width. The integer n prints without decimals.
            Call Input(nFileNum, fAfa)
            Call Input(nFileNum, fAFK1)
            Call Input(nFileNum, n)
            Call Input(nFileNum, nyAFK)
            WriteSpace(16, False)
            Call WriteZWL_U_D("N&wk& = 6×" & Format(n, "###0") & "/(" & Format(n, "###0") & "+1)/(" & Format(n, "###0") & "+2)×(" & Format(nyAFK, "###0.000") & "/" & Format(fAFK1, "###0.00") & ")=" & Format(fAfa, "###0.000") & "kN", True, False)
            mrt.InsertString("      N", False)
            Call WriteDownNote("w", False)
            mrt.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            mrt.InsertLineString("", False)
            WriteSpace(16, False)
            ' Combined axial force with wind: dead factor × permanent part + live factor ×
            ' variable part + live factor × 0.6 × wind part, with all parts and the result read
            ' from the file.
            Call Input(nFileNum, FNW)
            Call Input(nFileNum, fAFK1)
            Call Input(nFileNum, nyAFK)
            Call Input(nFileNum, nKmaxf)
            mrt.InsertString("N", False)
            Call WriteDownNote("w", False)

            mrt.InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fAFK1, "###0.000"), False)
            mrt.InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(nyAFK, "###0.000"), False)
            mrt.InsertString("+ " & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(nKmaxf, "###0.000") & "=" & Format(FNW, "###0.000") & "kN", False)
            mrt.InsertLineString("", False)

            Call Input(nFileNum, Lamda)
            Call Input(nFileNum, FFYI)
            WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(Lzyl, "###0.000") & "m；", True, False)

            WriteZWL_U_D("     λ=l&0&/i=" & Format(Lzyl * 1000, "###0") & "/" & Format(fAG1 * 10, "###0.0") & "=" & Format(Lamda, "###0.000"), True, False)

            WriteZWL_U_D("     查规范附表A-1可得 φ=" & Format(FFYI, "###0.000"), True, False)
            ' Euler critical force in kN, also used in the amplification term of the σ line.
            Call Input(nFileNum, fAFANGXN)
            WriteZWL_U_D("立杆的欧拉临界力为：N'&E& = π#2#EA / λ#2# = " & Format(fAFANGXN, "###0.000") & "kN", True, False)
            Call Input(nFileNum, fAfa)
            Call Input(nFileNum, YlGuiFanIndex)
            fNWCal = FNW
            ' Unit scaling for display only. Mw in kN·m ×10⁶ gives N·mm, W in cm³ ×1000 gives mm³,
            ' and forces in kN ×1000 give N, so the printed fractions are consistent in N/mm².
            WriteZWL_U_D("     σ=" & Format(gfImp_XiShu, "###0.0") & "×" & Format(fNWCal * 1000, "###0") & "/(" & Format(FFYI, "###0.000") & "×" & CStr(fAFYV * 100) & ")+" & Format(gfImp_XiShu, "###0.0") & "×" & Format(fMw * 1000 * 1000, "###0") & "/" & Format(fAW1 * 1000, "###0") & "/(1-1.1×" & Format(FFYI, "###0.000") & "×" & Format(fNWCal * 1000, "###0") & "/" & Format(fAFANGXN * 1000, "###0") & ")=" & Format(fAfa, "###0.000") & "N/mm#2#,", True, False)
            If YlGuiFanIndex = 1 Then
                Call WriteW("     考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("     考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)
            Call mrt.InsertLineString("", False)


        Else

            Call Input(nFileNum, fAGkHz)
            Call Input(nFileNum, fakw)
            Call Input(nFileNum, fZKLY)
            Call Input(nFileNum, A162)
            Call Input(nFileNum, fMw)
            Call Input(nFileNum, fAFK1)
            Call Input(nFileNum, nyAFK)
            Call Input(nFileNum, fAAW)
            Call Input(nFileNum, fAfa)
            Call Input(nFileNum, fAFK1)
            Call Input(nFileNum, nyAFK)
            Call Input(nFileNum, fAAW)
            Call Input(nFileNum, f4)
            Call Input(nFileNum, fAfa)
            Call Input(nFileNum, fAFK1)
            Call Input(nFileNum, n)
            Call Input(nFileNum, nyAFK)
            Call Input(nFileNum, FNW)
            Call Input(nFileNum, fAFK1)
            Call Input(nFileNum, nyAFK)
            Call Input(nFileNum, nKmaxf)
            Call Input(nFileNum, Lamda)
            Call Input(nFileNum, FFYI)
            Call Input(nFileNum, fAFANGXN)
            Call Input(nFileNum, fAfa)
            Call Input(nFileNum, YlGuiFanIndex)


        End If
        mrt = Nothing
    End Sub


    '-----WriteSlabWood 次龙骨计算--------
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim Qk As Single, Qk1 As Single, N As Single
        Dim strName As String = ""

        ' The name string comes first in the joist block.
        Input(nFileNum, strName)

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Call mrt.InsertLineString("", False)
        Call mrt.InsertString("龙骨按照均布荷载计算。", False)
        Call mrt.InsertLineString("", False)
        Call SetBlackBold(False)

        Call WriteT3("1.荷载的计算", False)
        Call mrt.InsertLineString("", False)
        Call SetDefault(False)

        ' The shared load block reads its sixteen values before the concentrated force.
        Call WriteLianLoad(nFileNum, strPath)

        Call Input(nFileNum, Qk)
        Call Input(nFileNum, Qk1)
        Call Input(nFileNum, N)
        mrt.InsertString("计算单元内的龙骨集中力为(" & Format(Qk, "###0.000") & "+", False)
        mrt.InsertString(Format(Qk1, "###0.000") & ")×", False)
        mrt.InsertString(Format(N, "###0.000"), False)
        ' This is the only figure in the method computed here. For example, (2.500+1.500)×0.900
        ' prints =3.600kN.
        mrt.InsertString("=" & Format((Qk + Qk1) * N, "###0.000") & "kN", False)
        mrt.InsertLineString("", False)

        mrt = Nothing
        mrt = frmTestMyControl.MyRechTxt1
        Call SetBlackBold(False)
        Call WriteT3("2.龙骨的计算", False)
        Call SetDefault(False)

        ' Joist bending and deflection are written by ComMB_Fun with selector 4, from the next
        ' block of the file.
        Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork,
                 strPath, gfImp_XiShu, bln)

        mrt = Nothing
    End Sub

    '-----WriteSlabGang1 纵向钢管计算--------
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim NQ1k As Single, NQ2K1 As Single, NQk1 As Single
        Dim N As Single, A As Single, f As Single, zzz As Single, fAF22 As Single, nition As Single
        Dim nMark As Integer, fZigFromM As Single
        Dim strName As String = ""


        ' Longitudinal pipe block, starting with a name string, then the section properties read
        ' by ComMB_Fun.WritePlateSect.
        Input(nFileNum, strName)

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Call mrt.InsertLineString("", False)
        Call mrt.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        Call mrt.InsertLineString("", False)
        Call ComMB_Fun.WritePlateSect(nFileNum)

        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
        Call SetDefault(False)
        Call WriteSpace(28, False)
        Call mrt.InsertString("纵向钢管计算简图", False)
        Call mrt.InsertLineString("", False)
        Call WriteT3("1.荷载的计算：", False)
        Call mrt.InsertLineString("", False)
        Call SetDefault(False)
        '--脚手钢管自重
        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, N)
        Call Input(nFileNum, fAF22)
        ' (1) Four values: added term, factor, factor and result, printed as a+b×c=result.
        mrt.InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
        Call mrt.InsertLineString("", False)
        Call WriteSpace(12, False)
        mrt.InsertString("q", False)
        Call WriteDownNote("1", False)
        mrt.InsertString(" =" & Format(NQ1k, "###0.000") & "+", False)
        mrt.InsertString(Format(NQ2K1, "###0.000") & "×", False)
        mrt.InsertString("" & Format(N, "###0.000"), False)
        mrt.InsertString("=" & Format(fAF22, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        mrt.InsertLineString("", False)
        '-模板自重
        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, fAF22)
        ' (2) and (3) each read three values, printed as a×b=result.
        mrt.InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
        Call mrt.InsertLineString("", False)
        Call WriteSpace(12, False)
        mrt.InsertString("q", False)
        Call WriteDownNote("21", False)
        mrt.InsertString(" = " & Format(NQ1k, "###0.000") & "×", False)
        mrt.InsertString(Format(NQ2K1, "###0.000"), False)
        mrt.InsertString("=" & Format(fAF22, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        mrt.InsertLineString("", False)
        mrt.InsertString("(3)施工荷载标准值(kN/m)：", False)
        Call mrt.InsertLineString("", False)
        Call mrt.InsertLineString("", False)
        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, fAF22)
        Call WriteSpace(12, False)
        mrt.InsertString("q", False)
        Call WriteDownNote("22", False)
        mrt.InsertString(" = " & Format(NQ1k, "###0.000") & "×", False)
        mrt.InsertString(Format(NQ2K1, "###0.000"), False)
        mrt.InsertString("=" & Format(fAF22, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        mrt.InsertLineString("", False)
        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, fAF22)
        ' Live-load total from three values, printed as a+b=result.
        mrt.InsertString("经计算得到，活荷载标准值 q", False)
        Call WriteDownNote("2", False)
        mrt.InsertString(" = " & Format(NQ1k, "###0.000") & "+", False)
        mrt.InsertString(Format(NQ2K1, "###0.000"), False)
        mrt.InsertString("=" & Format(fAF22, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        Call WriteT3("2.抗弯强度计算", False)
        mrt.InsertLineString("", False)

        Call SetDefault(False)
        mrt.InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
        mrt.InsertLineString("", False)
        mrt.InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)
        mrt.InsertString("最大弯矩计算公式如下:", False)
        mrt.InsertLineString("", False)
        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
        Call SetDefault(False)
        mrt.InsertLineString("", False)
        mrt.InsertString("最大支座力计算公式如下:", False)
        mrt.InsertLineString("", False)
        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
        Call SetDefault(False)

        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, NQ2K1)
        ' Factored loads: q1 uses the dead factor, and q2 uses the live factor on both variable
        ' terms; the results are read, not computed.
        mrt.InsertString("静荷载 q1 = ", False)
        mrt.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        mrt.InsertString(Format(NQ1k, "###0.000") & "=", False)
        mrt.InsertString(Format(NQ2K1, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, nition)
        mrt.InsertString("活荷载 q2 = ", False)
        mrt.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        mrt.InsertString(Format(NQ1k, "###0.000") & "+", False)
        mrt.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        mrt.InsertString(Format(NQ2K1, "###0.000") & "=", False)
        mrt.InsertString(Format(nition, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, nition)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, fZigFromM)
        mrt.InsertString("最大弯矩 M", False)
        Call WriteDownNote("max", False)
        ' M = (0.10q1 + 0.117q2)l², the three-span coefficients named in the text above; the l
        ' value is printed with a squared mark.
        mrt.InsertString("=(0.10×" & Format(NQ1k, "###0.000") & "+", False)
        mrt.InsertString("0.117×" & Format(nition, "###0.000") & ")×", False)
        mrt.InsertString(Format(NQ2K1, "###0.000"), False)
        Call WriteUpNote("2", False)
        mrt.InsertString("=" & Format(fZigFromM, "###0.000") & "kN.m", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, fZigFromM)

        ' Support force reuses q1, q2 and the span still held from the moment block; only the
        ' result is read fresh.
        mrt.InsertString("最大支座力 N = (1.1×" & Format(NQ1k, "###0.000"), False)
        mrt.InsertString("+1.2×" & Format(nition, "###0.00"), False)
        mrt.InsertString(")×" & Format(NQ2K1, "###0.00"), False)
        mrt.InsertString("=" & Format(fZigFromM, "###0.000") & "kN", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, fZigFromM)
        mrt.InsertString("抗弯计算强度 f", False)
        ' Bending stress printed as M×10⁶/W; the value is read from the file.
        mrt.InsertString("=" & Format(NQ1k, "###0.000") & "×10", False)
        Call WriteUpNote("6", False)
        mrt.InsertString("/" & Format(NQ2K1, "###0.0"), False)
        mrt.InsertString("=" & Format(fZigFromM, "###0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        mrt.InsertLineString("", False)

        ' Stored flag: 1 means the bending stress is within fSteelT_Strength. Any other value
        ' prints the failure and clears gblnOpt.
        Call Input(nFileNum, nMark)
        If nMark = 1 Then
            Call WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            Call WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If

        Call SetDefault(False)
        mrt.InsertLineString("", False)
        Call SetBlackBold(False)
        Call WriteT3("3.挠度计算", False)
        mrt.InsertLineString("", False)
        Call SetDefault(False)
        mrt.InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)
        mrt.InsertString("计算公式如下:", False)
        mrt.InsertLineString("", False)
        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)

        Call SetDefault(False)
        Call Input(nFileNum, NQ1k)
        mrt.InsertString("静荷载 q1 = ", False)
        mrt.InsertString(Format(NQ1k, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, nition)
        mrt.InsertString("活荷载 q2 = ", False)
        mrt.InsertString(Format(NQ1k, "###0.000") & "+", False)
        mrt.InsertString(Format(NQ2K1, "###0.000") & "=", False)
        mrt.InsertString(Format(nition, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, A)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, nition)
        Call Input(nFileNum, N)
        Call Input(nFileNum, fZigFromM)
        mrt.InsertLineString("", False)
        mrt.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        mrt.InsertLineString("", False)
        ' Deflection printed as (0.677q1+0.990q2)l⁴/(100E×10⁵×I), with every factor and the result
        ' read from the file.
        mrt.InsertString("V=(0.677×", False)
        mrt.InsertString(Format(NQ1k, "###0.000") & "+0.990×", False)
        mrt.InsertString(Format(A, "###0.000") & ")×", False)
        mrt.InsertString(Format(NQ2K1, "###0.0"), False)
        Call WriteUpNote("4", False)
        mrt.InsertString("/(100×" & Format(nition, "###0.00") & "×10", False)
        Call WriteUpNote("5", False)
        mrt.InsertString("×" & Format(N, "###0.0") & ")", False)
        mrt.InsertString("=" & Format(fZigFromM, "###0.000") & "mm", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, nMark)
        ' NQ1k now holds the span, quoted in the limit span/150 and 10 mm; the flag is 1 when both
        ' limits are met.
        If nMark = 1 Then
            Call WriteW("纵向钢管的最大挠度小于" & Format(NQ1k, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            Call WriteW("纵向钢管的最大挠度大于" & Format(NQ1k, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If

        mrt.InsertLineString("", False)
        mrt = Nothing
    End Sub

    '-----WriteSlabGang0 纵向钢管计算--------
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim NQ1k As Single, NQ2K1 As Single, NQk1 As Single
        Dim N As Single, A As Single, f As Single, zzz As Single, fAF22 As Single, nition As Single
        Dim nMark As Integer, fAVG As Single
        Dim strName As String = ""


        Input(nFileNum, strName)

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Call mrt.InsertLineString("", False)
        Call mrt.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        Call mrt.InsertLineString("", False)
        ' Same longitudinal-pipe report, but the loads come from WriteLianLoad and the moment,
        ' shear and support force from WriteLianMQ.
        Call ComMB_Fun.WritePlateSect(nFileNum)
        Call WriteT3("1.荷载的计算", False)
        Call mrt.InsertLineString("", False)
        Call SetDefault(False)

        Call WriteLianLoad(nFileNum, strPath)

        mrt = Nothing

        mrt = frmTestMyControl.MyRechTxt1
        Call WriteT3("2.抗弯强度计算", False)
        mrt.InsertLineString("", False)
        Call SetDefault(False)
        ' WriteLianMQ reads nine values, which must come before the bending-stress values below.
        Call WriteLianMQ(nFileNum, strPath)

        '------------跨中弯曲
        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, fAF22)
        mrt.InsertString("抗弯计算强度 f", False)
        mrt.InsertString("=" & Format(NQ1k, "###0.000") & "×10", False)
        Call WriteUpNote("6", False)
        mrt.InsertString("/" & Format(NQ2K1, "###0.0"), False)
        mrt.InsertString("=" & Format(fAF22, "###0.00") & "N/mm", False)
        Call WriteUpNote("2", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, nMark)
        If nMark = 1 Then
            Call WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            Call WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If

        mrt.InsertLineString("", False)
        Call SetDefault(False)
        mrt.InsertLineString("", False)

        Call WriteT3("3.挠度计算", False)
        mrt.InsertLineString("", False)
        Call SetDefault(False)

        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, fAVG)

        Call Input(nFileNum, NQ2K1)
        Call Input(nFileNum, nition)
        Call Input(nFileNum, N)
        Call Input(nFileNum, fAF22)

        mrt.InsertLineString("", False)
        mrt.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        mrt.InsertLineString("", False)
        mrt.InsertString("V=(0.677×", False)
        mrt.InsertString(Format(NQ1k, "###0.000") & "+0.990×", False)
        mrt.InsertString(Format(fAVG, "###0.000") & ")×", False)
        mrt.InsertString(Format(NQ2K1, "###0.0"), False)
        Call WriteUpNote("4", False)
        mrt.InsertString("/(100×" & Format(nition, "###0.00") & "×10", False)
        Call WriteUpNote("5", False)
        mrt.InsertString("×" & Format(N, "###0.0") & ")", False)
        mrt.InsertString("=" & Format(fAF22, "###0.000") & "mm", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NQ1k)
        Call Input(nFileNum, nMark)
        If nMark = 1 Then
            Call WriteW("纵向钢管的最大挠度小于" & Format(NQ1k, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            Call WriteW("纵向钢管的最大挠度大于" & Format(NQ1k, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If

        Call SetDefault(False)
        mrt.InsertLineString("", False)
        mrt = Nothing
    End Sub

    '----------模板面板计算-----------------
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim qQ1k As Single, NG3k As Single, NG1k As Single, NG2k As Single, NQk As Single
        Dim Qk As Single, nition As Single
        Dim strName As String = ""
        Dim mbAlong As Long

        ' Panel block: the name string, then the beam-model flag.
        Input(nFileNum, strName)

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Call mrt.InsertLineString("", False)
        Call Input(nFileNum, mbAlong)
        ' mbAlong 0 selects the three-span continuous model; any other value selects the simply
        ' supported model, and the same flag picks the ComMB_Fun selector below.
        If mbAlong = 0 Then
            mrt.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
        Else
            mrt.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
        End If

        mrt.InsertLineString("", False)
        '--钢筋混凝土
        Call Input(nFileNum, qQ1k)
        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, NQk)
        Call Input(nFileNum, Qk)
        ' Printed as c×t×b + g×b. The file order is b, c, t, g, result, but the text reorders
        ' them.
        mrt.InsertString("静荷载标准值 q1 = " & Format(NG1k, "###0.000"), False)
        mrt.InsertString("×" & Format(NG2k, "###0.000"), False)
        mrt.InsertString("×" & Format(qQ1k, "###0.000"), False)
        mrt.InsertString("+" & Format(NQk, "###0.000"), False)
        mrt.InsertString("×" & Format(qQ1k, "###0.000"), False)
        mrt.InsertString("=" & Format(Qk, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        '---荷载
        Call Input(nFileNum, qQ1k)
        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, Qk)

        ' Live load reads four values and prints the second and first as a product with the stored
        ' result.
        mrt.InsertString("活荷载标准值 q2 = " & Format(NG2k, "###0.000"), False)
        mrt.InsertString("×" & Format(qQ1k, "###0.000"), False)
        mrt.InsertString("=" & Format(Qk, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        ' Selector 7 writes the continuous-beam checks and 18 the simply supported checks, each
        ' reading its own block next.
        If mbAlong = 0 Then
            Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork,
                     strPath, gfImp_XiShu, bln)
        Else
            Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork,
                     strPath, gfImp_XiShu, bln)
        End If
        mrt = Nothing
    End Sub

    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim qQ1k As Single, NG3k As Single, NG1k As Single, NG2k As Single, NQk As Single
        Dim Qk As Single, nition As Single
        Dim strName As String = ""
        Dim mbAlong As Long

        ' Beam-panel variant: the model code comes first. Unlike WriteSlabPlate, no name string is
        ' read.
        Input(nFileNum, mbAlong)

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Call mrt.InsertLineString("", False)
        ' Codes up to 3, 6 and 8 use the multi-span layout: load detail from Write_MB_ProduceA,
        ' then ComMB_Fun selector 5. Code 5 is simply supported (selector 18); every other code is
        ' three-span (selector 7).
        If mbAlong <= 3 Or mbAlong = 6 Or mbAlong = 8 Then
            mrt.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
            mrt.InsertLineString("", False)
            Call Write_MB_ProduceA(nFileNum, strWork)

            Call ComMB_Fun.WriteBookFunction(5, nFileNum, strWork,
                                                     strPath, gfImp_XiShu, bln)
        Else
            If mbAlong = 5 Then
                mrt.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            Else
                mrt.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            End If

            mrt.InsertLineString("", False)

            '---荷载

            Call Input(nFileNum, NG1k)
            Call Input(nFileNum, NG2k)
            Call Input(nFileNum, NQk)
            Call Input(nFileNum, Qk)
            Call Input(nFileNum, nition)
            ' Mode 3 prefixes 0.9×( and mode 5 prefixes n_fXishu×(; the matching close parenthesis
            ' is added after the terms only in those two modes.
            If nMark_GuiFan = 3 Then
                mrt.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(NG2k, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                mrt.InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(NG2k, "###0.000"), False)
            Else
                mrt.InsertString("静荷载标准值 q1 = " & Format(NG2k, "###0.000"), False)
            End If

            mrt.InsertString("×" & Format(NQk, "###0.000"), False)
            mrt.InsertString("×" & Format(NG1k, "###0.000"), False)
            mrt.InsertString("+" & Format(Qk, "###0.000"), False)
            mrt.InsertString("×" & Format(NG1k, "###0.000"), False)

            If nMark_GuiFan = 3 Then
                mrt.InsertString(")=" & Format(nition, "###0.000") & "kN/m", False)
            ElseIf nMark_GuiFan = 5 Then
                mrt.InsertString(")=" & Format(nition, "###0.000") & "kN/m", False)
            Else
                mrt.InsertString("=" & Format(nition, "###0.000") & "kN/m", False)
            End If
            mrt.InsertLineString("", False)

            '---荷载

            Call Input(nFileNum, NG1k)
            Call Input(nFileNum, NG2k)
            Call Input(nFileNum, NQk)
            Call Input(nFileNum, nition)
            ' Here the plain branch opens its own parenthesis, and the closing one below is shared
            ' by all three modes.
            If nMark_GuiFan = 3 Then
                mrt.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(NG2k, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                mrt.InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(NG2k, "###0.000"), False)
            Else
                mrt.InsertString("活荷载标准值 q2 = (" & Format(NG2k, "###0.000"), False)
            End If
            mrt.InsertString("+" & Format(NQk, "###0.000"), False)
            mrt.InsertString(")×" & Format(NG1k, "###0.000"), False)
            mrt.InsertString("=" & Format(nition, "###0.000") & "kN/m", False)
            mrt.InsertLineString("", False)
            If mbAlong = 5 Then
                Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork,
                                                         strPath, gfImp_XiShu, bln)
            Else
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork,
                                                         strPath, gfImp_XiShu, bln)
            End If

        End If

        mrt = Nothing
    End Sub

    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim qQ1k As Single, NG3k As Single, NG1k As Single, NG2k As Single, NQk As Single
        Dim Qk As Single, nition As Single, fZifa As Single
        Dim strName As String = ""
        Dim mbAlong As Long


        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1


        '--钢筋混凝土

        mrt.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        mrt.InsertLineString("", False)
        Call WriteT3("1.荷载的计算：", False)
        mrt.InsertLineString("", False)

        '--钢筋混凝土
        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, NG3k)
        Call Input(nFileNum, Qk)
        mrt.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        mrt.InsertLineString("", False)
        Call WriteSpace(12, False)
        mrt.InsertString("q", False)
        Call WriteDownNote("1", False)
        mrt.InsertString(" = " & Format(NG1k, "###0.000") & "×", False)
        mrt.InsertString(Format(NG2k, "###0.000") & "×", False)
        mrt.InsertString("" & Format(NG3k, "###0.000"), False)
        mrt.InsertString("=" & Format(Qk, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        '----钢筋混凝土
        mrt.InsertLineString("", False)
        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, NG3k)
        Call Input(nFileNum, fZifa)
        Call Input(nFileNum, Qk)
        mrt.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        mrt.InsertLineString("", False)
        Call WriteSpace(12, False)
        mrt.InsertString("q", False)
        Call WriteDownNote("2", False)
        mrt.InsertString(" = " & Format(NG1k, "###0.000") & "×", False)
        ' q2 = a×b×(2c+d)/d. For example, 0.5×1.0×(2×0.6+0.3)/0.3 = 2.5, the stored result.
        mrt.InsertString(Format(NG2k, "###0.000") & "×(2×", False)
        mrt.InsertString(Format(NG3k, "###0.000") & "+", False)
        mrt.InsertString(Format(fZifa, "###0.000") & ")/", False)
        mrt.InsertString(Format(fZifa, "###0.000"), False)
        mrt.InsertString("=" & Format(Qk, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        '---荷载


        mrt.InsertLineString("", False)
        mrt.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, NG3k)
        Call Input(nFileNum, fZifa)
        Call Input(nFileNum, Qk)
        ' Concentrated live load: (a+b)×c×d from four values plus the stored result.
        mrt.InsertString("经计算得到，活荷载标准值 P", False)
        Call WriteDownNote("1", False)
        mrt.InsertString(" = (" & Format(NG1k, "###0.000") & "+", False)
        mrt.InsertString(Format(NG2k, "###0.000") & ")×", False)
        mrt.InsertString(Format(NG3k, "###0.000") & "×", False)
        mrt.InsertString(Format(fZifa, "###0.000"), False)
        mrt.InsertString("=" & Format(Qk, "###0.000") & "kN", False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, NG3k)

        If nMark_GuiFan = 3 Then
            mrt.InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
        ElseIf nMark_GuiFan = 5 Then
            mrt.InsertString("考虑结构重要系数，均布荷载 q =" & Format(n_fXishu, "###0.00") & "×(", False)
        Else
            mrt.InsertString("均布荷载 q = ", False)
        End If
        mrt.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        mrt.InsertString(Format(NG1k, "###0.000") & "+", False)

        mrt.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        ' The closing parenthesis is added only when the prefix above opened one, in modes 3 and
        ' 5.
        If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
            mrt.InsertString(Format(NG2k, "###0.000") & ")=", False)
        Else
            mrt.InsertString(Format(NG2k, "###0.000") & "=", False)
        End If

        mrt.InsertString(Format(NG3k, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)

        ' The concentrated-load line uses the same prefixes but no parentheses, since it has a
        ' single term.
        If nMark_GuiFan = 3 Then
            mrt.InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
        ElseIf nMark_GuiFan = 5 Then
            mrt.InsertString("考虑结构重要系数，集中荷载 P =" & Format(n_fXishu, "###0.00") & "×", False)
        Else
            mrt.InsertString("集中荷载 P = ", False)
        End If
        mrt.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        mrt.InsertString(Format(NG1k, "###0.000") & "=", False)
        mrt.InsertString(Format(NG2k, "###0.000") & "kN", False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)

        mrt = Nothing
    End Sub

    ''' <summary>
    ''' Shared load block of sixteen values: slab weight (4), formwork weight (3), live load (4),
    ''' factored dead (3), factored live (2). The factors are the globals set in WriteBasicValue.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim qQ1k As Single, NG3k As Single, NG1k As Single, NG2k As Single, NQk As Single
        Dim Qk As Single, nition As Single

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        '--钢筋混凝土
        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, NG3k)
        Call Input(nFileNum, Qk)

        mrt.InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
        mrt.InsertLineString("", False)
        Call WriteSpace(12, False)
        mrt.InsertString("q", False)
        Call WriteDownNote("11", False)
        mrt.InsertString(" = " & Format(NG1k, "###0.000") & "×", False)
        mrt.InsertString(Format(NG2k, "###0.000") & "×", False)
        mrt.InsertString("" & Format(NG3k, "###0.000"), False)
        mrt.InsertString("=" & Format(Qk, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        '-模板自重
        mrt.InsertLineString("", False)
        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, Qk)
        mrt.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        mrt.InsertLineString("", False)
        Call WriteSpace(12, False)
        mrt.InsertString("q", False)
        Call WriteDownNote("12", False)
        mrt.InsertString(" = " & Format(NG1k, "###0.000") & "×", False)
        mrt.InsertString(Format(NG2k, "###0.000"), False)
        mrt.InsertString("=" & Format(Qk, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        '---荷载


        mrt.InsertLineString("", False)
        mrt.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, nition)
        Call Input(nFileNum, Qk)
        mrt.InsertString("经计算得到，活荷载标准值 q", False)
        Call WriteDownNote("2", False)
        mrt.InsertString(" = (" & Format(NG1k, "###0.000") & "+", False)
        mrt.InsertString(Format(NG2k, "###0.000") & ")×", False)
        mrt.InsertString(Format(nition, "###0.000"), False)
        mrt.InsertString("=" & Format(Qk, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        '--钢筋混凝土


        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)

        Call Input(nFileNum, Qk)
        ' The dead-load combination prints gfDeadL_XiShu on both terms; the combined value is read
        ' from the file.
        mrt.InsertString("静荷载 q1 = ", False)
        mrt.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        mrt.InsertString(Format(NG1k, "###0.000") & "+", False)
        mrt.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        mrt.InsertString(Format(NG2k, "###0.000") & "=", False)
        mrt.InsertString(Format(Qk, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        '---荷载


        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        mrt.InsertString("活荷载 q2 = ", False)
        mrt.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
        mrt.InsertString(Format(NG1k, "###0.000") & "=", False)
        mrt.InsertString(Format(NG2k, "###0.000") & "kN/m", False)
        mrt.InsertLineString("", False)

        mrt = Nothing
    End Sub

    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim NG3k As Single, NG1k As Single, NG2k As Single
        Dim Qk As Single, nition As Single

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' Moment, shear and support force each take span, load and result, three values per line,
        ' nine in all.
        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, Qk)
        ' M = 0.1ql² is printed with the load first and the span twice.
        mrt.InsertString("最大弯矩 M = 0.1ql", False)
        Call WriteUpNote("2", False)
        mrt.InsertString("=0.1×" & Format(NG2k, "###0.00"), False)
        mrt.InsertString("×" & Format(NG1k, "###0.00"), False)
        mrt.InsertString("×" & Format(NG1k, "###0.00"), False)
        mrt.InsertString("=" & Format(Qk, "###0.000") & "kN.m", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, Qk)
        mrt.InsertString("最大剪力 Q=0.6×", False)
        mrt.InsertString(Format(NG1k, "###0.000") & "×", False)
        mrt.InsertString(Format(NG2k, "###0.000") & "=", False)
        mrt.InsertString(Format(Qk, "###0.000") & "kN", False)
        mrt.InsertLineString("", False)
        Call Input(nFileNum, NG1k)
        Call Input(nFileNum, NG2k)
        Call Input(nFileNum, Qk)
        mrt.InsertString("最大支座力 N=1.1×", False)
        mrt.InsertString(Format(NG1k, "###0.000") & "×", False)
        mrt.InsertString(Format(NG2k, "###0.000") & "=", False)
        mrt.InsertString(Format(Qk, "###0.000") & "kN", False)
        mrt.InsertLineString("", False)

        mrt = Nothing
    End Sub


    ''' <summary>
    ''' The overturning check always reads ten values: seven for the resisting moment, two for the
    ''' overturning moment and the pass flag. With blnWind not equal to 1 it only consumes them and
    ''' prints that the check is not needed.
    ''' </summary>
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim fANG2 As Single, mNG2K As Single, fANG1 As Single, fAGG2 As Single, mNG3K As Single, fAGG1 As Single, fMR As Single
        Dim Kndlg5 As Integer
        Dim strName As String = ""

        Call Input(nFileNum, strName)

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        Call mrt.InsertLineString("依据规范模板支架应进行整体抗倾覆验算。", False)
        Call mrt.InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
        Call WriteS_U_D("        M&T&<M&R&", True, False)
        Call WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
        Call WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)

        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100, True, False)
        Call SetDefault(False)
        mrt.InsertLineString("", False)
        If blnWind = 1 Then
            Call Input(nFileNum, fANG2)
            Call Input(nFileNum, mNG2K)
            Call Input(nFileNum, fANG1)
            Call Input(nFileNum, fAGG2)
            Call Input(nFileNum, mNG3K)
            Call Input(nFileNum, fAGG1)
            Call Input(nFileNum, fMR)

            WriteZWL_U_D("抗倾覆力矩:", True, False)
            ' The first bracket term is computed here as fANG1/mNG2K/fAGG2; for example, 120/6/10
            ' prints 2.000. The rest of the line echoes stored values.
            WriteZWL_U_D("M&R&=" & Format(fANG2, "###0.000") & "#2#×" & Format(mNG2K, "###0.000") & "×(" & Format(fANG1 / mNG2K / fAGG2, "###0.000") & "+" & Format(mNG3K, "###0.000") & ")+2×(" & Format(fAGG1, "###0.000") & "×" & Format(fANG2, "###0.000") & "×" & Format(mNG2K, "###0.000") & ")×" & Format(fANG2, "###0.000") & "/2=" & Format(fMR, "###0.000") & "kN.m", True, False)


            Call Input(nFileNum, fANG2)
            Call Input(nFileNum, mNG2K)
            WriteZWL_U_D("倾覆力矩:", True, False)
            ' The overturning moment is shown as 3×gfImp_XiShu× the stored value, with the result
            ' read from the file.
            WriteZWL_U_D("M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(fANG2, "###0.000") & " = " & Format(mNG2K, "###0.000") & "kN.m", True, False)


            Call Input(nFileNum, Kndlg5)
            ' Flag 1 means M_T < M_R. A failure prints two lines in the other color style and
            ' clears gblnOpt.
            If Kndlg5 = 1 Then
                Call SetRed_Color(False)
                Call WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                Call SetGreen_Color(False)
                Call WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                Call WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
        Else
            Call Input(nFileNum, fANG2)
            Call Input(nFileNum, mNG2K)
            Call Input(nFileNum, fANG1)
            Call Input(nFileNum, fAGG2)
            Call Input(nFileNum, mNG3K)
            Call Input(nFileNum, fAGG1)
            Call Input(nFileNum, fMR)

            Call Input(nFileNum, fANG2)
            Call Input(nFileNum, mNG2K)
            Call Input(nFileNum, Kndlg5)
            WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)

            Call SetDefault(False)

        End If
        mrt = Nothing
    End Sub

    '----------基础承载力计算-----------------
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fAFY As Single, fANF9 As Single, fANG9 As Single, fANG8 As Single
        Dim kndlg7 As Integer
        Dim strName As String = ""

        ' Foundation block: name, pressure p, axial force N, area Ag, fa, kc, fak and the pass
        ' flag, read in that order.
        Input(nFileNum, strName)

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        mrt.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        mrt.InsertLineString("", False)
        mrt.InsertString("                   p ≤ f", False)
        Call WriteDownNote("a", False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, fANG9)
        mrt.InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
        Call WriteUpNote("2", False)
        mrt.InsertString(")，p = N/Ag；p = " & Format(fANG9, "###0.00"), False)

        mrt.InsertLineString("", False)
        Call Input(nFileNum, fANG8)
        mrt.InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(fANG8, "###0.00"), False)
        mrt.InsertLineString("", False)
        ' fAFY is reused: first the base area, later the adjustment factor kc; fANF9 likewise
        ' holds fa and then fak.
        Call Input(nFileNum, fAFY)
        mrt.InsertString("      Ag", False)
        mrt.InsertString(" —— 基础底面面积 (m", False)
        Call WriteUpNote("2", False)
        mrt.InsertString(")；Ag", False)
        mrt.InsertString(" = " & Format(fAFY, "###0.00"), False)
        mrt.InsertLineString("", False)

        Call Input(nFileNum, fANF9)
        mrt.InsertString("     f", False)
        Call WriteDownNote("a", False)
        mrt.InsertString(" —— 地基承载力设计值 (kN/m", False)
        Call WriteUpNote("2", False)
        mrt.InsertString(")；f", False)
        Call WriteDownNote("a", False)
        mrt.InsertString(" = " & Format(fANF9, "###0.00"), False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)
        mrt.InsertString("地基承载力设计值应按下式计算", False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)
        mrt.InsertString("                   f", False)
        Call WriteDownNote("a", False)
        mrt.InsertString(" = k", False)
        Call WriteDownNote("c", False)
        mrt.InsertString(" × f", False)
        Call WriteDownNote("ak", False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)
        Call Input(nFileNum, fAFY)
        mrt.InsertString("其中  k", False)
        Call WriteDownNote("c", False)
        mrt.InsertString(" —— 脚手架地基承载力调整系数；k", False)
        Call WriteDownNote("c", False)
        mrt.InsertString(" = " & Format(fAFY, "###0.00"), False)
        mrt.InsertLineString("", False)
        Call Input(nFileNum, fANF9)
        mrt.InsertString("     f", False)
        Call WriteDownNote("ak", False)
        mrt.InsertString(" —— 地基承载力特征值；f", False)
        Call WriteDownNote("ak", False)
        mrt.InsertString(" = " & Format(fANF9, "###0.00"), False)
        mrt.InsertLineString("", False)

        ' Pass or fail comes from the stored flag; any value other than 1 clears gblnOpt.
        Call Input(nFileNum, kndlg7)
        If kndlg7 = 1 Then
            Call WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            Call WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
            gblnOpt = False
        End If

        mrt.InsertLineString("", False)
        Call SetDefault(False)
        mrt = Nothing
    End Sub

    '----------楼板强度计算-----------------
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fRatio As Single, fV1 As Single, fV2 As Single, fV3 As Single, fV4 As Single, fV5 As Single
        Dim nDays As Integer, nRow As Integer, nCol As Integer, nMark As Integer, nLayers As Integer
        Dim i As Integer, j As Integer
        Dim strName As String = ""

        ' Slab-strength block: general data, then one repeated group per checked layer.
        Input(nFileNum, strName)

        Dim mrt As SGJSnet.MyRechTxt2 = frmTestMyControl.MyRechTxt1

        mrt.InsertLineString("", False)
        Call SetBlackBold(False)
        mrt.InsertString("1.计算楼板强度说明", False)
        mrt.InsertLineString("", False)
        Call SetDefault(False)
        mrt.InsertLineString("", False)
        Call Input(nFileNum, fV5)
        mrt.InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
        mrt.InsertString(Format(fV5, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)
        mrt.InsertLineString("", False)
        Call Input(nFileNum, nMark)
        Call Input(nFileNum, fV1)
        Call Input(nFileNum, fV2)
        mrt.InsertString("宽度范围内配筋" & Format(nMark, "###0") & "级钢筋，", False)
        mrt.InsertString("配筋面积A", False)
        Call WriteDownNote("s", False)
        mrt.InsertString("=" & Format(fV1, "###0.0") & "mm", False)
        Call WriteUpNote("2", False)
        mrt.InsertString("，f", False)
        Call WriteDownNote("y", False)
        mrt.InsertString("=" & Format(fV2, "###0.0") & "N/mm", False)
        Call WriteUpNote("2", False)
        mrt.InsertString("。", False)
        mrt.InsertLineString("", False)
        Call Input(nFileNum, fV1)
        Call Input(nFileNum, fV2)
        Call Input(nFileNum, fV3)
        mrt.InsertString("板的截面尺寸为 b×h=", False)
        mrt.InsertString(Format(fV1, "###0") & "mm×", False)
        mrt.InsertString(Format(fV2, "###0") & "mm，截面有效高度 h", False)
        Call WriteDownNote("0", False)
        mrt.InsertString("=" & Format(fV3, "###0") & "mm。", False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)
        ' Layers are checked at multiples of the casting interval. With 7 days the text lists 7,
        ' 14, 21….
        Call Input(nFileNum, nDays)
        mrt.InsertString("按照楼板每" & Format(nDays, "###0") & "天浇筑一层，所以需要验算", False)
        mrt.InsertString(Format(nDays, "###0") & "天、", False)
        mrt.InsertString(Format(2 * nDays, "###0") & "天、", False)
        mrt.InsertString(Format(3 * nDays, "###0") & "天...的", False)
        mrt.InsertLineString("", False)
        mrt.InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
        mrt.InsertLineString("", False)
        mrt.InsertLineString("", False)
        Call WriteSpace(16, False)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100, True, False)
        Call SetDefault(False)
        ' Layer count from the file. Each pass i reads its own group, and the group size depends
        ' on i and on the slab ratio.
        Call Input(nFileNum, nLayers)
        For i = 1 To nLayers
            Call SetBlackBold(False)
            ' Headings start at 2 because section 1 is the description above.
            mrt.InsertString(Format(i + 1, "###0") & ".计算楼板混凝土", False)
            mrt.InsertString(Format(i * nDays, "###0") & "天的强度是否满足承载力要求", False)
            mrt.InsertLineString("", False)
            Call SetDefault(False)
            mrt.InsertLineString("", False)
            Call Input(nFileNum, fV1)
            Call Input(nFileNum, fV2)
            Call Input(nFileNum, fV3)
            mrt.InsertString("楼板计算长边" & Format(fV1, "###0.00") & "m，", False)
            mrt.InsertString("短边" & Format(fV1, "###0.00"), False)
            mrt.InsertString("×" & Format(fV2, "###0.00"), False)
            mrt.InsertString("=" & Format(fV3, "###0.00") & "m，", False)
            mrt.InsertLineString("", False)
            Call Input(nFileNum, nRow)
            Call Input(nFileNum, nCol)
            mrt.InsertString("楼板计算范围内摆放" & Format(nRow, "#0"), False)
            mrt.InsertString("×" & Format(nCol, "#0") & "排脚手架，", False)
            mrt.InsertString("将其荷载转换为计算宽度内均布荷载。", False)
            mrt.InsertLineString("", False)
            mrt.InsertString("第" & Format(i + 1, "###0") & "层楼板所需承受的荷载为", False)
            mrt.InsertLineString("", False)
            Call Input(nFileNum, fV1)
            Call Input(nFileNum, fV2)
            Call Input(nFileNum, fV3)
            Call Input(nFileNum, fV4)
            Call WriteSpace(12, False)
            ' The first load line always carries the multiplier 1. The line for earlier layers
            ' appears only from i = 2, with i-1 as its multiplier.
            mrt.InsertString("q=" & Format(1, "###0") & "×", False)
            mrt.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
            mrt.InsertString(Format(fV1, "###0.00") & "+", False)
            mrt.InsertString(Format(fV2, "###0.00") & "×", False)
            mrt.InsertString(Format(fV3, "###0.00") & ")+", False)
            mrt.InsertLineString("", False)
            If i > 1 Then
                Call WriteSpace(12, False)
                mrt.InsertString("  " & Format(i - 1, "###0") & "×", False)
                mrt.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                mrt.InsertString(Format(fV1, "###0.00") & "+", False)
                mrt.InsertString(Format(fV2, "###0.00") & "×", False)
                mrt.InsertString(Format(fV4, "###0.00") & ")+", False)
                mrt.InsertLineString("", False)
            End If
            ' Formwork-support weight term: i × dead factor × (weight × rows × columns / two
            ' stored sizes).
            Call Input(nFileNum, fV1)
            Call Input(nFileNum, fV2)
            Call Input(nFileNum, fV3)
            Call WriteSpace(12, False)
            mrt.InsertString("  " & Format(i, "###0") & "×", False)
            mrt.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
            mrt.InsertString(Format(fV1, "###0.00") & "×", False)
            mrt.InsertString(Format(nRow, "###0") & "×", False)
            mrt.InsertString(Format(nCol, "###0") & "/", False)
            mrt.InsertString(Format(fV2, "###0.00") & "/", False)
            mrt.InsertString(Format(fV3, "###0.00") & ")+", False)
            mrt.InsertLineString("", False)
            Call Input(nFileNum, fV1)
            Call Input(nFileNum, fV2)
            Call Input(nFileNum, fV5)
            Call WriteSpace(12, False)
            mrt.InsertString("  ", False)
            mrt.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
            mrt.InsertString(Format(fV2, "###0.00") & " = ", False)
            mrt.InsertString(Format(fV5, "###0.00") & "kN/m", False)
            Call WriteUpNote("2", False)
            mrt.InsertString("", False)
            mrt.InsertLineString("", False)
            Call Input(nFileNum, fV1)
            mrt.InsertString("计算单元板带所承受均布荷载q=", False)
            mrt.InsertString(Format(fV1, "###0.00") & "×", False)
            mrt.InsertString(Format(fV5, "###0.00") & "=", False)
            ' Strip load computed here as width × area load. For example, 1.00×8.50 prints
            ' =8.50kN/m.
            mrt.InsertString(Format(fV5 * fV1, "###0.00") & "kN/m", False)
            mrt.InsertLineString("", False)
            Call Input(nFileNum, fRatio)
            ' A ratio below 0.5 uses the one-way ql²/12 layout with three values; otherwise the
            ' two-way layout with four values. Both branches are driven by the same stored ratio,
            ' so the reads stay aligned.
            If fRatio < 0.5 Then
                mrt.InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                mrt.InsertLineString("", False)
                Call Input(nFileNum, fV1)
                Call Input(nFileNum, fV2)
                Call Input(nFileNum, fV5)
                Call WriteSpace(12, False)
                mrt.InsertString("M", False)
                Call WriteDownNote("max", False)
                mrt.InsertString("=ql", False)
                Call WriteUpNote("2", False)
                mrt.InsertString("/12=" & Format(fV1, "###0.00") & "×", False)
                mrt.InsertString(Format(fV2, "###0.00"), False)
                Call WriteUpNote("2", False)
                mrt.InsertString("/12=" & Format(fV5, "###0.00") & "kN.m", False)
                mrt.InsertLineString("", False)
            Else
                mrt.InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                mrt.InsertLineString("", False)
                Call Input(nFileNum, fV1)
                Call Input(nFileNum, fV2)
                Call Input(nFileNum, fV3)
                Call Input(nFileNum, fV5)
                Call WriteSpace(12, False)
                mrt.InsertString("M", False)
                Call WriteDownNote("max", False)
                mrt.InsertString("=" & Format(fV1, "###0.0000") & "×ql", False)
                Call WriteUpNote("2", False)
                mrt.InsertString("=" & Format(fV1, "###0.0000") & "×", False)
                mrt.InsertString(Format(fV2, "###0.00") & "×", False)
                mrt.InsertString(Format(fV3, "###0.00"), False)
                Call WriteUpNote("2", False)
                mrt.InsertString("=" & Format(fV5, "###0.00") & "kN.m", False)
                mrt.InsertLineString("", False)
            End If
            mrt.InsertLineString("", False)
            Call Input(nFileNum, fV1)
            Call Input(nFileNum, fV2)
            Call WriteSpace(12, False)
            mrt.InsertString("按照混凝土的强度换算", False)
            mrt.InsertLineString("", False)
            ' Concrete strength reached after i×nDays days, as a percentage and as an equivalent
            ' grade.
            mrt.InsertString("得到" & Format(i * nDays, "###0"), False)
            mrt.InsertString("天后混凝土强度达到", False)
            mrt.InsertString(Format(fV2, "###0.00") & "%，C", False)
            Call Input(nFileNum, fV1)
            Call Input(nFileNum, fV2)
            mrt.InsertString(Format(fV1, "###0.0") & "混凝土强度近似等效为C", False)
            mrt.InsertString(Format(fV2, "###0.0") & "。", False)
            mrt.InsertLineString("", False)
            Call Input(nFileNum, fV1)
            mrt.InsertString("混凝土轴心抗压强度设计值为f", False)
            Call WriteDownNote("c", False)
            mrt.InsertString("=" & Format(fV1, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            mrt.InsertLineString("", False)
            mrt.InsertLineString("", False)
            mrt.InsertString("则可以得到矩形截面相对受压区高度：", False)
            mrt.InsertLineString("", False)
            Call WriteSpace(12, False)
            Call PowerBmp.InsertLaDing(strPath, 10, False)
            mrt.InsertString("= A", False)
            Call WriteDownNote("s", False)
            mrt.InsertString("f", False)
            Call WriteDownNote("y", False)
            mrt.InsertString("/bh", False)
            Call WriteDownNote("0", False)
            mrt.InsertString("f", False)
            Call WriteDownNote("c", False)
            mrt.InsertString(" = ", False)
            Call Input(nFileNum, fV1)
            Call Input(nFileNum, fV2)
            mrt.InsertString(Format(fV1, "###0.00") & "×", False)
            mrt.InsertString(Format(fV2, "###0.00") & "/(", False)
            Call Input(nFileNum, fV1)
            Call Input(nFileNum, fV2)
            Call Input(nFileNum, fV3)
            Call Input(nFileNum, fV5)
            mrt.InsertString(Format(fV1, "###0.00") & "×", False)
            mrt.InsertString(Format(fV2, "###0.00") & "×", False)
            mrt.InsertString(Format(fV3, "###0.00") & ")=", False)
            mrt.InsertString(Format(fV5, "###0.00"), False)
            mrt.InsertLineString("", False)
            mrt.InsertLineString("", False)
            Call Input(nFileNum, fV1)
            Call WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
            mrt.InsertLineString("", False)
            Call WriteSpace(12, False)
            mrt.InsertString("", False)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            Call WriteDownNote("s", False)
            mrt.InsertString("=" & Format(fV1, "###0.000"), False)
            mrt.InsertLineString("", False)
            ' Capacity of layer i: αs, b, h0 and fc are printed and the result is read; the 10⁻⁶
            ' turns N·mm into kN·m.
            Call Input(nFileNum, fV1)
            Call Input(nFileNum, fV2)
            Call Input(nFileNum, fV3)
            mrt.InsertLineString("", False)
            mrt.InsertString("此层楼板所能承受的最大弯矩为：", False)
            mrt.InsertLineString("", False)
            Call WriteSpace(12, False)
            mrt.InsertString("M", False)
            Call WriteDownNote(Format(i, "###0"), False)
            mrt.InsertString("=", False)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            Call WriteDownNote("s", False)
            mrt.InsertString("bh", False)
            Call WriteDownNote("0", False)
            Call WriteUpNote("2", False)
            mrt.InsertString("f", False)
            Call WriteDownNote("c", False)
            mrt.InsertString(" = " & Format(fV1, "###0.000") & "×", False)
            mrt.InsertString(Format(fV2, "###0.000") & "×", False)
            mrt.InsertString(Format(fV3, "###0.000"), False)
            Call WriteUpNote("2", False)
            Call Input(nFileNum, fV1)
            Call Input(nFileNum, fV5)
            mrt.InsertString("×" & Format(fV1, "###0.0") & "×10", False)
            Call WriteUpNote("-6", False)
            mrt.InsertString("=" & Format(fV5, "###0.0") & "kN.m", False)
            mrt.InsertLineString("", False)
            mrt.InsertLineString("", False)
            mrt.InsertString("结论：由于", False)
            Call PowerBmp.InsertLaDing(strPath, 9, False)
            mrt.InsertString("M", False)
            Call WriteDownNote("i", False)
            mrt.InsertString(" = ", False)
            ' Reads i moment values and joins them with +. For i = 3 this prints a+b+c, followed
            ' by the stored sum.
            For j = 1 To i
                Call Input(nFileNum, fV1)
                If j <> 1 Then
                    mrt.InsertString("+", False)
                End If
                mrt.InsertString(Format(fV1, "###0.00"), False)
            Next
            Call Input(nFileNum, fV5)
            mrt.InsertString("=" & Format(fV5, "###0.00"), False)
            Call Input(nFileNum, fV1)
            Call Input(nFileNum, nMark)
            ' Flag 0 means the summed capacity is below the demand, so supports below layer i+1
            ' must stay; any other value says they can be removed.
            If nMark = 0 Then
                mrt.InsertString(" < M", False)
                Call WriteDownNote("max", False)
                mrt.InsertString("=" & Format(fV1, "###0.00"), False)
                mrt.InsertLineString("", False)
                mrt.InsertString("所以第" & Format(i * nDays, "###0"), False)
                mrt.InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                mrt.InsertLineString("", False)
                mrt.InsertString("第" & Format(i + 1, "###0"), False)
                mrt.InsertString("层以下的模板支撑必须保存。", False)
                mrt.InsertLineString("", False)
            Else
                mrt.InsertString(" > M", False)
                Call WriteDownNote("max", False)
                mrt.InsertString("=" & Format(fV1, "###0.00"), False)
                mrt.InsertLineString("", False)
                mrt.InsertString("所以第" & Format(i * nDays, "###0"), False)
                mrt.InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                mrt.InsertLineString("", False)
                mrt.InsertString("第" & Format(i + 1, "###0"), False)
                mrt.InsertString("层以下的模板支撑可以拆除。", False)
                mrt.InsertLineString("", False)
            End If
            mrt.InsertLineString("", False)
        Next
        mrt.InsertLineString("", False)
        mrt = Nothing
    End Sub
#End Region

End Class
