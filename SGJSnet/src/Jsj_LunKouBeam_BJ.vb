' Produces the calculation report for a wheel-buckle steel-tube beam formwork support frame. It
' reads results in a fixed order from the CAL_XXXX.DAT file in the work folder and writes text,
' formulas and pictures into frmTestMyControl.MyRechTxt1. WriteJiSuanShu is the entry point: it
' writes the title, then Write_Jing_Book opens the file and walks the sections. Write_Jing_Book
' hands the same file number to the private writers and to the AppSlabJH helper, so each one
' consumes its own records in turn and the order of calls must match the file layout.
' WriteBasicValue must run first, because it loads the load factors and steel strength that later
' sections print. Failed checks clear the shared gblnOpt flag, which decides whether the closing
' pass line appears.
Option Strict Off
Option Explicit On

Public Class Jsj_LunKouBeam_BJ
    Inherits ClsBK

    Private NGk, NQk As Double
    ''' <summary>
    ''' Image helper used for every picture and symbol this class inserts. WriteJiSuanShu sets it to
    ''' Nothing at the end, so after that call this instance can no longer insert pictures.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    Private yFunc As New Jsj_Function     '增加自定义函数库 2010.01.20 加
    Private IndexLian As Integer, NumBigPole As Integer
    ''' <summary>
    ''' Shared writer for the standard member checks. It is given the same open file number, so its
    ''' reads interleave with this class's reads, and both must follow the file layout exactly.
    ''' </summary>
    Private ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Dead-load and live-load partial factors read by WriteBasicValue. The design-load formulas in
    ''' later sections print them, so they stay zero until that method has run.
    ''' </summary>
    Private fDeadL_XiShu As Single
    Private fLiveL_XiShu As Single
    ''' <summary>
    ''' Selects the load layout in WriteSlabLoad. Any value other than 1 takes the railing,
    ''' scaffold-board and stacking-load layout.
    ''' </summary>
    Private nMark_SB As Integer
    ''' <summary>
    ''' bln is set True in Write_Jing_Book and passed as the last argument to the plate helper calls
    ''' in WriteBeamPlate. blnWind holds the wind switch as an Integer, and WriteFrameStability runs
    ''' the overturning check only when it equals 1.
    ''' </summary>
    Private bln As Boolean, blnWind As Integer
    ''' <summary>
    ''' Importance factor read as the second record of the data file and copied to gfImp_XiShu,
    ''' which the pole stress and overturning lines print as a multiplier.
    ''' </summary>
    Private n_fXishu As Single
    ''' <summary>
    ''' Low and high steel strengths from the parameter block. The low one becomes fSteelT_Strength,
    ''' the limit quoted in the longitudinal tube bending verdicts.
    ''' </summary>
    Private fSteelStrLG, fSteelStrHG As Single
    ''' <summary>
    ''' First record of the data file; it is read so that the file position is right for the
    ''' importance factor that follows.
    ''' </summary>
    Private nMarkIndex As Integer = 0

    ''' <summary>
    ''' Builds the whole report: the title first, then every section from the data file, then the
    ''' pass line. strPath is the folder that contains the BMP subfolder of formula pictures;
    ''' strWork is the folder holding the data file and the elevation drawing.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)

        '写入计算结果
        If gblnOpt Then
            ' gblnOpt is only read here. Sections clear it when a check fails, so the pass line
            ' appears only if every check that writes to it passed.
            WriteW("轮扣式梁模板钢管支撑架(BJ)计算满足要求！", 1, 1, 1)
        End If

        PowerBmp = Nothing
    End Sub
    '   输出标题信息
    Private Sub JSS_Title()

        With frmTestMyControl.MyRechTxt1
            '   输出标题
            WriteT1("轮扣式梁模板钢管支撑架计算书(BJ)", 0)
            SetGreen_Color()
            ' The version title is written in green, and SetDefault then restores the normal style
            ' so the green does not carry into the section text.
            WriteS_U_D(strTestVersionBookTitle, 1, 0)
            SetDefault()
        End With

    End Sub

    '   MBP.DAT-----------------------------------
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)  '输出所有计算内容
        ' Walks the report sections in the order the data file holds them: parameters, face panel,
        ' secondary joists, top-support beam, then the pole, foundation and slab checks. Each
        ' writer reads only its own records, so reordering calls, or adding or dropping a read
        ' anywhere, shifts every later value.
        Dim nFileNum As Integer ',nType As Byte
        Dim nDot As Integer
        Dim strTemp As String, nType As Integer
        strTemp = ""
        ' nDot is the running section number: each heading uses it and then increments it, so an
        ' omitted optional section leaves no gap. With both optional sections present the slab
        ' heading is the seventh; with the foundation flag at 0 it becomes the sixth.
        nDot = 1


        Dim tPath As String
        ' strWork is joined without a separator, so it must already end with one, as a folder path
        ' ending in a backslash does.
        tPath = strWork & "CAL_XXXX.DAT"
        nFileNum = FreeFile() '
        ' Opened for sequential Input. Every Input call below advances through the file's fields,
        ' so the number of records consumed on each path must match the file's layout.
        FileOpen(nFileNum, tPath, OpenMode.Input, OpenAccess.Default, OpenShare.Default)

        With frmTestMyControl.MyRechTxt1
            ' The first two records are the index and the importance factor. The factor is
            ' published through gfImp_XiShu before any section runs, because the helper calls
            ' receive it and the stress lines print it.
            Input(nFileNum, nMarkIndex)
            Input(nFileNum, n_fXishu)
            gfImp_XiShu = n_fXishu
            ' These defaults are set before any section. The 0.9 importance wording elsewhere
            ' tests nMark_GuiFan = 3, so with 1 the plain wording is written.
            bln = True
            nMark_GuiFan = 1

            SetHead_2()
            .InsertLineString(Change2Num(nDot) + "、参数信息和规范依据")
            nDot = nDot + 1
            SetDefault()
            '参数信息
            WriteBasicValue(nFileNum, strPath, strWork)
            SetHead_2()
            '面板计算
            .InsertLineString(Change2Num(nDot) + "、模板面板计算")
            nDot = nDot + 1
            SetDefault()
            WriteBeamPlate(nFileNum, strWork, strPath)

            '  次龙骨的计算
            Input(nFileNum, nType)
            Input(nFileNum, strTemp)
            SetHead_2()  '设置黑体、三号、加粗
            .InsertLineString(Change2Num(nDot) + "、梁底次龙骨的计算")
            nDot = nDot + 1
            SetDefault()

            If nType = 7 Then
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, True)
            Else
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, True)
            End If

            '   大横杆
            '   the Input has been included in <<DaHengGan>>
            SetHead_2()   '设置黑体、三号、加粗
            .InsertLineString(Change2Num(nDot) + "、梁底顶托梁计算")
            nDot = nDot + 1
            SetDefault()

            ' The top-support beam has no reads of its own here; its records are handed to the
            ' helper with code 1 directly after the heading.
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, True)

            '   立杆的强度\稳定
            SetHead_2()   '设置黑体、三号、加粗
            .InsertLineString(Change2Num(nDot) + "、立杆的稳定性计算")
            nDot = nDot + 1
            SetDefault()

            ' When yFuncTestAccount returns True, the stability, foundation and slab sections are
            ' neither read nor written; only the stability heading remains, and the file is still
            ' closed below.
            If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then

                '   要问是否进计算
                '立杆的稳定性
                WritePoleStability(nFileNum, 2, strPath)

                '   the Input has been included in <<PoleStab>>
                '   基础承载力计算
                Input(nFileNum, nType)
                If nType = 1 Then
                    SetHead_2()   '设置黑体、三号、加粗
                    .InsertLineString(Change2Num(nDot) + "、基础承载力计算")
                    nDot = nDot + 1
                    SetDefault()
                    WriteBaseForce(nFileNum, strPath)
                End If

                '   楼板强度的计算
                Input(nFileNum, nType)
                If nType = 1 Then
                    SetHead_2()   '设置黑体、三号、加粗
                    .InsertLineString("")
                    .InsertLineString(Change2Num(nDot) + "、楼板强度的计算")
                    nDot = nDot + 1
                    SetDefault()

                    ' The slab strength records are consumed by the helper's y_WriteSlabQiangDu,
                    ' called with mode 0 and the same file number.
                    ComMB_Fun.y_WriteSlabQiangDu(0, nFileNum, strPath)
                End If
            End If

        End With

        ' Reached on every path, including the one where the account test skips the later
        ' sections.
        FileClose(nFileNum)

    End Sub

    '   计算公式880
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)

        '   写入基本参数
        Dim strTemp As String, z As Integer
        Dim nFrameType As Integer  '100---横向布置，200--纵向布置，300---沿边布置 
        Dim strTemp1 As String

        ' Reads the parameter block and prints the basis standards and input parameters. Only the
        ' leading string and four numbers come from the data file. Every other value is looked up
        ' with FindValue by its BJLKB key and formatted by getdata, so the printed text depends on
        ' those keys resolving.
        strTemp = ""
        z = 0
        strTemp1 = ""

        '   包括默认规范参数
        Input(nFileNum, strTemp)

        '    结构用途类型、
        '    设计使用年限、
        '　　 结构重要性系数、
        '    地基承载力特征值、
        '    支架脚手架地基承载力调整系数、
        '    是否直接承受动载、
        '    次龙骨材料选择、
        '    立杆离建筑物的距离、
        '    下部结构最大支撑承载力、
        '    支撑搭设高度
        Input(nFileNum, fDeadL_XiShu)
        Input(nFileNum, fLiveL_XiShu)

        Input(nFileNum, fSteelStrLG) '低应力输入
        Input(nFileNum, fSteelStrHG) '高应力输入
        ' The low-stress value becomes the global strength limit, and the two factors are
        ' published as globals, so WriteLianLoad and the slab code see the same values as this
        ' class's fields.
        fSteelT_Strength = fSteelStrLG
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        With frmTestMyControl.MyRechTxt1

            '   输出依据规范
            WriteT3("依据规范:")
            ' The list of basis standards is fixed text and does not depend on any input value.
            WriteZWL("《施工脚手架通用规范》GB55023-2022", 1, 0)
            WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021", 1, 0)
            WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068-2018", 1, 0)
            WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", 1, 0)
            WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", 1, 0)
            WriteZWL_U_D("《钢结构设计标准》GB50017-2017", 1, 0)
            WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", 1, 0)
            WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011", 1, 0)

            WriteT3("计算参数:")

            ' Four-space indent placed before the first item of each printed line; items continued
            ' on the same line get none.
            strTemp1 = "    "

            WriteZWL("混凝土梁和架体计算参数：", 1, 0)

            ' WriteZW_U_D pieces end with a comma and are followed by a WriteZWL_U_D piece that
            ' closes the sentence, so each pair or trio reads as one sentence in the report.
            WriteZW_U_D(strTemp1 + "梁截面宽度" + getdata(FindValue("BJLKB梁截面宽度")) + "m，", 0, 0)
            WriteZWL_U_D("截面高度" + getdata(FindValue("BJLKB梁截面高度")) + "m。", 1, 0)
            WriteZWL_U_D(strTemp1 + "梁底承重架支设方式：" + getdata(FindValue("BJLKB承重架支设方式数值")) + "，", 1, 0)
            ' gstrLKBeamPole holds the pole spacing text. It is printed only when the spacing
            ' option is not the software automatic adjustment, in which case uniform layout is
            ' stated instead.
            strTemp = gstrLKBeamPole
            If getdata(FindValue("BJLKB梁底增加承重杆间距调整")) = "软件自动调整" Then
                WriteZWL_U_D(strTemp1 + "梁底按照均匀布置计算。", 1, 0)
            Else
                WriteZWL_U_D(strTemp1 + "梁底承重杆按照布置间距<" & strTemp & ">计算。", 1, 0)
            End If
            WriteZW_U_D(strTemp1 + "支撑架搭设高度" + getdata(FindValue("BJLKB脚手架搭设高度")) + "m，", 0, 0)
            WriteZW_U_D("架体纵向宽度" + getdata(FindValue("BJLKB脚手架纵向宽度")) + "m，", 0, 0)
            WriteZW_U_D("横向宽度" + getdata(FindValue("BJLKB脚手架横向宽度")) + "m，", 0, 0)
            WriteZW_U_D(strTemp1 + "立杆梁跨度方向间距" + getdata(FindValue("BJLKB立杆梁跨度方向间距数值")) + "m，", 0, 0)
            WriteZW_U_D("脚手架步距" + getdata(FindValue("BJLKB脚手架步距数值")) + "m，", 0, 0)
            WriteZWL_U_D("脚手架顶层步距" + getdata(FindValue("BJLKB脚手架顶层步距数值")) + "m。", 1, 0)
            WriteZW_U_D(strTemp1 + "扫地杆高度" + getdata(FindValue("BJLKB扫地杆高度")) + "m，", 0, 0)
            WriteZWL_U_D("立杆顶端悬臂长度" + getdata(FindValue("BJLKB悬臂长度")) + "m。", 1, 0)

            WriteZWL_U_D(strTemp1 + "顶托梁材料选择为" + getdata(FindValue("BJLKB顶托内托梁材料选择")) + "，", 1, 0)
            WriteZWL_U_D(strTemp1 + "次龙骨材料选择为" + getdata(FindValue("BJLKB次龙骨材料选择")) + "，", 1, 0)
            WriteZW_U_D(strTemp1 + "立杆钢管选择：φ" + getdata(FindValue("BJLKB立杆钢管直径")) + "×" + getdata(FindValue("BJLKB立杆钢管壁厚")) + "mm,", 0, 0)
            WriteZWL_U_D("立杆钢管材质选用" + getdata(FindValue("BJLKB立杆钢管材质数值")) + "，", 1, 0)
            WriteZW_U_D(strTemp1 + "水平杆钢管选择：φ" + getdata(FindValue("BJLKB水平杆钢管直径")) + "×" + getdata(FindValue("BJLKB水平杆钢管壁厚")) + "mm,", 0, 0)
            WriteZWL_U_D("水平杆钢管材质选用" + getdata(FindValue("BJLKB水平杆钢管材质数值")) + "。", 1, 0)
            ' The #...# and &...& pairs mark superscript and subscript text for the _U_D writers,
            ' as in m#2# for square metres and l&0& for the effective length.
            WriteZWL_U_D(strTemp1 + "钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", 1, 0)
            WriteZWL("荷载计算参数：", 1, 0)
            WriteZW_U_D(strTemp1 + "模板自重" + getdata(FindValue("BJLKB模板自重")) + "kN/m#2#，", 0, 0)
            WriteZW_U_D("混凝土和钢筋自重" + getdata(FindValue("BJLKB混凝土和钢筋自重")) + "kN/m#3#，", 0, 0)
            WriteZWL_U_D("施工均布荷载标准值" + getdata(FindValue("BJLKB施工均布荷载标准值")) + "kN/m#2#。", 1, 0)
            WriteZWL_U_D(strTemp1 + "梁两侧楼板荷载计算方式：" + getdata(FindValue("BJLKB梁两侧楼板荷载计算方式数值")) + "", 1, 0)
            WriteZW_U_D(strTemp1 + "梁侧楼板计算长度" + getdata(FindValue("BJLKB梁两侧楼板计算长度")) + "m，", 0, 0)
            WriteZWL_U_D("楼板厚度" + getdata(FindValue("BJLKB梁两侧楼板厚度")) + "m。", 1, 0)

            WriteZW_U_D(strTemp1 + "钢管强度折减系数为" + getdata(FindValue("BJLKB钢管强度折减系数")) + "，", 0, 0)
            WriteZWL_U_D("结构重要性系数为" + getdata(FindValue("BJLKB结构重要性系数")) + "。", 1, 0)

            WriteZW_U_D(strTemp1 + "面板厚度" + getdata(FindValue("BJLKB面板厚度")) + "mm，", 0, 0)
            WriteZW_U_D("剪切强度" + getdata(FindValue("BJLKB面板剪切强度")) + "N/mm#2#，", 0, 0)
            WriteZW_U_D("抗弯强度" + getdata(FindValue("BJLKB面板抗弯强度")) + "N/mm#2#，", 0, 0)
            WriteZWL_U_D("弹性模量" + getdata(FindValue("BJLKB面板弹性模量")) + "N/mm#2#。", 1, 0)

            ' Val turns the stored text into a number, so a missing or non-numeric value gives 0.
            ' That disables both the wind lines here and the overturning check in
            ' WriteFrameStability.
            blnWind = CInt(Val(getdata(FindValue("BJLKB是否计算风载"))))
            If Val(getdata(FindValue("BJLKB是否计算风载"))) = 1 Then
                WriteZW_U_D(strTemp1 + "基本风压为" + getdata(FindValue("BJLKB基本风压")) + "kN/m#2#，", 0, 0)
                WriteZW_U_D("风荷载体型系数为" + getdata(FindValue("BJLKB风荷载体型系数")) + "，", 0, 0)
                WriteZWL_U_D("风荷载高度变化系数为" + getdata(FindValue("BJLKB风荷载高度变化系数")) + "。", 1, 0)
            End If

            ' The foundation and slab parameter blocks are printed only when their switches are
            ' exactly 1, the same convention the flag records in the data file use.
            If Val(getdata(FindValue("BJLKB支架是否算地基"))) = 1 Then
                WriteZWL("地基参数：", 1, 0)
                WriteZW_U_D(strTemp1 + "地基承载力特征值为" + getdata(FindValue("BJLKB支架地基承载力标准值")) + "kN/m#2#，", 0, 0)
                WriteZW_U_D("基础底面面积为" + getdata(FindValue("BJLKB支架基础底面面积")) + "m#2#，", 0, 0)
                WriteZWL_U_D("地基承载力调整系数为" + getdata(FindValue("BJLKB支架脚手架地基承载力调整系数")) + "。", 1, 0)
            End If

            If Val(getdata(FindValue("BJLKB支架是否算楼板"))) = 1 Then
                WriteZWL("楼板强度计算参数：", 1, 0)
                ' The stored steel grade is offset by one before printing, so a stored 0 prints as
                ' grade 1 and a stored 2 as grade 3.
                WriteZWL_U_D(strTemp1 + "钢筋级别:" + CStr(Val(getdata(FindValue("BJLKB钢筋级别"))) + 1) + "级钢筋", 1, 0)
                WriteZWL_U_D(strTemp1 + "楼板的混凝土号:" + getdata(FindValue("BJLKB楼板的混凝土号")), 1, 0)
                WriteZWL_U_D(strTemp1 + "每标准层施工天数:" + getdata(FindValue("BJLKB每标准层施工天数")) + "天", 1, 0)
                WriteZWL_U_D(strTemp1 + "配筋率:" + getdata(FindValue("BJLKB每平方米楼板截面的钢筋面积")), 1, 0)
                WriteZWL_U_D(strTemp1 + "楼板短边与长边比值:" + getdata(FindValue("BJLKB计算楼板的宽度")), 1, 0)
                WriteZWL_U_D(strTemp1 + "计算楼板的厚度:" + getdata(FindValue("BJLKB计算楼板的厚度")) + "m", 1, 0)
                WriteZWL_U_D(strTemp1 + "计算楼板的长边长度:" + getdata(FindValue("BJLKB计算楼板的跨度")) + "m", 1, 0)
            End If

            ' Dir returns an empty string when the file is absent, so the elevation drawing and
            ' its caption are added only if the drawing exists in the work folder.
            If Dir(strWork + "yCAL_BEAM_H.WMF") <> "" Then
                PowerBmp.Pow_InsertBmpFile(strWork + "yCAL_BEAM_H.WMF", 100, 100) '插入竖面图
                .InsertString("图  承插型轮扣式梁模板支撑架立面示意图")
                .InsertLineString("")
                SetDefault()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Writes the support frame load section: dead loads, live load and the axial force formula
    ''' without wind. Which records are read depends on nMark_SB and nMark_nTypeYG, so the file must
    ''' match those settings or every later value shifts.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fDL_N1 As Single, fArea As Single, fHeight As Single, fDeadLoad As Single, fSum As Single
        Dim fArea1 As Single, fArea2 As Single, fWriteMQ As Single, fLiveLoad As Single
        Dim Yjs_Mark_Qu As Integer

        Dim strTemp As String, i As Integer
        strTemp = ""
        ' A leading label string is consumed first; its text is not checked.
        Input(nFileNum, strTemp)              ' 是否进行计算

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。")
            .InsertLineString("")
            SetBlackBold()
            .InsertString("1.静荷载标准值包括以下内容：")
            .InsertLineString("")
            .InsertLineString("")
            SetDefault()
            '   脚手架钢管的自重
            Input(nFileNum, fDL_N1)     '
            Input(nFileNum, fArea)     '管脚手架钢管总长度
            Input(nFileNum, fDeadLoad)     '	脚手架钢管的自重
            .InsertString("(1)脚手架钢管的自重(kN)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("N")
            WriteDownNote("G1")
            ' The three numbers are printed as read; the product shown is not recomputed here.
            .InsertString(" = " + Format(fDL_N1, "###0.000") + "×")
            .InsertString(Format(fArea, "###0.000"))
            .InsertString("=" + Format(fDeadLoad, "###0.000") + "kN")
            .InsertLineString("")
            .InsertString("钢管的自重根据脚手架组成自动计算。")
            .InsertLineString("")

            ' nMark_SB = 1 gives panel, slab and live-load records of four, five, one and five
            ' values. Otherwise railing, board, stacking, total and live-load records of three,
            ' four, four, one and four values are read.
            If nMark_SB = 1 Then
                '   模板的自重
                Input(nFileNum, fDL_N1)     '
                Input(nFileNum, fArea)     '
                Input(nFileNum, fHeight)     '	每米钢管自重
                Input(nFileNum, fDeadLoad)     '	脚手架钢管的自重
                .InsertString("(2)模板的自重(kN)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N")
                WriteDownNote("G2")
                .InsertString(" = " + Format(fDL_N1, "###0.000") + "×")
                .InsertString(Format(fArea, "###0.000") + "×")
                .InsertString(Format(fHeight, "###0.000"))
                .InsertString("=" + Format(fDeadLoad, "###0.000") + "kN")
                .InsertLineString("")

                ' With nMark_nTypeYG = 2 the five slab records are still read, but no slab line is
                ' printed. The first of them is kept in fWriteMQ and added into the live-load
                ' bracket, so 2.000, 1.000 and 3.000 print (2.000+1.000+3.000)×...
                If nMark_nTypeYG = 2 Then              '表示如果考虑了大型设备，由于压盖，此后的荷载顺序将会错位
                    '   板的荷载
                    Input(nFileNum, fDL_N1)     '
                    Input(nFileNum, fArea1)     '
                    Input(nFileNum, fArea2)     '
                    Input(nFileNum, fHeight)     '	每米钢管自重
                    Input(nFileNum, fDeadLoad)     '	脚手架钢管的自重
                    fWriteMQ = fDL_N1
                Else
                    '   板的荷载
                    Input(nFileNum, fDL_N1)     '
                    Input(nFileNum, fArea1)     '
                    Input(nFileNum, fArea2)     '
                    Input(nFileNum, fHeight)     '	每米钢管自重
                    Input(nFileNum, fDeadLoad)     '	脚手架钢管的自重

                    .InsertString("(3)钢筋混凝土楼板自重(kN)：")
                    .InsertLineString("")
                    WriteSpace(12)
                    .InsertString("N")
                    WriteDownNote("G3")
                    .InsertString(" = " + Format(fDL_N1, "###0.000") + "×")
                    .InsertString(Format(fArea1, "###0.000") + "×")
                    .InsertString(Format(fArea2, "###0.000") + "×")
                    .InsertString(Format(fHeight, "###0.000"))
                    .InsertString("=" + Format(fDeadLoad, "###0.000") + "kN")
                    .InsertLineString("")
                End If

                .InsertLineString("")
                Input(nFileNum, fDeadLoad)     '	脚手架钢管的自重
                ' Only nMark_GuiFan = 3 adds the 0.9 importance wording; the total shown is the
                ' file's value in both cases.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N")
                    WriteDownNote("G")
                    .InsertString(" = 0.9×(N")
                Else
                    .InsertString("经计算得到，静荷载标准值 N")
                    WriteDownNote("G")
                    .InsertString(" = (N")
                End If
                WriteDownNote("G1")
                .InsertString("+N")
                WriteDownNote("G2")
                ' NG3 appears in the sum only when the slab line was printed above, so the formula
                ' lists just the items shown.
                If nMark_nTypeYG <> 2 Then
                    .InsertString("+N")
                    WriteDownNote("G3")
                End If
                .InsertString(") = " + Format(fDeadLoad, "###0.000") + "kN。")
                .InsertLineString("")

                '活荷载
                SetBlackBold()
                If nMark_nTypeYG = 2 Then
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。")
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。")
                End If
                .InsertLineString("")

                SetDefault()

                ' Live-load records are a base load, an extra load, two multipliers and the
                ' result, printed as (a+b)×c×d = result.
                Input(nFileNum, fLiveLoad)     '	脚手架钢管的自重
                Input(nFileNum, fArea1)     '管脚手架钢管总长度
                Input(nFileNum, fArea2)     '管脚手架钢管总长度
                Input(nFileNum, fDeadLoad)     '管脚手架钢管总长度
                Input(nFileNum, fSum)     '管脚手架钢管总长度
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N")
                    WriteDownNote("Q")
                    .InsertString(" = 0.9×(" + Format(fLiveLoad, "###0.000") + "+")
                Else
                    .InsertString("经计算得到，活荷载标准值 N")
                    WriteDownNote("Q")
                    .InsertString(" = (" + Format(fLiveLoad, "###0.000") + "+")
                End If
                If nMark_nTypeYG = 2 Then
                    .InsertString(Format(fArea1, "###0.000") + "+" + Format(fWriteMQ, "###0.000") + ")×")
                Else
                    .InsertString(Format(fArea1, "###0.000") + ")×")
                End If
                .InsertString(Format(fArea2, "###0.000") + "×")
                .InsertString(Format(fDeadLoad, "###0.000"))
                .InsertString("=" + Format(fSum, "###0.000") + "kN")
                .InsertLineString("")

            Else
                '   模板的自重
                Input(nFileNum, fDL_N1)     '
                Input(nFileNum, fArea)     '
                Input(nFileNum, fDeadLoad)     '	脚手架钢管的自重
                .InsertString("(2)栏杆的自重(kN)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N")
                WriteDownNote("G2")
                .InsertString(" = " + Format(fDL_N1, "###0.000") + "×")
                .InsertString(Format(fArea, "###0.000"))
                .InsertString("=" + Format(fDeadLoad, "###0.000") + "kN")
                .InsertLineString("")

                Input(nFileNum, fDL_N1)     '
                Input(nFileNum, fArea)     '
                Input(nFileNum, fHeight)     '	每米钢管自重
                Input(nFileNum, fDeadLoad)     '	脚手架钢管的自重
                .InsertString("(3)脚手板自重(kN)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N")
                WriteDownNote("G3")
                .InsertString(" = " + Format(fDL_N1, "###0.000") + "×")
                .InsertString(Format(fArea, "###0.000") + "×")
                .InsertString(Format(fHeight, "###0.000"))
                .InsertString("=" + Format(fDeadLoad, "###0.000") + "kN")
                .InsertLineString("")

                Input(nFileNum, fDL_N1)     '
                Input(nFileNum, fArea)     '
                Input(nFileNum, fHeight)     '	每米钢管自重
                Input(nFileNum, fDeadLoad)     '	脚手架钢管的自重
                .InsertString("(4)堆放荷载(kN)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("N")
                WriteDownNote("G4")
                .InsertString(" = " + Format(fDL_N1, "###0.000") + "×")
                .InsertString(Format(fArea, "###0.000") + "×")
                .InsertString(Format(fHeight, "###0.000"))
                .InsertString("=" + Format(fDeadLoad, "###0.000") + "kN")
                .InsertLineString("")

                Input(nFileNum, fDeadLoad)     '	脚手架钢管的自重
                .InsertString("经计算得到，静荷载标准值 N")
                WriteDownNote("G")
                .InsertString(" = N")
                WriteDownNote("G1")
                .InsertString("+N")
                WriteDownNote("G2")
                .InsertString("+N")
                WriteDownNote("G3")
                .InsertString("+N")
                WriteDownNote("G4")
                .InsertString(" = " + Format(fDeadLoad, "###0.000") + "kN。")
                .InsertLineString("")
                .InsertLineString("")

                SetBlackBold()
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。")
                .InsertLineString("")
                SetDefault()

                Input(nFileNum, fLiveLoad)     '	脚手架钢管的自重
                Input(nFileNum, fArea)     '管脚手架钢管总长度
                Input(nFileNum, fHeight)     '管脚手架钢管总长度
                Input(nFileNum, fDeadLoad)     '管脚手架钢管总长度
                .InsertString("经计算得到，活荷载标准值 N")
                WriteDownNote("Q")
                .InsertString(" = " + Format(fLiveLoad, "###0.000") + "×")
                .InsertString(Format(fArea, "###0.000") + "×")
                .InsertString(Format(fHeight, "###0.000"))
                .InsertString("=" + Format(fDeadLoad, "###0.000") + "kN")
                .InsertLineString("")
            End If

            ''若不考虑风荷载时候
            Input(nFileNum, i)       '风荷载标准值 Wk = 0.278 
            Input(nFileNum, i)       '风荷载标准值 Wk = 0.278 
            SetBlackBold()
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式")
            .InsertLineString("")
            SetDefault()
            .InsertString("                 N = ")
            ' The coefficients come from the fields set in WriteBasicValue, so this section must
            ' run after it or the formula prints 0.00 coefficients.
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "N")
            WriteDownNote("G")
            .InsertString(" + ")
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "N")
            WriteDownNote("Q")
            .InsertLineString("")
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Writes the under-beam timber and top-beam subsections for layout code nTP_Zhi, passing
    ''' factor 1 and False to the helper. Code 7 gives the load breakdown, helper 3, then helper 1.
    ''' Codes up to 3 and code 8 give helper 4. Code 9 stacks helper 3 over helper 4, and code 6
    ''' gives helper 13. Codes 4, 5 and anything above 9 write nothing after the label string is
    ''' read.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String
        strTemp = ""
        Input(nFileNum, strTemp)              ' 是否进行计算

        With frmTestMyControl.MyRechTxt1
            If nTP_Zhi = 7 Then     ' 承受集中荷载的次梁
                SetBlackBold()
                .InsertString("（一）梁底木方计算")
                .InsertLineString("")
                SetDefault()
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)
                SetBlackBold()
                .InsertString("（二）梁底顶托梁计算")
                .InsertLineString("")
                SetDefault()

                ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1, False)

            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then '    承受梁的荷载：梁、墙
                SetBlackBold()
                .InsertString("（一）梁底木方计算")
                .InsertLineString("")
                SetDefault()
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)

            ElseIf nTP_Zhi = 9 Then '木方放在木方上
                SetBlackBold()
                .InsertString("（一）上层木方计算")
                .InsertLineString("")
                SetDefault()
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)
                SetBlackBold()
                .InsertString("（二）下层木方计算")
                .InsertLineString("")
                SetDefault()
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)

            ElseIf nTP_Zhi = 6 Then '    承受梁的荷载：梁、墙
                SetBlackBold()
                .InsertString("（一）梁底顶托梁计算")
                .InsertLineString("")
                SetDefault()
                ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1, False)

            End If
        End With
    End Sub




    '曹钢桁托梁计算
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)

        ' Writes the double-channel support beam check: bending stress M/W against 215 N/mm2, and
        ' deflection against span/150 and 10 mm. Eleven records are read up front. fLE, fWinFai
        ' and fQiang_ZZW are not printed, but reading them keeps the file aligned. Each verdict
        ' comes from its own flag record, read just before it is printed.
        Dim strTemp As String, fLE As Single, fLF As Single, fCosL As Single, fCosA As Single, fPr As Single, fw As Single, fWinFai As Single

        Dim fQiang_ZZZG As Single, fQiang_ZZLG As Single, fQiang_ZZW As Single, fQiang_GD_CJL As Single     '强度计算参数
        Dim fGang_ZZLG As Single, fGang_MMLG As Single, fGang_MMW As Single
        '刚度参数
        Dim nMark_JSJG As Integer


        '   计算参数输入
        strTemp = ""
        Input(nFileNum, strTemp)
        Input(nFileNum, fLE)
        Input(nFileNum, fLF)
        Input(nFileNum, fCosL)

        Input(nFileNum, fCosA)
        Input(nFileNum, fPr)
        Input(nFileNum, fw)

        Input(nFileNum, fWinFai)

        Input(nFileNum, fQiang_ZZLG)
        Input(nFileNum, fQiang_ZZW)
        Input(nFileNum, fQiang_GD_CJL)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。")
            .InsertLineString("双槽钢型钢类型选择为" + strTemp)

            WriteT3("1、双槽钢托梁受弯承载力计算")
            .InsertLineString("双槽钢水平杆上的弯矩按下式计算：")
            .InsertLineString("    M = F×c")
            .InsertLineString("式中：M－双槽钢弯矩；")
            .InsertLineString("　　：F－单根双槽钢托梁承担的竖向荷载一半；")
            .InsertLineString("　　：c－模板木楞梁至双槽钢托梁端部水平距离。")

            .InsertLineString("双槽钢托梁的受弯承载力应满足：")
            .InsertLineString("    M / W < f")
            .InsertLineString("式中：W－双槽钢的截面模量;")
            .InsertLineString("     f－钢材强度取215N/mm2。")
            .InsertLineString("")
            ' M = F×c prints fLF and fCosL, with fCosA as the result. The stress line divides that
            ' kN.m moment by W in cm3 and multiplies by 1000 to give N/mm2, because kN.m is 10^6
            ' N.mm and cm3 is 10^3 mm3. Example: 2.00/50.00×1000 = 40.00.
            .InsertLineString("      M=" + Format(fLF, "###0.00") + "×" + Format(fCosL, "###0.00") + "=" + Format(fCosA, "###0.00") + " kN.m")
            .InsertLineString("      M / W = " + Format(fCosA, "###0.00") + "/" + Format(fQiang_ZZLG, "###0.00") + "×1000 = " + Format(fPr, "###0.00") + "N/mm2")
            ' Flag 1 means the bending check passed; any other value prints the failure and clears
            ' gblnOpt.
            Input(nFileNum, nMark_JSJG)
            If nMark_JSJG = 1 Then
                WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", 1, 1)
            Else
                WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", 0, 1, 1)
                gblnOpt = False
            End If

            '双槽钢托梁挠度计算
            WriteT3("2、双槽钢托梁挠度计算")
            .InsertLineString("双槽钢托梁的挠度应符合下式规定：")

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP" & "\" & "pk_v.BMP", 100, 100)  '插入竖面图

            .InsertLineString(" 经计算　Vmax = " + Format(fQiang_GD_CJL, "###0.00") + "mm")

            Input(nFileNum, nMark_JSJG)
            If nMark_JSJG = 1 Then
                ' The limit text multiplies the span fw by 1000 to show millimetres: fw 0.90
                ' prints [v]=900/150, that is 6 mm.
                WriteW("双槽钢托梁挠度　Vmax <  [v]=" + Format(fw * 1000, "###0") + "/150和10mm，满足要求!", 1, 1)
            Else
                WriteW("双槽钢托梁挠度　Vmax >  [v]=" + Format(fw * 1000, "###0") + "/150和10mm，不满足要求!", 0, 1, 1)
                gblnOpt = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the effective length, the slenderness check and the pole stability checks without and
    ''' with wind, reading forty-five records including the label. fM_Value, fQiang_WD, fLandaM,
    ''' fDeadL_N1 and fN_Value1 each hold several different records in turn, so the read order, not
    ''' the variable names, defines what each printed number is.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, _
              ByVal nType As Long, ByVal strPath As String)  '立杆稳定性计算

        '    立杆截面惯性矩
        '    立杆截面抵抗矩
        '    单位长度钢管的自重
        '    步距
        '    顶端悬臂长度
        '    计算长度
        '    长细比验算数值
        '    系数
        '   立杆稳定性验算
        '   长细比验算数值
        '   不考虑风载时立杆稳定性计算
        Dim strTemp As String
        Dim fSeries, fDeadL_N1, fAve_Value, f_SteelI, fLocationM, fLandaM, fFai, fQiang_WD, fStow As Single
        Dim nMark_ChangDu, nWD_MarkJSJG As Integer
        Dim fMiDu, fWindVel, fWinArea, fA_Value, fWind_W0, fWind_Wk As Single
        Dim fWindWk, fw2, fM_Value, fGangJ, fa1, fGD_XiShu, fH_Value, fB_Value As Single
        Dim fN_Value, fN_Value1, fN_Value2, fNw_Value As Single
        Dim nA_Value, nB_Value As Integer
        strTemp = ""

        Input(nFileNum, strTemp)
        If 0 And (strTemp <> "Pole_Result:") Then
            MsgBox("立杆计算结果参数传输出错！")
            Exit Sub
        End If

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nMark_ChangDu)
            Input(nFileNum, fA_Value)
            Input(nFileNum, fM_Value)
            Input(nFileNum, fSeries)
            Input(nFileNum, fAve_Value)
            Input(nFileNum, fLocationM)
            ' fM_Value is read twice. The second value, used as the step h in the printed
            ' formulas, overwrites the first.
            Input(nFileNum, fM_Value)
            Input(nFileNum, fa1)
            Input(nFileNum, fStow)
            WriteZWL_U_D("立杆计算长度：  l&0& = k&0&μ(h+2a&0&)", 1, 0)
            WriteZWL_U_D("      k&0& —— 立杆计算长度附加系数，取 1.155", 1, 0)
            WriteZWL_U_D("      μ —— 立杆计算长度系数，取 1.1", 1, 0)
            WriteZWL_U_D("      a&0& —— 立杆伸出顶层水平杆长度，按650mm取值；当a&0&=200mm时，取a&0&=650mm时取值", 1, 0)
            WriteZWL_U_D("               对应承载力的1.2倍；当 200mm<a0<650mm 时，承载力可按线性插入", 1, 0)
            ' The printed l0 uses the fixed a0 of 0.65 m, not the actual overhang. With h = 1.20
            ' the factor 1.155×1.1 = 1.2705 times 2.50 gives 3.176, and fLocationM is printed as
            ' the result.
            WriteZWL_U_D("经计算得：l&0& = 1.155×1.1×（" + Format(fM_Value, "###0.00") + "+2×0.65）= " + Format(fLocationM, "###0.000"), 1, 0)
            WriteZWL_U_D("根据规范规定：", 1, 0)
            WriteZWL_U_D("立杆计算长度计算时，a可按0.65m取值，再根据实际a值采用承载力线性插值得到。", 1, 0)
            ' k0 falls linearly from 1.2 at a = 0.2 m to 1.0 at a = 0.65 m; for a = 0.50 it is
            ' -0.444×0.30+1.2 = 1.067. Both stress lines below divide by this value.
            WriteZWL_U_D("承载力线性插值系数 k0 = (1.0-1.2)/(0.65-0.2) × (" + Format(fa1, "###0.00") + "-0.2) + 1.2 =" + Format(fStow, "###0.00"), 1, 0)

            Input(nFileNum, fN_Value1)
            Input(nFileNum, fDeadL_N1)
            Input(nFileNum, fN_Value)
            Input(nFileNum, f_SteelI)
            Input(nFileNum, fGangJ)
            Input(nFileNum, fGD_XiShu)
            Input(nFileNum, fQiang_WD)
            Input(nFileNum, fLandaM)

            WriteZWL_U_D("验算立杆长细比：l&0& = h = " + Format(fM_Value, "###0.00") + "m；", 1, 0)
            ' Slenderness uses the step h converted from m to mm, over i converted from cm to mm:
            ' h 1.50 and i 1.59 give 1500/15.9 = 94.340.
            WriteZWL_U_D("     λ=l&0&/i=" + Format(fM_Value * 1000, "###0") + "/" + Format(f_SteelI * 10, "###0.0") + "=" + Format(fLandaM, "###0.000"), 1, 0)
            ' Unlike the other verdicts, this check is decided here from the value read. The limit
            ' is 180, and a value equal to 180 passes.
            If fLandaM <= 180 Then
                WriteW("     长细比验算 λ < 180,满足要求!", 1, 1)
            Else
                WriteW("     长细比验算 λ > 180,,不满足要求，建议减小步距或调整立杆钢管类型!", 0, 1, 1)
                gblnOpt = False
            End If

            .InsertString("不考虑风荷载时，立杆的稳定性计算公式")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)
            ' Formula pictures come from the BMP subfolder under strPath; InsertLaDing inserts
            ' numbered symbols taken from the same path.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP" & "\" & "WK-N-1.BMP", 100, 100)  '插入数据文件
            SetDefault()
            .InsertLineString("")

            .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：")
            .InsertLineString("")

            WriteSpace(16)
            .InsertString("托梁的最大支座反力 N")
            WriteDownNote("1")
            .InsertString("=" + Format(fN_Value1, "###0.00") + "kN (已经包括组合系数)")
            .InsertLineString("")

            WriteSpace(16)
            .InsertString("脚手架钢管的自重 N")
            WriteDownNote("2")
            .InsertString(" = ")
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×")
            ' Pole self-weight is printed as factor × unfactored weight. The unfactored part is
            ' recovered by dividing the design value read by fDeadL_XiShu, so 0.650 with factor
            ' 1.30 prints 1.30×0.500.
            .InsertString(Format(fDeadL_N1 / fDeadL_XiShu, "###0.000"))
            .InsertString("=" + Format(fDeadL_N1, "###0.000") + "kN")
            .InsertLineString("")

            WriteSpace(16)
            .InsertString(" N = " + Format(fN_Value1, "###0.000"))
            .InsertString("+" + Format(fDeadL_N1, "###0.000"))
            .InsertString("=" + Format(fN_Value, "###0.000") + "kN")
            .InsertLineString("")

            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 5)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
            WriteDownNote("0")
            .InsertString("/i 查表得到；")
            .InsertLineString("")

            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(f_SteelI, "###0.00"))
            .InsertLineString("")

            .InsertString("      A")
            .InsertString(" —— 立杆净截面面积 (cm")
            WriteUpNote("2")
            .InsertString(")； A")
            .InsertString(" = " + Format(fGangJ, "###0.00"))
            .InsertLineString("")

            .InsertString("      W —— 立杆净截面抵抗矩(cm")
            WriteUpNote("3")
            .InsertString(")；W = " + Format(fGD_XiShu, "###0.00"))
            .InsertLineString("")

            .InsertString("     ")
            PowerBmp.InsertLaDing(strPath, 6)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm")
            WriteUpNote("2")
            .InsertString(")；")
            .InsertLineString("")

            .InsertString("    [f] —— 钢管立杆抗压强度设计值，")
            .InsertString("[f] = " + Format(fQiang_WD, "###0.00") + "N/mm")
            WriteUpNote("2")
            .InsertString("；")
            .InsertLineString("")

            .InsertString("      l")
            WriteDownNote("0")
            .InsertString(" —— 计算长度 (m)；")
            .InsertLineString("")

            Input(nFileNum, fLandaM)
            Input(nFileNum, fFai)
            WriteZWL_U_D("立杆稳定性验算：l&0&=" + Format(fLocationM, "###0.000") + "m；", 1, 0)
            WriteZWL_U_D("     λ=l&0&/i=" + Format(fLocationM * 1000, "###0") + "/" + Format(f_SteelI * 10, "###0.0") + "=" + Format(fLandaM, "###0.000"), 1, 0)
            WriteZWL_U_D("     查规范附表可得 φ=" + Format(fFai, "###0.000"), 1, 0)
            Input(nFileNum, fQiang_WD)
            Input(nFileNum, nWD_MarkJSJG)
            WriteZWL_U_D("根据承载力线性插值得到:", 1, 0)
            ' The printed stress is importance factor × N in newtons over φ × A, with A converted
            ' from cm2 to mm2, divided by k0: 1.00×10000/(0.500×424)/1.07 ≈ 44.1. The value shown
            ' is the file's, and the verdict comes from nWD_MarkJSJG.
            WriteZWL_U_D("     σ=" + Format(gfImp_XiShu, "###0.00") + "×" + Format(fN_Value * 1000, "###0") + "/(" + Format(fFai, "###0.000") + "×" + CStr(fGangJ * 100) + ")/" + Format(fStow, "###0.00") + " =" + Format(fQiang_WD, "###0.000") + "N/mm#2#", 1, 0)

            If nWD_MarkJSJG = 1 Then
                WriteW("     不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", 1, 1)
            Else
                WriteW("     不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", 0, 1, 1)
                gblnOpt = False
            End If

            SetDefault()
            .InsertLineString("")
            WriteZWL_U_D("考虑风荷载时,立杆的稳定性计算公式为：", 1, 0)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP" & "\" & "WK-N-2.BMP", 100, 100)  '插入竖面图
            SetDefault()
            WriteZWL_U_D("其中  N —— 立杆轴力设计值(kN)", 1, 0)
            WriteZWL_U_D("      φ—— 轴心受压立杆的稳定系数,由长细比 l&0&/i 查表得到；", 1, 0)
            WriteZWL_U_D("      A—— 立杆净截面面积 (cm#2#)； A = " + Format(fGangJ, "###0.00"), 1, 0)
            WriteZWL_U_D("      W—— 立杆净截面抵抗矩(cm#3#)；W = " + Format(fGD_XiShu, "###0.00"), 1, 0)
            WriteZWL_U_D("      M—— 立杆弯矩设计值；", 1, 0)
            WriteZWL_U_D("      λ—— 计算长细比，λ = l&0&/i；", 1, 0)
            WriteZWL_U_D("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(f_SteelI, "###0.00"), 1, 0)

            Input(nFileNum, fWind_Wk)
            Input(nFileNum, fWind_W0)
            Input(nFileNum, fWindVel)
            Input(nFileNum, fWinArea)

            ' The result fWind_Wk is read before its three factors, which print in the order uz,
            ' us, w0.
            WriteZW_U_D("风荷载标准值：W&k&=u&z&×u&s&×w&0& = " + Format(fWindVel, "###0.000") + "×" + Format(fWinArea, "###0.000") + "×" + Format(fWind_W0, "###0.000"), 0, 0)
            WriteZWL_U_D("=" + Format(fWind_Wk, "###0.000") + "kN/m#2#", 1, 0)

            Input(nFileNum, fw2)
            Input(nFileNum, fWindWk)
            Input(nFileNum, fMiDu)
            Input(nFileNum, fH_Value)
            .InsertString("风荷载产生的弯矩 M")
            WriteDownNote("w")
            ' The wind moment prints as live factor × 0.6 × Wk × la × h × h / 10. The result fw2
            ' is the file's value and is reused in the wind stress line.
            .InsertString("=" + Format(fLiveL_XiShu, "###0.00") + "×0.6×" + Format(fWindWk, "###0.000") + "×")
            .InsertString(Format(fMiDu, "###0.000") + "×")
            .InsertString(Format(fH_Value, "###0.000") + "×")
            .InsertString(Format(fH_Value, "###0.000") + "/10=")
            .InsertString(Format(fw2, "###0.000") + "kN.m；")
            .InsertLineString("")

            WriteZWL_U_D("风荷载设计值产生的立杆段轴力 N&wk&计算公式", 1, 0)
            WriteZWL_U_D("                 N&wk& = n&wa&W&k&l&a&H#2#/2B", 1, 0)
            WriteZWL_U_D("其中  B —— 模板支撑架横向宽度(m)；", 1, 0)
            WriteZWL_U_D("      n&wa& —— 模板支撑架单元框架纵向跨数；", 1, 0)

            ' fQiang_WD is reused to hold the wind axial force. nB_Value is read but not shown,
            ' and the formula prints n×Wk×la×H²/(2×B).
            Input(nFileNum, fQiang_WD)
            Input(nFileNum, nA_Value)
            Input(nFileNum, fWindWk)
            Input(nFileNum, fMiDu)
            Input(nFileNum, fH_Value)
            Input(nFileNum, nB_Value)
            Input(nFileNum, fB_Value)
            WriteSpace(16)
            WriteZWL_U_D("N&wk& = " + Format(nA_Value, "###0") + "×" + Format(fWindWk, "###0.000") + "×" + Format(fMiDu, "###0.000") + "×" + Format(fH_Value, "###0.000") + "#2#/(2×" + Format(fB_Value, "###0.000") + ") = " + Format(fQiang_WD, "###0.000") + "kN", 1, 0)

            .InsertString("      N")
            WriteDownNote("w")
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；")
            .InsertLineString("")
            WriteSpace(16)
            Input(nFileNum, fNw_Value)
            Input(nFileNum, fN_Value2)
            Input(nFileNum, fDeadL_N1)
            Input(nFileNum, fN_Value1)
            .InsertString("N")
            WriteDownNote("w")
            .InsertString("=" + Format(fN_Value2, "###0.000"))
            .InsertString("+" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(fDeadL_N1, "###0.000"))
            ' The combined axial force prints as the first record, plus dead factor × the third,
            ' plus live factor × 0.6 × the fourth, with fNw_Value as the total. fDeadL_N1 and
            ' fN_Value1 are overwritten by these reads.
            .InsertString("+ " + Format(fLiveL_XiShu, "###0.00") + "×0.6×" + Format(fN_Value1, "###0.000") + "=" + Format(fNw_Value, "###0.000") + "kN")
            .InsertLineString("")

            Input(nFileNum, fLandaM)
            Input(nFileNum, fFai)
            WriteZWL_U_D("立杆稳定性验算：l&0&=" + Format(fLocationM, "###0.000") + "m；", 1, 0)
            WriteZWL_U_D("     λ=l&0&/i=" + Format(fLocationM * 1000, "###0") + "/" + Format(f_SteelI * 10, "###0.0") + "=" + Format(fLandaM, "###0.000"), 1, 0)

            WriteZWL_U_D("     查相关规范附表可得 φ=" + Format(fFai, "###0.000"), 1, 0)
            Input(nFileNum, fQiang_WD)
            Input(nFileNum, nWD_MarkJSJG)
            WriteZWL_U_D("根据承载力线性插值得到:", 1, 0)
            ' Wind stress adds the axial term to the bending term: Mw in N.mm (kN.m × 10^6) over W
            ' in mm3 (cm3 × 1000). Both terms are scaled by the importance factor, and the sum is
            ' divided by k0.
            WriteZWL_U_D("     σ=(" + Format(gfImp_XiShu, "###0.00") + "×" + Format(fNw_Value * 1000, "###0") + "/(" + Format(fFai, "###0.000") + "×" + CStr(fGangJ * 100) + ")+" + Format(gfImp_XiShu, "###0.00") + "×" + Format(fw2 * 1000 * 1000, "###0") + "/" + Format(fGD_XiShu * 1000, "###0") + ")/" + Format(fStow, "###0.00") + " = " + Format(fQiang_WD, "###0.000") + "N/mm#2#,", 1, 0)

            If nWD_MarkJSJG = 1 Then
                WriteW("     考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!", 1, 1)
            Else
                WriteW("     考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议减小步距或调整立杆间距!", 0, 1, 1)
                gblnOpt = False
            End If

            SetDefault()
            .InsertLineString("")
        End With

    End Sub

    ''' <summary>
    ''' Writes the timber joist section for a slab. Loads come from WriteLianLoad, a concentrated
    ''' force is computed here from three records, then the helper's timber check runs with code 4,
    ''' plus code 26 when nMark_GuiFan = 3.
    ''' </summary>
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String) '木方 
        Dim strTemp As String
        Dim fValue1, fValue2, FValue3 As Single

        strTemp = ""
        Input(nFileNum, strTemp)

        '木方计算
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("木方按照均布荷载计算。")
            .InsertLineString("")
            SetBlackBold()
            WriteT3("1.荷载的计算")
            .InsertLineString("")
            SetDefault()
            WriteLianLoad(nFileNum, strPath)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, FValue3)
            .InsertString("计算单元内的木方集中力为(" + Format(fValue1, "###0.000") + "+")
            .InsertString(Format(fValue2, "###0.000") + ")×")
            .InsertString(Format(FValue3, "###0.000") + "")
            ' This product is computed locally rather than read: 1.200, 0.300 and 0.900 print
            ' (1.200+0.300)×0.900=1.350kN.
            .InsertString("=" + Format((fValue1 + fValue2) * FValue3, "###0.000") + "kN")
            .InsertLineString("")

        End With

        With frmTestMyControl.MyRechTxt1
            SetBlackBold()
            WriteT3("2.木方的计算")
            .InsertLineString("")
            SetDefault()

            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
            If nMark_GuiFan = 3 Then
                ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath, 1, False)
            End If

        End With         '   木方的计算
    End Sub

    ''' <summary>
    ''' Writes the longitudinal tube section as a three-span continuous beam with its own load
    ''' breakdown, rather than through WriteLianLoad and WriteLianMQ as WriteSlabGang0 does. The
    ''' bending and deflection verdicts come from flag records, and a failure clears gblnOpt.
    ''' </summary>
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)  '纵向钢管的计算
        Dim strTemp As String
        Dim fValue1, fValue2, FValue3, fValue4, fValue5, fCountValue As Single
        Dim Idc_Mark As Integer

        strTemp = ""
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
            .InsertLineString("")
            ' The section properties are read and written by the helper, so their records come
            ' before the load records here.
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_4.BMP", 100, 100) '插入竖面图
            SetDefault()
            WriteSpace(28)
            .InsertString("纵向钢管计算简图")
            .InsertLineString("")

            WriteT3("1.荷载的计算：")
            .InsertLineString("")
            SetDefault()

            '   脚手板与栏杆自重线荷载(kN/m)
            Input(nFileNum, fValue1)     '	脚手架钢管的自重
            Input(nFileNum, fValue2)     '	脚手架钢管的自重
            Input(nFileNum, FValue3)     '	脚手架钢管的自重
            Input(nFileNum, fValue5)     '	脚手架钢管的自重
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("1")
            .InsertString(" =" + Format(fValue1, "###0.000") + "+")
            .InsertString(Format(fValue2, "###0.000") + "×")
            .InsertString(Format(FValue3, "###0.000") + "")
            .InsertString("=" + Format(fValue5, "###0.000") + "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            Input(nFileNum, fValue1)     '管脚手架钢管总长度
            Input(nFileNum, fValue2)     '管脚手架钢管总长度
            Input(nFileNum, fValue5)     '管脚手架钢管总长度
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("21")
            .InsertString(" = " + Format(fValue1, "###0.000") + "×")
            .InsertString(Format(fValue2, "###0.000"))
            .InsertString("=" + Format(fValue5, "###0.000") + "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            .InsertString("(3)施工荷载标准值(kN/m)：")
            .InsertLineString("")
            .InsertLineString("")

            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue5)
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("22")
            .InsertString(" = " + Format(fValue1, "###0.000") + "×")
            .InsertString(Format(fValue2, "###0.000"))
            .InsertString("=" + Format(fValue5, "###0.000") + "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue5)
            .InsertString("经计算得到，活荷载标准值 q")
            WriteDownNote("2")
            .InsertString(" = " + Format(fValue1, "###0.000") + "+")
            .InsertString(Format(fValue2, "###0.000"))
            .InsertString("=" + Format(fValue5, "###0.000") + "kN/m")
            .InsertLineString("")

            '抗弯强度计算
            WriteT3("2.抗弯强度计算")
            .InsertLineString("")
            SetDefault()

            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。")
            .InsertLineString("")

            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:")
            .InsertLineString("")

            .InsertLineString("")
            .InsertString("最大弯矩计算公式如下:")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_3.BMP", 100, 100) '插入竖面图
            SetDefault()
            .InsertLineString("")

            .InsertString("最大支座力计算公式如下:")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_5.BMP", 100, 100) '插入竖面图
            SetDefault()

            ' q1 prints as dead factor × dead line load. q2 applies the live factor to each of the
            ' two live parts before adding them.
            Input(nFileNum, fValue1)     '管脚手架钢管总长度
            Input(nFileNum, fValue2)     '管脚手架钢管总长度
            .InsertString("静荷载 q1 = ")
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×")
            .InsertString(Format(fValue1, "###0.000") + "=")
            .InsertString(Format(fValue2, "###0.000") + "kN/m")
            .InsertLineString("")

            Input(nFileNum, fValue1)     '管脚手架钢管总长度
            Input(nFileNum, fValue2)     '管脚手架钢管总长度
            Input(nFileNum, FValue3)     '管脚手架钢管总长度
            .InsertString("活荷载 q2 = ")
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "×")
            .InsertString(Format(fValue1, "###0.000") + "+")
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "×")
            .InsertString(Format(fValue2, "###0.000") + "=")
            .InsertString(Format(FValue3, "###0.000") + "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            ' Records arrive as dead, live, span, moment, so FValue3 is the live load and fValue2
            ' the span. The moment prints as (0.10×q1+0.117×q2)×l²; q1 2.000, q2 1.500 and l 1.20
            ' give 0.3755×1.44 = 0.541 kN.m.
            Input(nFileNum, fValue1)     '管脚手架钢管总长度
            Input(nFileNum, FValue3)     '管脚手架钢管总长度
            Input(nFileNum, fValue2)     '管脚手架钢管总长度
            Input(nFileNum, fValue5)     '管脚手架钢管总长度

            .InsertString("最大弯矩 M")
            WriteDownNote("max")
            .InsertString("=(0.10×" + Format(fValue1, "###0.000") + "+")
            .InsertString("0.117×" + Format(FValue3, "###0.000") + ")×")
            .InsertString(Format(fValue2, "###0.000") + "")
            WriteUpNote("2")
            .InsertString("=" + Format(fValue5, "###0.000") + "kN.m")
            .InsertLineString("")

            ' Support force reuses q1, q2 and the span: (1.1×q1+1.2×q2)×l, so the same numbers
            ' give (2.2+1.8)×1.20 = 4.800 kN.
            Input(nFileNum, fValue5)
            .InsertString("最大支座力 N = (1.1×" + Format(fValue1, "###0.000"))
            .InsertString("+1.2×" + Format(FValue3, "###0.00"))
            .InsertString(")×" + Format(fValue2, "###0.00"))
            .InsertString("=" + Format(fValue5, "###0.000") + "kN")
            .InsertLineString("")

            Input(nFileNum, fValue1)     '管脚手架钢管总长度
            Input(nFileNum, fValue2)     '管脚手架钢管总长度
            Input(nFileNum, fValue5)     '管脚手架钢管总长度

            .InsertString("抗弯计算强度 f")
            ' Stress is the moment in kN.m times 10^6 over W in mm3, giving N/mm2. The limit
            ' quoted in the verdict is fSteelT_Strength from WriteBasicValue.
            .InsertString("=" + Format(fValue1, "###0.000") + "×10")
            WriteUpNote("6")
            .InsertString("/" + Format(fValue2, "###0.0"))
            .InsertString("=" + Format(fValue5, "###0.00") + "N/mm")
            WriteUpNote("2")
            .InsertLineString("")

            Input(nFileNum, Idc_Mark)     '管脚手架钢管总长度
            ' Flag 1 passes; any other value prints the failure with its advice and clears
            ' gblnOpt.
            If Idc_Mark = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", 1, 1)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数！", 0, 1, 1)
                gblnOpt = False
            End If
            SetDefault()
            .InsertLineString("")

            '纵向钢管的挠度
            SetBlackBold()
            WriteT3("3.挠度计算")
            .InsertLineString("")
            SetDefault()
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度")
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("计算公式如下:")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_2.BMP", 100, 100) '插入竖面图
            SetDefault()
            Input(nFileNum, fValue1)     '管脚手架钢管总长度
            .InsertString("静荷载 q1 = ")
            .InsertString(Format(fValue1, "###0.000") + "kN/m")
            .InsertLineString("")

            Input(nFileNum, fValue1)     '管脚手架钢管总长度
            Input(nFileNum, fValue2)     '管脚手架钢管总长度
            Input(nFileNum, FValue3)     '管脚手架钢管总长度
            .InsertString("活荷载 q2 = ")
            .InsertString(Format(fValue1, "###0.000") + "+")
            .InsertString(Format(fValue2, "###0.000") + "=")
            .InsertString(Format(FValue3, "###0.000") + "kN/m")
            .InsertLineString("")

            Input(nFileNum, fValue1)     '管脚手架钢管总长度
            Input(nFileNum, fValue4)     '管脚手架钢管总长度
            Input(nFileNum, fValue2)     '管脚手架钢管总长度
            Input(nFileNum, FValue3)     '管脚手架钢管总长度
            Input(nFileNum, fValue5)     '管脚手架钢管总长度
            Input(nFileNum, fCountValue)     '管脚手架钢管总长度
            '三跨连续梁均布荷载作用下的最大挠度
            .InsertLineString("")
            .InsertString("三跨连续梁均布荷载作用下的最大挠度")
            .InsertLineString("")
            .InsertString("V=(0.677×")
            .InsertString(Format(fValue1, "###0.000") + "+0.990×")
            .InsertString(Format(fValue4, "###0.000") + ")×")
            .InsertString(Format(fValue2, "###0.0") + "")
            WriteUpNote("4")
            .InsertString("/(100×" + Format(FValue3, "###0.00") + "×10")
            WriteUpNote("5")
            .InsertString("×" + Format(fValue5, "###0.0") + ")")
            .InsertString("=" + Format(fCountValue, "###0.000") + "mm")
            .InsertLineString("")

            ' The limit record is the span shown before /150, and flag 1 passes.
            Input(nFileNum, fValue1)     '管脚手架钢管总长度
            Input(nFileNum, Idc_Mark)     '管脚手架钢管总长度
            If Idc_Mark = 1 Then
                WriteW("纵向钢管的最大挠度小于" + Format(fValue1, "###0.0") + "/150与10mm,满足要求!", 1, 1)
            Else
                WriteW("纵向钢管的最大挠度大于" + Format(fValue1, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数！", 0, 1, 1)
                gblnOpt = False
            End If
            .InsertLineString("")
        End With
    End Sub

    '纵向钢管的计算
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)  '纵向钢管的计算
        ' Same tube check as WriteSlabGang1, but the loads come from WriteLianLoad and the moment,
        ' shear and support force from WriteLianMQ. The deflection records keep the dead, live,
        ' span, E, I, result order, held in differently named variables.
        Dim strTemp As String
        Dim fValue1, fValue2, FValue3, fValue4, fValue5, fCountValue As Single
        Dim Idc_Mark As Integer

        strTemp = ""
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
            .InsertLineString("")
            ComMB_Fun.WritePlateSect(nFileNum)

            WriteT3("1.荷载的计算")
            .InsertLineString("")
            SetDefault()
            WriteLianLoad(nFileNum, strPath)

        End With
        With frmTestMyControl.MyRechTxt1
            WriteT3("2.抗弯强度计算")
            .InsertLineString("")
            SetDefault()

            ' WriteLianMQ reads nine records for M, Q and N before the stress records below.
            WriteLianMQ(nFileNum, strPath)

            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue5)
            .InsertString("抗弯计算强度 f")
            .InsertString("=" + Format(fValue1, "###0.000") + "×10")
            WriteUpNote("6")
            .InsertString("/" + Format(fValue2, "###0.0"))
            .InsertString("=" + Format(fValue5, "###0.00") + "N/mm")
            WriteUpNote("2")
            .InsertLineString("")

            Input(nFileNum, Idc_Mark)     '管脚手架钢管总长度
            If Idc_Mark = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", 1, 1)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数!", 0, 1, 1)
                gblnOpt = False
            End If

            .InsertLineString("")
            SetDefault()
            .InsertLineString("")

            WriteT3("3.挠度计算")
            .InsertLineString("")
            SetDefault()

            Input(nFileNum, fValue1)   '
            Input(nFileNum, FValue3)   '
            Input(nFileNum, fValue2)   '
            Input(nFileNum, fValue4)   '
            Input(nFileNum, fValue5)     '管脚手架钢管总长度
            Input(nFileNum, fCountValue)     '管脚手架钢管总长度
            '三跨连续梁均布荷载作用下的最大挠度
            .InsertLineString("")
            .InsertString("三跨连续梁均布荷载作用下的最大挠度")
            .InsertLineString("")
            .InsertString("V=(0.677×")
            .InsertString(Format(fValue1, "###0.000") + "+0.990×")
            .InsertString(Format(FValue3, "###0.000") + ")×")
            .InsertString(Format(fValue2, "###0.0") + "")
            WriteUpNote("4")
            .InsertString("/(100×" + Format(fValue4, "###0.00") + "×10")
            WriteUpNote("5")
            .InsertString("×" + Format(fValue5, "###0.0") + ")")
            .InsertString("=" + Format(fCountValue, "###0.000") + "mm")
            .InsertLineString("")

            Input(nFileNum, fValue1)     '管脚手架钢管总长度
            Input(nFileNum, Idc_Mark)     '管脚手架钢管总长度
            If Idc_Mark = 1 Then
                WriteW("纵向钢管的最大挠度小于" + Format(fValue1, "###0.0") + "/150与10mm,满足要求!", 1, 1)
            Else
                WriteW("纵向钢管的最大挠度大于" + Format(fValue1, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数!", 0, 1, 1)
                gblnOpt = False
            End If

            SetDefault()
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Writes the slab face-panel check. The first record picks the beam model: 0 is three-span
    ''' continuous and anything else simply supported. That choice also picks helper code 7 or 18,
    ''' and under nMark_GuiFan = 3 code 24 or 25.
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)  '模板面板计算
        Dim fFare1, fFare2, fFare3, fFare4, fFare5, fFode1, fFode1_1, fFode1_2, fFode1_3, fFode1_4, fFode2 As Single
        Dim fValue1 As Long

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("")

            Input(nFileNum, fValue1)
            If fValue1 = 0 Then
                '面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
            Else
                '面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
            End If

            .InsertLineString("")
            ' With nMark_nTypeYG = 2 nine records are read, and the live load adds two extra
            ' terms; fFare3 is read there but not printed. Otherwise five dead-load records and
            ' four live-load records are read.
            If nMark_nTypeYG = 2 Then
                '静荷载标准值 q1 = 1.2×0.35×0.5 = 0.21kN/m
                Input(nFileNum, fFare1)   '静荷载计算
                Input(nFileNum, fFare2)
                Input(nFileNum, fFare3)
                Input(nFileNum, fFare4)
                Input(nFileNum, fFare5)
                Input(nFileNum, fFode1)
                Input(nFileNum, fFode1_1)
                Input(nFileNum, fFode1_2)
                Input(nFileNum, fFode1_3)
                ' Dead load prints as fFare4 × fFare1 = fFare5; live load prints as (fFare2 +
                ' fFode1_1 + fFode1_2) × fFode1 = fFode1_3.
                .InsertString("静荷载标准值 q1 = " + Format(fFare4, "###0.000"))
                .InsertString("×" + Format(fFare1, "###0.000"))
                .InsertString("=" + Format(fFare5, "###0.000") + "kN/m")
                .InsertLineString("")
                .InsertString("活荷载标准值 q2 = (" + Format(fFare2, "###0.000") + "+" + Format(fFode1_1, "###0.000"))
                .InsertString("+" + Format(fFode1_2, "###0.000"))
                .InsertString(")×" + Format(fFode1, "###0.000"))
                .InsertString("=" + Format(fFode1_3, "###0.000") + "kN/m")
                .InsertLineString("")
            Else
                Input(nFileNum, fFare1)   '静荷载计算
                Input(nFileNum, fFare2)
                Input(nFileNum, fFare3)
                Input(nFileNum, fFare4)
                Input(nFileNum, fFode1)
                ' Under nMark_GuiFan = 3 the 0.9×( bracket is opened here and closed before the
                ' result, so both tests on nMark_GuiFan must agree.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" + Format(fFare2, "###0.000"))
                Else
                    .InsertString("静荷载标准值 q1 = " + Format(fFare2, "###0.000"))

                End If
                ' Dead load prints as fFare2×fFare3×fFare1 + fFare4×fFare1, with fFare1 the common
                ' multiplier: 25.000, 0.120, 1.000 and 0.300 give 3.000+0.300 = 3.300.
                .InsertString("×" + Format(fFare3, "###0.000"))
                .InsertString("×" + Format(fFare1, "###0.000"))
                .InsertString("+" + Format(fFare4, "###0.000"))
                .InsertString("×" + Format(fFare1, "###0.000"))
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" + Format(fFode1, "###0.000") + "kN/m")
                Else
                    .InsertString("=" + Format(fFode1, "###0.000") + "kN/m")
                End If
                .InsertLineString("")

                Input(nFileNum, fFare1)   '静荷载计算
                Input(nFileNum, fFare2)
                Input(nFileNum, fFare3)
                Input(nFileNum, fFode1)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" + Format(fFare2, "###0.000"))
                Else
                    .InsertString("活荷载标准值 q2 = (" + Format(fFare2, "###0.000"))

                End If
                .InsertString("+" + Format(fFare3, "###0.000"))
                .InsertString(")×" + Format(fFare1, "###0.000"))
                .InsertString("=" + Format(fFode1, "###0.000") + "kN/m")
                .InsertLineString("")
            End If

            If fValue1 = 0 Then
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
            Else
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
            End If

            If nMark_GuiFan = 3 Then
                If fValue1 = 0 Then
                    ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1, False)
                Else
                    ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1, False)
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the beam face-panel check. After a label string, the model code decides the path.
    ''' Code 8 is multi-span, with the load breakdown from Write_MB_ProduceA and helper code 5. Code
    ''' 5 is simply supported and any other code three-span; both read five dead-load and four
    ''' live-load records here before helper code 7.
    ''' </summary>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)  '梁板计算
        Dim fFare1, fFare2, fFare3, fFare4, fFare5, fFode1, fFode2 As Single
        Dim strTemp As String, nMark As Long

        strTemp = ""
        Input(nFileNum, strTemp)
        Input(nFileNum, nMark)         '面板板按照简支梁计算
        With frmTestMyControl.MyRechTxt1
            If nMark = 8 Then
                '面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。")
                .InsertLineString("")
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            Else
                If nMark = 5 Then
                    '面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
                Else
                    '面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
                End If
                .InsertLineString("")

                Input(nFileNum, fFare1)   '静荷载计算
                Input(nFileNum, fFare2)
                Input(nFileNum, fFare3)
                Input(nFileNum, fFare4)
                Input(nFileNum, fFare5)
                ' Dead load prints as fFare2×fFare3×fFare1 + fFare4×fFare1 = fFare5, with fFare1
                ' shared by both terms.
                .InsertString("静荷载标准值 q1 = " + Format(fFare2, "###0.000"))
                .InsertString("×" + Format(fFare3, "###0.000"))
                .InsertString("×" + Format(fFare1, "###0.000"))
                .InsertString("+" + Format(fFare4, "###0.000"))
                .InsertString("×" + Format(fFare1, "###0.000"))
                .InsertString("=" + Format(fFare5, "###0.000") + "kN/m")
                .InsertLineString("")

                Input(nFileNum, fFare1)   '静荷载计算
                Input(nFileNum, fFare2)
                Input(nFileNum, fFare3)
                Input(nFileNum, fFare5)
                ' Live load prints as (fFare2+fFare3)×fFare1. fFare4 keeps the previous block's
                ' record and is not printed.
                .InsertString("活荷载标准值 q2 = (" + Format(fFare2, "###0.000"))
                .InsertString("+" + Format(fFare3, "###0.000"))
                .InsertString(")×" + Format(fFare1, "###0.000"))
                .InsertString("=" + Format(fFare5, "###0.000") + "kN/m")
                .InsertLineString("")

                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)

            End If

        End With
    End Sub

    ''' <summary>
    ''' Variant of Write_MB_ProduceA that reads the same nineteen records. It prints the live load
    ''' as a concentrated force P in kN, and the last two records as a factored concentrated load.
    ''' Its design line load applies the dead factor to both parts.
    ''' </summary>
    Private Sub Write_MB_ProduceA_Bak(ByVal nFileNum As Integer, ByVal strWork As String)   '模板荷载
        Dim fFare1, fFare2, fFare3, fFare4, fFare5, fFode1, fFode2 As Single

        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。")
            .InsertLineString("")
            WriteT3("1.荷载的计算：")

            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare3)
            Input(nFileNum, fFare5)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("1")
            .InsertString(" = " + Format(fFare1, "###0.000") + "×")
            .InsertString(Format(fFare2, "###0.000") + "×")
            .InsertString(Format(fFare3, "###0.000"))
            .InsertString("=" + Format(fFare5, "###0.000") + "kN/m")
            .InsertLineString("")

            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare3)
            Input(nFileNum, fFare4)
            Input(nFileNum, fFare5)
            .InsertString("(2)模板的自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("2")
            .InsertString(" = " + Format(fFare1, "###0.000") + "×")
            ' The panel self-weight line prints as a×b×(2×c+d)/d; c 0.600 and d 0.300 give a scale
            ' of (1.2+0.3)/0.3 = 5.
            .InsertString(Format(fFare2, "###0.000") + "×(2×")
            .InsertString(Format(fFare3, "###0.000") + "+")
            .InsertString(Format(fFare4, "###0.000") + ")/")
            .InsertString(Format(fFare4, "###0.000"))
            .InsertString("=" + Format(fFare5, "###0.000") + "kN/m")
            .InsertLineString("")

            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：")
            .InsertLineString("")
            .InsertLineString("")
            '活荷载为施工荷载标准值与振捣混凝土时产生的荷载。
            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare3)
            Input(nFileNum, fFare4)
            Input(nFileNum, fFare5)
            .InsertString("经计算得到，活荷载标准值 P")
            WriteDownNote("1")
            .InsertString(" = (" + Format(fFare1, "###0.000") + "+")
            .InsertString(Format(fFare2, "###0.000") + ")×")
            .InsertString(Format(fFare3, "###0.000") + "×")
            .InsertString(Format(fFare4, "###0.000"))
            .InsertString("=" + Format(fFare5, "###0.000") + "kN")
            .InsertLineString("")

            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare3)
            .InsertString("均布荷载 q = ")
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×")
            .InsertString(Format(fFare1, "###0.000") + "+")
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×")
            .InsertString(Format(fFare2, "###0.000") + "=")
            .InsertString(Format(fFare3, "###0.000") + "kN/m")
            .InsertLineString("")

            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            .InsertString("集中荷载 P = ")
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "×")
            .InsertString(Format(fFare1, "###0.000") + "=")
            .InsertString(Format(fFare2, "###0.000") + "kN")
            .InsertLineString("")
            .InsertLineString("")
        End With
    End Sub

    ''' <summary>
    ''' Writes the beam load breakdown used before the helper checks: concrete line load, panel
    ''' self-weight, live load and the design line load. It reads nineteen records, and the last two
    ''' are consumed without being printed so that the helper starts at the right place.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)   '模板荷载
        Dim fFare1, fFare2, fFare3, fFare4, fFare5, fFode1, fFode2 As Single

        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。")
            .InsertLineString("")
            WriteT3("1.荷载的计算：")
            .InsertLineString("")

            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare3)
            Input(nFileNum, fFare5)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("1")
            .InsertString(" = " + Format(fFare1, "###0.000") + "×")
            .InsertString(Format(fFare2, "###0.000") + "×")
            .InsertString(Format(fFare3, "###0.000"))
            .InsertString("=" + Format(fFare5, "###0.000") + "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare3)
            Input(nFileNum, fFare4)
            Input(nFileNum, fFare5)
            .InsertString("(2)模板的自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("2")
            .InsertString(" = " + Format(fFare1, "###0.000") + "×")
            .InsertString(Format(fFare2, "###0.000") + "×(2×")
            .InsertString(Format(fFare3, "###0.000") + "+")
            .InsertString(Format(fFare4, "###0.000") + ")/")
            .InsertString(Format(fFare4, "###0.000"))
            .InsertString("=" + Format(fFare5, "###0.000") + "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：")
            .InsertLineString("")
            .InsertLineString("")
            '活荷载为施工荷载标准值与振捣混凝土时产生的荷载。
            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare3)
            Input(nFileNum, fFare4)
            Input(nFileNum, fFare5)
            .InsertString("经计算得到，活荷载标准值 q")
            WriteDownNote("3")
            .InsertString(" = (" + Format(fFare1, "###0.000") + "+")
            .InsertString(Format(fFare2, "###0.000") + ")×")
            .InsertString(Format(fFare3, "###0.000") + "×")
            ' Live load prints as (a+b)×c×d/c, so c cancels: 2.000, 2.000, 0.500 and 0.300 give
            ' 4.000×0.300 = 1.200.
            .InsertString(Format(fFare4, "###0.000") + "/")
            .InsertString(Format(fFare3, "###0.000"))
            .InsertString("=" + Format(fFare5, "###0.000") + "kN/m")
            .InsertLineString("")
            .InsertLineString("")

            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare3)
            WriteZW_U_D("均布荷载设计值 q = ", 0, 0)
            ' fFare5 still holds the live line load from the block above, because this block reads
            ' only fFare1 to fFare3. The design load prints as dead factor×(q1+q2) + live
            ' factor×q3, with fFare3 as the result: 1.30×(25.500+0.600)+1.50×1.200 = 35.730.
            WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") + _
                        "×(" + Format(fFare1, "###0.000") + _
                        "+" + Format(fFare2, "###0.00") + ")+", 0, 0)
            WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") + _
                        "×" + Format(fFare5, "###0.000") + "=", 0, 0)
            WriteZWL_U_D(Format(fFare3, "###0.000") + "kN/m", 1, 0)
            Input(nFileNum, fFare1)
            Input(nFileNum, fFare2)
            WriteZWL_U_D("", 1, 0)
        End With
    End Sub

    '计算木方荷载
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the joist load breakdown shared by WriteSlabWood and WriteSlabGang0: slab or
        ' equipment load, panel weight, live load and two design loads, reading 4+3+4+3+2 records.
        ' It prints the global factors gfDeadL_XiShu and gfLiveL_XiShu, which WriteBasicValue
        ' sets.
        Dim fFare1, fFare2, fFare3, fFare4, fFare5, fFode1, fFode1_1, fFode1_2, fFode1_3, fFode1_4, fFode2 As Single

        With frmTestMyControl.MyRechTxt1
            '实体板作用于小横杆的荷载计算
            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare3)
            Input(nFileNum, fFare5)
            ' With nMark_nTypeYG = 2 the first product is computed here from the first and third
            ' records and kept in fFode1_3, to be appended to the live-load sum; fFare2 and fFare5
            ' are then not printed. For example, 4.000 and 0.900 print 3.600.
            If nMark_nTypeYG = 2 Then
                .InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("q")
                WriteDownNote("11")
                .InsertString(" = " + Format(fFare1, "###0.000") + "×")
                .InsertString(Format(fFare3, "###0.000"))
                .InsertString("=" + Format(fFare1 * fFare3, "###0.000") + "kN/m")
                .InsertLineString("")
                fFode1_3 = fFare1 * fFare3
            Else
                .InsertString("(1)钢筋混凝土板自重(kN/m)：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("q")
                WriteDownNote("11")
                .InsertString(" = " + Format(fFare1, "###0.000") + "×")
                .InsertString(Format(fFare2, "###0.000") + "×")
                .InsertString(Format(fFare3, "###0.000"))
                .InsertString("=" + Format(fFare5, "###0.000") + "kN/m")
                .InsertLineString("")
            End If


            '木方本身的荷载
            .InsertLineString("")
            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare5)
            .InsertString("(2)模板的自重线荷载(kN/m)：")
            .InsertLineString("")
            WriteSpace(12)
            .InsertString("q")
            WriteDownNote("12")
            .InsertString(" = " + Format(fFare1, "###0.000") + "×")
            .InsertString(Format(fFare2, "###0.000"))
            .InsertString("=" + Format(fFare5, "###0.000") + "kN/m")
            .InsertLineString("")
            .InsertLineString("")


            If nMark_nTypeYG = 2 Then
                .InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：")
            Else
                '活荷载为施工荷载标准值与振捣混凝土时产生的荷载。
                .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：")
            End If
            .InsertLineString("")
            .InsertLineString("")
            '活荷载为施工荷载标准值与振捣混凝土时产生的荷载。
            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare4)
            Input(nFileNum, fFare5)
            .InsertString("经计算得到，活荷载标准值 q")
            WriteDownNote("2")
            .InsertString(" = (" + Format(fFare1, "###0.000") + "+")
            .InsertString(Format(fFare2, "###0.000") + ")×")
            .InsertString(Format(fFare4, "###0.000"))
            ' Appends the equipment load kept above. The printed total fFare5 is the file's value,
            ' not a sum made here.
            If nMark_nTypeYG = 2 Then
                .InsertString("+" + Format(fFode1_3, "###0.000"))
            End If
            .InsertString("=" + Format(fFare5, "###0.000") + "kN/m")
            .InsertLineString("")

            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare3)
            ' Under nMark_GuiFan = 3 the dead-load line opens a bracket and closes it before the
            ' result; the live-load line uses 0.9× without a bracket.
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(")
            Else
                .InsertString("静荷载 q1 = ")
            End If
            .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×")
            .InsertString(Format(fFare1, "###0.000") + "+")
            .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×")
            If nMark_GuiFan = 3 Then
                .InsertString(Format(fFare2, "###0.000") + ")=")
            Else
                .InsertString(Format(fFare2, "###0.000") + "=")
            End If
            .InsertString(Format(fFare3, "###0.000") + "kN/m")
            .InsertLineString("")

            Input(nFileNum, fFare1)   '静荷载计算
            Input(nFileNum, fFare2)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×")
            Else
                .InsertString("活荷载 q2 = ")
            End If
            .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×")
            .InsertString(Format(fFare1, "###0.000") + "=")
            .InsertString(Format(fFare2, "###0.000") + "kN/m")
            .InsertLineString("")

        End With


    End Sub

    '计算木方荷载
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fFare1, fFare2, fFare3, fFare4, fFare5, fFode1, fFode1_1, fFode1_2, fFode1_3, fFode1_4, fFode2 As Single

        With frmTestMyControl.MyRechTxt1
            '抗弯强度计算
            Input(nFileNum, fFare1)  '最大弯矩
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare4)
            ' M = 0.1ql² prints q from the second record and the first record twice as l×l: q 5.00
            ' and l 1.20 show 0.1×5.00×1.20×1.20 = 0.720.
            .InsertString("最大弯矩 M = 0.1ql")
            WriteUpNote("2")
            .InsertString("=0.1×" + Format(fFare2, "###0.00"))
            .InsertString("×" + Format(fFare1, "###0.00"))
            .InsertString("×" + Format(fFare1, "###0.00"))
            .InsertString("=" + Format(fFare4, "###0.000") + "kN.m")
            .InsertLineString("")

            Input(nFileNum, fFare1)    '最大剪力
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare4)
            ' Shear and support force apply 0.6 and 1.1 to the product of their first two records,
            ' for example 0.6×5.000×1.200 = 3.600 and 1.1×5.000×1.200 = 6.600.
            .InsertString("最大剪力 Q=0.6×")
            .InsertString(Format(fFare1, "###0.000") + "×")
            .InsertString(Format(fFare2, "###0.000") + "=")
            .InsertString(Format(fFare4, "###0.000") + "kN")
            .InsertLineString("")

            Input(nFileNum, fFare1)    '最大支座力
            Input(nFileNum, fFare2)
            Input(nFileNum, fFare4)
            .InsertString("最大支座力 N=1.1×")
            .InsertString(Format(fFare1, "###0.000") + "×")
            .InsertString(Format(fFare2, "###0.000") + "=")
            .InsertString(Format(fFare4, "###0.000") + "kN")
            .InsertLineString("")

        End With
    End Sub

    '框架梁的计算
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Writes the overturning check when blnWind = 1, and a short note that no check is needed
        ' otherwise. Both branches read the same ten records after the label (seven, then two,
        ' then the flag), so the file position after this method does not depend on the wind
        ' switch.
        Dim fBm1, fBm2, fBm3, fBm4, fBm5, fBm6, fBm7, fBm8, fWc_M6, nMc_M6 As Single
        Dim i3 As Integer
        Dim strTemp As String
        strTemp = ""
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            If blnWind = 1 Then
                '则需要考虑抗倾覆验算
                .InsertLineString("依据规范模板支架应进行整体抗倾覆验算。")
                .InsertLineString("支架的抗倾覆验算应满足下式要求：")
                '支架的抗倾覆验算应满足下式要求：
                WriteS_U_D("        M&T&<M&R&", 1, 0)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", 1, 0)
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", 1, 0)

                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-Stability.bmp", 100, 100)  '插入数据文件
                SetDefault()
                .InsertLineString("")

                Input(nFileNum, fBm1)
                Input(nFileNum, fBm2)
                Input(nFileNum, fBm4)
                Input(nFileNum, fBm5)
                Input(nFileNum, fBm6)
                Input(nFileNum, fBm7)
                Input(nFileNum, fBm8)
                WriteZWL_U_D("抗倾覆力矩:", 1, 0)

                ' The resisting moment prints as
                ' fBm1²×fBm2×(fBm4/fBm2/fBm5+fBm6)+2×(fBm7×fBm1×fBm2)×fBm1/2. The first ratio is
                ' derived here from three records, and fBm8 is the file's result.
                WriteZWL_U_D("M&R&=" + Format(fBm1, "###0.000") + _
                             "#2#×" + Format(fBm2, "###0.000") + _
                             "×(" + Format(fBm4 / fBm2 / fBm5, "###0.000") + _
                             "+" + Format(fBm6, "###0.000") + _
                             ")+2×(" + Format(fBm7, "###0.000") + _
                             "×" + Format(fBm1, "###0.000") + _
                             "×" + Format(fBm2, "###0.000") + _
                             ")×" + Format(fBm1, "###0.000") + _
                             "/2=" + Format(fBm8, "###0.000") + "kN.m", 1, 0)

                ' fBm4 is reused: after feeding the ratio above, it is overwritten by the
                ' overturning moment result.
                Input(nFileNum, fBm3)
                Input(nFileNum, fBm4)

                WriteZWL_U_D("倾覆力矩:", 1, 0)

                ' M_T prints as 3 × importance factor × fBm3.
                WriteZWL_U_D("M&T&=3×" + Format(gfImp_XiShu, "###0.000") + _
                             "×" + Format(fBm3, "###0.000") + _
                             " = " + Format(fBm4, "###0.000") + "kN.m", 1, 0)

                ' Flag 1 means the resisting moment exceeds the overturning moment; any other
                ' value prints the failure and clears gblnOpt.
                Input(nFileNum, i3)                 '抗倾覆验调整力矩
                If i3 = 1 Then
                    SetRed_Color()
                    WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", 1, 0)
                Else
                    SetGreen_Color()
                    WriteS_U_D(" 模板支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", 1, 1)
                    WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", 1, 1)
                    gblnOpt = False
                End If
                SetDefault()
            Else
                ' Values are read into the same variables only to advance the file past the
                ' overturning records.
                Input(nFileNum, fBm1)
                Input(nFileNum, fBm2)
                Input(nFileNum, fBm3)
                Input(nFileNum, fBm4)
                Input(nFileNum, fBm5)
                Input(nFileNum, fBm6)
                Input(nFileNum, fBm7)

                Input(nFileNum, fBm1)
                Input(nFileNum, fBm2)
                Input(nFileNum, i3)

                '因不考虑风荷载，所以不需要进行整体抗倾覆验算。
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", 1, 0)
                SetDefault()
            End If
        End With
    End Sub

    '基础承载力计算
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)  '基础承载力计算
        ' Writes the foundation bearing check p ≤ fa with fa = kc × fak. It reads a label, p, N,
        ' Ag, fa, kc, fak and a pass flag in that order; with kc 0.50 and fak 160.00 the text
        ' shows fa as 80.00. The verdict uses the flag, not a comparison made here.
        Dim f_value As Single
        Dim i As Integer
        Dim strTemp As String
        strTemp = ""
        Input(nFileNum, strTemp)

        '   立杆基础底面的平均压力 p 已输

        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求")
            .InsertLineString("")

            .InsertString("                   p ≤ f")
            WriteDownNote("a")
            .InsertLineString("")
            .InsertLineString("")

            Input(nFileNum, f_value)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m")
            WriteUpNote("2")
            .InsertString(")，p = N/Ag；p = " + Format(f_value, "###0.00"))
            .InsertLineString("")

            Input(nFileNum, f_value)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " + Format(f_value, "###0.00"))
            .InsertLineString("")

            Input(nFileNum, f_value)
            .InsertString("      Ag")
            .InsertString(" —— 立杆基础底面面积 (m")
            WriteUpNote("2")
            .InsertString(")；Ag")
            .InsertString(" = " + Format(f_value, "###0.00"))
            .InsertLineString("")

            Input(nFileNum, f_value)
            .InsertString("     f")
            WriteDownNote("a")
            .InsertString(" —— 地基承载力设计值 (kN/m")
            WriteUpNote("2")
            .InsertString(")；f")
            WriteDownNote("a")
            .InsertString(" = " + Format(f_value, "###0.00"))
            .InsertLineString("")
            .InsertLineString("")

            .InsertString("地基承载力设计值应按下式计算")
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("                   f")
            WriteDownNote("a")
            .InsertString(" = k")
            WriteDownNote("c")
            .InsertString(" × f")
            WriteDownNote("ak")
            .InsertLineString("")
            .InsertLineString("")

            Input(nFileNum, f_value)
            .InsertString("其中  k")
            WriteDownNote("c")
            .InsertString(" —— 脚手架地基承载力调整系数；k")
            WriteDownNote("c")
            .InsertString(" = " + Format(f_value, "###0.00"))
            .InsertLineString("")

            Input(nFileNum, f_value)
            .InsertString("     f")
            WriteDownNote("ak")
            .InsertString(" —— 地基承载力特征值；f")
            WriteDownNote("ak")
            .InsertString(" = " + Format(f_value, "###0.00"))
            .InsertLineString("")

            ' Flag 1 passes; any other value prints the advice to improve the ground or add poles
            ' and clears gblnOpt.
            Input(nFileNum, i)
            If i = 1 Then
                WriteW("地基承载力的计算满足要求!", 1, 1)
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", 0, 1, 1)
                gblnOpt = False
            End If

            .InsertLineString("")
            SetDefault()
        End With

    End Sub

    '楼板强度计算
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)  '楼板强度的计算
        ' Writes the floor-slab strength check for successive concrete ages. After a general
        ' block, each of fc_Slab passes compares the summed capacity of the slabs below with the
        ' design moment. Pass i reads more records as i grows, because its conclusion lists i
        ' moments, so the file must hold exactly that many.
        Dim DL_Len As Single, DL_Wid As Single, DL_Height As Single
        Dim fJG_days As Single, Slab_S_W As Single
        Dim f_Value As Single, f_Slab As Single, fc_Slab As Integer
        Dim nDays As Integer, fStab_Num As Integer, nFai_Leng As Single
        ' The local bln here is an Integer counter for the inner loop, separate from the class
        ' field of the same name.
        Dim nZhuiJia As Integer, fDL_Len As Single, DL_WidNum As Integer, bln As Integer, fLen As Single
        Dim i As Integer
        Dim strTemp As String
        strTemp = ""
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("")
            SetBlackBold()
            .InsertString("1.计算楼板强度说明")
            .InsertLineString("")
            SetDefault()

            '   局部加荷段
            .InsertLineString("")

            '   The Input has been included in <<Call Slab_QiangDu_Cal>>
            Input(nFileNum, fLen)
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取")
            .InsertString(Format(fLen, "###0.00") + "m，楼板承受的荷载按照线均布考虑。")
            .InsertLineString("")
            '   计算板的有效高度

            Input(nFileNum, fStab_Num)
            Input(nFileNum, Slab_S_W)
            Input(nFileNum, f_Slab)
            .InsertString("宽度范围内配筋" + Format(fStab_Num, "###0") + "级钢筋，")
            .InsertString("配筋面积A")
            WriteDownNote("s")
            .InsertString("=" + Format(Slab_S_W, "###0.0") + "mm")
            WriteUpNote("2")
            .InsertString("，f")
            WriteDownNote("y")
            .InsertString("=" + Format(f_Slab, "###0.0") + "N/mm")
            WriteUpNote("2")
            .InsertString("。")
            .InsertLineString("")

            Input(nFileNum, DL_Len)     '板的截面尺寸为 b×h=1000m×100m
            Input(nFileNum, DL_Wid)    '截面高度
            Input(nFileNum, DL_Height)    '截面有效高度
            .InsertString("板的截面尺寸为 b×h=")
            .InsertString(Format(DL_Len, "###0") + "mm×")
            .InsertString(Format(DL_Wid, "###0") + "mm，截面有效高度 h")
            WriteDownNote("0")
            .InsertString("=" + Format(DL_Height, "###0") + "mm。")
            .InsertLineString("")
            .InsertLineString("")

            ' nDays sets the ages checked: 7 prints 7, 14 and 21 days, and pass i later checks
            ' i×nDays.
            Input(nFileNum, nDays)
            .InsertString("按照楼板每" + Format(nDays, "###0") + "天浇筑一层，所以需要验算")
            .InsertString(Format(nDays, "###0") + "天、")
            .InsertString(Format(2 * nDays, "###0") + "天、")
            .InsertString(Format(3 * nDays, "###0") + "天...的")
            .InsertLineString("")
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：")
            .InsertLineString("")
            .InsertLineString("")
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_SLAB.BMP", 100, 100)  '插入竖面图
            SetDefault()

            Input(nFileNum, fc_Slab)

            ' Pass i is headed i+1 because heading 1 is the general note: with nDays 7 and three
            ' passes the headings read 2., 3. and 4. for 7, 14 and 21 days.
            For i = 1 To fc_Slab
                SetBlackBold()
                .InsertString(Format(i + 1, "###0") + ".计算楼板混凝土")
                .InsertString(Format(i * nDays, "###0") + "天的强度是否满足承载力要求")
                .InsertLineString("")
                SetDefault()
                .InsertLineString("")
                Input(nFileNum, DL_Len)  '第一层楼板的跨度
                Input(nFileNum, DL_Wid)
                Input(nFileNum, fDL_Len)
                .InsertString("楼板计算长边" + Format(DL_Len, "###0.00") + "m，")
                .InsertString("短边" + Format(DL_Len, "###0.00"))
                .InsertString("×" + Format(DL_Wid, "###0.00"))
                .InsertString("=" + Format(fDL_Len, "###0.00") + "m，")
                .InsertLineString("")

                Input(nFileNum, nZhuiJia)
                Input(nFileNum, DL_WidNum)
                .InsertString("楼板计算范围内摆放" + Format(nZhuiJia, "#0"))
                .InsertString("×" + Format(DL_WidNum, "#0") + "排脚手架，")
                .InsertString("将其荷载转换为计算宽度内均布荷载。")
                .InsertLineString("")
                ''  ''''''''''''''  单跨时的计算公式
                .InsertString("第" + Format(i + 1, "###0") + "层楼板所需承受的荷载为")
                .InsertLineString("")
                Input(nFileNum, fLen)
                Input(nFileNum, DL_Len)
                Input(nFileNum, DL_Wid)
                Input(nFileNum, fDL_Len)
                Input(nFileNum, f_Slab)
                WriteSpace(12)
                .InsertString("q=" + Format(fLen, "###0.00") + "+" + Format(1, "###0") + "×")
                .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(")
                .InsertString(Format(DL_Len, "###0.00") + "+")
                .InsertString(Format(DL_Wid, "###0.00") + "×")
                .InsertString(Format(fDL_Len, "###0.00") + ")+")
                .InsertLineString("")

                ' The line with multiplier i-1 covers the slabs between the first and the current
                ' one, so it is left out in the first pass.
                If i > 1 Then
                    WriteSpace(12)
                    .InsertString("  " + Format(i - 1, "###0") + "×")
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(")
                    .InsertString(Format(DL_Len, "###0.00") + "+")
                    .InsertString(Format(DL_Wid, "###0.00") + "×")
                    .InsertString(Format(f_Slab, "###0.00") + ")+")
                    .InsertLineString("")
                End If
                Input(nFileNum, DL_Len)
                Input(nFileNum, DL_Wid)
                Input(nFileNum, fDL_Len)
                WriteSpace(12)
                .InsertString("  " + Format(i, "###0") + "×")
                .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×(")
                .InsertString(Format(DL_Len, "###0.00") + "×")
                .InsertString(Format(nZhuiJia, "###0") + "×")
                .InsertString(Format(DL_WidNum, "###0") + "/")
                .InsertString(Format(DL_Wid, "###0.00") + "/")
                .InsertString(Format(fDL_Len, "###0.00") + ")+")
                .InsertLineString("")
                Input(nFileNum, DL_Len)
                Input(nFileNum, DL_Wid)
                Input(nFileNum, fLen)
                WriteSpace(12)
                .InsertString("  ")
                .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×")
                .InsertString(Format(DL_Wid, "###0.00") + " = ")
                .InsertString(Format(fLen, "###0.00") + "kN/m")
                WriteUpNote("2")
                .InsertString("")
                .InsertLineString("")
                Input(nFileNum, DL_Len)
                .InsertString("计算单元板带所承受均布荷载q=")
                .InsertString(Format(DL_Len, "###0.00") + "×")
                .InsertString(Format(fLen, "###0.00") + "=")
                ' The strip load is computed here as the record just read times the area load
                ' printed above: 1.00 and 12.50 give 12.50 kN/m.
                .InsertString(Format(fLen * DL_Len, "###0.00") + "kN/m")
                .InsertLineString("")

                Input(nFileNum, f_Value)
                ' A record below 0.5 selects the one-way strip fixed at both ends, M = ql²/12.
                ' Otherwise the two-way coefficient form is used, which reads one more record.
                ' Example: q 12.50 and l 3.00 give 12.50×9/12 = 9.38.
                If f_Value < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算")
                    .InsertLineString("")
                    Input(nFileNum, DL_Len)
                    Input(nFileNum, DL_Wid)
                    Input(nFileNum, fLen)
                    WriteSpace(12)
                    .InsertString("M")
                    WriteDownNote("max")
                    .InsertString("=ql")
                    WriteUpNote("2")
                    .InsertString("/12=" + Format(DL_Len, "###0.00") + "×")
                    .InsertString(Format(DL_Wid, "###0.00"))
                    WriteUpNote("2")
                    .InsertString("/12=" + Format(fLen, "###0.00") + "kN.m")
                    .InsertLineString("")
                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算")
                    .InsertLineString("")
                    Input(nFileNum, DL_Len)
                    Input(nFileNum, DL_Wid)
                    Input(nFileNum, DL_Height)
                    Input(nFileNum, fLen)
                    WriteSpace(12)
                    .InsertString("M")
                    WriteDownNote("max")
                    .InsertString("=" + Format(DL_Len, "###0.0000") + "×ql")
                    WriteUpNote("2")
                    .InsertString("=" + Format(DL_Len, "###0.0000") + "×")
                    .InsertString(Format(DL_Wid, "###0.00") + "×")
                    .InsertString(Format(DL_Height, "###0.00"))
                    WriteUpNote("2")
                    .InsertString("=" + Format(fLen, "###0.00") + "kN.m")
                    .InsertLineString("")
                End If
                .InsertLineString("")


                ' Age conversion: the second record is the percentage of strength reached,
                ' followed by two concrete grades, the nominal one and the equivalent one.
                Input(nFileNum, DL_Len)
                Input(nFileNum, DL_Wid)
                WriteSpace(12)
                .InsertString("按照混凝土的强度换算")
                .InsertLineString("")
                .InsertString("得到" + Format(i * nDays, "###0"))
                .InsertString("天后混凝土强度达到")
                .InsertString(Format(DL_Wid, "###0.00") + "%，C")
                Input(nFileNum, DL_Len)
                Input(nFileNum, DL_Wid)
                .InsertString(Format(DL_Len, "###0.0") + "混凝土强度近似等效为C")
                .InsertString(Format(DL_Wid, "###0.0") + "。")
                .InsertLineString("")

                Input(nFileNum, DL_Len)
                .InsertString("混凝土轴心抗压强度设计值为f")
                WriteDownNote("c")
                .InsertString("=" + Format(DL_Len, "###0.00") + "N/mm")
                WriteUpNote("2")
                .InsertLineString("")
                .InsertLineString("")

                .InsertString("则可以得到矩形截面相对受压区高度：")
                .InsertLineString("")
                WriteSpace(12)
                PowerBmp.InsertLaDing(strPath, 10)
                .InsertString("= A")
                WriteDownNote("s")
                .InsertString("f")
                WriteDownNote("y")
                .InsertString("/bh")
                WriteDownNote("0")
                .InsertString("f")
                WriteDownNote("c")
                .InsertString(" = ")
                ' ξ prints as As×fy/(b×h0×fc) from six records, the last being the result:
                ' 314.00×360.00/(1000.00×100.00×9.60) = 0.12.
                Input(nFileNum, DL_Len)
                Input(nFileNum, DL_Wid)
                .InsertString(Format(DL_Len, "###0.00") + "×")
                .InsertString(Format(DL_Wid, "###0.00") + "/(")
                Input(nFileNum, DL_Len)
                Input(nFileNum, DL_Wid)
                Input(nFileNum, DL_Height)
                Input(nFileNum, fLen)
                .InsertString(Format(DL_Len, "###0.00") + "×")
                .InsertString(Format(DL_Wid, "###0.00") + "×")
                .InsertString(Format(DL_Height, "###0.00") + ")=")
                .InsertString(Format(fLen, "###0.00"))
                .InsertLineString("")
                .InsertLineString("")

                Input(nFileNum, DL_Len)
                ' αs = ξ(1-0.5ξ), so ξ 0.12 gives 0.12×0.94 ≈ 0.113.
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", 1, 0)
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("s")
                .InsertString("=" + Format(DL_Len, "###0.000"))
                .InsertLineString("")

                Input(nFileNum, DL_Len)
                Input(nFileNum, DL_Wid)
                Input(nFileNum, DL_Height)
                .InsertLineString("")
                .InsertString("此层楼板所能承受的最大弯矩为：")
                .InsertLineString("")
                WriteSpace(12)
                .InsertString("M")
                WriteDownNote(Format(i, "###0"))
                .InsertString("=")
                PowerBmp.InsertLaDing(strPath, 1)
                WriteDownNote("s")
                .InsertString("bh")
                WriteDownNote("0")
                WriteUpNote("2")
                .InsertString("f")
                WriteDownNote("c")
                .InsertString(" = " + Format(DL_Len, "###0.000") + "×")
                .InsertString(Format(DL_Wid, "###0.000") + "×")
                .InsertString(Format(DL_Height, "###0.000"))
                WriteUpNote("2")
                ' Capacity prints as αs×b×h0²×fc×10^-6 in kN.m: 0.113×1000×100²×9.6×10^-6 ≈ 10.8.
                Input(nFileNum, DL_Len)
                Input(nFileNum, fDL_Len)
                .InsertString("×" + Format(DL_Len, "###0.0") + "×10")
                WriteUpNote("-6")
                .InsertString("=" + Format(fDL_Len, "###0.0") + "kN.m")
                .InsertLineString("")
                .InsertLineString("")
                .InsertString("结论：由于")
                PowerBmp.InsertLaDing(strPath, 9)
                .InsertString("M")
                WriteDownNote("i")
                .InsertString(" = ")

                ' Reads one moment per slab counted so far, joined with +. Pass 3 reads three
                ' values, then their sum.
                For bln = 1 To i
                    Input(nFileNum, DL_Len)
                    If bln <> 1 Then
                        .InsertString("+")
                    End If
                    .InsertString(Format(DL_Len, "###0.00"))
                Next bln
                Input(nFileNum, fDL_Len)

                .InsertString("=" + Format(fDL_Len, "###0.00"))

                Input(nFileNum, DL_Len)
                Input(nFileNum, fStab_Num)
                ' fStab_Num is reused as the verdict record. 0 means the summed capacity is below
                ' Mmax, so the supports below the next layer must stay; any other value means they
                ' can be removed. This verdict does not touch gblnOpt.
                If fStab_Num = 0 Then
                    .InsertString(" < M")
                    WriteDownNote("max")
                    .InsertString("=" + Format(DL_Len, "###0.00"))
                    .InsertLineString("")
                    .InsertString("所以第" + Format(i * nDays, "###0"))
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。")
                    .InsertLineString("")
                    .InsertString("第" + Format(i + 1, "###0"))
                    .InsertString("层以下的模板支撑必须保存。")
                    .InsertLineString("")

                Else
                    .InsertString(" > M")
                    WriteDownNote("max")
                    .InsertString("=" + Format(DL_Len, "###0.00"))
                    .InsertLineString("")
                    .InsertString("所以第" + Format(i * nDays, "###0"))
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。")
                    .InsertLineString("")
                    .InsertString("第" + Format(i + 1, "###0"))
                    .InsertString("层以下的模板支撑可以拆除。")
                    .InsertLineString("")
                End If
                .InsertLineString("")
            Next i
            .InsertLineString("")
        End With
    End Sub

End Class
