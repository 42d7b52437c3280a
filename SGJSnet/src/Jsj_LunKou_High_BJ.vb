' Writes a calculation report for a wheel-coupler floor-slab formwork support frame into the
' rich-text control on frmTestMyControl, taking the computed results from CAL_XXXX.DAT in the work
' folder. WriteJiSuanShu writes the title, then Write_Jing_Book opens the file and passes the same
' file number to each section writer in a fixed order. Each writer takes its fields with Input, so
' the order of reads everywhere must match the order the file was written in. Parameter listings
' come from Data lookups instead of the file. Factors from the first block are kept in class
' fields and globals for later sections, and failing checks clear gblnOpt so the closing pass line
' is skipped.
Option Strict Off
Option Explicit On
Public Class Jsj_LunKou_High_BJ
    Inherits ClsBK
    ''' <summary>
    ''' Inserts the bitmap figures and indexed symbols (InsertLaDing) into the report; every figure
    ''' path is strPath joined directly to a BMP subfolder name, so strPath must already end with a
    ''' path separator.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim yFunc As New Jsj_Function
    ''' <summary>
    ''' Shared writer for the top beam, joist, panel and slab-strength parts; it is given the same
    ''' open file number, so it reads its own share of fields between this class's reads and must
    ''' consume exactly the fields the file holds for that part.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH

    ''' <summary>
    ''' Set from the data file in WriteBasicValue and afterwards only printed, as the multipliers in
    ''' the formula text of WriteSlabLoad, WritePoleStability, WriteSlabGang1 and Write_MB_ProduceA;
    ''' the results shown beside them are read ready-made from the file.
    ''' </summary>
    Dim fDeadL_XiShu As Single '恒荷载系数
    Dim fLiveL_XiShu As Single '活荷载系数
    Dim bln As Boolean
    ''' <summary>
    ''' Holds Val of the wind setting; only the value 1 makes WritePoleStability and
    ''' WriteFrameStability print their wind parts, and any other value, including 0 from
    ''' non-numeric text, takes the branches that read the same fields silently.
    ''' </summary>
    Dim blnWind As Integer
    Dim nMark_SB As Integer '给时报用的标记
    ''' <summary>
    ''' Second field of the data file; copied to gfImp_XiShu for the shared writers, and printed as
    ''' the importance factor in WriteBeamPlate and Write_MB_ProduceA when nMark_GuiFan is 5.
    ''' </summary>
    Dim n_fXishu As Single '荷载分项系数
    ''' <summary>
    ''' Both strengths are read in WriteBasicValue, and only the upright-pole value is passed on,
    ''' into the global fSteelT_Strength that the longitudinal-tube bending checks print as their
    ''' limit.
    ''' </summary>
    Dim fSteelStrLG As Single '立杆钢管设计强度  
    Dim fSteelStrHG As Single '横杆钢管设计强度
    ''' <summary>
    ''' Overwritten by the first field of the data file in Write_Jing_Book, so the initial 0 remains
    ''' only when that method stops early on a missing file.
    ''' </summary>
    Dim nMarkIndex As Integer = 0

    ''' <summary>
    ''' Entry point for one report: title, then the body from the data file, then a pass line only
    ''' if gblnOpt is still True. strPath is the folder with the BMP images and strWork the folder
    ''' with CAL_XXXX.DAT; both are joined to file names without a separator.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        Call JSS_Title()
        Call Write_Jing_Book(strPath, strWork)
        ' This class only ever sets gblnOpt to False, so it must already be True before this call
        ' for the pass line to appear; one failed check anywhere in the sections suppresses it.
        If gblnOpt = True Then
            Call WriteW("轮扣式模板支撑架(BJ)计算满足要求！", True, True, True) '安全要求写时报
        End If
        ' Both helpers are released after the report, so a second WriteJiSuanShu on the same
        ' object would reach PowerBmp or ComMB_Fun as Nothing.
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub

    ''' <summary>
    ''' Writes the level-1 heading and the version banner strTestVersionBookTitle in green, then
    ''' restores the default paragraph style so body text does not inherit the colour.
    ''' </summary>
    Private Sub JSS_Title()
        With frmTestMyControl.MyRechTxt1
            Call WriteT1("轮扣式楼板模板支撑架计算书(BJ)")
            Call SetGreen_Color()
            Call WriteS_U_D((strTestVersionBookTitle), True)
            Call SetDefault()

        End With
    End Sub
    ''' <summary>
    ''' Opens the data file and drives the sections in the order the file is laid out: header
    ''' fields, basic parameters, panel, a pole count, joists, top beam, load values, pole
    ''' stability, then two flags that each gate an optional section. Every writer reads the next
    ''' fields from the same file number, so adding, removing or reordering a section or a single
    ''' read shifts every later value. Section numbers come from nCount, which is advanced after
    ''' each heading.
    ''' </summary>
    Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        '定义变量
        Dim nPole As Integer
        Dim nCount As Integer = 1
        Dim nFileNum As Integer
        ' strWork is concatenated directly to the file name, so it must end with a path separator;
        ' the same name is built again for FileOpen below.
        Dim strWork_F As String = strWork & "CAL_XXXX.DAT" '文件的路径
        '-------------------------------------------------------------
        If Dir(strWork_F, FileAttribute.Normal) = "" Then
            MsgBox("计算数据丢失，请查找！")
            Exit Sub
        End If
        '-------------------------------------------------------------
        nFileNum = FreeFile() '返回系统的空闲文件 
        ' Visual Basic sequential input mode: each Input call below reads the next comma- or
        ' line-delimited field and converts it to the variable's type, so the first two reads must
        ' consume the marker and the factor before any section starts.
        FileOpen(nFileNum, (strWork & "CAL_XXXX.DAT"), OpenMode.Input)
        '-------------------------------------------------------------
        With frmTestMyControl.MyRechTxt1
            '输入数据
            Input(nFileNum, nMarkIndex) '给时报用的标志
            Input(nFileNum, n_fXishu) '施工荷载分项系数

            ' The shared writers receive gfImp_XiShu as an argument and the stability text prints
            ' it as the first factor of σ, so it has to be set here before any section runs.
            gfImp_XiShu = n_fXishu '将工程重要性系数取给主程序中的全局变量
            bln = True
            ' bln is passed unchanged as True to every WriteBookFunction call; nMark_GuiFan = 1
            ' selects the plain formula text in WriteBeamPlate and Write_MB_ProduceA, whose
            ' importance-factor wording is used only for the values 3 and 5.
            nMark_GuiFan = 1
            '--------------------------------------------------
            Call SetHead_2() '设置段首格式
            ' nCount is passed to Change2Num for each heading; after the six fixed headings it
            ' stands at 7, so the foundation section takes number 7 and the slab section 8, or 7
            ' when the foundation section is left out.
            Call .InsertLineString(Change2Num(nCount) & "、参数信息和规范依据")
            nCount = nCount + 1
            Call SetDefault() '恢复缺省段落设置
            ' Must stay first after the header fields: it reads the factors and the pole steel
            ' strength that later sections print from class fields and globals.
            Call WriteBasicValue(nFileNum, strPath, strWork)
            '--------------------------------------------------------------------------
            Call SetHead_2() '设置段首格式
            Call .InsertLineString(Change2Num(nCount) & "、模板面板计算")
            nCount = nCount + 1
            Call SetDefault() '恢复缺省段落设置
            ' Reads the panel's beam-model flag and load values, then hands the rest of the panel
            ' fields to the shared writer for the chosen model.
            Call WriteSlabPlate(nFileNum, strWork, strPath)

            '====================================================================================
            Input(nFileNum, nPole)
            '------------------------------------------------------------------------------------------
            Call SetHead_2() '设置段首格式
            ' The pole count nPole read just above only moves the file past that field; the joist
            ' section begins with the marker string that WriteSlabWood reads.
            Call .InsertLineString(Change2Num(nCount) & "、支撑次龙骨的计算")
            nCount = nCount + 1
            Call SetDefault() '恢复缺省段落设置
            Call WriteSlabWood(nFileNum, strWork, strPath)
            '----------------------------------------------------------------------------
            Call SetHead_2() '设置段首格式
            .InsertLineString(Change2Num(nCount) & "、顶托梁计算")
            nCount = nCount + 1
            Call SetDefault() '恢复缺省段落设置
            '---------
            Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln) '写梁的计算
            '----------------------------------------------------------------------------------   
            Call SetHead_2() '设置段首格式
            Call .InsertLineString(Change2Num(nCount) & "、立杆的稳定性计算荷载标准值")
            nCount = nCount + 1
            Call SetDefault() '恢复缺省段落设置
            ' Reads the marker and 18 load fields; it also prints the factor formula from
            ' fDeadL_XiShu and fLiveL_XiShu set in WriteBasicValue.
            Call WriteSlabLoad(nFileNum, strPath)
            '--------------------------------------------------------------------
            Call SetHead_2() '设置段首格式
            Call .InsertLineString(Change2Num(nCount) & "、立杆的稳定性计算")
            nCount = nCount + 1
            Call SetDefault() '恢复缺省段落设置
            ' When the account check returns True the file is closed and the method returns right
            ' after the stability heading, so stability, foundation and slab sections are left
            ' out; the closing pass line still depends only on gblnOpt.
            If yFuncTestAccount((MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount), strTestVersionBookEnd) = True Then
                FileClose(nFileNum)
                Exit Sub
            End If
            ' Consumes the whole pole-result block, including the wind fields whether or not the
            ' wind part is shown, so the flag read next lands on the right field.
            Call WritePoleStability(nFileNum, 1, strPath)
            '------------------------------------------------------------------------------------
            Dim nMark_Cal_MB As Integer
            ' Each flag is read even when its section is skipped, and a flag other than 1 leaves
            ' out the section without reading any of its fields, so the file may hold that
            ' section's data only when its flag is 1.
            Input(nFileNum, nMark_Cal_MB)
            If nMark_Cal_MB = 1 Then
                Call SetHead_2() '设置段首格式
                Call .InsertLineString(Change2Num(nCount) & "、基础承载力计算")
                nCount = nCount + 1
                Call SetDefault() '恢复缺省段落设置
                Call WriteBaseForce(nFileNum, strPath)
            End If
            '-------------------------------------------------------------------------
            Input(nFileNum, nMark_Cal_MB)
            ' The same variable holds the second flag, which gates the slab-strength section
            ' written by the shared writer's y_WriteSlabQiangDu, not by WriteSlabQiangDu in this
            ' class.
            If nMark_Cal_MB = 1 Then
                Call SetHead_2() '设置段首格式
                Call .InsertLineString("")
                Call .InsertLineString(Change2Num(nCount) & "、楼板强度的计算")
                nCount = nCount + 1
                Call SetDefault() '恢复缺省段落设置
                Call ComMB_Fun.y_WriteSlabQiangDu(1, nFileNum, strPath)
            End If
        End With
        ' Reached only on the normal path: the account exit closes the file itself and the
        ' missing-file exit never opened one.
        FileClose(nFileNum)
    End Sub
    ''' <summary>
    ''' Reads the factor block that follows the header and publishes it to globals, then writes the
    ''' design basis and the parameter listing. Apart from those first five fields, every listed
    ''' value comes from Data lookups by key, so the text reflects the current settings rather than
    ''' the data file, and two figures are inserted from strPath.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim strLine As String = ""
        Dim nType As Integer = 0
        Dim strBlank As String = ""
        ' Leading marker string of the block; its content is not checked, only read to move past
        ' it.
        Input(nFileNum, strLine)
        Input(nFileNum, (fDeadL_XiShu))
        Input(nFileNum, (fLiveL_XiShu))
        Input(nFileNum, (fSteelStrLG)) '立杆的钢管的设计强度
        Input(nFileNum, fSteelStrHG) '纵向钢管的设计强度
        ' Later bending checks print fSteelT_Strength as their limit, and WriteLianLoad and the
        ' slab-strength text print gfDeadL_XiShu and gfLiveL_XiShu, so these copies must be made
        ' before those sections run.
        fSteelT_Strength = fSteelStrLG '立杆的钢管的设计强度
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        With frmTestMyControl.MyRechTxt1

            Call WriteT3("依据规范:")
            Call WriteZWL("《施工脚手架通用规范》GB55023-2022", True)
            Call WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021")
            Call WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068-2018")
            Call WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016")
            Call WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012")
            Call WriteZWL_U_D("《钢结构设计标准》GB50017-2017")
            Call WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010")
            Call WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011")
            Call WriteT3("计算参数:")
            strBlank = "    "
            Call WriteZWL("架体计算参数：", True)
            ' Each value is found with Data.FindValue by key and fetched with Data.getdata, then
            ' inserted as it stands with the unit appended here, so the stored text must already
            ' be in the units written beside it.
            Call WriteZW_U_D(strBlank & "脚手架搭设高度" & Data.getdata(Data.FindValue("BJLKZ脚手架搭设高度")) & "m，")
            Call WriteZW_U_D("纵向宽度" & Data.getdata(Data.FindValue("BJLKZ脚手架纵向宽度")) & "m，")
            Call WriteZWL_U_D("横向宽度" & Data.getdata(Data.FindValue("BJLKZ脚手架横向宽度")) & "m，", True)
            Call WriteZW_U_D(strBlank & "立杆横向间距" & Data.getdata(Data.FindValue("BJLKZ横向间距与排距数值")) & "m，")
            Call WriteZWL_U_D("立杆纵向间距" & Data.getdata(Data.FindValue("BJLKZ立杆纵向间距数值")) & "m，", True)
            Call WriteZW_U_D(strBlank & "脚手架步距" & Data.getdata(Data.FindValue("BJLKZ脚手架步距数值")) & "m，")
            Call WriteZWL_U_D("脚手架顶层步距" & Data.getdata(Data.FindValue("BJLKZ脚手架顶层步距数值")) & "m。", True)
            Call WriteZW_U_D(strBlank & "扫地杆高度" & Data.getdata(Data.FindValue("BJLKZ扫地杆高度")) & "m，")
            Call WriteZWL_U_D("立杆顶端悬臂长度" & Data.getdata(Data.FindValue("BJLKZ悬臂长度")) & "m。", True)
            Call WriteZWL_U_D(strBlank & "顶托梁材料选择为" & Data.getdata(Data.FindValue("BJLKZ顶托内托梁材料选择")) & "，", True)
            Call WriteZW_U_D(strBlank & "次龙骨材料选择为" & Data.getdata(Data.FindValue("BJLKZ次龙骨材料选择")) & "，")
            Call WriteZWL_U_D("次龙骨间隔距离" & Data.getdata(Data.FindValue("BJLKZ次龙骨间隔距离")) & "mm，", True)

            Call WriteZWL_U_D(strBlank & "面板计算宽度" & Data.getdata(Data.FindValue("BJLKZ面板计算宽度")) & "m。", True)
            Call WriteZW_U_D(strBlank & "立杆钢管选择：" & "φ" & Data.getdata(Data.FindValue("BJLKZ立杆钢管直径")) & "×" & Data.getdata(Data.FindValue("BJLKZ立杆钢管壁厚")) & "mm,")
            Call WriteZWL_U_D("立杆钢管材质选用" & Data.getdata(Data.FindValue("BJLKZ立杆钢管材质数值")) & "，", True)
            Call WriteZW_U_D(strBlank & "水平杆钢管选择：" & "φ" & Data.getdata(Data.FindValue("BJLKZ水平杆钢管直径")) & "×" & Data.getdata(Data.FindValue("BJLKZ水平杆钢管壁厚")) & "mm,")
            Call WriteZWL_U_D("水平杆钢管材质选用" & Data.getdata(Data.FindValue("BJLKZ水平杆钢管材质数值")) & "。", True)
            ' Exponents are wrapped as #…# (D#4#, m#2#) and elsewhere subscripts as &…&, where
            ' other lines build the same marks with WriteUpNote and WriteDownNote; the string goes
            ' to WriteZWL_U_D unchanged.
            Call WriteZWL_U_D(strBlank & "钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True)

            Call WriteZWL("荷载计算参数：", True)
            Call WriteZW_U_D(strBlank & "模板自重" & Data.getdata(Data.FindValue("BJLKZ模板自重")) & "kN/m#2#，")
            Call WriteZWL_U_D("混凝土和钢筋自重" & Data.getdata(Data.FindValue("BJLKZ混凝土和钢筋自重")) & "kN/m#3#，", True)
            Call WriteZWL_U_D(strBlank & "楼板现浇厚度" & Data.getdata(Data.FindValue("BJLKZ楼板现浇厚度")) & "m，", True)
            Call WriteZWL_U_D(strBlank & "施工均布荷载标准值" & Data.getdata(Data.FindValue("BJLKZ施工均布荷载标准值")) & "kN/m#2#。", True)
            Call WriteZW_U_D(strBlank & "钢管强度折减系数为" & Data.getdata(Data.FindValue("BJLKZ钢管强度折减系数")) & "，")
            Call WriteZWL_U_D("结构重要性系数为" & Data.getdata(Data.FindValue("BJLKZ结构重要性系数")) & "。", True)
            Call WriteZW_U_D(strBlank & "面板厚度" & Data.getdata(Data.FindValue("BJLKZ面板厚度")) & "mm，")
            Call WriteZW_U_D("剪切强度" & Data.getdata(Data.FindValue("BJLKZ面板剪切强度")) & "N/mm#2#，")
            Call WriteZW_U_D("抗弯强度" & Data.getdata(Data.FindValue("BJLKZ面板抗弯强度")) & "N/mm#2#，")
            Call WriteZWL_U_D("弹性模量" & Data.getdata(Data.FindValue("BJLKZ面板弹性模量")) & "N/mm#2#。", True)
            ' Val turns the stored setting into a number, so non-numeric text gives 0 and wind
            ' counts as off; the same lookup decides just below whether the wind parameters are
            ' listed.
            blnWind = Val(Data.getdata(Data.FindValue("BJLKZ是否计算风载")))
            If Val(Data.getdata(Data.FindValue("BJLKZ是否计算风载"))) = 1 Then
                Call WriteZW_U_D(strBlank & "基本风压为" & Data.getdata(Data.FindValue("BJLKZ基本风压")) & "kN/m#2#，")
                Call WriteZW_U_D("风荷载体型系数为" & Data.getdata(Data.FindValue("BJLKZ风荷载体型系数")) & "，")
                Call WriteZWL_U_D("风荷载高度变化系数为" & Data.getdata(Data.FindValue("BJLKZ风荷载高度变化系数")) & "。", True)
            End If
            ' The ground and slab-strength parameter blocks are listed only when their own
            ' settings are 1; whether the matching sections appear is decided separately by flags
            ' in the data file read in Write_Jing_Book.
            If Val(Data.getdata(Data.FindValue("BJLKZ支架是否算地基"))) = 1 Then
                Call WriteZWL("地基参数：", True)
                Call WriteZW_U_D(strBlank & "地基承载力特征值为" & Data.getdata(Data.FindValue("BJLKZ支架地基承载力标准值")) & "kN/m#2#，")
                Call WriteZW_U_D("基础底面面积为" & Data.getdata(Data.FindValue("BJLKZ支架基础底面面积")) & "m#2#，")
                Call WriteZWL_U_D("地基承载力调整系数为" & Data.getdata(Data.FindValue("BJLKZ支架脚手架地基承载力调整系数")) & "。", True)
            End If
            If Val(Data.getdata(Data.FindValue("BJLKZ支架是否算楼板"))) = 1 Then '加入楼板强度验算
                Call WriteZWL("楼板强度计算参数：", True)
                ' The stored grade is shown plus one, so a stored 0 prints as grade 1 and a stored
                ' 2 as grade 3.
                Call WriteZWL_U_D(strBlank & "钢筋级别:" & Val(Data.getdata(Data.FindValue("BJLKZ钢筋级别"))) + 1 & "级钢筋", True)
                Call WriteZWL_U_D(strBlank & "楼板的混凝土号:" & Data.getdata(Data.FindValue("BJLKZ楼板的混凝土号")), True)
                Call WriteZWL_U_D(strBlank & "每标准层施工天数:" & Data.getdata(Data.FindValue("BJLKZ每标准层施工天数")) & "天", True)
                Call WriteZWL_U_D(strBlank & "配筋率:" & Data.getdata(Data.FindValue("BJLKZ每平方米楼板截面的钢筋面积")), True)
                Call WriteZWL_U_D(strBlank & "楼板短边与长边比值:" & Data.getdata(Data.FindValue("BJLKZ计算楼板的宽度")), True)
                Call WriteZWL_U_D(strBlank & "计算楼板的厚度:" & Data.getdata(Data.FindValue("BJLKZ计算楼板的厚度")) & "m", True)
                Call WriteZWL_U_D(strBlank & "计算楼板的长边长度:" & Data.getdata(Data.FindValue("BJLKZ计算楼板的跨度")) & "m", True)

                Call WriteZWL_U_D("", True)

            End If
            '---------加入图为模板支架的立面简图
            Call WriteSpace(32)
            ' Each figure sits between a WriteSpace indent and a SetDefault reset so the caption
            ' line after it keeps the default paragraph style.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabPK.BMP", 100, 100)
            Call SetDefault()
            Call WriteZWL("                  图  轮扣式楼板支撑架立面简图", True)
            Call WriteSpace(32)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh2.BMP", 100, 100)
            Call SetDefault()
            Call WriteZWL("                  图  楼板支撑架立杆稳定性荷载计算单元", True)

            '----------------------------------------------------------------------------------------------------------
            Call WriteZWL("", True)
            Call SetDefault()

        End With
    End Sub
    ''' <summary>
    ''' Writes the load standard values for the pole-stability unit. After a marker string it reads
    ''' three fields for tube self-weight, four for formwork, five for the slab, one for the
    ''' dead-load total and five for the live load; every printed result is the file's value, not
    ''' recomputed here.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim a, b, c, d, e As Single
        Dim strLine As String = ""
        Input(nFileNum, strLine) '读入标记
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("")
            Call .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。")
            Call .InsertLineString("")
            Call SetBlackBold()
            Call .InsertString("1.静荷载标准值包括以下内容：")
            Call .InsertLineString("")

            Call .InsertLineString("")
            Call SetDefault()
            Input(nFileNum, a) '立杆 
            Input(nFileNum, b) '长度
            Input(nFileNum, e) '单步重量
            Call .InsertString("(1)脚手架钢管的自重(kN)：")
            Call .InsertLineString("")
            Call WriteSpace(12)
            Call .InsertString("N")
            Call WriteDownNote("G1")
            ' The ###0.000 format always shows three decimals and at least one integer digit: 0.5
            ' prints as 0.500 and 12.3456 as 12.346.
            Call .InsertString(" = " & Format(a, "###0.000") & "×")
            Call .InsertString(Format(b, "###0.000"))
            Call .InsertString("=" & Format(e, "###0.000") & "kN")
            Call .InsertLineString("")

            Input(nFileNum, a)

            Input(nFileNum, b)
            Input(nFileNum, c)
            Input(nFileNum, e)
            Call .InsertString("(2)模板的自重(kN)：")
            Call .InsertLineString("")
            Call WriteSpace(12)
            Call .InsertString("N")
            Call WriteDownNote("G2")
            Call .InsertString(" = " & Format(a, "###0.000") & "×")
            Call .InsertString(Format(b, "###0.000") & "×")
            Call .InsertString(Format(c, "###0.000"))
            Call .InsertString("=" & Format(e, "###0.000") & "kN")
            Call .InsertLineString("")

            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            Input(nFileNum, d)
            Input(nFileNum, e)
            Call .InsertString("(3)钢筋混凝土楼板自重(kN)：")
            Call .InsertLineString("")
            Call WriteSpace(12)
            Call .InsertString("N")
            Call WriteDownNote("G3")
            Call .InsertString(" = " & Format(a, "###0.000") & "×")
            Call .InsertString(Format(b, "###0.000") & "×")
            Call .InsertString(Format(c, "###0.000") & "×")
            Call .InsertString(Format(d, "###0.000"))
            Call .InsertString("=" & Format(e, "###0.000") & "kN")
            Call .InsertLineString("")

            Call .InsertLineString("")
            ' Only the total is read and the sum is written symbolically; nothing here checks that
            ' it equals the three values above.
            Input(nFileNum, e)
            Call .InsertString("经计算得到，静荷载标准值 N")
            Call WriteDownNote("G")
            Call .InsertString(" = (N")
            Call WriteDownNote("G1")
            Call .InsertString("+N")
            Call WriteDownNote("G2")
            Call .InsertString("+N")
            Call WriteDownNote("G3")
            Call .InsertString(") = " & Format(e, "###0.000") & "kN。")
            Call .InsertLineString("")



            Call SetBlackBold()
            Call .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。")
            Call .InsertLineString("")
            Call SetDefault()
            ' Printed as (a+b)×c×d; with a = 2.5, b = 2.0, c = 0.9 and d = 0.9 the product is
            ' 3.645, but the number after = is the fifth field e from the file.
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            Input(nFileNum, d)
            Input(nFileNum, e)
            Call .InsertString("经计算得到，活荷载标准值 N")
            Call WriteDownNote("Q")
            Call .InsertString(" = (" & Format(a, "###0.000") & "+")
            Call .InsertString(Format(b, "###0.000") & ")×")

            Call .InsertString(Format(c, "###0.000") & "×")
            Call .InsertString(Format(d, "###0.000"))
            Call .InsertString("=" & Format(e, "###0.000") & "kN")
            Call .InsertLineString("")

            Call SetBlackBold()
            Call .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式")
            Call .InsertLineString("")
            Call SetDefault()
            ' The design formula is written only symbolically with the factors from
            ' WriteBasicValue; no field is read here, so both factors print as 0.00 if
            ' WriteBasicValue has not run first.
            Call .InsertString("                 N = ")
            Call .InsertString(Format(fDeadL_XiShu, "###0.00") & "N")
            Call WriteDownNote("G")
            Call .InsertString(" + ")
            Call .InsertString(Format(fLiveL_XiShu, "###0.00") & "N")
            Call WriteDownNote("Q")

            Call .InsertLineString("")

        End With
    End Sub
    ''' <summary>
    ''' Writes the upright-pole checks: effective length and cantilever interpolation, a slenderness
    ''' limit, stability without wind and, when blnWind is 1, wind pressure, wind moment, wind axial
    ''' force and stability with wind. Apart from the λ ≤ 180 test, results and pass flags come from
    ''' the file, and each failed check clears gblnOpt. Many variables hold different fields in
    ''' turn, so each read is tied to its position, not its name.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        '定义变量
        Dim lamda, fai As Single
        Dim Area, fi, w, OutSpace, Gd1 As Single
        Dim f, N, Nw, nk, sigma, t As Single
        Dim Phi1, Phi2 As Single
        Dim B_kuan, residual, ck As Single
        Dim LaneGang As Single
        Dim strDustBin As String = "" '扔掉的参数
        Dim N1, Uz, Us, Ulx, Uly, Mw As Single
        Dim nLen, nMark, nWind, a_Len As Integer
        ' Marker string that opens the pole-result block.
        Input(nFileNum, strDustBin)
        If 0 And strDustBin <> "Pole_Result:" Then
            MsgBox("立杆计算结果参数传输出错！")
            Exit Sub
        End If
        With frmTestMyControl.MyRechTxt1
            ' Header group of nine fields: section count, Gd1, w, width, Phi1, Phi2 (printed as
            ' l0), w again, ck (printed as a0) and residual; since w is read twice, the later
            ' field is the one printed as the step height.
            Input(nFileNum, nLen) '区段个数
            Input(nFileNum, Gd1)
            Input(nFileNum, w)
            Input(nFileNum, B_kuan)
            Input(nFileNum, Phi1)
            Input(nFileNum, Phi2)
            Input(nFileNum, w)
            Input(nFileNum, ck)
            Input(nFileNum, residual)
            Call WriteZWL_U_D("立杆计算长度：  l&0& = k&0&μ(h+2a&0&)", True)
            Call WriteZWL_U_D("      k&0& —— 立杆计算长度附加系数，取 1.155", True)
            Call WriteZWL_U_D("      μ —— 立杆计算长度系数，取 1.1", True)
            Call WriteZWL_U_D("      a&0& —— 立杆伸出顶层水平杆长度，按650mm取值；当a&0&=200mm时，取a&0&=650mm时取值", True)
            Call WriteZWL_U_D("               对应承载力的1.2倍；当 200mm<a0<650mm 时，承载力可按线性插入", True)
            ' Only the numbers are formatted: 1.155, 1.1 and 0.65 are fixed in the text, and the
            ' l0 after = is Phi2 from the file.
            Call WriteZWL_U_D("经计算得：l&0& = 1.155×1.1×（" & Format(w, "###0.00") & "+2×0.65）= " & Format((Phi2), "###0.000"), True)
            Call WriteZWL_U_D("根据规范规定：", True)
            Call WriteZWL_U_D("立杆计算长度计算时，a可按0.65m取值，再根据实际a值采用承载力线性插值得到。", True)

            ' The text shows linear interpolation between 1.2 at 0.2 m and 1.0 at 0.65 m; for ck =
            ' 0.45 it gives -0.444×0.25+1.2 ≈ 1.09. residual, printed as the result, later divides
            ' σ, so a value above 1 lowers the stress shown.
            Call WriteZWL_U_D("承载力线性插值系数 k0 = (1.0-1.2)/(0.65-0.2) × (" & Format(ck, "###0.00") & "-0.2) + 1.2 =" & Format(residual, "###0.00"), True)

            Input(nFileNum, N1) '立杆的轴心压力设计值
            Input(nFileNum, fi)
            Input(nFileNum, Area)
            Input(nFileNum, OutSpace)
            Input(nFileNum, f)
            Input(nFileNum, lamda)
            ' The slenderness check uses l0 = h, that is w, while the two stability checks further
            ' down use Phi2.
            Call WriteZWL_U_D("验算立杆长细比：l&0& = h = " & Format(w, "###0.00") & "m；", True)
            ' Units are converted only in the text: w in metres times 1000 gives millimetres and
            ' the radius fi in cm times 10 gives millimetres; w = 1.2 and fi = 1.59 print
            ' 1200/15.9.
            Call WriteZWL_U_D("     λ=l&0&/i=" & Format(w * 1000, "###0") & "/" & Format(fi * 10, "###0.0") & "=" & Format(lamda, "###0.000"), True)
            ' The one limit tested in this class instead of read as a flag: λ up to and including
            ' 180 passes, anything above clears gblnOpt.
            If lamda <= 180 Then
                Call WriteW("     长细比验算 λ < 180,满足要求!", True, True)
            Else
                Call WriteW("     长细比验算 λ > 180,,不满足要求，建议减小步距或调整立杆钢管类型!", False, True, True)
                gblnOpt = False
            End If
            Call WriteZWL_U_D("")
            Call WriteZWL_U_D("不考虑风荷载时，立杆的稳定性计算公式")
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.BMP", 100, 100)
            Call SetDefault()
            Call .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(N1, "###0.00") & "kN")
            Call .InsertLineString("")
            Call .InsertString("     ")
            Call PowerBmp.InsertLaDing(strPath, 5)
            Call .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
            Call WriteDownNote("0")
            Call .InsertString("/i 查表得到；")
            Call .InsertLineString("")
            Call .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fi, "###0.00"))
            Call .InsertLineString("")
            Call .InsertString("      A")
            Call .InsertString(" —— 立杆净截面面积 (cm")
            Call WriteUpNote("2")
            Call .InsertString(")； A")
            Call .InsertString(" = " & Format(Area, "###0.00"))
            Call .InsertLineString("")
            Call .InsertString("      W —— 立杆净截面抵抗矩(cm")
            Call WriteUpNote("3")
            Call .InsertString(")；W = " & Format(OutSpace, "###0.00"))
            Call .InsertLineString("")
            Call .InsertString("     ")
            Call PowerBmp.InsertLaDing(strPath, 6)
            Call .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm")
            Call WriteUpNote("2")
            Call .InsertString(")；")
            Call .InsertLineString("")
            Call .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
            Call .InsertString("[f] = " & Format(f, "###0.00") & "N/mm")
            Call WriteUpNote("2")
            Call .InsertString("；")
            Call .InsertLineString("")
            Call .InsertString("      l")
            Call WriteDownNote("0")
            Call .InsertString(" —— 计算长度 (m)；")
            Call .InsertLineString("")
            ' These overwrite the slenderness value of the l0 = h check with the value for l0 =
            ' Phi2, together with its φ.
            Input(nFileNum, lamda)
            Input(nFileNum, fai)
            Call WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(Phi2, "###0.000") & "m；", True)
            Call WriteZWL_U_D("     λ=l&0&/i=" & Format(Phi2 * 1000, "###0") & "/" & Format(fi * 10, "###0.0") & "=" & Format(lamda, "###0.000"), True)
            Call WriteZWL_U_D("     查规范附表可得 φ=" & Format(fai, "###0.000"), True)
            ' f now holds the computed stress σ, not the strength [f] printed above, and nMark is
            ' the file's pass flag, where 1 passes.
            Input(nFileNum, f)
            Input(nFileNum, nMark)
            Call WriteZWL_U_D("根据承载力线性插值得到:", True)
            ' Area in cm² times 100 gives mm² and N1 in kN times 1000 gives newtons; N1 = 10.5 and
            ' Area = 4.24 print 10500 and 424. Area is concatenated without Format, so it shows in
            ' its default Single text.
            Call WriteZWL_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format((N1) * 1000, "###0") & "/(" & Format(fai, "###0.000") & "×" & Area * 100 & ")/" & Format((residual), "###0.00") & " = " & Format(f, "###0.000") & "N/mm#2#", True)
            If nMark = 1 Then
                Call WriteW("     不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True)
            Else
                Call WriteW("     不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault()
            Call .InsertLineString("")

            ' Both branches read the same 23 fields in the same order; the non-wind branch reads
            ' them silently so the flag read next in Write_Jing_Book lands on the right field.
            If blnWind = 1 Then
                Call WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：")
                Call WriteSpace(16)

                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.BMP", 100, 100)
                Call SetDefault()
                Call WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)")
                Call WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 λ=l&0&/i 查表得到；")
                Call WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " & Format(Area, "###0.00"), True)
                Call WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " & Format(OutSpace, "###0.00"), True)
                Call WriteZWL_U_D("      M—— 立杆弯矩设计值；")
                Call WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；")
                Call WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fi, "###0.00"), True)
                ' t is the wind pressure result, Mw the basic pressure and Uz, Us the two
                ' coefficients printed before it.
                Input(nFileNum, t)
                Input(nFileNum, Mw)
                Input(nFileNum, Uz)
                Input(nFileNum, Us)
                Call WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " & Format(Uz, "###0.000") & "×" & Format(Us, "###0.000") & "×" & Format(Mw, "###0.000"))
                Call WriteZWL_U_D("=" & Format(t, "###0.000") & "kN/m#2#", True)
                Input(nFileNum, Nw) '风荷载产生的弯距
                Input(nFileNum, LaneGang)
                Input(nFileNum, Ulx)
                Input(nFileNum, Uly)
                ' The wind moment is kept in N because Nw is overwritten further down by the wind
                ' axial force, while the combined σ formula still needs the moment.
                N = Nw

                Call .InsertString("风荷载产生的弯矩 M")
                Call WriteDownNote("w")
                ' Printed as live factor×0.6×LaneGang×Ulx×Uly×Uly/10; Uly is written twice to show
                ' its square.
                Call .InsertString("=" & (Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(LaneGang, "###0.000") & "×"))
                Call .InsertString(Format(Ulx, "###0.000") & "×")
                Call .InsertString(Format(Uly, "###0.000") & "×")
                Call .InsertString(Format(Uly, "###0.000") & "/10=")
                Call .InsertString(Format(Nw, "###0.000") & "kN.m；")

                Call .InsertLineString("")
                Call WriteZWL_U_D("风荷载设计值产生的立杆段轴力 N&wk&计算公式")
                Call WriteZWL_U_D("                 N&wk& = n&wa&W&k&l&a&H#2#/2B")
                Call WriteZWL_U_D("其中  B —— 模板支撑架横向宽度(m)；")
                Call WriteZWL_U_D("      n&wa& —— 模板支撑架单元框架纵向跨数；")
                ' Seven fields for the axial wind force; a_Len is an Integer so the span count
                ' prints without decimals, and B_kuan replaces the width read in the header group.
                Input(nFileNum, Nw)
                Input(nFileNum, a_Len)
                Input(nFileNum, Ulx)
                Input(nFileNum, Uly)
                Input(nFileNum, Uz)
                Input(nFileNum, nWind)
                Input(nFileNum, B_kuan) '宽度

                Call WriteSpace(16)
                Call WriteZWL_U_D("N&wk& = " & Format(a_Len, "###0") & "×" & Format(Ulx, "###0.000") & "×" & Format(Uly, "###0.000") & "×" & Format(Uz, "###0.000") & "#2#/(2×" & Format(B_kuan, "###0.000") & ") = " & Format(Nw, "###0.000") & "kN")
                Call .InsertString("      N")
                Call WriteDownNote("w")
                Call .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；")
                Call .InsertLineString("")
                Call WriteSpace(16)

                '--------------------------------------------------------
                Input(nFileNum, N1)
                Input(nFileNum, Ulx)
                Input(nFileNum, Uly)
                Input(nFileNum, sigma)

                Call .InsertString("N")
                Call WriteDownNote("w")
                Call .InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(Ulx, "###0.000"))
                Call .InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(Uly, "###0.000"))
                ' Combined axial load: dead factor×Ulx + live factor×Uly + live factor×0.6×sigma,
                ' where sigma holds a wind axial value rather than a stress; N1 is the file's
                ' total.
                Call .InsertString("+ " & Format(fLiveL_XiShu, "###0.00") & "×0.6×" & Format(sigma, "###0.000") & "=" & Format(N1, "###0.000") & "kN")

                Call .InsertLineString("")
                Input(nFileNum, lamda)
                Input(nFileNum, fai)
                Call WriteZWL_U_D("立杆稳定性验算：l&0&=" & Format(Phi2, "###0.000") & "m；", True)
                Call WriteZWL_U_D("     λ=l&0&/i=" & Format(Phi2 * 1000, "###0") & "/" & Format(fi * 10, "###0.0") & "=" & Format(lamda, "###0.000"), True)
                Call WriteZWL_U_D("     查相关规范附表可得 φ=" & Format(fai, "###0.000"), True)
                Input(nFileNum, f)  '承载力设计值
                Input(nFileNum, nMark)
                nk = N1
                Call WriteZWL_U_D("根据承载力线性插值得到:", True)
                ' Moment term in units: N in kN·m times 10^6 gives N·mm and OutSpace in cm³ times
                ' 1000 gives mm³; N = 0.05 and W = 4.49 show 50000/4490, about 11.1 N/mm². The sum
                ' is divided by residual as in the check without wind.
                Call WriteZWL_U_D("     σ=(" & Format(gfImp_XiShu, "###0.00") & "×" & Format(nk * 1000, "###0") & "/(" & Format(fai, "###0.000") & "×" & Area * 100 & ")+" & Format(gfImp_XiShu, "###0.00") & "×" & Format(N * 1000 * 1000, "###0") & "/" & Format(OutSpace * 1000, "###0") & ")/" & Format((residual), "###0.00") & " = " & Format(f, "###0.000") & "N/mm#2#,", True)
                If nMark = 1 Then
                    Call WriteW("     考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", True, True)
                Else
                    Call WriteW("     考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", False, True, True)
                    gblnOpt = False
                End If
                Call SetDefault()
                Call .InsertLineString("")
            Else
                ' Silent reads in the same order as the wind branch, so the file position after
                ' this method does not depend on blnWind.
                Input(nFileNum, t)
                Input(nFileNum, Mw)
                Input(nFileNum, Uz)
                Input(nFileNum, Us)
                Input(nFileNum, Nw)
                Input(nFileNum, LaneGang)
                Input(nFileNum, Ulx)
                Input(nFileNum, Uly)
                Input(nFileNum, f)
                Input(nFileNum, a_Len)
                Input(nFileNum, Ulx)
                Input(nFileNum, Uly)
                Input(nFileNum, Uz)
                Input(nFileNum, nWind)
                Input(nFileNum, B_kuan)
                Input(nFileNum, N1)
                Input(nFileNum, Ulx)
                Input(nFileNum, Uly)
                Input(nFileNum, sigma)
                Input(nFileNum, lamda)
                Input(nFileNum, fai)
                Input(nFileNum, f) '承载力设计值
                Input(nFileNum, nMark)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Writes the secondary joist section: after a marker string, WriteLianLoad reads its 16 load
    ''' fields, three more give the concentrated force, and shared kind 4 writes and reads the rest.
    ''' </summary>
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim a, b, N As Single
        Dim strLine As String = ""
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("")
            Call .InsertString("龙骨按照均布荷载计算。")
            Call .InsertLineString("")

            '--------------------------------------------------------------
            Call SetBlackBold()
            Call WriteT3("1.荷载的计算") '先写一个3级标题
            Call .InsertLineString("")
            Call SetDefault()
            Call WriteLianLoad(nFileNum, strPath)
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, N)
            Call .InsertString("计算单元内的龙骨集中力为(" & Format(a, "###0.000") & "+")
            Call .InsertString(Format(b, "###0.000") & ")×")
            Call .InsertString(Format(N, "###0.000"))
            ' Here the total is computed in this class as (a+b)×N: a = 1.2, b = 0.8 and N = 0.9
            ' print 1.800 kN.
            Call .InsertString("=" & Format((a + b) * N, "###0.000") & "kN")
            Call .InsertLineString("")

        End With
        With frmTestMyControl.MyRechTxt1
            Call SetBlackBold()
            Call WriteT3("2.龙骨的计算") '先写一个3级标题
            Call SetDefault()
            ' Kind 4 of the shared writer reads the joist calculation fields that follow in the
            ' file.
            Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln) '写小梁的计算
        End With
    End Sub
    ''' <summary>
    ''' Writes a longitudinal tube check as a three-span continuous beam: section properties through
    ''' the shared writer, line loads, bending with moment and support force, then deflection. Pass
    ''' flags come from the file, and a failed bending or deflection flag clears gblnOpt. It reads
    ''' its own marker string first, so it must be called where such a block starts in the file.
    ''' </summary>
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim ql1, ql2, b, l, M, F, E As Single
        Dim nMark As Integer
        Dim strLine As String = ""
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("")
            Call .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
            Call .InsertLineString("")
            Call ComMB_Fun.WritePlateSect(nFileNum)

            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100)
            Call SetDefault()
            Call WriteSpace(28)
            Call .InsertString("纵向钢管计算简图")
            Call .InsertLineString("")
            '=================================================================================================
            Call WriteT3("1.荷载的计算：")
            Call .InsertLineString("")

            Call SetDefault()
            ' q1 is printed as ql1 + ql2×l; the same variables carry each load group in turn, so
            ' only the order of reads matters, not the names.
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, l)
            Input(nFileNum, F)
            Call .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：")
            Call .InsertLineString("")
            Call WriteSpace(12)
            Call .InsertString("q")
            Call WriteDownNote("1")
            Call .InsertString(" =" & Format(ql1, "###0.000") & "+")
            Call .InsertString(Format(ql2, "###0.000") & "×")
            Call .InsertString(Format(l, "###0.000") & "")
            Call .InsertString("=" & Format(F, "###0.000") & "kN/m")
            Call .InsertLineString("")
            Call .InsertLineString("")
            '------------------------------------------------------------------------------------
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, F)
            Call .InsertString("(2)堆放材料的自重线荷载(kN/m)：")
            Call .InsertLineString("")
            Call WriteSpace(12)
            Call .InsertString("q")
            Call WriteDownNote("21")
            Call .InsertString(" = " & Format(ql1, "###0.000") & "×")
            Call .InsertString(Format(ql2, "###0.000"))
            Call .InsertString("=" & Format(F, "###0.000") & "kN/m")
            Call .InsertLineString("")

            Call .InsertLineString("")
            Call .InsertString("(3)施工荷载标准值(kN/m)：")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, F)
            Call WriteSpace(12)
            Call .InsertString("q")
            Call WriteDownNote("22")
            Call .InsertString(" = " & Format(ql1, "###0.000") & "×")
            Call .InsertString(Format(ql2, "###0.000"))
            Call .InsertString("=" & Format(F, "###0.000") & "kN/m")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, F)
            Call .InsertString("经计算得到，活荷载标准值 q")
            Call WriteDownNote("2")
            Call .InsertString(" = " & Format(ql1, "###0.000") & "+")
            Call .InsertString(Format(ql2, "###0.000"))
            Call .InsertString("=" & Format(F, "###0.000") & "kN/m")
            Call .InsertLineString("")

            Call WriteT3("2.抗弯强度计算")
            Call .InsertLineString("")
            Call SetDefault()
            Call .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。")
            Call .InsertLineString("")
            Call .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Call .InsertString("最大弯矩计算公式如下:")
            Call .InsertLineString("")
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100)
            Call SetDefault()
            Call .InsertLineString("")
            Call .InsertString("最大支座力计算公式如下:")
            Call .InsertLineString("")
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100)
            Call SetDefault()
            ' The static design line multiplies the file value by fDeadL_XiShu only in text; F is
            ' the product taken from the file.
            Input(nFileNum, ql1)
            Input(nFileNum, F)
            Call .InsertString("静荷载 q1 = ")

            Call .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
            Call .InsertString(Format(ql1, "###0.000") & "=")
            Call .InsertString(Format(F, "###0.000") & "kN/m")
            Call .InsertLineString("")


            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, l)
            Call .InsertString("活荷载 q2 = ")
            Call .InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
            Call .InsertString(Format(ql1, "###0.000") & "+")
            Call .InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
            Call .InsertString(Format(ql2, "###0.000") & "=")
            Call .InsertString(Format(l, "###0.000") & "kN/m")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Input(nFileNum, ql1)
            Input(nFileNum, l)
            Input(nFileNum, F)
            Input(nFileNum, M)

            Call .InsertString("最大弯矩 M")
            Call WriteDownNote("max")
            ' The coefficients 0.10 and 0.117 are fixed in the text; ql1 is the dead and l the
            ' live design load, and F the span whose square is marked with WriteUpNote.
            Call .InsertString("=(0.10×" & Format(ql1, "###0.000") & "+")
            Call .InsertString("0.117×" & Format(l, "###0.000") & ")×")
            Call .InsertString(Format(F, "###0.000"))
            Call WriteUpNote("2")
            Call .InsertString("=" & Format(M, "###0.000") & "kN.m")
            Call .InsertLineString("")
            Input(nFileNum, M)
            ' M now holds the support force; ql1, l and F keep the values read for the moment
            ' line.
            Call .InsertString("最大支座力 N = (1.1×" & Format(ql1, "###0.000"))
            Call .InsertString("+1.2×" & Format(l, "###0.00"))
            Call .InsertString(")×" & Format(F, "###0.00"))
            Call .InsertString("=" & Format(M, "###0.000") & "kN")
            Call .InsertLineString("")
            Input(nFileNum, ql1)
            Input(nFileNum, F)
            Input(nFileNum, M)
            Call .InsertString("抗弯计算强度 f")
            ' Stress text is moment in kN·m times 10^6 over the section modulus in mm³; 0.5 kN·m
            ' with 4490 gives 111.36 N/mm².
            Call .InsertString("=" & Format(ql1, "###0.000") & "×10")
            Call WriteUpNote("6")
            Call .InsertString("/" & Format(F, "###0.0"))
            Call .InsertString("=" & Format(M, "###0.00") & "N/mm")
            Call WriteUpNote("2")
            Call .InsertLineString("")
            Input(nFileNum, nMark)
            If nMark = 1 Then
                ' The limit shown is the global fSteelT_Strength from WriteBasicValue, while pass
                ' or fail follows only the file's nMark.
                Call WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True)
            Else
                Call WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault()
            Call .InsertLineString("")

            Call SetBlackBold()
            Call WriteT3("3.挠度计算")
            Call .InsertLineString("")
            Call SetDefault()
            Call .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Call .InsertString("计算公式如下:")
            Call .InsertLineString("")
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100)
            Call SetDefault()
            Input(nFileNum, ql1)
            Call .InsertString("静荷载 q1 = ")
            Call .InsertString(Format(ql1, "###0.000") & "kN/m")
            Call .InsertLineString("")

            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, l)
            Call .InsertString("活荷载 q2 = ")
            Call .InsertString(Format(ql1, "###0.000") & "+")
            Call .InsertString(Format(ql2, "###0.000") & "=")
            Call .InsertString(Format(l, "###0.000") & "kN/m")
            Call .InsertLineString("")
            ' Six deflection fields: dead load, live load, span, stiffness value, E and the
            ' result; the text writes the coefficients 0.677 and 0.990 around them.
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, b)
            Input(nFileNum, l)
            Input(nFileNum, E)
            Input(nFileNum, F)
            Call .InsertLineString("")
            Call .InsertString("三跨连续梁均布荷载作用下的最大挠度")
            Call .InsertLineString("")
            Call .InsertString("V=(0.677×")

            Call .InsertString(Format(ql1, "###0.000") & "+0.990×")
            Call .InsertString(Format(ql2, "###0.000") & ")×")
            Call .InsertString(Format(b, "###0.0"))
            Call WriteUpNote("4")
            Call .InsertString("/(100×" & Format(l, "###0.00") & "×10")
            Call WriteUpNote("5")
            Call .InsertString("×" & Format(E, "###0.0") & ")")
            Call .InsertString("=" & Format(F, "###0.000") & "mm")
            Call .InsertLineString("")
            Input(nFileNum, ql1)
            Input(nFileNum, nMark)

            If nMark = 1 Then
                ' ql1 now holds the span printed in the span/150 and 10 mm limit; the decision
                ' itself is the file flag.
                Call WriteW("纵向钢管的最大挠度小于" & Format(ql1, "###0.0") & "/150与10mm,满足要求!", True, True)
            Else
                Call WriteW("纵向钢管的最大挠度大于" & Format(ql1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            Call .InsertLineString("")
        End With
    End Sub
    '-------------------------------------
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Variant of the longitudinal tube check whose loads come from WriteLianLoad and whose
        ' moment, shear and support force come from WriteLianMQ, followed by the same stress and
        ' deflection text as WriteSlabGang1 but with its own order of deflection fields.
        Dim ql1, ql2, l, M, F, C, E As Single
        Dim nMark As Integer
        Dim strLine As String = ""
        Input(nFileNum, strLine)  ' 纵向钢管按照均布荷载下连续梁计算，截面力学参数为
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("")
            Call .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
            Call .InsertLineString("")
            Call ComMB_Fun.WritePlateSect(nFileNum)
            '=================================================================================================
            Call WriteT3("1.荷载的计算")
            Call .InsertLineString("")
            Call SetDefault()
            ' WriteLianLoad reads exactly 16 fields, so the bending group below starts right after
            ' them.
            Call WriteLianLoad(nFileNum, strPath)
        End With
        With frmTestMyControl.MyRechTxt1
            Call WriteT3("2.抗弯强度计算")
            Call .InsertLineString("")
            Call SetDefault()
            ' WriteLianMQ reads nine fields, three each for moment, shear and support force,
            ' before the stress fields.
            Call WriteLianMQ(nFileNum, strPath)
            Input(nFileNum, ql1)
            Input(nFileNum, F)
            Input(nFileNum, M)
            Call .InsertString("抗弯计算强度 f")
            Call .InsertString("=" & Format(ql1, "###0.000") & "×10")
            Call WriteUpNote("6")
            Call .InsertString("/" & Format(F, "###0.0"))
            Call .InsertString("=" & Format(M, "###0.00") & "N/mm")
            Call WriteUpNote("2")
            Call .InsertLineString("")
            Input(nFileNum, nMark)
            If nMark = 1 Then
                Call WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True)
            Else
                Call WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            Call .InsertLineString("")
            Call SetDefault()
            Call .InsertLineString("")
            Call WriteT3("3.挠度计算")
            Call .InsertLineString("")
            Call SetDefault()
            Input(nFileNum, ql1)
            Input(nFileNum, C)
            Input(nFileNum, ql2)
            Input(nFileNum, l)
            Input(nFileNum, E)
            Input(nFileNum, F)
            Call .InsertLineString("")
            Call .InsertString("三跨连续梁均布荷载作用下的最大挠度")
            Call .InsertLineString("")
            Call .InsertString("V=(0.677×")

            Call .InsertString(Format(ql1, "###0.000") & "+0.990×")
            Call .InsertString(Format(C, "###0.000") & ")×")
            Call .InsertString(Format(ql2, "###0.0"))
            Call WriteUpNote("4")
            Call .InsertString("/(100×" & Format(l, "###0.00") & "×10")
            Call WriteUpNote("5")
            Call .InsertString("×" & Format(E, "###0.0") & ")")
            Call .InsertString("=" & Format(F, "###0.000") & "mm")
            Call .InsertLineString("")
            Input(nFileNum, ql1)
            Input(nFileNum, nMark)

            If nMark = 1 Then
                Call WriteW("纵向钢管的最大挠度小于" & Format(ql1, "###0.0") & "/150与10mm,满足要求!", True, True)
            Else
                Call WriteW("纵向钢管的最大挠度大于" & Format(ql1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault()
            Call .InsertLineString("")

        End With

    End Sub
    ''' <summary>
    ''' Writes the panel section: a marker string, a model flag, five dead-load fields and four
    ''' live-load fields, then hands the rest of the panel's fields to the shared writer for the
    ''' chosen model.
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim dd, b, ql1, ql2, ql_MB As Single
        Dim strLine As String = ""
        Input(nFileNum, strLine)
        Dim nMark_Beam_LunKou1 As Long

        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("")
            ' A flag of 0 selects the three-span continuous model and any other value the simply
            ' supported one; the same flag picks shared kind 7 or 18 below, keeping heading text
            ' and calculation in step.
            Input(nFileNum, nMark_Beam_LunKou1)
            If nMark_Beam_LunKou1 = 0 Then '选择计算方式
                Call .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
            Else
                Call .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
            End If
            Call .InsertLineString("")
            ' Five fields for the dead load q1, printed as b×ql1×dd + ql2×dd; ql_MB is the file's
            ' result.
            Input(nFileNum, dd)
            Input(nFileNum, b)
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, ql_MB)
            Call .InsertString("静荷载标准值 q1 = " & Format(b, "###0.000"))
            Call .InsertString("×" & Format(ql1, "###0.000"))
            Call .InsertString("×" & Format(dd, "###0.000"))
            Call .InsertString("+" & Format(ql2, "###0.000"))
            Call .InsertString("×" & Format(dd, "###0.000"))
            Call .InsertString("=" & Format(ql_MB, "###0.000") & "kN/m")
            Call .InsertLineString("")

            ' Four fields for the live load; b is read to keep the file position but is not
            ' printed.
            Input(nFileNum, dd)
            Input(nFileNum, b)
            Input(nFileNum, ql1)
            Input(nFileNum, ql_MB)
            Call .InsertString("活荷载标准值 q2 = " & Format(ql1, "###0.000"))
            Call .InsertString("×" & Format(dd, "###0.000"))

            Call .InsertString("=" & Format(ql_MB, "###0.000") & "kN/m")
            Call .InsertLineString("")


            If nMark_Beam_LunKou1 = 0 Then
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln) '三跨连续梁的计算

            Else
                Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln) '简支梁的计算  
            End If
        End With
    End Sub
    ''' <summary>
    ''' Panel writer for a beam case with more models chosen by a numeric flag read first; the
    ''' fields that follow differ by model, so the flag must match the layout the file was written
    ''' with.
    ''' </summary>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim dd, b, ql1, ql2, ql_MB As Single
        Dim nMark_Beam_LunKou1 As Long
        Input(nFileNum, nMark_Beam_LunKou1) '选择计算方式
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("")

            ' Flags up to 3, and 6 or 8, take the multi-span route: Write_MB_ProduceA writes the
            ' loads and shared kind 5 the rest. Flag 5 selects the simply supported text and kind
            ' 18; 4, 7 and values above 8 select three-span text and kind 7.
            If nMark_Beam_LunKou1 <= 3 Or nMark_Beam_LunKou1 = 6 Or nMark_Beam_LunKou1 = 8 Then '选择计算方式
                Call .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。")
                Call .InsertLineString("")
                Call Write_MB_ProduceA(nFileNum, strWork)
                Call ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            Else
                If nMark_Beam_LunKou1 = 5 Then '选择计算方式
                    Call .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
                Else
                    Call .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
                End If
                Call .InsertLineString("")
                Input(nFileNum, dd)
                Input(nFileNum, b)
                Input(nFileNum, ql1)
                Input(nFileNum, ql2)
                Input(nFileNum, ql_MB)
                ' nMark_GuiFan 3 wraps the sum in 0.9×( … ) and 5 in n_fXishu×( … ); the closing
                ' bracket further down follows the same test, so any other value prints the sum
                ' without brackets.
                If nMark_GuiFan = 3 Then
                    Call .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(b, "###0.000"))
                ElseIf nMark_GuiFan = 5 Then '按新规范GB50009-2012 
                    Call .InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(b, "###0.000"))
                Else
                    Call .InsertString("静荷载标准值 q1 = " & Format(b, "###0.000"))
                End If


                Call .InsertString("×" & Format(ql1, "###0.000"))
                Call .InsertString("×" & Format(dd, "###0.000"))
                Call .InsertString("+" & Format(ql2, "###0.000"))
                Call .InsertString("×" & Format(dd, "###0.000"))
                If nMark_GuiFan = 3 Then
                    Call .InsertString(")=" & Format(ql_MB, "###0.000") & "kN/m")
                ElseIf nMark_GuiFan = 5 Then '按新规范GB50009-2012 
                    Call .InsertString(")=" & Format(ql_MB, "###0.000") & "kN/m")
                Else
                    Call .InsertString("=" & Format(ql_MB, "###0.000") & "kN/m")
                End If
                Call .InsertLineString("")

                Input(nFileNum, dd)
                Input(nFileNum, b)
                Input(nFileNum, ql1)
                Input(nFileNum, ql_MB)
                If nMark_GuiFan = 3 Then
                    Call .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(b, "###0.000"))
                ElseIf nMark_GuiFan = 5 Then '按新规范GB50009-2012 
                    Call .InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(b, "###0.000"))
                Else
                    Call .InsertString("活荷载标准值 q2 = (" & Format(b, "###0.000"))
                End If
                ' The live-load line closes its bracket for every nMark_GuiFan value, because all
                ' three openings above include one.
                Call .InsertString("+" & Format(ql1, "###0.000"))
                Call .InsertString(")×" & Format(dd, "###0.000"))
                Call .InsertString("=" & Format(ql_MB, "###0.000") & "kN/m")
                Call .InsertLineString("")
                If nMark_Beam_LunKou1 = 5 Then
                    Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln) '简支梁的计算  
                Else
                    Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln) '三跨连续梁的计算
                End If

            End If

        End With
    End Sub
    ''' <summary>
    ''' Writes the loads for the multi-span beam panel: concrete line load (4 fields), formwork line
    ''' load (5), live point load (5), design line load (3) and design point load (2). Results are
    ''' the file's values; the factors are printed from the class fields.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim a, b, c, L, N As Single
        With frmTestMyControl.MyRechTxt1
            Call .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。")
            Call .InsertLineString("")
            Call WriteT3("1.荷载的计算：")
            Call .InsertLineString("")
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            Input(nFileNum, N)
            Call .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：")
            Call .InsertLineString("")
            Call WriteSpace(12)
            Call .InsertString("q")
            Call WriteDownNote("1")
            Call .InsertString(" = " & Format(a, "###0.000") & "×")
            Call .InsertString(Format(b, "###0.000") & "×")
            Call .InsertString(Format(c, "###0.000"))
            Call .InsertString("=" & Format(N, "###0.000") & "kN/m")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            Input(nFileNum, L)
            Input(nFileNum, N)
            Call .InsertString("(2)模板的自重线荷载(kN/m)：")
            Call .InsertLineString("")
            Call WriteSpace(12)
            Call .InsertString("q")
            Call WriteDownNote("2")
            Call .InsertString(" = " & Format(a, "###0.000") & "×")
            ' Formwork load text is a×b×(2×c+L)/L; a = 0.5, b = 1.0, c = 0.8 and L = 0.3 give
            ' 0.5×1.9/0.3 ≈ 3.167.
            Call .InsertString(Format(b, "###0.000") & "×(2×")
            Call .InsertString(Format(c, "###0.000") & "+")
            Call .InsertString(Format(L, "###0.000") & ")/")
            Call .InsertString(Format(L, "###0.000"))
            Call .InsertString("=" & Format(N, "###0.000") & "kN/m")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Call .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：")
            Call .InsertLineString("")
            Call .InsertLineString("")
            '===========================================================================================================
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            Input(nFileNum, L)
            Input(nFileNum, N)
            Call .InsertString("经计算得到，活荷载标准值 P")
            Call WriteDownNote("1")
            Call .InsertString(" = (" & Format(a, "###0.000") & "+")
            Call .InsertString(Format(b, "###0.000") & ")×")
            Call .InsertString(Format(c, "###0.000") & "×")
            Call .InsertString(Format(L, "###0.000"))
            Call .InsertString("=" & Format(N, "###0.000") & "kN")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Input(nFileNum, a)
            Input(nFileNum, b)
            Input(nFileNum, c)
            ' Same bracket rule as WriteBeamPlate: 3 adds 0.9×(, 5 adds n_fXishu×(, any other
            ' value no prefix.
            If nMark_GuiFan = 3 Then
                Call .InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(")
            ElseIf nMark_GuiFan = 5 Then '按新规范GB50009-2012 
                Call .InsertString("考虑结构重要系数，均布荷载 q =" & Format(n_fXishu, "###0.00") & "×(")
            Else
                Call .InsertString("均布荷载 q = ")
            End If
            Call .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
            Call .InsertString(Format(a, "###0.000") & "+")
            Call .InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
            ' The closing bracket is added only for 3 or 5, matching the openings above.
            If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then '按新规范GB50009-2012  
                Call .InsertString(Format(b, "###0.000") & ")=")
            Else
                Call .InsertString(Format(b, "###0.000") & "=")
            End If
            Call .InsertString(Format(c, "###0.000") & "kN/m")
            Call .InsertLineString("")


            Input(nFileNum, a)
            Input(nFileNum, b)
            If nMark_GuiFan = 3 Then
                Call .InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×")
            ElseIf nMark_GuiFan = 5 Then '按新规范GB50009-2012 
                Call .InsertString("考虑结构重要系数，集中荷载 P =" & Format(n_fXishu, "###0.00") & "×")
            Else
                Call .InsertString("集中荷载 P = ")
            End If
            Call .InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
            Call .InsertString(Format(a, "###0.000") & "=")
            Call .InsertString(Format(b, "###0.000") & "kN")
            Call .InsertLineString("")
            Call .InsertLineString("")

        End With
    End Sub
    ''' <summary>
    ''' Writes joist line loads and their design values: slab self-weight (4 fields), formwork (3),
    ''' live load (4), design dead load (3) and design live load (2). It prints the global factors
    ''' gfDeadL_XiShu and gfLiveL_XiShu, so WriteBasicValue must have run first.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim ql1, ql2, ql3, N As Single
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, ql3)
            Input(nFileNum, N)
            Call .InsertString("(1)钢筋混凝土板自重(kN/m)：")
            Call .InsertLineString("")
            Call WriteSpace(12)
            Call .InsertString("q")
            Call WriteDownNote("11")
            Call .InsertString(" = " & Format(ql1, "###0.000") & "×")
            Call .InsertString(Format(ql2, "###0.000") & "×")
            Call .InsertString(Format(ql3, "###0.000"))
            Call .InsertString("=" & Format(N, "###0.000") & "kN/m")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, N)
            Call .InsertString("(2)模板的自重线荷载(kN/m)：")
            Call .InsertLineString("")
            Call WriteSpace(12)
            Call .InsertString("q")
            Call WriteDownNote("12")
            Call .InsertString(" = " & Format(ql1, "###0.000") & "×")
            Call .InsertString(Format(ql2, "###0.000"))
            Call .InsertString("=" & Format(N, "###0.000") & "kN/m")
            Call .InsertLineString("")

            Call .InsertLineString("")
            Call .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：")
            Call .InsertLineString("")
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, ql3)
            Input(nFileNum, N)
            Call .InsertString("经计算得到，活荷载标准值 q")
            Call WriteDownNote("2")
            Call .InsertString(" = (" & Format(ql1, "###0.000") & "+")
            Call .InsertString(Format(ql2, "###0.000") & ")×")
            Call .InsertString(Format(ql3, "###0.000"))
            Call .InsertString("=" & Format(N, "###0.000") & "kN/m")
            Call .InsertLineString("")

            ' The design dead load shows both standard parts times the same dead factor; N is the
            ' file's result.
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, N)
            Call .InsertString("静荷载 q1 = ")
            Call .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×")
            Call .InsertString(Format(ql1, "###0.000") & "+")
            Call .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×")
            Call .InsertString(Format(ql2, "###0.000") & "=")
            Call .InsertString(Format(N, "###0.000") & "kN/m")
            Call .InsertLineString("")
            ' Only two fields here: the live standard value and its design result.
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)

            Call .InsertString("活荷载 q2 = ")
            Call .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×")
            Call .InsertString(Format(ql1, "###0.000") & "=")
            Call .InsertString(Format(ql2, "###0.000") & "kN/m")
            Call .InsertLineString("")

        End With
    End Sub
    ''' <summary>
    ''' Prints the three-span beam results: moment 0.1ql², shear 0.6ql and support force 1.1ql, each
    ''' as two inputs and the file's result.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim N, ql1, ql2 As Single

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, N)
            Call .InsertString("最大弯矩 M = 0.1ql")
            Call WriteUpNote("2")
            ' Reads come as span, load, result, while the text prints the load first: ql1 = 0.9
            ' and ql2 = 4.0 show 0.1×4.00×0.90×0.90.
            Call .InsertString("=0.1×" & Format(ql2, "###0.00"))
            Call .InsertString("×" & Format(ql1, "###0.00"))
            Call .InsertString("×" & Format(ql1, "###0.00"))
            Call .InsertString("=" & Format(N, "###0.000") & "kN.m")
            Call .InsertLineString("")

            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, N)
            Call .InsertString("最大剪力 Q=0.6×")
            Call .InsertString(Format(ql1, "###0.000") & "×")
            Call .InsertString(Format(ql2, "###0.000") & "=")
            Call .InsertString(Format(N, "###0.000") & "kN")
            Call .InsertLineString("")

            Input(nFileNum, ql1)
            Input(nFileNum, ql2)
            Input(nFileNum, N)
            Call .InsertString("最大支座力 N=1.1×")
            Call .InsertString(Format(ql1, "###0.000") & "×")
            Call .InsertString(Format(ql2, "###0.000") & "=")
            Call .InsertString(Format(N, "###0.000") & "kN")
            Call .InsertLineString("")
        End With
    End Sub
    ''' <summary>
    ''' Writes the overturning check for the whole frame. Both branches read the same 10 fields
    ''' after the marker string, so the file position afterwards does not depend on the wind
    ''' setting; only with blnWind = 1 are the moments printed and a failure recorded in gblnOpt.
    ''' </summary>
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim L1, N, q1, q2, L2, B, Nw As Single
        Dim nMark As Integer
        Dim strLine As String = ""
        Input(nFileNum, strLine) '读入标记
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("依据规范模板支架应进行整体抗倾覆验算。")
            Call .InsertLineString("支架的抗倾覆验算应满足下式要求：")
            Call WriteS_U_D("        M&T&<M&R&", True)
            Call WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True)
            Call WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True)
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100)
            Call SetDefault()
            Call .InsertLineString("")
            If blnWind = 1 Then
                Input(nFileNum, L1)
                Input(nFileNum, N)
                Input(nFileNum, q1)
                Input(nFileNum, L2)
                Input(nFileNum, B)
                Input(nFileNum, q2)
                Input(nFileNum, Nw)
                Call WriteZWL_U_D("抗倾覆力矩:", True)
                ' The middle term q1/N/L2 is computed here, not read; q1 = 12, N = 4 and L2 = 1.5
                ' print 2.000, while a zero N or L2 yields a non-finite Single rather than an
                ' error.
                Call WriteZWL_U_D("M&R&=" & Format(L1, "###0.000") & "#2#×" & Format(N, "###0.000") & "×(" & Format(q1 / N / L2, "###0.000") & "+" & Format(B, "###0.000") & ")+2×(" & Format(q2, "###0.000") & "×" & Format(L1, "###0.000") & "×" & Format(N, "###0.000") & ")×" & Format(L1, "###0.000") & "/2=" & Format(Nw, "###0.000") & "kN.m", True)
                Input(nFileNum, L1)
                Input(nFileNum, N)
                Call WriteZWL_U_D("倾覆力矩:", True)
                ' The overturning moment is printed as 3 × importance factor × L1, with N the
                ' file's result.
                Call WriteZWL_U_D("M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(L1, "###0.000") & " = " & Format(N, "###0.000") & "kN.m", True)
                Input(nFileNum, nMark)
                ' A flag of 1 means the overturning moment is below the resisting moment.
                If nMark = 1 Then
                    Call SetRed_Color()
                    Call WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True)
                Else
                    Call SetGreen_Color()
                    Call WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    Call WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    gblnOpt = False
                End If
                Call SetDefault()
            Else
                Input(nFileNum, L1)
                Input(nFileNum, N)
                Input(nFileNum, q1)
                Input(nFileNum, L2)
                Input(nFileNum, B)
                Input(nFileNum, q2)
                Input(nFileNum, Nw)
                Input(nFileNum, L1)
                Input(nFileNum, N)
                Input(nFileNum, nMark)
                Call WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True)
                Call SetDefault()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes the foundation bearing check p ≤ fa with fa = kc × fak. Six values are read one at a
    ''' time into Ra in the order p, N, Ag, fa, kc, fak, then the pass flag; each is printed as
    ''' read, so neither p = N/Ag nor fa = kc×fak is recomputed.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim Ra As Single
        Dim nMark As Integer
        Dim strLine As String = ""
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            Call .InsertString("立杆基础底面的平均压力应满足下式的要求")
            Call .InsertLineString("")
            Call .InsertString("                   p ≤ f")
            Call WriteDownNote("a")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Input(nFileNum, Ra)
            Call .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m")
            Call WriteUpNote("2")
            Call .InsertString(")，p = N/Ag；p = " & Format(Ra, "###0.00"))
            Call .InsertLineString("")
            Input(nFileNum, Ra)
            Call .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(Ra, "###0.00"))
            Call .InsertLineString("")
            Input(nFileNum, Ra)
            Call .InsertString("      Ag")
            Call .InsertString(" —— 基础底面面积 (m")
            Call WriteUpNote("2")
            Call .InsertString(")；Ag")
            Call .InsertString(" = " & Format(Ra, "###0.00"))
            Call .InsertLineString("")
            Input(nFileNum, Ra)
            Call .InsertString("     f")
            Call WriteDownNote("a")
            Call .InsertString(" —— 地基承载力设计值 (kN/m")
            Call WriteUpNote("2")
            Call .InsertString(")；f")
            Call WriteDownNote("a")
            Call .InsertString(" = " & Format(Ra, "###0.00"))
            Call .InsertLineString("")
            Call .InsertLineString("")
            Call .InsertString("地基承载力设计值应按下式计算")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Call .InsertString("                   f")
            Call WriteDownNote("a")
            Call .InsertString(" = k")
            Call WriteDownNote("c")
            Call .InsertString(" × f")
            Call WriteDownNote("ak")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Input(nFileNum, Ra)
            Call .InsertString("其中  k")
            Call WriteDownNote("c")
            Call .InsertString(" —— 脚手架地基承载力调整系数；k")
            Call WriteDownNote("c")
            Call .InsertString(" = " & Format(Ra, "###0.00"))
            Call .InsertLineString("")
            Input(nFileNum, Ra)
            Call .InsertString("     f")
            Call WriteDownNote("ak")
            Call .InsertString(" —— 地基承载力特征值；f")
            Call WriteDownNote("ak")
            Call .InsertString(" = " & Format(Ra, "###0.00"))
            Call .InsertLineString("")
            Input(nFileNum, nMark)
            If nMark = 1 Then
                Call WriteW("地基承载力的计算满足要求!", True, True)
            Else
                Call WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If
            Call .InsertLineString("")
            Call SetDefault()
        End With
    End Sub


    ''' <summary>
    ''' Writes a slab strength check repeated for each of nLayer floors: for floor i it shows the
    ''' layered load, the strip moment, the concrete strength reached after i × L_Days days, the
    ''' section capacity, and compares the summed capacities with the demand. All values and the
    ''' decision flag come from the file; the number of fields per layer depends on the moment model
    ''' and on i, so the file must follow the same loop.
    ''' </summary>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim A1, a, L, h, H_Weight, N, b As Single
        Dim L_Days, N1, N2 As Integer
        Dim strLine As String = ""
        Dim nLayer, nMark, i, k As Integer
        Input(nFileNum, strLine) '读入标记
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("")
            Call SetBlackBold()
            Call .InsertString("1.计算楼板强度说明")
            Call .InsertLineString("")
            Call SetDefault()
            Call .InsertLineString("")
            Input(nFileNum, H_Weight)
            Call .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取")
            Call .InsertString(Format(H_Weight, "###0.00") & "m，楼板承受的荷载按照线均布考虑。")
            Call .InsertLineString("")
            '-----------------------------------------------------
            Input(nFileNum, L_Days) '
            Input(nFileNum, a)
            Input(nFileNum, A1)
            ' L_Days first holds the steel grade read just above and is reused for the pour
            ' interval further down.
            Call .InsertString("宽度范围内配筋" & Format(L_Days, "###0") & "级钢筋，")
            Call .InsertString("配筋面积A")
            Call WriteDownNote("s")
            Call .InsertString("=" & Format(a, "###0.0") & "mm")
            Call WriteUpNote("2")
            Call .InsertString("，f")
            Call WriteDownNote("y")
            Call .InsertString("=" & Format((A1), "###0.0") & "N/mm")
            Call WriteUpNote("2")
            Call .InsertString("。")

            Call .InsertLineString("")

            Input(nFileNum, a)
            Input(nFileNum, A1)
            Input(nFileNum, h)
            Call .InsertString("板的截面尺寸为 b×h=")
            Call .InsertString(Format(a, "###0") & "mm×")
            Call .InsertString(Format(A1, "###0") & "mm，截面有效高度 h")
            Call WriteDownNote("0")
            Call .InsertString("=" & Format(h, "###0") & "mm。")
            Call .InsertLineString("")
            Call .InsertLineString("")


            Input(nFileNum, L_Days)
            ' With L_Days = 7 the text lists 7, 14 and 21 days and then an ellipsis, whatever
            ' nLayer is.
            Call .InsertString("按照楼板每" & Format(L_Days, "###0") & "天浇筑一层，所以需要验算")
            Call .InsertString(Format(L_Days, "###0") & "天、")
            Call .InsertString(Format(2 * L_Days, "###0") & "天、")
            Call .InsertString(Format(3 * L_Days, "###0") & "天...的")

            Call .InsertLineString("")
            Call .InsertString("承载能力是否满足荷载要求，其计算简图如下：")
            Call .InsertLineString("")
            Call .InsertLineString("")
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100)
            Call SetDefault()
            Input(nFileNum, nLayer)
            ' nLayer comes from the file; 0 or less writes no layer blocks and reads nothing more.
            ' For nLayer = 3 and L_Days = 7 the headings are 2., 3. and 4. with 7, 14 and 21 days,
            ' because numbering starts at i + 1 after item 1.
            For i = 1 To nLayer
                Call SetBlackBold()
                Call .InsertString(Format(i + 1, "###0") & ".计算楼板混凝土")
                Call .InsertString(Format(i * L_Days, "###0") & "天的强度是否满足承载力要求")
                Call .InsertLineString("")
                Call SetDefault()
                Call .InsertLineString("")
                Input(nFileNum, a)
                Input(nFileNum, A1)
                Input(nFileNum, L)
                Call .InsertString("楼板计算长边" & Format(a, "###0.00") & "m，")
                Call .InsertString("短边" & Format(a, "###0.00"))
                Call .InsertString("×" & Format(A1, "###0.00"))
                Call .InsertString("=" & Format(L, "###0.00") & "m，")
                Call .InsertLineString("")
                Input(nFileNum, N1)
                Input(nFileNum, N2)
                Call .InsertString("楼板计算范围内摆放" & Format(N1, "#0"))
                Call .InsertString("×" & Format(N2, "#0") & "排脚手架，")
                Call .InsertString("将其荷载转换为计算宽度内均布荷载。")
                Call .InsertLineString("")
                Call .InsertString("第" & Format(i + 1, "###0") & "层楼板所需承受的荷载为")
                Call .InsertLineString("")
                Input(nFileNum, a)
                Input(nFileNum, A1)
                Input(nFileNum, L)
                Input(nFileNum, N)
                Call WriteSpace(12)
                Call .InsertString("q=" & Format(1, "###0") & "×")
                Call .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                Call .InsertString(Format(a, "###0.00") & "+")
                Call .InsertString(Format(A1, "###0.00") & "×")
                Call .InsertString(Format(L, "###0.00") & ")+")
                Call .InsertLineString("")
                ' From the second layer on an extra line shows (i − 1) times the dead load using N
                ' from the first load group, so layer 1 prints one line fewer but reads the same
                ' fields.
                If i > 1 Then
                    Call WriteSpace(12)
                    Call .InsertString("  " & Format(i - 1, "###0") & "×")
                    Call .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                    Call .InsertString(Format(a, "###0.00") & "+")
                    Call .InsertString(Format(A1, "###0.00") & "×")
                    Call .InsertString(Format(N, "###0.00") & ")+")
                    Call .InsertLineString("")
                End If
                ' Frame weight term printed as a×N1×N2/A1/L, using the frame counts N1 and N2 read
                ' above for this layer.
                Input(nFileNum, a)
                Input(nFileNum, A1)
                Input(nFileNum, L)
                Call WriteSpace(12)
                Call .InsertString("  " & Format(i, "###0") & "×")
                Call .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                Call .InsertString(Format(a, "###0.00") & "×")
                Call .InsertString(Format(N1, "###0") & "×")
                Call .InsertString(Format(N2, "###0") & "/")
                Call .InsertString(Format(A1, "###0.00") & "/")
                Call .InsertString(Format(L, "###0.00") & ")+")
                Call .InsertLineString("")

                Input(nFileNum, a)
                Input(nFileNum, A1)
                Input(nFileNum, h)
                Call WriteSpace(12)
                Call .InsertString("  ")
                Call .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×")
                Call .InsertString(Format(A1, "###0.00") & " = ")
                Call .InsertString(Format(h, "###0.00") & "kN/m")
                Call WriteUpNote("2")
                Call .InsertString("")
                Call .InsertLineString("")
                Input(nFileNum, a)
                Call .InsertString("计算单元板带所承受均布荷载q=")
                Call .InsertString(Format(a, "###0.00") & "×")
                Call .InsertString(Format(h, "###0.00") & "=")
                ' The strip load is computed here as h × a: h = 10.5 kN/m² and a = 1.0 print 10.50
                ' kN/m.
                Call .InsertString(Format((h * a), "###0.00") & "kN/m")
                Call .InsertLineString("")

                Input(nFileNum, b)
                ' b decides the moment model and how many fields follow: below 0.5 the one-way
                ' strip reads three values, otherwise the two-way plate reads four, so the file
                ' must use the same threshold; b = 0.5 goes to the two-way case.
                If b < 0.5 Then
                    Call .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算")
                    Call .InsertLineString("")
                    Input(nFileNum, a)
                    Input(nFileNum, A1)
                    Input(nFileNum, h)
                    Call WriteSpace(12)
                    Call .InsertString("M")
                    Call WriteDownNote("max")
                    Call .InsertString("=ql")
                    Call WriteUpNote("2")
                    Call .InsertString("/12=" & Format(a, "###0.00") & "×")
                    Call .InsertString(Format(A1, "###0.00"))
                    Call WriteUpNote("2")
                    Call .InsertString("/12=" & Format(h, "###0.00") & "kN.m")
                    Call .InsertLineString("")
                Else
                    Call .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算")
                    Call .InsertLineString("")
                    Input(nFileNum, a)
                    Input(nFileNum, A1)
                    Input(nFileNum, L)
                    Input(nFileNum, h)

                    Call WriteSpace(12)
                    Call .InsertString("M")
                    Call WriteDownNote("max")
                    Call .InsertString("=" & Format(a, "###0.0000") & "×ql")
                    Call WriteUpNote("2")
                    Call .InsertString("=" & Format(a, "###0.0000") & "×")
                    Call .InsertString(Format(A1, "###0.00") & "×")
                    Call .InsertString(Format(L, "###0.00"))
                    Call WriteUpNote("2")
                    Call .InsertString("=" & Format(h, "###0.00") & "kN.m")
                    Call .InsertLineString("")
                End If
                Call .InsertLineString("")
                Input(nFileNum, a)
                Input(nFileNum, A1)
                Call WriteSpace(12)
                Call .InsertString("按照混凝土的强度换算")
                Call .InsertLineString("")
                Call .InsertString("得到" & Format(i * L_Days, "###0"))
                Call .InsertString("天后混凝土强度达到")
                Call .InsertString(Format(A1, "###0.00") & "%，C")
                Input(nFileNum, a)
                Input(nFileNum, A1)
                Call .InsertString(Format(a, "###0.0") & "混凝土强度近似等效为C")
                Call .InsertString(Format(A1, "###0.0") & "。")
                Call .InsertLineString("")
                Input(nFileNum, a)
                Call .InsertString("混凝土轴心抗压强度设计值为f")
                Call WriteDownNote("c")
                Call .InsertString("=" & Format(a, "###0.00") & "N/mm")
                Call WriteUpNote("2")
                Call .InsertLineString("")
                Call .InsertLineString("")
                Call .InsertString("则可以得到矩形截面相对受压区高度：")
                Call .InsertLineString("")
                Call WriteSpace(12)
                Call PowerBmp.InsertLaDing(strPath, 10)
                Call .InsertString("= A")
                Call WriteDownNote("s")
                Call .InsertString("f")
                Call WriteDownNote("y")
                Call .InsertString("/bh")
                Call WriteDownNote("0")
                Call .InsertString("f")
                Call WriteDownNote("c")
                Call .InsertString(" = ")
                ' ξ line: As and fy in the numerator, b, h0 and fc in the denominator, and the
                ' file's ξ printed after =.
                Input(nFileNum, a)
                Input(nFileNum, A1)
                Call .InsertString(Format(a, "###0.00") & "×")
                Call .InsertString(Format(A1, "###0.00") & "/(")
                Input(nFileNum, a)
                Input(nFileNum, A1)
                Input(nFileNum, L)
                Input(nFileNum, h)
                Call .InsertString(Format(a, "###0.00") & "×")
                Call .InsertString(Format(A1, "###0.00") & "×")
                Call .InsertString(Format(L, "###0.00") & ")=")
                Call .InsertString(Format(h, "###0.00"))
                Call .InsertLineString("")
                Call .InsertLineString("")

                Input(nFileNum, a)
                Call WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True)

                Call .InsertLineString("")
                Call WriteSpace(12)
                Call .InsertString("")
                Call PowerBmp.InsertLaDing(strPath, 1)
                Call WriteDownNote("s")
                Call .InsertString("=" & Format(a, "###0.000"))
                Call .InsertLineString("")
                '=====================================================
                Input(nFileNum, a)
                Input(nFileNum, A1)
                Input(nFileNum, L)
                Call .InsertLineString("")
                Call .InsertString("此层楼板所能承受的最大弯矩为：")
                Call .InsertLineString("")
                Call WriteSpace(12)
                Call .InsertString("M")
                Call WriteDownNote(Format(i, "###0"))
                Call .InsertString("=")
                Call PowerBmp.InsertLaDing(strPath, 1)
                Call WriteDownNote("s")
                Call .InsertString("bh")
                Call WriteDownNote("0")
                Call WriteUpNote("2")
                Call .InsertString("f")
                Call WriteDownNote("c")
                Call .InsertString(" = " & Format(a, "###0.000") & "×")
                Call .InsertString(Format(A1, "###0.000") & "×")
                Call .InsertString(Format(L, "###0.000"))
                Call WriteUpNote("2")
                Input(nFileNum, a)
                Input(nFileNum, h)
                Call .InsertString("×" & Format(a, "###0.0") & "×10")
                Call WriteUpNote("-6")
                Call .InsertString("=" & Format(h, "###0.0") & "kN.m")
                Call .InsertLineString("")
                Call .InsertLineString("")
                Call .InsertString("结论：由于")
                Call PowerBmp.InsertLaDing(strPath, 9)
                Call .InsertString("M")
                Call WriteDownNote("i")
                Call .InsertString(" = ")
                ' Reads exactly i capacity values for layer i, joined with +, then their sum;
                ' layer 3 reads three values, e.g. 12.5+12.5+12.5 = 37.50.
                For k = 1 To i
                    Input(nFileNum, a)
                    If k <> 1 Then
                        Call .InsertString("+")
                    End If
                    Call .InsertString(Format(a, "###0.00"))
                Next
                Input(nFileNum, h)
                Call .InsertString("=" & Format(h, "###0.00"))
                Input(nFileNum, a)
                Input(nFileNum, nMark)
                ' Here a flag of 0 means the summed capacity falls short and the supports below
                ' floor i + 1 must stay; any other value means they may be removed. Neither
                ' outcome changes gblnOpt.
                If nMark = 0 Then

                    Call .InsertString(" < M")
                    Call WriteDownNote("max")
                    Call .InsertString("=" & Format(a, "###0.00"))
                    Call .InsertLineString("")
                    Call .InsertString("所以第" & Format(i * L_Days, "###0"))
                    Call .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。")
                    Call .InsertLineString("")
                    Call .InsertString("第" & Format(i + 1, "###0"))
                    Call .InsertString("层以下的模板支撑必须保存。")
                    Call .InsertLineString("")
                Else
                    Call .InsertString(" > M")
                    Call WriteDownNote("max")
                    Call .InsertString("=" & Format(a, "###0.00"))
                    Call .InsertLineString("")
                    Call .InsertString("所以第" & Format(i * L_Days, "###0"))
                    Call .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。")
                    Call .InsertLineString("")
                    Call .InsertString("第" & Format(i + 1, "###0"))
                    Call .InsertString("层以下的模板支撑可以拆除。")
                    Call .InsertLineString("")
                End If

                Call .InsertLineString("")
            Next i
            Call .InsertLineString("")
        End With

    End Sub

End Class
