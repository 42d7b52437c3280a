Partial Public Class Jsj_PanKouBeam
    Inherits ClsBK

    Dim NGk As Double   '恒载  
    Dim NQk As Double   '活载
    ''' <summary>
    ''' Released at the end of WriteJiSuanShu.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Used only in WriteBasicValue, through GetSteelTubeType. The second argument is 0 for the
    ''' vertical pole tube and 1 for each of the three horizontal bar tubes, so the same tube code
    ''' can produce different text for poles and bars.
    ''' </summary>
    Dim yFunc As New Jsj_Function
    Dim IndexLian As Integer      '连续跨度
    Dim NumBigPole As Integer     '加密小横杆增加的根数
    ''' <summary>
    ''' A shared writer that takes the open file number in every call and continues reading from the
    ''' current position. The case number passed to WriteBookFunction must match the block the data
    ''' file holds at that point, or all later reads shift.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH  '定义梁板api
    ''' <summary>
    ''' This is set in WriteBasicValue and appears only in formula text, never in arithmetic.
    ''' </summary>
    Dim fDeadL_XiShu As Single      '用于记录恒载组合系数
    ''' <summary>
    ''' This is read right after fDeadL_XiShu in WriteBasicValue and copied to gfLiveL_XiShu. Like
    ''' the dead-load factor, it is only formatted into the formula text as a multiplier. No
    ''' arithmetic in this class uses it.
    ''' </summary>
    Dim fLiveL_XiShu As Single      '用于记录活载载组合系数
    ''' <summary>
    ''' Read first from the data file; a value of 1 means a beam-type flag follows.
    ''' </summary>
    Dim nMark_SB As Integer         '记录构件类型
    ''' <summary>
    ''' True for codes 0 and 2, and passed to every WriteBookFunction call.
    ''' </summary>
    Dim bln As Boolean  '国范选择
    '************************************************************************
    '函数名称： WriteJiSuanShu
    '功能描述： 计算书输出程序
    '************************************************************************
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        ' The title goes first because Write_Jing_Book appends every section to the same text
        ' control in the order it writes them. Moving this call after it would put the title at
        ' the end of the book.
        JSS_Title()

        ' strPath is the folder whose BMP subfolder holds every picture inserted below. strWork is
        ' the folder that holds the data file. Both are passed on unchanged, and every section
        ' method receives one or both of them.
        Write_Jing_Book(strPath, strWork)
        ' The closing sentence is added only if no section cleared gblnOpt. Every failed check
        ' sets it to False.
        If gblnOpt Then WriteW("盘扣式梁底模板支架计算满足要求！", True, True, True)
        ' All picture inserts happen inside Write_Jing_Book, before this release.
        PowerBmp = Nothing
    End Sub
    '输出标题
    Private Sub JSS_Title()
        With (frmTestMyControl.MyRechTxt1)
            ' The main title is written once per book, before the subtitle and the first section
            ' heading.
            WriteT1(("盘扣式梁底模板支架计算书"), False)
            ' Colour is applied only to the subtitle and reset afterwards, so the first section
            ' heading does not inherit it.
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)

        End With
    End Sub
    '************************************************************************
    '函数名称： Write_Jing_Book
    '功能描述： 盘扣式梁底模板支架计算书程序，
    '           设置文档环境，对输入参数和输出结果分类整理，按照各个不同内容
    '           输出不同部分的计算结果，最后文档输出结束设置。
    '************************************************************************
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        ' j holds each layout code and presence flag in turn. nTemp takes values that are only
        ' skipped. Neither keeps its meaning from one read to the next.
        Dim j As Integer, nFileNum As Integer, nTemp As Integer
        Dim strFile As String
        ' strWork is concatenated directly, so it must already end in a path separator.
        strFile = strWork & "CAL_XXXX.DAT"
        ' FreeFile returns a file number that is not currently open, so this reader does not
        ' collide with another open file in the program.
        nFileNum = FreeFile()

        ' Opening for sequential input fails with an exception when CAL_XXXX.DAT is missing from
        ' strWork. WriteJiSuanShu then stops after the title, and no closing sentence is written.
        FileOpen(nFileNum, strFile, OpenMode.Input)
        ' This stays 0 unless the component type is 1, the only type that carries the flag.
        nMark_nTypeYG = 0   '默认一般大梁
        With frmTestMyControl.MyRechTxt1
            ' The data file is read strictly in sequence, so every read in this class is part of
            ' the file layout. The count, order and type of reads must match whatever wrote
            ' CAL_XXXX.DAT. Adding, dropping or reordering one read shifts every later value into
            ' the wrong field, and no error is raised.
            Input(nFileNum, nMark_SB)
            ' Nothing between here and WriteBasicValue tests this value. The branches later in
            ' this method therefore see the second copy that WriteBasicValue reads.
            Input(nFileNum, nMark_GuiFan)

            ' Only type 1 carries the beam-type flag; every other type goes straight on to the
            ' basic values.
            If nMark_SB = 1 Then
                ' nMark_nTypeYG selects the type-2 wording and extra terms in WriteSlabLoad,
                ' WriteLianLoad and WriteSlabPlate. Type 2 adds an equipment or structural-member
                ' load to the live-load lines there.
                Input(nFileNum, nMark_nTypeYG)
            ElseIf nMark_SB = 2 Then
                '兼容之前的标识
            End If

            '输出一些基本参数
            SetDefault(False)
            ' This consumes the whole parameter block. It also sets nMark_GuiFan, gfImp_XiShu and
            ' both load-factor pairs, which every later section prints. It must therefore run
            ' before any section below.
            WriteBasicValue(nFileNum, strPath, strWork)

            ' Codes 0 and 2 form the national branch throughout this method: bln, the pole formula
            ' and the stability section all split on this same test.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                bln = True '国标
            Else
                ' For non-national codes, the importance factor read in WriteBasicValue is
                ' replaced by 1. Every formula that prints gfImp_XiShu after this point shows
                ' 1.00, and the AppSlabJH calls are passed 1 as well.
                gfImp_XiShu = 1
                bln = False   '国范
            End If
            ' Each section heading uses the same three steps: heading style, the heading text,
            ' then SetDefault. Without SetDefault, the section body would be written in heading
            ' style.
            SetHead_2(False)
            .InsertLineString("一、模板面板计算", False)
            SetDefault(False)
            ' The panel section starts by reading its own layout code. The joist layout value read
            ' next is only reached after this call has used its whole block.
            WriteBeamPlate(nFileNum, strWork, strPath)


            ' This value picks the joist layout in Cal_Beam_Down_WoodTuo.
            Input(nFileNum, j)
            SetHead_2(False)
            .InsertLineString(("二、梁底支撑龙骨的计算"), False)
            SetDefault(False)
            ' Layouts 7 and 9 write two sub-sections with their own headings. Layouts up to 3, 6
            ' and 8 write one. The layout value is passed in rather than read again inside.
            Cal_Beam_Down_WoodTuo(nFileNum, j, strWork, strPath)
            SetHead_2(False)
            ' Code 4 takes the first branch without resetting the style. The SetHead_2 call after
            ' the branch sets the heading style in both cases, so the difference does not show in
            ' the output.
            If nMark_GuiFan = 4 Then
                ' Both branches consume the same two values. They are never printed, but they must
                ' still be read so the channel-beam section starts at the right place in the file.
                Input(nFileNum, nTemp)
                Input(nFileNum, nTemp) '抵抗矩
            Else
                Input(nFileNum, nTemp)
                Input(nFileNum, nTemp)
                SetDefault(False)
            End If
            '双槽钢托梁计算
            SetHead_2(False)
            .InsertLineString(("三、双槽钢托梁计算"), False)
            SetDefault(False)
            ' This section reads a header record, ten values and two pass flags. Either failed
            ' flag clears gblnOpt before the pole-stability section starts.
            WriteCaoGangTuoBeam(nFileNum, 2, strPath)

            SetHead_2(False)
            .InsertLineString(("四、立杆的稳定性计算"), False)
            ' This value is read only to move past it; j is assigned again before it is next
            ' tested.
            Input(nFileNum, j)
            SetDefault(False)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WritePoleStability_National(nFileNum, 2, strPath)
            Else
                WritePoleStability(nFileNum, 2, strPath)
            End If

            SetHead_2(False)
            .InsertLineString(("五、梁模板支架整体稳定性计算"), False)
            SetDefault(False)

            ' The national branch writes the overall stability section unconditionally and reads
            ' one flag after it, for the foundation. The other branch reads a flag before the
            ' stability section and another after it. The two branches therefore consume different
            ' numbers of values at this point.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                ' The national form has no presence flag before the overturning block. Its block
                ' always follows the pole-stability block directly in the file.
                WriteFrameStability_National(nFileNum, 1, strPath)
                ' A value of 1 adds section six. Any other value ends the book after the overall
                ' stability section, and nothing more is read.
                Input(nFileNum, j)
                If j = 1 Then   '初始状态时不进行地基承载力验算
                    SetHead_2(False)
                    .InsertLineString("六、基础承载力计算", False)
                    SetDefault(False)
                    WriteBaseForce_National(nFileNum, strPath)
                End If
            Else
                ' This is the first of two flags in the non-national tail. A value of 1 means the
                ' overturning block comes next in the file.
                Input(nFileNum, j)
                ' Any flag other than 1 means the overturning block is not in the file. Nothing is
                ' read for it, and only the fixed sentence about the 8 m height is written.
                If j = 1 Then
                    WriteFrameStability(nFileNum, 1, strPath)
                Else
                    .InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                    .InsertLineString("", False)
                End If

                ' This second flag is read whether or not the overturning block was present. It
                ' therefore always sits right after either that block or the first flag.
                Input(nFileNum, j)
                If j = 1 Then   '初始状态时不进行地基承载力验算
                    SetHead_2(False)
                    .InsertLineString("六、基础承载力计算", False)
                    SetDefault(False)
                    WriteBaseForce(nFileNum, strPath)
                End If
            End If
        End With
        ' The file is closed only here, after the last section. Every section above reads from
        ' this same file number.
        FileClose(nFileNum)
    End Sub

    '输出一些基本参数
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim strLine As String, nSteelT_YN As Integer, nTemp As Single
        Dim nNum As Integer, nDm As Integer, nTm As Integer, nPoleNum As Integer, nHengGun As Integer
        Dim fSteelT_Xishu As Single, fD As Single, ft As Single, Et As Single
        Dim fb As Single, fDanWei As Single, fHm As Single
        Dim fQiangd As Single, fChangd As Single, fWm As Single, fIm As Single
        Dim fDead As Single, fc As Single, fS1 As Single, fS2 As Single
        ' strLine holds the discarded first record, then each tube-type name, then two free-text
        ' lines from the file. Each value is written out before the next assignment.
        strLine = ""
        ' The first record is read and not used.
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            ' This reads the code selection a second time and overwrites the value read in
            ' Write_Jing_Book. The branches there that run after WriteBasicValue returns,
            ' including the national/non-national split, use this later value.
            Input(nFileNum, nMark_GuiFan)
            ' gfImp_XiShu is global. It reaches every AppSlabJH call as an argument, and it is
            ' printed as the leading factor of the national stress formulas and of the national
            ' overturning moment.
            Input(nFileNum, gfImp_XiShu)
            Input(nFileNum, fDeadL_XiShu)
            Input(nFileNum, fLiveL_XiShu)
            ' The steel strength is not used in arithmetic here. WriteSlabGang1 and WriteSlabGang0
            ' print it as the limit in their longitudinal-tube bending messages, so its unit is
            ' N/mm².
            Input(nFileNum, fSteelT_Strength)

            ' These are mirrored to the globals used by the shared writers, for example
            ' WriteLianLoad and WriteSlabQiangDu.
            gfDeadL_XiShu = fDeadL_XiShu
            gfLiveL_XiShu = fLiveL_XiShu
            '支架验算依据
            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            SetDefault(False)
            ' The list depends on the code value just read. 0 lists GB51210 and JGJ231; 2 adds the
            ' general codes through yGuifan; every other value lists JGJ231 alone. The list that
            ' follows is common to all.
            If nMark_GuiFan = 0 Then
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            ElseIf nMark_GuiFan = 2 Then
                ' For code 2, three of the citations come through yGuifan and WriteZWL rather than
                ' as literal lines. The literal lines that follow complete the list for that code.
                WriteZWL(yGuifan("GB55023", False), True, False)
                WriteZWL(yGuifan("GB55006", False), True, False)
                WriteZWL(yGuifan("GB55005", False), True, False)
                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            Else
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            End If
            .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)
            '钢管类型
            Input(nFileNum, fSteelT_Xishu)
            ' The 300 and 205 N/mm² strengths are fixed text; only the reduction factor comes from
            ' the file.
            .InsertString("盘扣式脚手架立杆钢管强度为300N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，水平杆钢管强度为205.0 N/mm", False)
            WriteUpNote("2", False)
            ' The reduction factor is printed with two decimals, so 0.9 shows as 0.90. It is not
            ' used in any calculation in this class.
            .InsertString("，钢管强度折减系数取" & Format(fSteelT_Xishu, "###0.00") & "。", False)
            .InsertLineString("", False)
            Input(nFileNum, nTemp) '-立杆离地面或楼面的高度

            ' With the "###0.0" format, at least one integer digit and one decimal are shown: 0.5
            ' prints as 0.5 and 8.26 prints as 8.3.
            .InsertString("模板支架搭设高度为" & Format(nTemp, "###0.0") & "m，", False)
            .InsertLineString("", False)

            ' fWm is reused for beam width, pole spacing and step. Each value is printed before
            ' the next read overwrites it.
            Input(nFileNum, fWm) '梁宽度
            ' Beam width and depth are printed with no decimals. For example, 300 and 700 give
            ' "B×D=300mm×700mm".
            Input(nFileNum, fHm)
            .InsertString("梁截面 B×D=" & Format(fWm, "###0") & "mm×", False)
            .InsertString(Format(fHm, "###0") & "mm，", False)
            ' The same variable now holds the longitudinal pole spacing in metres, printed with
            ' two decimals. The step read next replaces it.
            Input(nFileNum, fWm)
            .InsertString("立杆的纵距(跨度方向) l=" & Format(fWm, "###0.00") & "m，", False)
            Input(nFileNum, fWm)
            .InsertString("脚手架步距 h=" & Format(fWm, "###0.00") & "m，", False)
            .InsertLineString("", False)

            ' nSteelT_YN is reused for four tube-type codes in a row: pole, transverse bar,
            ' longitudinal bar and in-span bar. Later it takes the slab flag and two skipped
            ' values.
            Input(nFileNum, nSteelT_YN)
            strLine = yFunc.GetSteelTubeType(nSteelT_YN, 0)
            .InsertLineString("立杆钢管类型选择：" & strLine & ";", False)
            Input(nFileNum, nSteelT_YN)
            strLine = yFunc.GetSteelTubeType(nSteelT_YN, 1)
            .InsertLineString("横向水平杆钢管类型选择：" & strLine & ";", False)
            Input(nFileNum, nSteelT_YN)
            strLine = yFunc.GetSteelTubeType(nSteelT_YN, 1)
            .InsertLineString("纵向水平杆钢管类型选择：" & strLine & ";", False)
            Input(nFileNum, nSteelT_YN)
            strLine = yFunc.GetSteelTubeType(nSteelT_YN, 1)
            .InsertLineString("横向跨间水平杆钢管类型选择：" & strLine & ";", False)
            Input(nFileNum, nPoleNum) '立杆的根数
            ' nHengGun is the layout code for this block. It also decides whether the timber
            ' record and the aluminium-tube line are in the file further down, so it must be read
            ' before either of them.
            Input(nFileNum, nHengGun)
            ' Codes 5, 9 and anything above 9 leave out the sentence on added poles, but nPoleNum
            ' is still read for every code.
            If nHengGun <= 4 Or nHengGun = 6 Or nHengGun = 7 Or nHengGun = 8 Then
                .InsertString("梁底增加" & Format(nPoleNum, "#0") & "道承重立杆。", False)
                .InsertLineString("", False)
            End If

            ' The panel properties reuse the variables of the strength block. Here fWm is the
            ' bending strength, not a width. Only the order in which they are printed gives each
            ' one its meaning.
            Input(nFileNum, fQiangd) '面板厚度
            Input(nFileNum, fChangd) '剪切强度
            Input(nFileNum, fWm) '抗弯强度
            Input(nFileNum, fIm) '弹性模量

            '梁侧模板和梁底模板

            .InsertString("面板厚度" & Format(fQiangd, "###0.00") & "mm，剪切强度", False)
            .InsertString(Format(fChangd, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" & Format(fWm, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" & Format(fIm, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            ' Code 5 has no timber record, so its five reads are skipped. The file for that code
            ' must not contain them either.
            If nHengGun <> 5 Then
                Input(nFileNum, nDm) '截面高度
                Input(nFileNum, nTm) '截面宽度
                Input(nFileNum, fQiangd) '剪切强度
                Input(nFileNum, fChangd) '抗弯强度
                Input(nFileNum, fWm) '弹性模量

                ' The timber sizes are Integer but printed with two decimals, so a size of 50
                ' prints as 50.00.
                .InsertString("木方" & Format(nDm, "###0.00") & "×", False)
                .InsertString(Format(nTm, "###0.00") & "mm，剪切强度", False)
                .InsertString(Format(fQiangd, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，抗弯强度" & Format(fChangd, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("，弹性模量" & Format(fWm, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
            End If
            '单片梁底模梁龙骨材料
            Input(nFileNum, strLine)
            ' Input reads a single delimited field. The material description is written exactly as
            ' read, followed by a line break.
            .InsertString(strLine, False)
            .InsertLineString("", False)

            '两块铝合金方通力学计算
            If nHengGun = 6 Or nHengGun = 7 Or nHengGun = 8 Or nHengGun = 9 Then
                ' Only layouts 6, 7, 8 and 9 carry this line. For other layouts the next value in
                ' the file is the section text read by LineInput.
                Input(nFileNum, strLine)
                .InsertString(strLine & "。", False)
                .InsertLineString("", False)
            End If

            '截面
            strLine = LineInput(nFileNum)
            ' LineInput reads to the end of the current line, so this text may contain commas that
            ' Input would treat as field separators.
            .InsertString(strLine, False)
            .InsertLineString("", False)

            ' These four loads are read as one group and then printed in pairs. The order of the
            ' reads must match the order the values were written.
            Input(nFileNum, fQiangd)  '模板自重	
            Input(nFileNum, fChangd)  '钢筋自重	

            Input(nFileNum, fWm) '振捣荷载	
            Input(nFileNum, fIm) '施工荷载	
            .InsertString("模板自重" & Format(fQiangd, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，混凝土钢筋自重" & Format(fChangd, "###0.00") & "kN/m", False)
            WriteUpNote("3", False)
            .InsertLineString("。", False)
            .InsertString("振捣混凝土荷载标准值" & Format(fWm, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，施工均布荷载标准值" & Format(fIm, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，堆放荷载标准值" & Format(fIm, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("。", False)

            ' The flag and both values are always read; the text appears only when the flag is 1.
            Input(nFileNum, nSteelT_YN)
            Input(nFileNum, fQiangd) '梁两侧的楼板厚度	
            Input(nFileNum, fChangd) '梁两侧的楼板计算长度	
            If nSteelT_YN = 1 Then
                .InsertString("梁两侧的楼板厚度" & Format(fQiangd, "###0.00") & "m", False)
                .InsertString("，梁两侧的楼板计算长度" & Format(fChangd, "###0.00") & "m。", False)
                .InsertLineString("", False)
            End If

            ' The same pattern applies: four values are always read, and they are printed only
            ' when nNum is 1.
            Input(nFileNum, nNum)
            Input(nFileNum, fD) '地基承载力特征值
            Input(nFileNum, fDanWei) '基础底面扩展面积	
            Input(nFileNum, fChangd) '地基承载力调整系数	
            If nNum = 1 Then
                .InsertString("地基承载力特征值" & Format(fD, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("，基础底面扩展面积" & Format(fDanWei, "###0.000") & "m", False)
                WriteUpNote("2", False)
                .InsertString("，地基承载力调整系数" & Format(fChangd, "###0.00") & "。", False)
                .InsertLineString("", False)
            End If
            ' The clamp reduction factor is always present, whatever the code or layout, and it is
            ' printed with two decimals.
            Input(nFileNum, ft) '扣件计算折减系数
            .InsertString("扣件计算折减系数取" & Format(ft, "###0.00") & "。", False)
            .InsertLineString("", False)

            ' These eight values are always read, but the combination text uses them only for code
            ' 0.
            Input(nFileNum, fIm)
            Input(nFileNum, ft)
            Input(nFileNum, fDead)
            Input(nFileNum, Et)
            Input(nFileNum, fb)
            Input(nFileNum, fc)
            Input(nFileNum, fS1)
            Input(nFileNum, fS2)
            ' Code 2 is also national but prints no combination here. The eight values above are
            ' still consumed, so the file layout is the same for every code.
            If nMark_GuiFan = 0 Then
                '国标
                .InsertString("按照GB51210规范6.1.11条规定确定荷载组合分项系数如下：", False)
                .InsertLineString("", False)
                .InsertString("由可变荷载效应控制的组合S=", False)
                ' Example: fIm 25.10, ft 0.80, fDead 0.50, Et 1.40 and fb 3.00 give
                ' 1.2×(20.08+0.50)+4.20 = 28.896. S1 and S2 are read from the file, not computed.
                .InsertString("1.2×(" & Format(fIm, "###0.00") & "×", False)
                .InsertString(Format(ft, "###0.00") & "+", False)
                .InsertString(Format(fDead, "###0.00") & ")+", False)
                .InsertString(Format(Et, "###0.00") & "×", False)
                .InsertString(Format(fb, "###0.00") & "=", False)
                .InsertString(Format(fS1, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertString("由永久荷载效应控制的组合S=", False)
                .InsertString("1.35×" & Format(fc, "###0.00") & "×", False)
                .InsertString(Format(ft, "###0.00") & "+", False)
                .InsertString("0.7×" & Format(Et, "###0.00") & "×", False)
                .InsertString(Format(fb, "###0.00") & "=", False)
                .InsertString(Format(fS2, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                ' A tie goes to the permanent-load branch, since only fS1 > fS2 selects the other
                ' one. Example: with fc 25.10 and the values above, S2 = 27.108+2.940 = 30.048
                ' exceeds 28.896, so this branch prints 1.35 and 0.7×1.40 = 0.98.
                If fS1 > fS2 Then
                    .InsertLineString("由于可变荷载效应控制的组合S最大，", False)
                    .InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" & Format(Et, "###0.00"), False)
                    .InsertLineString("", False)
                Else
                    .InsertLineString("由于永久荷载效应控制的组合S最大，", False)
                    .InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" & Format(Et, "###0.00"), False)
                    .InsertString("=" & Format(0.7 * Et, "###0.00"), False)
                    .InsertLineString("", False)
                End If

            End If

            ' These values are read only to advance the file position.
            Input(nFileNum, nSteelT_YN)
            Input(nFileNum, fIm)
            Input(nFileNum, ft)
            Input(nFileNum, fDead)
            Input(nFileNum, Et)
            Input(nFileNum, fWm)
            .InsertLineString("", False)

            ' This is the last value of the parameter block. After the fixed note on the tube
            ' section formulas, the panel section starts reading.
            Input(nFileNum, nSteelT_YN)
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        End With
        ' The flag is set whenever this method finishes. No condition in the method affects it.
        MdiMain.gPublicDog = 1 '标识作用
    End Sub

    ''' <summary>
    ''' Writes the scaffold load section. It lists the static components, totals them into N_G,
    ''' gives the live load N_Q, and ends with the design formula for N. Every product and total is
    ''' read from the file, so the printed results are never recomputed here.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strLine As String
        '第一部分:&1&脚手板自重标准值(kN/m2),取为0.35kN/m2 ; &2&挡脚板自重标准值(kN/m),取为0.14kN/m; &3&栏杆自重标准值(kN/m),取为0.14kN/m;&4&堆放材料自重线荷载(kN/m); &5&施工荷载标准值，取为4kN/m2;----------------------------------------------------------------------------------

        Dim xJSJ As Single, LANGAN_DBDB As Single, nNum1 As Single, nNum2 As Single, zGyGTip As Integer
        Dim fN As Single, fV As Single
        strLine = ""
        ' The header record is read and discarded before any text is written.
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString(("1.静荷载标准值包括以下内容："), False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' xJSJ, LANGAN_DBDB, nNum1 and nNum2 are reused as the factors of each product line
            ' below. fN carries each product's result.
            Input(nFileNum, xJSJ) '-脚手架钢管每米长的自重(kN/m),

            Input(nFileNum, LANGAN_DBDB) '-脚手板自重标准值

            Input(nFileNum, fN) '脚手架                            
            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            .InsertString(" = " & Format(xJSJ, "###0.000") & "×", False)
            .InsertString(Format(LANGAN_DBDB, "###0.000"), False)
            .InsertString("=" & Format(fN, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertString(("钢管的自重根据脚手架组成自动计算。"), False)
            .InsertLineString("", False)
            If nMark_SB = 1 Then    '梁板结构采用扣件式计算书
                ' The formwork weight is three factors and the result. For example,
                ' 0.300×1.200×0.900 prints as "=0.324kN" when the file holds that total.
                Input(nFileNum, xJSJ)
                Input(nFileNum, LANGAN_DBDB)
                Input(nFileNum, nNum1)
                Input(nFileNum, fN)
                .InsertString("(2)模板的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " & Format(xJSJ, "###0.000") & "×", False)
                .InsertString(Format(LANGAN_DBDB, "###0.000") & "×", False)
                .InsertString(Format(nNum1, "###0.000"), False)
                .InsertString("=" & Format(fN, "###0.000") & "kN", False)
                .InsertLineString("", False)
                ' For type 2 five values are read but nothing is printed. The first is kept in fV
                ' for the live-load line below.
                If nMark_nTypeYG = 2 Then
                    Input(nFileNum, xJSJ)
                    Input(nFileNum, LANGAN_DBDB)
                    Input(nFileNum, nNum1)
                    Input(nFileNum, nNum2)
                    Input(nFileNum, fN)
                    '大型设备平台结构构件时，N2表示作用于支架立杆的均布荷载
                    fV = xJSJ
                Else
                    Input(nFileNum, xJSJ)
                    Input(nFileNum, LANGAN_DBDB)
                    Input(nFileNum, nNum1)
                    Input(nFileNum, nNum2)
                    Input(nFileNum, fN)
                    .InsertString(("(3)钢筋混凝土楼板自重(kN)："), False)
                    .InsertLineString("", False)
                    WriteSpace(12, False)
                    .InsertString("N", False)
                    WriteDownNote("G3", False)
                    .InsertString(" = " & Format(xJSJ, "###0.000") & "×", False)
                    .InsertString(Format(LANGAN_DBDB, "###0.000") & "×", False)
                    .InsertString(Format(nNum1, "###0.000") & "×", False)
                    .InsertString(Format(nNum2, "###0.000"), False)
                    .InsertString("=" & Format(fN, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)
                Input(nFileNum, fN)
                ' The 0.9 factor appears only in the text; the total fN is the file value.
                If nMark_GuiFan = 3 Then
                    .InsertString(("考虑0.9的结构重要系数，经计算得到静荷载标准值 N"), False)
                    WriteDownNote("G", False)
                    .InsertString(" = 0.9×(N", False)
                Else
                    .InsertString("经计算得到，静荷载标准值 N", False)
                    WriteDownNote("G", False)
                    .InsertString(" = (N", False)
                End If

                ' Both code paths close the bracket at the result. Only the prefix differs, so the
                ' G1 and G2 terms are common to both.
                WriteDownNote("G1", False)
                .InsertString("+N", False)
                WriteDownNote("G2", False)
                ' The G3 term is left out for type 2 because no slab weight was printed for it.
                If Not nMark_nTypeYG = 2 Then
                    .InsertString("+N", False)
                    WriteDownNote("G3", False)
                End If

                .InsertString(") = " & Format(fN, "###0.000") & "kN。", False)
                .InsertLineString("", False)


                SetBlackBold(False)
                If nMark_nTypeYG = 2 Then
                    .InsertString(("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。"), False)
                Else
                    .InsertString(("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。"), False)
                End If
                .InsertLineString("", False)
                SetDefault(False)

                ' The live-load line reads four factors and the result. For type 2, the value fV
                ' kept from the slab block is added as a third term inside the bracket.
                Input(nFileNum, xJSJ)
                Input(nFileNum, LANGAN_DBDB)
                Input(nFileNum, nNum1)
                Input(nFileNum, nNum2)
                Input(nFileNum, fN)

                If nMark_GuiFan = 3 Then
                    .InsertString(("考虑0.9的结构重要系数，经计算得到活荷载标准值 N"), False)
                    WriteDownNote("Q", False)
                    .InsertString(" = 0.9×(" & Format(xJSJ, "###0.000") & "+", False)

                Else

                    .InsertString("经计算得到，活荷载标准值 N", False)
                    WriteDownNote("Q", False)
                    .InsertString(" = (" & Format(xJSJ, "###0.000") & "+", False)
                End If
                ' Example: 2.000+2.000+5.000 in the bracket, times 1.200×0.900, gives 9.720 kN
                ' when the file holds that total.
                If nMark_nTypeYG = 2 Then
                    .InsertString(Format(LANGAN_DBDB, "###0.000") & "+" & Format(fV, "###0.000") & ")×", False)

                Else

                    .InsertString(Format(LANGAN_DBDB, "###0.000") & ")×", False)
                End If

                .InsertString(Format(nNum1, "###0.000") & "×", False)
                .InsertString(Format(nNum2, "###0.000"), False)
                .InsertString("=" & Format(fN, "###0.000") & "kN", False)
                .InsertLineString("", False)
            Else    '梁模板结构采用扣件式脚手架计算

                ' The non-beam-slab branch prints four static components, N_G1 to N_G4. Each has
                ' its own factors and total from the file.
                Input(nFileNum, xJSJ)
                Input(nFileNum, LANGAN_DBDB)
                Input(nFileNum, fN)
                .InsertString("(2)栏杆的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " & Format(xJSJ, "###0.000") & "×", False)
                .InsertString(Format(LANGAN_DBDB, "###0.000"), False)
                .InsertString("=" & Format(fN, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, xJSJ)
                Input(nFileNum, LANGAN_DBDB)
                Input(nFileNum, nNum1)
                Input(nFileNum, fN)
                .InsertString("(3)脚手板自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G3", False)
                .InsertString(" = " & Format(xJSJ, "###0.000") & "×", False)
                .InsertString(Format(LANGAN_DBDB, "###0.000") & "×", False)
                .InsertString(Format(nNum1, "###0.000"), False)
                .InsertString("=" & Format(fN, "###0.000") & "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, xJSJ)
                Input(nFileNum, LANGAN_DBDB)
                Input(nFileNum, nNum1)
                Input(nFileNum, fN)
                .InsertString("(4)堆放荷载(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G4", False)
                .InsertString(" = " & Format(xJSJ, "###0.000") & "×", False)
                .InsertString(Format(LANGAN_DBDB, "###0.000") & "×", False)
                .InsertString(Format(nNum1, "###0.000"), False)
                .InsertString("=" & Format(fN, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' This is the sum of N_G1 to N_G4 as read from the file. It is not added here, so
                ' it shows whatever the file holds.
                Input(nFileNum, fN)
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
                .InsertString(" = " & Format(fN, "###0.000") & "kN。", False)
                .InsertLineString("", False)


                .InsertLineString("", False)

                SetBlackBold(False)
                .InsertString(("2.活荷载为施工荷载标准值产生的荷载。"), False)
                .InsertLineString("", False)
                SetDefault(False)

                ' In this branch the live load is a plain product of three factors. It has no 0.9
                ' importance option and no type-2 term.
                Input(nFileNum, xJSJ)
                Input(nFileNum, LANGAN_DBDB)
                Input(nFileNum, nNum1)
                Input(nFileNum, fN)
                .InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                .InsertString(" = " & Format(xJSJ, "###0.000") & "×", False)
                .InsertString(Format(LANGAN_DBDB, "###0.000") & "×", False)
                .InsertString(Format(nNum1, "###0.000"), False)
                .InsertString("=" & Format(fN, "###0.000") & "kN", False)
                .InsertLineString("", False)

            End If
            '静荷载	
            Input(nFileNum, zGyGTip)
            ' Two values are read only to advance the file position. The formula below prints the
            ' stored load factors instead.
            Input(nFileNum, zGyGTip)
            SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("                 N = ", False)
            ' fDeadL_XiShu and fLiveL_XiShu come from WriteBasicValue, so that method must have
            ' run before this one. Otherwise both would print as 0.00.
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "N", False)
            WriteDownNote("G", False)
            .InsertString(" + ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "N", False)
            WriteDownNote("Q", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

        End With


    End Sub

    '
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strLine As String
        strLine = ""

        ' The header record of the joist section is read before the layout branches, so it is
        ' consumed even for layouts that write nothing else.
        Input(nFileNum, strLine)
        With (frmTestMyControl.MyRechTxt1)
            ' Codes 4, 5 and any value above 9 match no branch, so after the header line nothing
            ' more is read or written for this section.
            If nTP_Zhi = 7 Then
                SetBlackBold(False)
                .InsertString(("（一）梁底龙骨计算"), False)
                .InsertLineString("", False)
                SetDefault(False)
                ' For layouts 7 and 9 the load block comes before the first joist section. These
                ' calls share the open file, so their order follows the file layout.
                Write_MB_ProduceA(nFileNum, strWork)
                ' For layout 7, case 3 is written under the joist heading and case 1 under the
                ' top-support-beam heading. The two calls read consecutive blocks.
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                SetBlackBold(False)
                .InsertString(("（二）梁底顶托梁计算"), False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
                '盘扣梁底一排双立杆的时候,梁底只有一层龙骨且不用承受均布荷载
                SetBlackBold(False)
                .InsertString(("（一）梁底龙骨计算"), False)
                .InsertLineString("", False)
                SetDefault(False)
                ' For these layouts, case 4 reads its block with no load block from
                ' Write_MB_ProduceA in front of it.
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            ElseIf nTP_Zhi = 9 Then
                '旁边有楼板的时候,梁底有上下两层木方且上面一层不用承受均布荷载
                SetBlackBold(False)
                .InsertString(("（一）上层龙骨计算"), False)
                .InsertLineString("", False)
                SetDefault(False)
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                '下层龙骨
                SetBlackBold(False)
                .InsertString(("（二）下层龙骨计算"), False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            ElseIf nTP_Zhi = 6 Then
                SetBlackBold(False)
                .InsertString(("（一）梁底顶托梁计算"), False)  '盘扣增加顶托层计算工况
                .InsertLineString("", False)
                SetDefault(False)
                ' Layout 6 writes only the top-support-beam part, as case 13, under a single
                ' heading.
                ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
        End With
    End Sub

    '写入双槽钢托梁计算
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)
        Dim strLine As String, fTemp1 As Single, fF As Single, fC As Single, fM As Single
        Dim fSigma As Single, fLength As Single, fTemp2 As Single, fW As Single
        Dim nTemp As Integer, fTemp3 As Single, fV As Single
        strLine = ""

        With (frmTestMyControl.MyRechTxt1)

            ' The section name of the double channel is shown in the opening paragraph of this
            ' section.
            Input(nFileNum, strLine)

            ' All ten values are read before any text is written. fTemp1, fTemp2 and fTemp3 are
            ' never printed, but they must be consumed in this order.
            Input(nFileNum, fTemp1)
            Input(nFileNum, fF)
            Input(nFileNum, fC)
            Input(nFileNum, fM)
            Input(nFileNum, fSigma)
            Input(nFileNum, fLength)
            Input(nFileNum, fTemp2)
            Input(nFileNum, fW)
            Input(nFileNum, fTemp3)
            Input(nFileNum, fV)

            .InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)
            ' The channel type text from the file is appended exactly as read.
            .InsertLineString("双槽钢型钢类型选择为" & strLine, False)
            WriteT3(("1、双槽钢托梁受弯承载力计算"), False)
            .InsertLineString(("双槽钢水平杆上的弯矩按下式计算："), False)
            .InsertLineString(("    M = F×c"), False)
            .InsertLineString(("式中：M－双槽钢弯矩；"), False)
            .InsertLineString(("　　：F－单根双槽钢托梁承担的竖向荷载一半；"), False)
            .InsertLineString(("　　：c－模板木楞梁至双槽钢托梁端部水平距离。"), False)
            .InsertLineString(("双槽钢托梁的受弯承载力应满足："), False)
            .InsertLineString(("    M / W < f"), False)
            .InsertLineString(("式中：W－双槽钢的截面模量;"), False)
            .InsertLineString(("     f－钢材强度取215N/mm2。"), False)
            .InsertLineString("", False)
            ' Example: F = 12.50 kN and c = 0.30 m give M = 3.75 kN·m. fM is read, not computed
            ' here.
            .InsertLineString(("      M=" & Format(fF, "###0.00") & "×" & Format(fC, "###0.00") & "=" & Format(fM, "###0.00") & " kN.m"), False)
            ' W is in cm³, so ×1000 brings it to mm³, which turns M in kN·m into N/mm². Example:
            ' 3.75/39.70×1000 = 94.46 N/mm². The printed stress is fSigma from the file.
            .InsertLineString(("      M / W = " & Format(fM, "###0.00") & "/" & Format(fW, "###0.00") & "×1000 = " & Format(fSigma, "###0.00") & "N/mm2"), False)
            ' The pass flag comes from the file; this method only picks the wording and clears
            ' gblnOpt on failure.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW(("双槽钢托梁受弯强度　M / W <  f，满足要求!"), True, True, False)

            Else
                WriteW(("双槽钢托梁受弯强度　M / W >  f，不满足要求!"), False, True, True)
                gblnOpt = False
            End If

            WriteT3(("2、双槽钢托梁挠度计算"), False)

            .InsertLineString(("双槽钢托梁的挠度应符合下式规定："), False)
            ' The deflection rule is shown as a picture from the BMP folder under strPath. The
            ' file supplies only Vmax, the span and the pass flag.
            PowerBmp.Pow_InsertBmpFile((strPath & "BMP\pk_v.BMP"), 100, 100, True, False)
            .InsertLineString(" 经计算　Vmax = " & Format(fV, "###0.00") & "mm", False)
            ' This is the second pass flag, for deflection. Like the bending flag, a failure
            ' clears gblnOpt.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                ' The span is read in m and shown in mm. Example: 0.900 m prints as 900/150, i.e.
                ' 6 mm, next to the fixed 10 mm cap.
                WriteW(("双槽钢托梁挠度　Vmax <  [v]=" & Format(fLength * 1000, "###0") & "/150和10mm，满足要求!"), True, True, False)
            Else
                WriteW(("双槽钢托梁挠度　Vmax >  [v]=" & Format(fLength * 1000, "###0") & "/150和10mm，不满足要求!"), False, True, True)
                gblnOpt = False
            End If

        End With
    End Sub

    '************************************************************************
    '函数名称： WritePoleStability
    '功能描述： 立杆的稳定性计算
    '************************************************************************
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strLine As String, nTemp As Integer, fTemp As Single, fLength As Single
        Dim fW As Single, fI As Single, fA As Single, fL As Single
        Dim fF As Single, fH As Single, fW0 As Single, fEn2 As Single, fSigma As Single
        Dim fN1 As Single, fWk As Single, fLength1 As Single
        Dim fSigmaT As Single, fM As Single, fN As Single
        strLine = ""

        ' The header record is read before the section text, so the no-wind block begins with the
        ' values that follow it.
        Input(nFileNum, strLine)
        With (frmTestMyControl.MyRechTxt1)

            '计算立杆的长细比
            .InsertLineString("", False)
            .InsertString(("不考虑风荷载时，立杆的稳定性计算公式"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' This is the picture of the stability formula without wind, from the BMP folder under
            ' strPath.
            WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile((strPath & "BMP\CAL_POL2.BMP"), 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            ' nType 1 gives a single axial force. nType 2, which the call in Write_Jing_Book
            ' passes, splits it into the channel reaction and the pole self-weight.
            If nType = 1 Then
                Input(nFileNum, fN1) '立杆的轴压力设计值
                .InsertString(("其中 N —— 立杆的轴心压力设计值，N = " & Format(fN1, "###0.00") & "kN"), False)
                .InsertLineString("", False)
            ElseIf nType = 2 Then
                .InsertString(("其中 N —— 立杆的轴心压力设计值，它包括："), False)
                .InsertLineString("", False)
                ' This flag is read only to advance; nTemp is reassigned before it is tested.
                Input(nFileNum, nTemp) '是否满足
                ' The channel-beam reaction is printed with the note that it already includes the
                ' combination factors. It is used later as N_1.
                Input(nFileNum, fTemp)
                WriteSpace(16, False) : .InsertString(("双槽钢托梁的最大支座反力 N"), False)
                WriteDownNote("1", False)
                .InsertString("=" & Format(fTemp, "###0.00") & "kN (已经包括组合系数)", False)
                .InsertLineString("", False)

                '脚手架钢管的自重
                Input(nFileNum, fEn2)
                ' fEn2 is the unfactored pole self-weight and fTemp the factored value printed
                ' after it. Example: 1.20×0.150 = 0.180 kN.
                Input(nFileNum, fTemp)
                WriteSpace(16, False) : .InsertString(("脚手架钢管的自重 N"), False)
                WriteDownNote("2", False)
                .InsertString(" = ", False)
                .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False) '恒载系数调整
                .InsertString(Format(fEn2, "###0.000"), False)
                .InsertString("=" & Format(fTemp, "###0.000") & "kN", False)
                .InsertLineString("", False)

                '模板及钢筋自重
                Input(nFileNum, fEn2)
                Input(nFileNum, fTemp)
                ' The third value is the printed sum of the two above, read from the file rather
                ' than added here.
                Input(nFileNum, fN1)

                WriteSpace(16, False) : .InsertString((" N = " & Format(fEn2, "###0.000")), False)
                .InsertString("+" & Format(fTemp, "###0.000"), False)
                .InsertString("=" & Format(fN1, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            '以下计算长细比
            .InsertString("     ", False)
            ' Picture 5 from InsertLaDing stands before each stability-factor value, 6 before each
            ' stress value and 7 before each slenderness value, as the text after each use shows.
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString((" —— 轴心受压立杆的稳定系数,由长细比 l"), False)
            WriteDownNote("0", False)
            .InsertString(("/i 查表得到；"), False)
            .InsertLineString("", False)


            ' The radius of gyration is in cm. It is printed here and reused, times 10, as the
            ' denominator of both slenderness lines below.
            Input(nFileNum, fI) '立杆截面回转半径
            .InsertString(("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fI, "###0.00")), False)
            .InsertLineString("", False)

            ' The net area is in cm². It reappears, times 100, inside both stress formulas of this
            ' section.
            Input(nFileNum, fA) '立杆截面积
            .InsertString(("      A"), False)
            .InsertString((" —— 立杆净截面面积 (cm"), False)
            WriteUpNote("2", False)
            .InsertString((")； A"), False)
            .InsertString((" = " & Format(fA, "###0.00")), False)
            .InsertLineString("", False)

            ' fW0 is only printed. The with-wind stress formula uses a section modulus read later
            ' into fW.
            Input(nFileNum, fW0) '立杆净截面抵抗矩
            .InsertString(("      W —— 立杆净截面抵抗矩(cm"), False)
            WriteUpNote("3", False)
            .InsertString((")；W = " & Format(fW0, "###0.00")), False)
            .InsertLineString("", False)

            .InsertString(("     "), False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString((" —— 钢管立杆抗压强度计算值 (N/mm"), False)
            WriteUpNote("2", False)
            .InsertString((")；"), False)
            .InsertLineString("", False)

            ' The design strength is only printed. The comparison result comes from the pass flag
            ' further down, not from a test in this method.
            Input(nFileNum, fF)
            .InsertString(("    [f] —— 钢管立杆抗压强度设计值，"), False)
            .InsertString(("[f] = " & Format(fF, "###0.00") & "N/mm"), False)
            WriteUpNote("2", False)
            .InsertString(("；"), False)
            .InsertLineString("", False)
            .InsertString(("      l"), False)
            WriteDownNote("0", False)
            .InsertString(((" —— 计算长度 (m)；")), False)
            .InsertLineString("", False)

            .InsertString(("参照《盘扣式规范》2010，由公式计算 "), False)
            .InsertLineString("", False)
            WriteSpace(16, False) : .InsertString(("顶部立杆段：l"), False)
            WriteDownNote("0", False)
            .InsertString((" = h"), False)
            WriteUpNote("'", False)
            .InsertString(("+2ka                    (1)"), False)
            .InsertLineString("", False)
            WriteSpace(16, False) : .InsertString(("非顶部立杆段：l"), False)
            WriteDownNote("0", False)
            .InsertString((" = ηh                        (2) "), False)
            .InsertLineString("", False)

            ' η is printed with three decimals, so 1.2 shows as 1.200.
            Input(nFileNum, fTemp) '计算长度修正系数

            .InsertString(("     η—— 计算长度修正系数，取值为" & Format(fTemp, "###0.000") & "；"), False)
            .InsertLineString("", False)
            .InsertString(("     k —— 计算长度折减系数，可取0.7；"), False)
            .InsertLineString("", False)

            ' This is a, in metres. fLength is reused right after for the effective length l0.
            Input(nFileNum, fLength)
            .InsertString(("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fLength, "###0.00") & "m；"), False)
            .InsertLineString("", False)

            ' One block of five values: axial force, l0, slenderness, stability factor and stress,
            ' in that order. The following lines print them as a worked formula.
            Input(nFileNum, fN1)
            Input(nFileNum, fLength)
            Input(nFileNum, fL)
            Input(nFileNum, fSigmaT)
            Input(nFileNum, fSigma)
            WriteS_U_D("l&0&=" & Format(fLength, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' Slenderness is taken with both lengths in mm: l0 is stored in m and i in cm.
            ' Example: l0 = 1.500 m and i = 1.59 cm give 1500/15.9 = 94.3.
            WriteS_U_D("=" & Format(fLength * 1000, "###0") & "/" & Format(fI * 10, "###0.0") & "=" & Format(fL, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(("=" & Format(fSigmaT, "###0.000")), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' N is converted from kN to N and A from cm² to mm². Example: N = 20 kN, φ = 0.600 and
            ' A = 4.50 cm² give 20000/(0.600×450) = 74.074 N/mm². The area is concatenated without
            ' Format, so it appears in the default number text.
            WriteS_U_D(("=" & Format(fN1 * 1000, "###0") & "/(" & Format(fSigmaT, "###0.000") & "×" & fA * 100 & ")=" & Format(fSigma, "###0.000") & "N/mm#2#,"), False, False)
            ' This is the pass flag for the no-wind check. A failure clears gblnOpt and suggests
            ' changing the spacing or the step.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then '是否满足
                WriteW(("不考虑风荷载时，立杆的稳定性计算 σ< [f],满足要求!"), True, True, False)
            Else
                WriteW(("不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!"), False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString(("考虑风荷载时,立杆的稳定性计算公式为："), False)
            .InsertLineString("", False)
            WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile((strPath & "BMP\CAL_POL3.BMP"), 100, 100, True, False)
            SetDefault(False)
            .InsertString(("风荷载设计值产生的立杆段弯矩 M"), False)
            WriteDownNote("W", False)
            .InsertString(("计算公式"), False)
            .InsertLineString("", False)
            .InsertString(("                 M"), False)
            WriteDownNote("W", False)
            ' The non-national wind moment prints 0.9 times the live-load factor. The national
            ' version prints the factor times 0.6 instead.
            .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W", False) '含风荷载系数
            WriteDownNote("k", False)
            .InsertString(("l"), False)
            WriteDownNote("a", False)
            .InsertString(("h"), False)
            WriteUpNote("2", False)
            .InsertString(("/10"), False)
            .InsertLineString("", False)
            .InsertString(("其中  W"), False)
            WriteDownNote("k", False)
            .InsertString((" ——  风荷载标准值(kN/m"), False)
            WriteUpNote("2", False)
            .InsertString((")；"), False)
            .InsertLineString("", False)

            ' The standard value is read before its three factors, even though it is printed after
            ' them.
            Input(nFileNum, fWk)
            ' These are the three factors of W_k, in printed order. Only their position in the
            ' file gives them meaning.
            Input(nFileNum, fLength)
            Input(nFileNum, fLength1)
            Input(nFileNum, fH)
            WriteSpace(16, False) : .InsertString(("W"), False)
            WriteDownNote("k", False)
            .InsertString(("=" & Format(fLength, "###0.000") & "×"), False)
            .InsertString(Format(fLength1, "###0.000") & "×", False)
            .InsertString(Format(fH, "###0.000"), False)
            .InsertString("=" & Format(fWk, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' The step h, the windward spacing l_a and the perpendicular spacing l_b are printed
            ' in the legend only.
            Input(nFileNum, fLength)
            Input(nFileNum, fLength1)
            Input(nFileNum, fH)
            .InsertString(("      h —— 立杆的步距，" & Format(fLength, "###0.00") & "m；"), False)
            .InsertLineString("", False)

            .InsertString(("      l"), False)
            WriteDownNote("a", False)
            .InsertString((" —— 立杆迎风面的间距，" & Format(fLength1, "###0.00") & "m；"), False)
            .InsertLineString("", False)

            .InsertString(("      l"), False)
            WriteDownNote("b", False)
            .InsertString((" —— 与迎风面垂直方向的立杆间距，" & Format(fH, "###0.00") & "m；"), False)
            .InsertLineString("", False)

            ' The moment comes first, then the factors it is built from. Example:
            ' 0.9×1.40×0.300×1.200×1.500×1.500/10 = 0.102 kN·m.
            Input(nFileNum, fM)
            Input(nFileNum, fLength)
            Input(nFileNum, fLength1)
            Input(nFileNum, fH)
            .InsertString(("风荷载产生的弯矩 M"), False)
            WriteDownNote("w", False)
            .InsertString(("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fLength, "###0.000") & "×"), False)
            .InsertString(Format(fLength1, "###0.000") & "×", False)
            .InsertString(Format(fH, "###0.000") & "×", False)
            .InsertString(Format(fH, "###0.000") & "/10=", False)
            .InsertString(Format(fM, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)

            .InsertString(("      N"), False)
            WriteDownNote("w", False)
            .InsertString((" —— 考虑风荷载时，立杆的轴心压力最大值；"), False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            ' Five values for N_w: two load terms, a divisor, the wind moment and the result,
            ' which is read last.
            Input(nFileNum, fLength)
            Input(nFileNum, fLength1)
            Input(nFileNum, fH)
            Input(nFileNum, fM)
            Input(nFileNum, fN)

            .InsertString(("立杆N"), False)
            WriteDownNote("w", False)
            ' With nType 2, the first term is the channel-beam reaction, which the text above says
            ' already includes the combination factors. So only the pole self-weight gets
            ' fDeadL_XiShu. The other path applies the dead and live factors to both terms.
            If nType = 2 Then
                .InsertString(("=" & Format(fLength, "###0.000")), False)
                .InsertString((("+") & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fLength1, "###0.000")), False)
            Else
                .InsertString(("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fLength, "###0.000")), False)
                .InsertString(("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fLength1, "###0.000")), False)
            End If
            ' The wind term is 0.9×γQ×M divided by fH and is appended to either branch. Example:
            ' 0.9×1.40×0.102/1.200 = 0.107 kN.
            .InsertString(("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fM, "###0.000")), False)
            .InsertString(("/" & Format(fH, "###0.000")), False)
            .InsertString(("=" & Format(fN, "###0.000") & "kN"), False)
            .InsertLineString("", False)

            ' Seven values for the with-wind stress: N_w, l0, slenderness, stability factor,
            ' moment, section modulus and stress.
            Input(nFileNum, fN1)
            Input(nFileNum, fLength)
            Input(nFileNum, fLength1)
            Input(nFileNum, fH)
            Input(nFileNum, fM)
            Input(nFileNum, fW)
            Input(nFileNum, fSigma)
            WriteS_U_D("l&0&=" & fLength & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fLength * 1000, "###0") & "/" & Format(fI * 10, "###0.0") & "=" & Format(fLength1, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(("=" & Format(fH, "###0.000")), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' The bending term converts M from kN·m to N·mm (×10⁶) and W from cm³ to mm³ (×1000).
            ' Example: M = 0.050 kN·m and W = 4.49 cm³ add 50000/4490 = 11.14 N/mm² to the axial
            ' term.
            WriteS_U_D(("=" & Format(fN1 * 1000, "###0") & "/(" & Format(fH, "###0.000") & "×" & fA * 100 & ")+" & Format(fM * 1000 * 1000, "###0") & "/" & Format(fW * 1000, "###0") & "=" & Format(fSigma, "###0.000") & "N/mm#2#,"), False, False)

            ' This is the pass flag for the with-wind check. A failure clears gblnOpt and suggests
            ' reducing the step.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then '是否满足
                WriteW(("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!"), True, True, False)
            Else
                WriteW(("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!"), False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            .InsertLineString("", False)


            SetDefault(False)
            WriteSpace(8, False)
            ' Fixed advice text closes the section. Nothing more is read, so the next section's
            ' reads start right after the pass flag.
            .InsertString(("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)

        End With

    End Sub

    '************************************************************************
    '函数名称： WritePoleStability_National
    '功能描述： 立杆的稳定性计算
    '备    注： 国标计算
    '************************************************************************
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strLine As String, nTemp As Integer, nN As Integer, fTemp As Single, fLength As Single
        Dim fI As Single, fA As Single, fL As Single
        Dim fF As Single, fH As Single, fW0 As Single, fSigma As Single
        Dim fN1 As Single, fWk As Single, fLength1 As Single
        Dim fSigmaT As Single, fM As Single, fW As Single
        Dim fB As Single, fH1 As Single, fHm As Single, fM0 As Single, fNw As Single
        strLine = ""

        ' The header record is read first, as in WritePoleStability.
        Input(nFileNum, strLine)
        With (frmTestMyControl.MyRechTxt1)

            '计算立杆的长细比
            .InsertLineString("", False)
            .InsertString(("不考虑风荷载时，立杆的稳定性计算公式"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The national form uses its own pictures for both stability formulas, taken from the
            ' BMP folder under strPath.
            WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile((strPath & "BMP\WK-N-1.bmp"), 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            ' The national form reads a single axial force, whatever nType is.
            Input(nFileNum, fN1) '立杆的轴压力设计值
            .InsertString(("其中 N —— 立杆的轴心压力设计值，N = " & Format(fN1, "###0.00") & "kN"), False)
            .InsertLineString("", False)

            '以下计算长细比
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString((" —— 轴心受压立杆的稳定系数,由长细比 l"), False)
            WriteDownNote("0", False)
            .InsertString(("/i 查表得到；"), False)
            .InsertLineString("", False)


            Input(nFileNum, fI) '立杆截面回转半径
            .InsertString(("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fI, "###0.00")), False)
            .InsertLineString("", False)

            Input(nFileNum, fA) '立杆截面积
            .InsertString(("      A"), False)
            .InsertString((" —— 立杆净截面面积 (cm"), False)
            WriteUpNote("2", False)
            .InsertString((")； A"), False)
            .InsertString((" = " & Format(fA, "###0.00")), False)
            .InsertLineString("", False)

            Input(nFileNum, fW0) '立杆净截面抵抗矩
            .InsertString(("      W —— 立杆净截面抵抗矩(cm"), False)
            WriteUpNote("3", False)
            .InsertString((")；W = " & Format(fW0, "###0.00")), False)
            .InsertLineString("", False)

            .InsertString(("     "), False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString((" —— 钢管立杆抗压强度计算值 (N/mm"), False)
            WriteUpNote("2", False)
            .InsertString((")；"), False)
            .InsertLineString("", False)

            Input(nFileNum, fF)
            .InsertString(("    [f] —— 钢管立杆抗压强度设计值，"), False)

            .InsertString(("[f] = " & Format(fF, "###0.00") & "N/mm"), False)
            WriteUpNote("2", False)
            .InsertString(("；"), False)
            .InsertLineString("", False)
            .InsertString(("      l"), False)
            WriteDownNote("0", False)
            .InsertString(((" —— 计算长度 (m)；")), False)
            .InsertLineString("", False)

            .InsertString(("参照《盘扣式规范》2010，由公式计算 "), False)
            .InsertLineString("", False)
            WriteSpace(16, False) : .InsertString(("顶部立杆段：l"), False)
            WriteDownNote("0", False)
            .InsertString((" = h"), False)
            WriteUpNote("'", False)
            .InsertString(("+2ka                    (1)"), False)
            .InsertLineString("", False)
            WriteSpace(16, False) : .InsertString(("非顶部立杆段：l"), False)
            WriteDownNote("0", False)
            .InsertString((" = ηh                        (2) "), False)
            .InsertLineString("", False)

            Input(nFileNum, fTemp) '计算长度修正系数

            .InsertString(("     η—— 计算长度修正系数，取值为" & Format(fTemp, "###0.000") & "；"), False)
            .InsertLineString("", False)

            .InsertString(("     k —— 计算长度折减系数，可取0.7；"), False)
            .InsertLineString("", False)

            Input(nFileNum, fLength)
            .InsertString(("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fLength, "###0.00") & "m；"), False)
            .InsertLineString("", False)

            ' This block has the same five-value order as WritePoleStability: N, l0, slenderness,
            ' stability factor and stress.
            Input(nFileNum, fN1)
            Input(nFileNum, fLength)
            Input(nFileNum, fL)
            Input(nFileNum, fSigmaT)
            Input(nFileNum, fSigma)
            WriteS_U_D("l&0&=" & Format(fLength, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fLength * 1000, "###0") & "/" & Format(fI * 10, "###0.0") & "=" & Format(fL, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(("=" & Format(fSigmaT, "###0.000")), False)
            .InsertLineString("", False)

            .InsertLineString(("立杆稳定性验算:"), False)

            ' The national form multiplies by the importance factor, which keeps the file value
            ' only for codes 0 and 2.
            WriteS_U_D(("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fN1 * 1000, "###0") & "/(" & Format(fSigmaT, "###0.000") & "×" & fA * 100 & ")=" & Format(fSigma, "###0.000") & "N/mm#2#,"), False, False)
            ' This is the pass flag for the national no-wind check. A failure clears gblnOpt.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then '是否满足
                WriteW(("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!"), True, True, False)
            Else
                WriteW(("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!"), False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString(("考虑风荷载时,立杆的稳定性计算公式为："), False)
            .InsertLineString("", False)
            WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile((strPath & "BMP\WK-N-2.bmp"), 100, 100, True, False)
            SetDefault(False)
            .InsertString(("风荷载设计值产生的立杆段弯矩 M"), False)
            WriteDownNote("W", False)
            .InsertString(("计算公式"), False)
            .InsertLineString("", False)
            .InsertString(("                 M"), False)
            WriteDownNote("W", False)
            ' The national wind moment uses 0.6 inside the product. Example:
            ' 1.40×0.6×0.300×1.200×1.500×1.500/10 = 0.068 kN·m.
            .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6W", False) '含风荷载系数
            WriteDownNote("k", False)
            .InsertString(("l"), False)
            WriteDownNote("a", False)
            .InsertString(("h"), False)
            WriteUpNote("2", False)
            .InsertString(("/10"), False)
            .InsertLineString("", False)
            .InsertString(("其中  W"), False)
            WriteDownNote("k", False)
            .InsertString((" ——  风荷载标准值(kN/m"), False)
            WriteUpNote("2", False)
            .InsertString((")；"), False)
            .InsertLineString("", False)

            ' W_k is read before its three factors μz, μs and w0, in the same order as the
            ' non-national block.
            Input(nFileNum, fWk)
            Input(nFileNum, fLength)
            Input(nFileNum, fLength1)
            Input(nFileNum, fH)
            WriteSpace(16, False)
            ' The head of the formula, with subscript markers, goes through WriteZW_U_D. The
            ' remaining factors are plain InsertString calls.
            WriteZW_U_D(("W&k&=u&z&×u&s&×w&0& = " & Format(fLength, "###0.000") & "×"), False, False)
            .InsertString(Format(fLength1, "###0.000") & "×", False)
            .InsertString(Format(fH, "###0.000"), False)
            .InsertString("=" & Format(fWk, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, fLength)
            Input(nFileNum, fLength1)
            Input(nFileNum, fH)
            .InsertString(("      h —— 立杆的步距，" & Format(fLength, "###0.00") & "m；"), False)
            .InsertLineString("", False)

            .InsertString(("      l"), False)
            WriteDownNote("a", False)
            .InsertString((" —— 立杆纵向间距(架体宽度较短方向)，" & Format(fLength1, "###0.00") & "m；"), False)
            .InsertLineString("", False)

            .InsertString(("      l"), False)
            WriteDownNote("b", False)
            .InsertString((" —— 立杆横向间距，" & Format(fH, "###0.00") & "m；"), False)
            .InsertLineString("", False)

            .InsertString(("      N"), False)
            WriteDownNote("w", False)
            .InsertString((" —— 考虑风荷载时，立杆的轴心压力最大值；"), False)
            .InsertLineString("", False)

            ' M_w is read first and its factors after it, then all of them are printed in formula
            ' order.
            Input(nFileNum, fM)
            Input(nFileNum, fLength)
            Input(nFileNum, fLength1)
            Input(nFileNum, fH)
            .InsertString(("风荷载产生的弯矩 M"), False)
            WriteDownNote("w", False)
            .InsertString(("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(fLength, "###0.000") & "×"), False)
            .InsertString(Format(fLength1, "###0.000") & "×", False)
            .InsertString(Format(fH, "###0.000") & "×", False)
            .InsertString(Format(fH, "###0.000") & "/10=", False)
            .InsertString(Format(fM, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)
            .InsertString(("风荷载设计值产生的立杆段轴力 N"), False)
            WriteDownNote("wk", False)
            .InsertString(("计算公式"), False)
            .InsertLineString("", False)
            .InsertString(("                 N"), False)
            WriteDownNote("wk", False)
            ' The N_wk formula is fixed text. Its factors come from the two read blocks below.
            .InsertString(("=(6n/(n+1)(n+2))*M"), False)
            WriteDownNote("Tk", False)
            .InsertString(("/B"), False)
            .InsertLineString("", False)

            .InsertString(("其中  M"), False)
            WriteDownNote("Tk", False)
            .InsertString((" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算："), False)
            WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)

            .InsertString(("      B —— 模板支撑架横向宽度(m)；"), False)
            .InsertLineString("", False)
            .InsertString(("      n —— 模板支撑架计算单元立杆横向跨数；"), False)
            .InsertLineString("", False)
            .InsertString(("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。"), False)
            .InsertLineString("", False)


            ' The printed M_Tk is fLength×fB×fH1×(0.5×fB+fHm). Example:
            ' 0.400×6.0×1.50×(0.5×6.0+1.20) = 15.120 kN·m, although the value shown is fM0 from
            ' the file.
            Input(nFileNum, fM0)
            Input(nFileNum, fLength)
            Input(nFileNum, fB)
            Input(nFileNum, fH1)
            Input(nFileNum, fHm)
            WriteSpace(16, False)
            ' The result is read first and its factors after it, the reverse of the printed order.
            WriteZWL_U_D(("M&Tk& = " & Format(fLength, "###0.000") & "×" & Format(fB, "###0.0") & "×" & Format(fH1, "###0.00") & "×(0.5×" & Format(fB, "###0.0") & "+" & Format(fHm, "###0.00") & ")=" & Format(fM0, "###0.000") & "kN.m"), True, False)

            Input(nFileNum, fM0)
            Input(nFileNum, fLength)
            Input(nFileNum, nN)
            Input(nFileNum, fB)
            WriteSpace(16, False)
            ' The reads put the overturning moment in fB and the frame width in fLength, matching
            ' the printed quotient fB/fLength for M_Tk/B. Example: n = 4 gives 6×4/(5×6) = 0.8;
            ' with M_Tk = 12 kN·m and B = 6 m, N_wk = 0.8×12/6 = 1.6 kN.
            WriteZWL_U_D(("N&wk& = 6×" & Format(nN, "###0") & "/(" & Format(nN, "###0") & "+1)/(" & Format(nN, "###0") & "+2)×(" & Format(fB, "###0.000") & "/" & Format(fLength, "###0.00") & ")=" & Format(fM0, "###0.000") & "kN"), True, False)
            WriteSpace(16, False)
            ' Four values for N_w: the dead and live axial terms, the wind axial term (which is
            ' multiplied by the live factor and 0.6), and the result.
            Input(nFileNum, fLength)
            Input(nFileNum, fLength1)
            Input(nFileNum, fH)
            Input(nFileNum, fNw)

            ' The wind term uses the global gfLiveL_XiShu, while the first two terms use the class
            ' copies. WriteBasicValue sets both from the same values.
            WriteZWL_U_D(("立杆N&w& = " & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fLength, "###0.000") & "+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fLength1, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(fH, "###0.000") & "=" & Format(fNw, "###0.000") & "kN"), True, False)

            ' Six values for the with-wind stress. The area read here replaces the one read
            ' earlier in this method.
            Input(nFileNum, fN1)
            Input(nFileNum, fSigmaT)
            Input(nFileNum, fA)
            Input(nFileNum, fM)
            Input(nFileNum, fW)
            Input(nFileNum, fSigma)
            .InsertLineString(("立杆稳定性验算:"), False)
            ' The importance factor multiplies the whole bracket, both the axial and the bending
            ' part. Example: 1.10×(74.074+11.14) = 93.74 N/mm².
            WriteS_U_D(("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(fN1 * 1000, "###0") & "/(" & Format(fSigmaT, "###0.000") & "×" & fA * 100 & ")+" & Format(fM * 1000 * 1000, "###0") & "/" & Format(fW * 1000, "###0") & ")=" & Format(fSigma, "###0.000") & "N/mm#2#,"), False, False)


            ' This is the pass flag for the national with-wind check. A failure clears gblnOpt.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then '是否满足
                WriteW(("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!"), True, True, False)
            Else
                WriteW(("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!"), False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            .InsertLineString("", False)
            SetDefault(False)

        End With
    End Sub
    '************************************************************************
    '函数名称： WriteKouJian_FF
    '功能描述： 扣件抗滑承载力计算
    '************************************************************************
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fR As Single, nType As Integer
        With (frmTestMyControl.MyRechTxt1)
            ' A type of 0 means no force path and no further reads. A type of 2 selects the 1.05
            ' factor form. The same variable later holds the result code.
            Input(nFileNum, nType)
            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            ' Type 2 prints the form with 1.05 applied to R; every other type prints plain R ≤ Rc.
            If nType = 2 Then
                .InsertString("1.05R ≤ R", False)
            Else
                .InsertString("R ≤ R", False)
            End If
            WriteDownNote("c", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, fR) '扣件抗滑承载力设计值,有单扣件和双扣件之分
            .InsertString("其中 R", False)
            WriteDownNote("c", False)
            ' The double-clamp capacity is the single value scaled by 12/8, so 8.00 kN prints as
            ' 12.00 kN.
            .InsertString(" —— 扣件抗滑承载力设计值,单扣件取" & Format(fR, "###0.00") & "kN,双扣件取" & Format(fR * 12.0 / 8.0, "###0.00") & "kN；", False)
            .InsertLineString("", False)
            .InsertString(("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；"), False)
            .InsertLineString("", False)
            ' With type 0 the file holds no reaction or result flag, so both reads below are
            ' skipped.
            If nType = 0 Then
                .InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
            Else
                ' This is the largest support reaction in kN. It is only printed, and the result
                ' code read next decides the wording.
                Input(nFileNum, fR)
                .InsertString("计算中R取最大支座反力，R=" & Format(fR, "###0.00") & "kN", False)
                .InsertLineString("", False)
                ' nType is reused. 1 means one clamp suffices; 2 means a double clamp is needed
                ' and suffices; any other value fails and clears gblnOpt.
                Input(nFileNum, nType)
                If nType = 1 Then
                    WriteW(("单扣件抗滑承载力的设计计算满足要求!"), True, True, False)

                ElseIf nType = 2 Then
                    WriteW(("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!"), True, True, False)

                Else
                    WriteW(("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!"), False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)

            End If


        End With

    End Sub

    '梁导荷载小横杆计算
    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String) '双排小横杆的计算
        ' This writes fixed text only and reads nothing from the file, so calling it does not move
        ' the read position.
        With (frmTestMyControl.MyRechTxt1)

            .InsertLineString("", False)
            .InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

        End With
    End Sub

    '
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strLine As String, fTemp As Single, fTemp1 As Single, fTemp2 As Single
        strLine = ""

        ' The header record is read first. WriteLianLoad then consumes the load block.
        Input(nFileNum, strLine)
        With (frmTestMyControl.MyRechTxt1)
            .InsertLineString("", False)


            .InsertString(("木方按照均布荷载计算。"), False)
            .InsertLineString("", False)
            SetBlackBold(False)
            WriteT3(("1.荷载的计算"), False)
            .InsertLineString("", False)

            SetDefault(False)
            '1.荷载的计算
            WriteLianLoad(nFileNum, strPath)
            ' Three values for the concentrated force, read after WriteLianLoad has consumed its
            ' whole block, including q1 and q2.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            .InsertString(("计算单元内的木方集中力为(" & Format(fTemp, "###0.000") & "+"), False)
            .InsertString(Format(fTemp1, "###0.000") & ")×", False)
            .InsertString(Format(fTemp2, "###0.000"), False)
            ' The sum is worked out here, not read. Example: (2.500 + 1.500) × 0.900 = 3.600 kN.
            .InsertString("=" & Format((fTemp + fTemp1) * fTemp2, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With
        With (frmTestMyControl.MyRechTxt1)
            '2.内力及应力计算
            SetBlackBold(False)
            WriteT3("2.次龙骨的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Case 4 continues reading from the same file position for the secondary joist.
            ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)


        End With
    End Sub


    '第一排楞木
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strLine As String, ft21 As Single, ft22 As Single
        Dim fE As Single
        Dim fTemp As Single, nTemp As Integer, fM As Single, fTemp3 As Single
        Dim f1 As Single, f2 As Single, fb As Single

        '第一排钢管
        strLine = ""
        ' The header record is read before the section properties.
        Input(nFileNum, strLine)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString(("纵向钢管按照均布荷载下连续梁计算，截面力学参数为"), False)
            .InsertLineString("", False)
            ' WritePlateSect receives the file number, so any values it reads come before the load
            ' values below.
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString(("纵向钢管计算简图"), False)
            .InsertLineString("", False)

            WriteT3(("1.荷载的计算："), False)
            .InsertLineString("", False)

            SetDefault(False)
            '1恒荷载标准值
            Input(nFileNum, ft21)
            ' The first dead-load line is a sum whose second term is a product. Example:
            ' 0.350+0.140×1.200 = 0.518 kN/m. The printed result comes from the file.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, fb)
            .InsertString(("(1)脚手板与栏杆自重线荷载(kN/m)："), False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString(("q"), False)
            WriteDownNote("1", False)
            .InsertString(" =" & Format(ft21, "###0.000") & "+", False)
            .InsertString(Format(f1, "###0.000") & "×", False)
            .InsertString(Format(f2, "###0.000") & "", False)
            .InsertString("=" & Format(fb, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '1恒荷载标准值
            .InsertLineString("", False)
            Input(nFileNum, ft21)
            Input(nFileNum, f1)
            Input(nFileNum, fb)
            .InsertString(("(2)堆放材料的自重线荷载(kN/m)："), False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString(("q"), False)
            WriteDownNote("21", False)
            .InsertString(" = " & Format(ft21, "###0.000") & "×", False)
            .InsertString(Format(f1, "###0.000"), False)
            .InsertString("=" & Format(fb, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString(("(3)施工荷载标准值(kN/m)："), False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, ft21)
            Input(nFileNum, f1)
            Input(nFileNum, fb)
            WriteSpace(12, False)
            .InsertString(("q"), False)
            WriteDownNote("22", False)
            .InsertString(" = " & Format(ft21, "###0.000") & "×", False)
            .InsertString(Format(f1, "###0.000"), False)
            .InsertString("=" & Format(fb, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            '活载2
            Input(nFileNum, ft21)
            ' The live load is a two-term sum. Example: 0.420+1.200 = 1.620 kN/m.
            Input(nFileNum, f1)
            Input(nFileNum, fb)

            .InsertString((("经计算得到，活荷载标准值 q")), False) : WriteDownNote(("2"), False)


            .InsertString(" = " & Format(ft21, "###0.000") & "+", False)
            .InsertString(Format(f1, "###0.000"), False)
            .InsertString("=" & Format(fb, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            '抗弯
            WriteT3(("2.抗弯强度计算"), False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString(("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。"), False)
            .InsertLineString("", False)

            .InsertString(("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString(("最大弯矩计算公式如下:"), False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)

            .InsertString(("最大支座力计算公式如下:"), False)
            .InsertLineString("", False)
            WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile((strPath & "BMP\CAL_1_5.BMP"), 100, 100, True, False)


            SetDefault(False)
            ' The factored static load. Example: 1.20×0.518 = 0.622 kN/m.
            Input(nFileNum, ft21)
            Input(nFileNum, fb)
            .InsertString(("静荷载 q1 = "), False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(ft21, "###0.000") & "=", False)
            .InsertString(Format(fb, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            ' The live load is printed as two separately factored terms. Example:
            ' 1.40×0.420+1.40×1.200 = 2.268 kN/m.
            Input(nFileNum, ft21)
            Input(nFileNum, fb)
            Input(nFileNum, fTemp)
            .InsertString(("活荷载 q2 = "), False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(ft21, "###0.000") & "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fb, "###0.000") & "=", False)
            .InsertString(Format(fTemp, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' Four values: q1, q2, the span and the moment. The support force below reuses the
            ' first three.
            Input(nFileNum, ft21)
            Input(nFileNum, fTemp)
            Input(nFileNum, fb)
            Input(nFileNum, fTemp3)

            .InsertString("最大弯矩 M", False)

            WriteDownNote("max", False)
            ' Example: q1 = 2.000, q2 = 3.000 and l = 1.200 give (0.200 + 0.351)×1.44 = 0.793
            ' kN·m. The printed result is the file value fTemp3, not this product.
            .InsertString("=(0.10×" & Format(ft21, "###0.000") & "+", False)
            .InsertString("0.117×" & Format(fTemp, "###0.000") & ")×", False)
            .InsertString(Format(fb, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" & Format(fTemp3, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            ' Only the result is new here. Example: (1.1×2.000+1.2×3.00)×1.20 = 6.960 kN.
            Input(nFileNum, fTemp3)
            .InsertString("最大支座力 N = (1.1×" & Format(ft21, "###0.000"), False)
            .InsertString("+1.2×" & Format(fTemp, "###0.00"), False)
            .InsertString(")×" & Format(fb, "###0.00"), False)
            .InsertString("=" & Format(fTemp3, "###0.000") & "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, ft21)
            Input(nFileNum, fb)
            Input(nFileNum, fTemp3)
            .InsertString(("抗弯计算强度 f"), False)
            ' M in kN·m times 10⁶ gives N·mm, which is divided by W in mm³. Example:
            ' 0.793×10⁶/4490.0 = 176.61 N/mm².
            .InsertString("=" & Format(ft21, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(fb, "###0.0"), False)
            .InsertString("=" & Format(fTemp3, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' This is the bending pass flag. A failure clears gblnOpt and suggests adding tubes.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                ' The limit in the message is the steel strength read in WriteBasicValue. The pass
                ' flag itself comes from the file.
                WriteW(("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!"), True, True, False)
            Else
                WriteW(("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！"), False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)

            SetBlackBold(False)
            WriteT3(("3.挠度计算"), False)
            .InsertLineString("", False)

            SetDefault(False)
            '3.挠度计算
            .InsertString(("最大挠度考虑为三跨连续梁均布荷载作用下的挠度"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString(("计算公式如下:"), False)
            .InsertLineString("", False)
            WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile((strPath & "BMP\CAL_1_2.BMP"), 100, 100, True, False)
            SetDefault(False)
            ' Deflection uses the unfactored loads, so no load factor appears in these lines.
            Input(nFileNum, ft21)
            .InsertString(("静荷载 q1 = "), False)
            .InsertString(Format(ft21, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, ft21)
            Input(nFileNum, fb)
            Input(nFileNum, fTemp)
            .InsertString(("活荷载 q2 = "), False)
            .InsertString(Format(ft21, "###0.000") & "+", False)
            .InsertString(Format(fb, "###0.000") & "=", False)
            .InsertString(Format(fTemp, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' Six values: the two loads, the span (raised to the fourth power in the text), the
            ' two divisor factors and the deflection.
            Input(nFileNum, ft21)
            Input(nFileNum, ft22)
            Input(nFileNum, fb)
            Input(nFileNum, fTemp)
            Input(nFileNum, fE)
            Input(nFileNum, fM)
            .InsertLineString("", False)
            .InsertString(("三跨连续梁均布荷载作用下的最大挠度"), False)
            .InsertLineString("", False)
            .InsertString(("V=(0.677×"), False)
            .InsertString(Format(ft21, "###0.000") & "+0.990×", False)
            .InsertString(Format(ft22, "###0.000") & ")×", False)
            .InsertString(Format(fb, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fTemp, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fE, "###0.0") & ")", False)
            .InsertString("=" & Format(fM, "###0.000") & "mm", False)
            .InsertLineString("", False)

            ' The span read here is used only in the message. Example: 1200.0 prints as
            ' 1200.0/150, i.e. 8 mm, alongside the fixed 10 mm cap.
            Input(nFileNum, ft21)
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW(("纵向钢管的最大挠度小于" & Format(ft21, "###0.0") & "/150与10mm,满足要求!"), True, True, False)
            Else
                WriteW(("纵向钢管的最大挠度大于" & Format(ft21, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！"), False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

        End With

    End Sub


    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strLine As String, ft21 As Single
        Dim fE As Single
        Dim fTemp As Single, nTemp As Integer, fM As Single, fTemp3 As Single
        Dim fb As Single

        '第一排钢管
        strLine = ""
        ' The header record is read before the section properties, as in WriteSlabGang1.
        Input(nFileNum, strLine)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString(("纵向钢管按照均布荷载下连续梁计算，截面力学参数为"), False)
            .InsertLineString("", False)
            ' The section properties come first, then the load block read by WriteLianLoad.
            ComMB_Fun.WritePlateSect(nFileNum)
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianLoad prints the load terms and the factored q1 and q2 from its own block.
            WriteLianLoad(nFileNum, strPath)

        End With

        With frmTestMyControl.MyRechTxt1
            '2.抗弯强度计算
            WriteT3(("2.抗弯强度计算"), False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianMQ prints the moment, shear and support force. The stress line then reads
            ' the moment again from the file.
            WriteLianMQ(nFileNum, strPath)
            ' Moment, section modulus and stress, read in the same order as in WriteSlabGang1.
            Input(nFileNum, ft21)
            Input(nFileNum, fb)
            Input(nFileNum, fTemp3)
            .InsertString(("抗弯计算强度 f"), False)
            .InsertString("=" & Format(ft21, "###0.000") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" & Format(fb, "###0.0"), False)
            .InsertString("=" & Format(fTemp3, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW(("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!"), True, True, False)
            Else
                WriteW(("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!"), False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)
            '3.挠度计算
            WriteT3(("3.挠度计算"), False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Deflection reads six values in the same order as WriteSlabGang1: loads, span,
            ' divisors and result.
            Input(nFileNum, ft21)
            Input(nFileNum, fTemp)
            Input(nFileNum, fb)
            Input(nFileNum, fTemp3)
            Input(nFileNum, fE)
            Input(nFileNum, fM)
            .InsertLineString("", False)
            .InsertString(("三跨连续梁均布荷载作用下的最大挠度"), False)
            .InsertLineString("", False)
            .InsertString(("V=(0.677×"), False)
            .InsertString(Format(ft21, "###0.000") & "+0.990×", False)
            .InsertString(Format(fTemp, "###0.000") & ")×", False)
            .InsertString(Format(fb, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fTemp3, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fE, "###0.0") & ")", False)
            .InsertString("=" & Format(fM, "###0.000") & "mm", False)
            .InsertLineString("", False)
            ' As in WriteSlabGang1, the span is read only for the wording, followed by the pass
            ' flag.
            Input(nFileNum, ft21)
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW(("纵向钢管的最大挠度小于" & Format(ft21, "###0.0") & "/150与10mm,满足要求!"), True, True, False)
            Else
                WriteW(("纵向钢管的最大挠度大于" & Format(ft21, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!"), False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)

        End With

    End Sub

    '板模主向密肋楞木宽度方向
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fTemp As Single, fTemp2 As Single, fTemp3 As Single, fTemp4 As Single, fTemp5 As Single, dTemp6 As Long
        Dim dTemp7 As Single, dTemp8 As Single, dTemp9 As Single, dTemp10 As Single, dTemp11 As Single
        Dim fTemp6 As Single, fTemp7 As Single, fTemp8 As Single, fTemp9 As Single
        With (frmTestMyControl.MyRechTxt1)
            '木方按照均布荷载计算
            .InsertLineString("", False)

            '1.荷载的计算
            Input(nFileNum, dTemp6)
            ' Any value other than 0 is treated as simple span, both here and in the calls below.
            If dTemp6 = 0 Then
                '按三跨连续梁计算
                .InsertString(("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。"), False)
            Else
                '按简支梁计算
                .InsertString(("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。"), False)
            End If

            .InsertLineString("", False)
            ' The equipment-platform layout reads nine values. The other layout reads two groups
            ' of five and four.
            If nMark_nTypeYG = 2 Then  '大型设备平台结构构件
                ' The equipment-platform layout. Example for the live line:
                ' (2.500+1.000+2.000)×0.300 = 1.650 kN/m when the file holds that result.
                Input(nFileNum, fTemp)
                Input(nFileNum, fTemp2)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fTemp4)
                Input(nFileNum, fTemp5)
                Input(nFileNum, dTemp7)
                Input(nFileNum, dTemp8)
                Input(nFileNum, dTemp9)
                Input(nFileNum, dTemp10)
                .InsertString("静荷载标准值 q1 = " & Format(fTemp4, "###0.000"), False)
                .InsertString("×" & Format(fTemp, "###0.000"), False)
                .InsertString("=" & Format(fTemp5, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                .InsertString("活荷载标准值 q2 = (" & Format(fTemp2, "###0.000") & "+" & Format(dTemp8, "###0.000"), False)
                .InsertString("+" & Format(dTemp9, "###0.000"), False)
                .InsertString(")×" & Format(dTemp7, "###0.000"), False)
                .InsertString("=" & Format(dTemp10, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            Else
                ' dTemp11 is the strip width that multiplies both static terms. Example:
                ' 24.000×0.200×0.300+0.500×0.300 = 1.590 kN/m.
                Input(nFileNum, dTemp11)
                Input(nFileNum, fTemp6)
                Input(nFileNum, fTemp7)
                Input(nFileNum, fTemp8)
                Input(nFileNum, fTemp9)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(fTemp6, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " & Format(fTemp6, "###0.000"), False)
                End If

                .InsertString("×" & Format(fTemp7, "###0.000"), False)
                .InsertString("×" & Format(dTemp11, "###0.000"), False)
                .InsertString("+" & Format(fTemp8, "###0.000"), False)
                .InsertString("×" & Format(dTemp11, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(fTemp9, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & Format(fTemp9, "###0.000") & "kN/m", False)
                End If
                .InsertLineString("", False)
                ' The width is read again for the live-load group, so it need not equal the static
                ' group's width.
                Input(nFileNum, dTemp11)
                Input(nFileNum, fTemp6)
                Input(nFileNum, fTemp7)
                Input(nFileNum, fTemp9)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(fTemp6, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(fTemp6, "###0.000"), False)
                End If

                .InsertString("+" & Format(fTemp7, "###0.000"), False)
                .InsertString(")×" & Format(dTemp11, "###0.000"), False)
                .InsertString("=" & Format(fTemp9, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            End If

            ' Case 7 or 18 follows the span choice. The call reads its own block from the same
            ' file position.
            If dTemp6 = 0 Then
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)   '木方按三跨连续梁计算
            Else
                '简支梁
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln) ' 木方按简支梁计算
            End If

            ' Code 3 adds a further section after the main calculation, following the same span
            ' choice.
            If nMark_GuiFan = 3 Then
                ' Cases 24 and 25 follow the same span choice as the main call. Only code 3 reads
                ' these extra blocks.
                If dTemp6 = 0 Then
                    ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                Else
                    ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                End If
            End If
        End With
    End Sub
    '主向密肋梁宽度方向木方
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fTemp As Single, fTemp1 As Single, fTemp3 As Single, fm As Single, fTemp4 As Single
        Dim dTemp As Long
        Dim strTmep As String
        strTmep = ""

        ' The panel layout code is the first value of this section.
        Input(nFileNum, dTemp)
        With (frmTestMyControl.MyRechTxt1)
            .InsertLineString("", False) '模板按三跨连续梁的情况输入数据
            ' Layout codes up to 3, plus 6 and 8, use the multi-span block, which starts with the
            ' load block from Write_MB_ProduceA. Code 5 is simple span and every other code is
            ' three-span. Only those last two read the five load values below.
            If dTemp <= 3 Or dTemp = 6 Or dTemp = 8 Then
                '按多跨连续梁计算
                .InsertString(("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。"), False)
                .InsertLineString("", False)
                ' The multi-span path prints its loads through Write_MB_ProduceA. Case 5 then
                ' reads the rest of the block.
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)  '木方按多跨连续梁计算
            Else
                If dTemp = 5 Then
                    '按简支梁计算
                    .InsertString(("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。"), False)
                Else '按三跨连续梁计算
                    .InsertString(("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。"), False)
                End If
                .InsertLineString("", False)
                ' fTemp is the strip width; fTemp1×fTemp3 and fm form the two static terms.
                ' Example: 25.100×0.700×0.500+0.500×0.500 = 9.035 kN/m.
                Input(nFileNum, fTemp)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fm)
                Input(nFileNum, fTemp4)

                If nMark_GuiFan = 3 Then

                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(fTemp1, "###0.000"), False)
                Else

                    .InsertString("静荷载标准值 q1 = " & Format(fTemp1, "###0.000"), False)
                End If
                .InsertString("×" & Format(fTemp3, "###0.000"), False)
                .InsertString("×" & Format(fTemp, "###0.000"), False)
                .InsertString("+" & Format(fm, "###0.000"), False)
                .InsertString("×" & Format(fTemp, "###0.000"), False)
                If nMark_GuiFan = 3 Then
                    .InsertString(")=" & Format(fTemp4, "###0.000") & "kN/m", False)
                Else
                    .InsertString("=" & Format(fTemp4, "###0.000") & "kN/m", False)
                End If

                .InsertLineString("", False)
                ' The live group is width, two loads and result. Example: (2.000+2.500)×0.500 =
                ' 2.250 kN/m.
                Input(nFileNum, fTemp)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fTemp4)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(fTemp1, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" & Format(fTemp1, "###0.000"), False)
                End If

                .InsertString("+" & Format(fTemp3, "###0.000"), False)
                .InsertString(")×" & Format(fTemp, "###0.000"), False)
                .InsertString("=" & Format(fTemp4, "###0.000") & "kN/m", False)
                .InsertLineString("", False)

                ' Code 5 uses case 18. Every other code that reaches this branch uses case 7.
                If dTemp = 5 Then
                    ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)  '木方按简支梁计算
                Else
                    ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)   '木方按三跨连续梁计算
                End If
            End If
        End With
    End Sub
    '两层密肋梁木方宽度方向计算

    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim fTemp As Single, fTemp1 As Single, fTemp2 As Single, fTemp3 As Single, fTemp4 As Single

        With (frmTestMyControl.MyRechTxt1)
            .InsertString(("作用荷载包括梁与模板自重荷载，施工活荷载等。"), False)
            .InsertLineString("", False)
            WriteT3(("1.荷载的计算："), False)
            .InsertLineString("", False)
            ' The concrete line load is three factors and the result. Example: 25.500×0.700×0.300
            ' = 5.355 kN/m.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            Input(nFileNum, fTemp4)
            .InsertString(("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)："), False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString(("q"), False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(fTemp, "###0.000") & "×", False)
            .InsertString(Format(fTemp1, "###0.000") & "×", False)
            .InsertString(Format(fTemp2, "###0.000"), False)
            .InsertString("=" & Format(fTemp4, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            '模板主向密肋梁宽度方向
            .InsertLineString("", False)
            ' Five values for the formwork line load. The fourth appears both inside the bracket
            ' and as the divisor.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            Input(nFileNum, fTemp3)
            Input(nFileNum, fTemp4)
            .InsertString(("(2)模板的自重线荷载(kN/m)："), False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString(("q"), False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format(fTemp, "###0.000") & "×", False)
            ' Example: 0.500×0.300×(2×0.700+0.300)/0.300 = 0.850 kN/m. The printed result is the
            ' file value fTemp4.
            .InsertString(Format(fTemp1, "###0.000") & "×(2×", False)
            .InsertString(Format(fTemp2, "###0.000") & "+", False)
            .InsertString(Format(fTemp3, "###0.000") & ")/", False)
            .InsertString(Format(fTemp3, "###0.000"), False)
            .InsertString("=" & Format(fTemp4, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString(("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)："), False)
            .InsertLineString("", False)
            '旁边有楼板
            .InsertLineString("", False)
            ' The live concentrated load is two loads summed, then multiplied by two factors.
            ' Example: (2.000+2.000)×0.300×0.900 = 1.080 kN.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            Input(nFileNum, fTemp3)
            Input(nFileNum, fTemp4)
            .InsertString(("经计算得到，活荷载标准值 P"), False)
            WriteDownNote("1", False)
            .InsertString(" = (" & Format(fTemp, "###0.000") & "+", False)
            .InsertString(Format(fTemp1, "###0.000") & ")×", False)
            .InsertString(Format(fTemp2, "###0.000") & "×", False)
            .InsertString(Format(fTemp3, "###0.000"), False)
            .InsertString("=" & Format(fTemp4, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The uniform load is two dead-load terms, each with fDeadL_XiShu, and the result.
            ' Example: 1.20×5.355+1.20×0.850 = 7.446 kN/m.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)

            ' For code 3 the 0.9 factor opens a bracket that is closed after the second term, so
            ' both code-3 branches must stay paired.
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
            Else

                '国标
                .InsertString("均布荷载 q = ", False)
            End If
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fTemp, "###0.000") & "+", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
            If nMark_GuiFan = 3 Then
                .InsertString(Format(fTemp1, "###0.000") & ")=", False)
            Else

                '国标
                .InsertString(Format(fTemp1, "###0.000") & "=", False)
            End If

            .InsertString(Format(fTemp2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' The concentrated load is one term with fLiveL_XiShu. Example: 1.40×1.080 = 1.512 kN.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            ' The concentrated load is a single product, so the 0.9 factor needs no bracket here.
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
            Else

                '国标
                .InsertString("集中荷载 P = ", False)
            End If
            .InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fTemp, "###0.000") & "=", False)
            .InsertString(Format(fTemp1, "###0.000") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub


    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fTemp As Single, fTemp1 As Single, fTemp2 As Single, fTemp3 As Single, fTemp4 As Single, fTemp11 As Single
        With (frmTestMyControl.MyRechTxt1)

            ' Four values are always read. Which of them are printed depends on nMark_nTypeYG.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            Input(nFileNum, fTemp4)

            ' For type 2, the first line is the equipment load computed here as fTemp×fTemp2;
            ' fTemp1 and fTemp4 are read but not shown. Example: 5.000×0.900 = 4.500 kN/m.
            If nMark_nTypeYG = 2 Then
                '大荷载设置
                .InsertString(("(1)大型设备、结构构件可变均布荷载(kN/m)："), False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString(("q"), False)
                WriteDownNote("11", False)
                .InsertString(" = " & Format(fTemp, "###0.000") & "×", False)
                .InsertString(Format(fTemp2, "###0.000"), False)
                .InsertString("=" & Format(fTemp * fTemp2, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                ' This value is kept for the live-load line below, which adds it only for type 2.
                ' For other types it stays 0 and is not printed.
                fTemp11 = fTemp * fTemp2
            Else
                .InsertString(("(1)钢筋混凝土板自重(kN/m)："), False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString(("q"), False)
                WriteDownNote("11", False)
                .InsertString(" = " & Format(fTemp, "###0.000") & "×", False)
                .InsertString(Format(fTemp1, "###0.000") & "×", False)
                .InsertString(Format(fTemp2, "###0.000"), False)
                .InsertString("=" & Format(fTemp4, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
            End If
            .InsertLineString("", False)

            ' The formwork line load is two factors and the result, the same for every type.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp4)
            .InsertString(("(2)模板的自重线荷载(kN/m)："), False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString(("q"), False)
            WriteDownNote("12", False)
            .InsertString(" = " & Format(fTemp, "###0.000") & "×", False)
            .InsertString(Format(fTemp1, "###0.000"), False)
            .InsertString("=" & Format(fTemp4, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            If nMark_nTypeYG = 2 Then
                .InsertString(("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)："), False)
            Else
                .InsertString(("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)："), False)
            End If
            .InsertLineString("", False)
            '旁边有楼板
            .InsertLineString("", False)
            ' The live load is (fTemp+fTemp1)×fTemp3, plus fTemp11 for type 2. Example:
            ' (2.000+2.000)×0.900+4.500 = 8.100 kN/m. The shown result is fTemp4 from the file.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp3)
            Input(nFileNum, fTemp4)
            .InsertString(("经计算得到，活荷载标准值 q"), False)
            WriteDownNote("2", False)
            .InsertString(" = (" & Format(fTemp, "###0.000") & "+", False)
            .InsertString(Format(fTemp1, "###0.000") & ")×", False)
            .InsertString(Format(fTemp3, "###0.000"), False)
            If nMark_nTypeYG = 2 Then
                .InsertString("+" & Format(fTemp11, "###0.000"), False)
            End If

            .InsertString("=" & Format(fTemp4, "###0.000") & "kN/m", False)
            .InsertLineString("", False)


            ' Two dead-load terms and the result. This uses the global factor that WriteBasicValue
            ' sets equal to fDeadL_XiShu.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            ' Same pairing as in Write_MB_ProduceA: the bracket opened for code 3 is closed after
            ' the second dead-load term.
            If nMark_GuiFan = 3 Then
                .InsertString(("考虑0.9的结构重要系数，静荷载 q1 = 0.9×("), False)
            Else
                .InsertString("静荷载 q1 = ", False)
            End If
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fTemp, "###0.000") & "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
            If nMark_GuiFan = 3 Then
                .InsertString(Format(fTemp1, "###0.000") & ")=", False)
            Else
                .InsertString(Format(fTemp1, "###0.000") & "=", False)
            End If
            .InsertString(Format(fTemp2, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' The live load is one term with the global live factor. Example: 1.40×8.100 = 11.340
            ' kN/m.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            If nMark_GuiFan = 3 Then
                .InsertString(("考虑0.9的结构重要系数，活荷载 q2 = 0.9×"), False)
            Else
                .InsertString("活荷载 q2 = ", False)
            End If
            .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fTemp, "###0.000") & "=", False)
            .InsertString(Format(fTemp1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

        End With
    End Sub

    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim q As Single, ft7 As Single, fTemp As Single


        With (frmTestMyControl.MyRechTxt1)
            ' Each of the three lines reads span, then load, then result. Example: l = 1.20 m and
            ' q = 5.00 kN/m give M = 0.1×5.00×1.20² = 0.720 kN·m, Q = 0.6×1.20×5.00 = 3.600 kN and
            ' N = 1.1×1.20×5.00 = 6.600 kN. The printed results are the file values.
            Input(nFileNum, fTemp)
            Input(nFileNum, q)
            Input(nFileNum, ft7)

            .InsertString(("最大弯矩 M = 0.1ql"), False) : WriteUpNote(("2"), False)
            .InsertString("=0.1×" & Format(q, "###0.00"), False)
            .InsertString("×" & Format(fTemp, "###0.00"), False)
            .InsertString("×" & Format(fTemp, "###0.00"), False)
            .InsertString("=" & Format(ft7, "###0.000") & "kN.m", False)
            .InsertLineString("", False)
            ' The shear line reads span, load and result in the same order as the moment line.
            ' Only the 0.6 coefficient differs.
            Input(nFileNum, fTemp)
            Input(nFileNum, q)
            Input(nFileNum, ft7)
            .InsertString(("最大剪力 Q=0.6×"), False)
            .InsertString(Format(fTemp, "###0.000") & "×", False)
            .InsertString(Format(q, "###0.000") & "=", False)
            .InsertString(Format(ft7, "###0.000") & "kN", False)
            .InsertLineString("", False)
            Input(nFileNum, fTemp)
            Input(nFileNum, q)
            Input(nFileNum, ft7)
            .InsertString(("最大支座力 N=1.1×"), False)
            .InsertString(Format(fTemp, "###0.000") & "×", False)
            .InsertString(Format(q, "###0.000") & "=", False)
            .InsertString(Format(ft7, "###0.000") & "kN", False)
            .InsertLineString("", False)
        End With
    End Sub

    '************************************************************************
    '函数名称： WriteFrameStability
    '功能描述： 整体稳定性验算
    '参    数： strPath  程序当前目录+“\”；
    '           nFileNum 文件号；
    '           nType    计算类型 1-第1排 2-第2排（加密小横杆的情况）
    '************************************************************************
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        '7.整体稳定性验算
        Dim fGaoDu As Single, fLenth As Single, HuoC3 As Single, fKuan As Single, fTemp As Single
        Dim fDJ As Single, fDX As Single, fLX As Single, nYCQK As Integer
        Dim fJG As Single, fDF As Single, fFJRZX As Single, fPF As Single, fQDL As Single, fZL As Single
        Dim strLine As String
        strLine = ""
        ' The header record is read before the fixed introduction.
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString(("依据盘扣式规范JGJ 231-2010 和混凝土施工规范GB 50666-2011："), False)
            .InsertLineString("盘扣式梁模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
            .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            WriteS_U_D("        M&T&<M&R&", True, False)
            WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
            WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
            .InsertLineString("", False)

            ' Four values: height, step, width and moment. The width appears twice in the text, as
            ' its square over 2.
            Input(nFileNum, fGaoDu)
            Input(nFileNum, fLenth)
            Input(nFileNum, HuoC3)
            Input(nFileNum, fTemp)

            .InsertLineString("支架自重产生抗倾覆力矩：", False)
            ' Example: 0.9×12.000/1.500×3.000×3.000/2 = 32.400 kN·m. The moment itself is read,
            ' not computed.
            WriteS_U_D(("     M&G1& = 0.9×" & Format(fGaoDu, "###0.000") & "/" & Format(fLenth, "###0.000") & "×" & Format(HuoC3, "###0.000") & "×" & Format(HuoC3, "###0.000") & "/2 = " & Format(fTemp, "###0.000") & "kN.m"), True, False)

            ' The formwork moment is four factors and the moment. Example:
            ' 0.9×0.500×6.000×3.000×3.000/2 = 12.150 kN·m.
            Input(nFileNum, fGaoDu)
            Input(nFileNum, fLenth)
            Input(nFileNum, HuoC3)
            Input(nFileNum, fKuan)

            Input(nFileNum, fTemp)
            .InsertLineString("模板自重产生抗倾覆力矩：", False)
            WriteS_U_D(("     M&G2& = 0.9×" & Format(fGaoDu, "###0.000") & "×" & Format(fLenth, "###0.000") & "×" & Format(HuoC3, "###0.000") & "×" & Format(fKuan, "###0.000") & "/2 = " & Format(fTemp, "###0.000") & "kN.m"), True, False)

            ' The concrete moment has a fifth factor, fJG, read before the moment.
            Input(nFileNum, fGaoDu)
            Input(nFileNum, fLenth)
            Input(nFileNum, HuoC3)
            Input(nFileNum, fKuan)
            Input(nFileNum, fJG)
            Input(nFileNum, fTemp)
            .InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
            WriteS_U_D(("     M&G3& = 0.9×" & Format(fGaoDu, "###0.000") & "×" & Format(fLenth, "###0.000") & "×" & Format(HuoC3, "###0.000") & "×" & Format(fKuan, "###0.000") & "×" & Format(fJG, "###0.000") & "/2 = " & Format(fTemp, "###0.000") & "kN.m"), True, False)
            '风荷载
            Input(nFileNum, fGaoDu)
            ' Seven values: w_k's three factors follow its result in fGaoDu. Example: M_w =
            ' 1.40×0.300×6.000×8.000²/2 = 80.640 kN·m.
            Input(nFileNum, fLenth)
            Input(nFileNum, fTemp)
            Input(nFileNum, fKuan)
            Input(nFileNum, fJG)
            Input(nFileNum, fLX)
            Input(nFileNum, fDF)
            .InsertLineString("风荷载产生的倾覆力矩：", False)
            WriteS_U_D(("     w&k& = " & Format(fLenth, "###0.000") & "×" & Format(fTemp, "###0.000") & "×" & Format(fKuan, "###0.000") & " = " & Format(fGaoDu, "###0.000") & "kN/m2"), True, False)
            WriteS_U_D(("     M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fGaoDu, "###0.000") & "×" & Format(fJG, "###0.000") & "×" & Format(fLX, "###0.000") & "#2# / 2  = " & Format(fDF, "###0.000") & "kN.m"), True, False)

            ' This uses the same seven-slot read as the wind block. Only fGaoDu, fKuan, fLX and
            ' fDF are printed.
            Input(nFileNum, fGaoDu)
            Input(nFileNum, fLenth)
            Input(nFileNum, fTemp)
            Input(nFileNum, fKuan)
            Input(nFileNum, fJG)
            Input(nFileNum, fLX)
            Input(nFileNum, fDF)
            .InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：", False)
            WriteS_U_D("     永久荷载(包括支架、梁模板、钢筋混凝土自重)为 " & Format(fGaoDu, "###0.000") & "kN", True, False)
            ' Example: a permanent load of 120.000 kN gives F_sp = 120.000×2% = 2.400 kN. The
            ' printed result is the file value.
            WriteS_U_D(("     附加水平荷载：F&sp& = " & Format(fGaoDu, "###0.000") & "×2% = " & Format(fKuan, "###0.000") & "kN"), True, False)
            ' M_sp is γ×F_sp×lever. Example: 1.40×2.400×8.000 = 26.880 kN·m.
            WriteS_U_D(("     M&sp& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fKuan, "###0.000") & "×" & Format(fLX, "###0.000") & " = " & Format(fDF, "###0.000") & "kN.m"), True, False)

            ' This value is read once, before both load cases, and is the first factor of M_T in
            ' each.
            Input(nFileNum, fFJRZX)
            .InsertLineString("工况一：混凝土浇筑前", False)
            ' Case one reads the overturning product, two resisting moments and their sum, then
            ' the pass flag.
            Input(nFileNum, fQDL)
            Input(nFileNum, fPF) '倾覆力矩
            Input(nFileNum, fDJ)
            Input(nFileNum, fDX)
            Input(nFileNum, fZL) '总抗倾覆力矩
            Input(nFileNum, nYCQK) '工况一验算结果
            WriteS_U_D(("　　　　倾覆力矩   M&T&=" & Format(fFJRZX, "###0.000") & "×" & Format(fQDL, "###0.000") & "=" & Format(fPF, "###0.000") & "kN.m"), True, False)
            WriteS_U_D(("　　　　抗倾覆力矩 M&R&=" & Format(fDJ, "###0.000") & "+" & Format(fDX, "###0.000") & "=" & Format(fZL, "###0.000") & "kN.m"), True, False)
            ' A flag of 1 means satisfied; any other value prints the failure lines and clears
            ' gblnOpt.
            If nYCQK = 1 Then
                SetRed_Color(False)
                WriteS_U_D((" 浇筑前抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！"), True, False)
            Else
                SetGreen_Color(False)
                WriteS_U_D((" 浇筑前抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！"), True, True)
                WriteS_U_D((" 建议增加梁模板支架宽度或采取其他措施增加抗倾覆力！"), True, True)
                gblnOpt = False
            End If
            SetDefault(False)

            '工况二
            .InsertLineString("工况二：混凝土浇筑时", False)
            ' Case two reads one resisting term more than case one (fDF), so its block is one
            ' value longer.
            Input(nFileNum, fQDL)
            Input(nFileNum, fPF) '倾覆力矩
            Input(nFileNum, fDJ)
            Input(nFileNum, fDX)
            Input(nFileNum, fDF)
            Input(nFileNum, fZL) '总抗倾覆力矩
            Input(nFileNum, nYCQK) '工况二验算结果
            ' Case two reuses fFJRZX from before case one; the file holds no separate factor for
            ' it.
            WriteS_U_D(("　　　　倾覆力矩   M&T&=" & Format(fFJRZX, "###0.000") & "×" & Format(fQDL, "###0.000") & "=" & Format(fPF, "###0.000") & "kN.m"), True, False)
            WriteS_U_D(("　　　　抗倾覆力矩   M&R&=" & Format(fDJ, "###0.000") & "+" & Format(fDX, "###0.000") & "+" & Format(fDF, "###0.000") & "=" & Format(fZL, "###0.000") & "kN.m"), True, False)
            If nYCQK = 1 Then
                SetRed_Color(False)
                WriteS_U_D((" 浇筑时抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！"), True, False)
            Else
                SetGreen_Color(False)
                WriteS_U_D((" 浇筑时抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！"), True, True)
                WriteS_U_D((" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！"), True, True)
                gblnOpt = False
            End If
            SetDefault(False)

        End With

    End Sub

    '************************************************************************
    '函数名称： WriteFrameStability_National
    '功能描述： 整体稳定性验算  采用国标计算方式
    '参    数： strPath  程序当前目录+“\”；
    '           nFileNum 文件号；
    '           nType    计算类型 1-第1排 2-第2排（加密小横杆的情况）
    '************************************************************************
    Public Sub WriteFrameStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        '7.整体稳定性验算
        Dim fGaoDu As Single, fLenth As Single, Tk As Single, fKuan As Single, fTemp As Single
        Dim fTemp1 As Single, fTemp2 As Single, nResult As Integer
        Dim strLine As String
        strLine = ""
        ' The header record is read before the fixed introduction and picture.
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString(("依据规范GB51210,盘扣式模板支架应进行整体抗倾覆验算。"), False)
            .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
            WriteS_U_D("        M&T&<M&R&", True, False)
            WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
            WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
            WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile((strPath & "BMP\WK-Stability.bmp"), 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            ' Four values; the first is printed squared and again as the last factor of the second
            ' product.
            Input(nFileNum, fGaoDu)
            Input(nFileNum, fLenth)
            ' Tk is divided by the length and width here before printing, so its stored unit
            ' differs from the bracketed term.
            Input(nFileNum, Tk)
            Input(nFileNum, fKuan)

            ' Three more values: the second term in the bracket, the factor of the second product,
            ' and M_R. Example: Tk 36.000 over 6.000 and 3.000 prints 2.000.
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            ' The quotient Tk/fLenth/fKuan is computed here, not read. In Single arithmetic a zero
            ' length or width gives Infinity or NaN in the text rather than an exception.
            WriteS_U_D(("抗倾覆力矩 M&R&=" & Format(fGaoDu, "###0.000") & "#2#×" & Format(fLenth, "###0.000") & "×(" & Format(Tk / fLenth / fKuan, "###0.000") & "+" & Format(fTemp, "###0.000") & ")+2×(" & Format(fTemp1, "###0.000") & "×" & Format(fGaoDu, "###0.000") & "×" & Format(fLenth, "###0.000") & ")×" & Format(fGaoDu, "###0.000") & "/2=" & Format(fTemp2, "###0.000") & "kN.m"), True, False)

            Input(nFileNum, fGaoDu)
            Input(nFileNum, fLenth)
            ' fGaoDu and fLenth are reused with new meanings: the factor and the resulting
            ' overturning moment. Example: 3×1.000×2.500 = 7.500 kN·m; the result is read from the
            ' file, not computed.
            WriteS_U_D(("倾覆力矩 M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(fGaoDu, "###0.000") & " = " & Format(fLenth, "###0.000") & "kN.m"), True, False)

            ' A result of 1 means satisfied. Any other value prints the failure lines and clears
            ' gblnOpt.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                SetRed_Color(False)
                WriteS_U_D((" 盘扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！"), True, False)
            Else
                SetGreen_Color(False)
                WriteS_U_D((" 盘扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！"), True, True)
                WriteS_U_D((" 建议增加支架宽度或采取其他措施增加抗倾覆力！"), True, True)
                gblnOpt = False
            End If
            SetDefault(False)

        End With

    End Sub

    '基础承载力计算
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fTemp As Single, PH As Integer
        Dim strLine As String
        strLine = ""
        ' The header record is read before the fixed formula text.
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            .InsertString(("立杆基础底面的平均压力应满足下式的要求"), False)
            .InsertLineString("", False)
            .InsertString("                   p ≤ f", False)
            WriteDownNote("g", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The values are read in the order they are printed. Example: p = N/A = 20.00/0.25 =
            ' 80.00 kN/m². The printed p is the file value.
            Input(nFileNum, fTemp) '	压力			
            .InsertString(("其中  p —— 立杆基础底面的平均压力 (kN/m"), False)
            WriteUpNote("2", False)
            .InsertString((")，p = N/A；p = " & Format(fTemp, "###0.00")), False)
            .InsertLineString("", False)
            ' The axial force is printed in kN with two decimals, after the pressure it produces.
            Input(nFileNum, fTemp) '	轴向力			
            .InsertString(("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(fTemp, "###0.00")), False)
            .InsertLineString("", False)
            ' The base area is printed in m² with two decimals.
            Input(nFileNum, fTemp) '	面积			
            .InsertString(("      A"), False)
            .InsertString((" —— 基础底面面积 (m"), False)
            WriteUpNote("2", False)
            .InsertString((")；A"), False)
            .InsertString((" = " & Format(fTemp, "###0.00")), False)
            .InsertLineString("", False)
            Input(nFileNum, fTemp) '	承载力设计值
            .InsertString(("     f"), False)
            WriteDownNote("g", False)
            .InsertString((" —— 地基承载力设计值 (kN/m"), False)
            WriteUpNote("2", False)
            .InsertString((")；f"), False)
            WriteDownNote("g", False)
            .InsertString((" = " & Format(fTemp, "###0.00")), False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString(("地基承载力设计值应按下式计算"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            WriteDownNote("g", False)
            .InsertString(" = k", False)
            WriteDownNote("c", False)
            .InsertString(" × f", False)
            WriteDownNote("gk", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The design value above equals k_c times f_gk; for example, 1.00 × 100.00 = 100.00
            ' kN/m². Both factors are read after the result.
            Input(nFileNum, fTemp) '	调整系数
            .InsertString(("其中  k"), False)
            WriteDownNote("c", False)
            .InsertString((" —— 脚手架地基承载力调整系数；k"), False)
            WriteDownNote("c", False)
            .InsertString(" = " & Format(fTemp, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, fTemp) '	特征值
            .InsertString(("     f"), False)
            WriteDownNote("gk", False)
            .InsertString((" —— 地基承载力特征值；f"), False)
            WriteDownNote("gk", False)
            .InsertString(" = " & Format(fTemp, "###0.00"), False)
            .InsertLineString("", False)

            ' A flag of 1 means satisfied; any other value clears gblnOpt.
            Input(nFileNum, PH)
            If PH = 1 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

        End With
    End Sub

    '基础承载力计算
    Private Sub WriteBaseForce_National(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fAg As Double
        Dim N As Single '上部结构传来的荷载
        Dim gamau As Double
        Dim nTemp As Integer
        Dim P0 As Double
        Dim fTemp5 As Double

        Dim strLine As String
        strLine = ""
        ' The header record is read before the fixed formula text.
        Input(nFileNum, strLine)
        With frmTestMyControl.MyRechTxt1
            .InsertString(("立杆基础底面的平均压力应满足下式的要求"), False)
            .InsertLineString("", False)
            WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)
            ' γu is read first, then p, N and A_g. Example: N 20.00 kN over A_g 0.25 m² gives p
            ' 80.00 kPa. The p shown is the file value.
            Input(nFileNum, gamau)
            Input(nFileNum, P0)
            Input(nFileNum, N)
            Input(nFileNum, fAg)
            WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(P0, "###0.00") & " (kPa)", True, False)
            WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(N, "###0.00") & "kN", True, False)
            .InsertString(("      Ag"), False)
            .InsertString((" —— 基础底面面积 (m"), False)
            WriteUpNote("2", False)
            .InsertString((")；Ag"), False)
            .InsertString((" = " & Format(fAg, "###0.00")), False)
            .InsertLineString("", False)

            WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " & Format(gamau, "###0.000"), True, False)
            ' N is reused and no longer holds the axial force. The value read here is the
            ' right-hand side γu·fa: fa is printed as N/gamau, and the same value is kept in
            ' fTemp5 as the limit for the pressure.
            Input(nFileNum, N)
            .InsertString(("     f"), False)
            WriteDownNote("a", False)
            .InsertString((" —— 地基承载力设计值 (kN/m"), False)
            WriteUpNote("2", False)
            .InsertString((")；f"), False)
            WriteDownNote("a", False)
            ' This is Double division, so a zero gamau puts Infinity or NaN into the text instead
            ' of raising an exception.
            .InsertString((" = " & Format(N / gamau, "###0.00")), False)
            .InsertLineString("", False)
            fTemp5 = N

            .InsertString(("地基承载力设计值应按下式计算"), False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            WriteDownNote("a", False)
            .InsertString(" = m", False)
            WriteDownNote("f", False)
            .InsertString(" × f", False)
            WriteDownNote("ak", False)
            .InsertLineString("", False)

            ' N now holds m_f, and next f_ak. Each is printed straight after it is read.
            Input(nFileNum, N) '	调整系数
            .InsertString(("其中  m"), False)
            WriteDownNote("f", False)
            .InsertString((" —— 脚手架地基承载力调整系数；m"), False)
            WriteDownNote("f", False)
            .InsertString(" = " & Format(N, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, N) '	特征值
            .InsertString(("     f"), False)
            WriteDownNote("ak", False)
            .InsertString((" —— 地基承载力特征值；f"), False)
            WriteDownNote("ak", False)
            .InsertString(" = " & Format(N, "###0.00"), False)
            .InsertLineString("", False)
            ' This value is read only to keep the file position; the outcome is decided from P0
            ' and fTemp5.
            Input(nFileNum, nTemp)
            ' Pass or fail is decided here from the values read above, not from the flag in nTemp,
            ' which is read only to keep the file position. Example: with γu 1.363 and a limit
            ' value of 136.3, fa prints as 136.3/1.363 = 100.00, and a pressure of 80.00 kPa
            ' passes because 80.00 ≤ 136.3.
            If P0 <= fTemp5 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                gblnOpt = False
                WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If
            SetDefault(False)

        End With
    End Sub

    '楼板强度
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strLine As String, fTemp1 As Single, fD As Single, fTemp3 As Single, fTemp4 As Single, fTemp8 As Single
        Dim fAngleA As Single
        Dim nTemp, nTemp1, nTemp2, nTemp3, nTemp4 As Integer
        Dim RC_ptr As Integer, i As Integer
        strLine = ""
        ' The header record is read before the description.
        Input(nFileNum, strLine)
        With (frmTestMyControl.MyRechTxt1)
            .InsertLineString("", False)
            SetBlackBold(False)

            .InsertString(("1.计算楼板强度说明"), False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)
            '验算楼板强度时按照最不利考虑,楼板承受的荷载按照线均布考虑
            Input(nFileNum, fTemp8)
            ' fTemp8 first holds the span, which chooses the percentage band. Inside the loop it
            ' is reused for load and capacity values.
            .InsertString(("验算楼板强度时按照最不利考虑,楼板的跨度取"), False)
            .InsertString(Format(fTemp8, "###0.00") & ("m，楼板承受的荷载按照线均布考虑。"), False)
            .InsertLineString("", False)
            '依据规范《混凝土结构工程施工规范》GB50666,底模拆除时的混凝土强度需达到设计的混凝土强度等级值的百分率
            Dim fkz As Single
            ' Example: a span of 6.00 m falls in the second band and prints 75.0％. Because the
            ' tests use ≤, exactly 2 m still gives 50 and exactly 8 m gives 75.
            If fTemp8 <= 2 Then
                fkz = 50
            ElseIf fTemp8 <= 8 Then
                fkz = 75
            Else
                fkz = 100
            End If
            WriteZWL_U_D(("依据规范《混凝土结构工程施工规范》GB50666,底模拆除时混凝土强度需达到设计混凝土强度等级值的百分率为" & Format(fkz, "###0.0") & "％。"), True, False)
            ' The picture is optional. If the bitmap is missing, the text continues without it,
            ' and no value is read in either case.
            If System.IO.File.Exists(strPath & "BMP\CAL_SLAB_75.bmp") Then
                WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile((strPath & "BMP\CAL_SLAB_75.bmp"), 75, 75, True, False)
                SetDefault(False)
            End If
            ' nTemp3 first holds the steel grade and is reused inside the loop for the result
            ' flag.
            Input(nFileNum, nTemp3)
            ' Steel area A_s in mm² and f_y in N/mm², each printed with one decimal.
            Input(nFileNum, fD)
            Input(nFileNum, fTemp1)
            .InsertString("宽度范围内配筋" & Format(nTemp3, "###0") & "级钢筋，", False)
            .InsertString(("配筋面积A"), False)
            WriteDownNote("s", False)
            .InsertString("=" & Format(fD, "###0.0") & ("mm"), False)
            WriteUpNote("2", False)
            .InsertString(("，f"), False)
            WriteDownNote("y", False)
            .InsertString("=" & Format(fTemp1, "###0.0") & ("N/mm"), False)
            WriteUpNote("2", False)
            .InsertString(("。"), False)
            .InsertLineString("", False)

            ' Width, depth and effective depth in mm, printed with no decimals.
            Input(nFileNum, fD)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp3)
            .InsertString(("板的截面尺寸为 b×h="), False)
            .InsertString(Format(fD, "###0") & "mm×", False)
            .InsertString(Format(fTemp1, "###0") & "mm，截面有效高度 h", False)
            WriteDownNote("0", False)
            .InsertString("=" & Format(fTemp3, "###0") & "mm。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The introduction always prints the first three multiples of the interval, whatever
            ' the count read next.
            Input(nFileNum, nTemp)
            .InsertString(("按照楼板每" & Format(nTemp, "###0") & "天浇筑一层，所以需要验算"), False)
            .InsertString(Format(nTemp, "###0") & "天、", False)
            .InsertString(Format(2 * nTemp, "###0") & "天、", False)
            .InsertString(Format(3 * nTemp, "###0") & "天...的", False)
            .InsertLineString("", False)
            .InsertString(("承载能力是否满足荷载要求，其计算简图如下："), False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False) : PowerBmp.Pow_InsertBmpFile((strPath & "BMP\CAL_SLAB.BMP"), 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, nTemp4)
            ' nTemp4 is the number of ages checked. Zero or less skips the loop, leaving only the
            ' description and the picture.
            For RC_ptr = 1 To nTemp4
                SetBlackBold(False)
                ' Numbering starts at 2 because section 1 is the description written above.
                .InsertString(Format(RC_ptr + 1, "###0") & ".计算楼板混凝土", False)
                ' The age is the floor index times the casting interval. With 7 days per floor,
                ' the passes print 7, 14, 21 and so on.
                .InsertString(Format(RC_ptr * nTemp, "###0") & ("天的强度是否满足承载力要求"), False)
                .InsertLineString("", False)
                SetDefault(False)
                .InsertLineString("", False)
                ' Long side, a factor and the resulting short side, read fresh on every pass.
                Input(nFileNum, fD)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp3)
                .InsertString(("楼板计算长边" & Format(fD, "###0.00") & "m，"), False)
                .InsertString(("短边" & Format(fD, "###0.00")), False)
                .InsertString(("×" & Format(fTemp1, "###0.00")), False)
                .InsertString(("=" & Format(fTemp3, "###0.00") & "m，"), False)
                .InsertLineString("", False)
                ' Pole rows in each direction, reused later in the scaffold term of the same pass.
                Input(nFileNum, nTemp1)
                Input(nFileNum, nTemp2)
                .InsertString(("楼板计算范围内摆放" & Format(nTemp1, "#0")), False)
                .InsertString(("×" & Format(nTemp2, "#0") & "排脚手架，"), False)
                .InsertString(("将其荷载转换为计算宽度内均布荷载。"), False)
                .InsertLineString("", False)
                .InsertString(("第" & Format(RC_ptr + 1, "###0") & "层楼板所需承受的荷载为"), False)
                .InsertLineString("", False)

                '自重计算
                Input(nFileNum, fD) '楼板增加恒载		
                Input(nFileNum, fTemp1) '楼板增加恒载		
                Input(nFileNum, fTemp3) '楼板增加活载		
                Input(nFileNum, fTemp4)


                ' The four values above are two dead-load terms and two multipliers: fTemp3 for
                ' this floor and fTemp4 for floors already cast.
                WriteSpace(12, False)
                .InsertString("q=" & Format(1, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(fD, "###0.00") & "+", False)
                .InsertString(Format(fTemp1, "###0.00") & "×", False)
                .InsertString(Format(fTemp3, "###0.00") & ")+", False)
                .InsertLineString("", False)


                ' The term for floors already cast is printed only from the second floor on; on
                ' the first pass there are none.
                If RC_ptr > 1 Then
                    WriteSpace(12, False)
                    .InsertString(("  " & Format(RC_ptr - 1, "###0") & "×"), False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    .InsertString(Format(fD, "###0.00") & "+", False)
                    .InsertString(Format(fTemp1, "###0.00") & "×", False)
                    .InsertString(Format(fTemp4, "###0.00") & ")+", False)
                    .InsertLineString("", False)
                End If
                ' These are the scaffold-term factors. The printed term also multiplies by
                ' nTemp1×nTemp2 from this pass.
                Input(nFileNum, fD)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp3)

                WriteSpace(12, False)
                .InsertString("  " & Format(RC_ptr, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(fD, "###0.00") & "×", False)
                .InsertString(Format(nTemp1, "###0") & "×", False)
                .InsertString(Format(nTemp2, "###0") & "/", False)
                .InsertString(Format(fTemp1, "###0.00") & "/", False)
                .InsertString(Format(fTemp3, "###0.00") & ")+", False)
                .InsertLineString("", False)
                ' fTemp1 times the live factor gives fTemp8, the load per metre width that the
                ' strip line below uses.
                Input(nFileNum, fD)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp8)
                WriteSpace(12, False)
                .InsertString(("  "), False)
                .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False) '-上层模板自重
                .InsertString(Format(fTemp1, "###0.00") & " = ", False)
                .InsertString(Format(fTemp8, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString((""), False)
                .InsertLineString("", False)


                ' fD is the strip width. Its product with fTemp8 is the strip load q used in the
                ' moment line.
                Input(nFileNum, fD)
                .InsertString(("计算单元板带所承受均布荷载q="), False)
                .InsertString(Format(fD, "###0.00") & "×", False)
                .InsertString(Format(fTemp8, "###0.00") & "=", False)
                ' This product is computed here from the two values just read. Example: 1.20 ×
                ' 8.50 = 10.20 kN/m.
                .InsertString(Format(fTemp8 * fD, "###0.00") & "kN/m", False)
                .InsertLineString("", False)

                Input(nFileNum, fAngleA) '楼板短长边之比
                ' One-way example: q = 10.00 kN/m and l = 3.00 m give 10.00×9.00/12 = 7.50 kN·m.
                ' The printed result is the file value.
                If fAngleA < 0.5 Then '长短边比大于2 按单向板计算
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                    .InsertLineString("", False)
                    Input(nFileNum, fD)
                    Input(nFileNum, fTemp1)
                    Input(nFileNum, fTemp8)
                    WriteSpace(12, False)
                    .InsertString(("M"), False)
                    WriteDownNote("max", False)
                    .InsertString("=ql", False)
                    WriteUpNote("2", False)
                    .InsertString("/12=" & Format(fD, "###0.00") & "×", False)
                    .InsertString(Format(fTemp1, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("/12=" & Format(fTemp8, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                Else
                    '按四边固接计算
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                    .InsertLineString("", False)
                    ' The two-way case reads the coefficient, q, l and the moment. Example:
                    ' 0.0513×10.00×3.00² = 4.62 kN·m.
                    Input(nFileNum, fD)
                    Input(nFileNum, fTemp1)
                    Input(nFileNum, fTemp3)
                    Input(nFileNum, fTemp8)
                    WriteSpace(12, False)
                    .InsertString(("M"), False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(fD, "###0.0000") & "×ql", False)
                    WriteUpNote("2", False)
                    .InsertString("=" & Format(fD, "###0.0000") & "×", False)
                    .InsertString(Format(fTemp1, "###0.00") & "×", False)
                    .InsertString(Format(fTemp3, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("=" & Format(fTemp8, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)

                End If

                .InsertLineString("", False)

                ' Two values; the first is not printed, and the second is the strength percentage
                ' reached at this age.
                Input(nFileNum, fD)
                Input(nFileNum, fTemp1)

                WriteSpace(12, False)
                .InsertString(("按照混凝土的强度换算"), False)
                .InsertLineString("", False)
                .InsertString(("得到" & Format(RC_ptr * nTemp, "###0")), False)
                .InsertString(("天后混凝土强度达到"), False)
                .InsertString((Format(fTemp1, "###0.00") & "%，C"), False)
                ' The design grade and its equivalent grade at this age, each printed with one
                ' decimal after "C".
                Input(nFileNum, fD)
                Input(nFileNum, fTemp1)
                .InsertString((Format(fD, "###0.0") & "混凝土强度近似等效为C"), False)
                .InsertString((Format(fTemp1, "###0.0") & "。"), False)
                .InsertLineString("", False)
                ' f_c is printed in N/mm² and used again in ξ and the capacity.
                Input(nFileNum, fD)
                .InsertString(("混凝土轴心抗压强度设计值为f"), False)
                WriteDownNote("c", False)
                .InsertString("=" & Format(fD, "###0.00") & ("N/mm"), False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                .InsertString(("则可以得到矩形截面相对受压区高度："), False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                PowerBmp.InsertLaDing(strPath, 10, False)
                .InsertString("= A", False)
                WriteDownNote("s", False)
                .InsertString(("f"), False)
                WriteDownNote("y", False)
                .InsertString(("/bh"), False)
                WriteDownNote("0", False)
                .InsertString(("f"), False)
                WriteDownNote("c", False)
                .InsertString(" = ", False)
                ' ξ = A_s f_y /(b h0 f_c). Example: 393.00×300.00/(1000.00×100.00×10.80) = 0.11.
                Input(nFileNum, fD)
                Input(nFileNum, fTemp1)
                .InsertString(Format(fD, "###0.00") & "×", False)
                .InsertString(Format(fTemp1, "###0.00") & "/(", False)
                Input(nFileNum, fD)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp3)
                Input(nFileNum, fTemp8)
                .InsertString(Format(fD, "###0.00") & "×", False)
                .InsertString(Format(fTemp1, "###0.00") & "×", False)
                .InsertString(Format(fTemp3, "###0.00") & ")=", False)
                .InsertString(Format(fTemp8, "###0.00"), False)

                .InsertLineString("", False)
                .InsertLineString("", False)
                ' α_s is read as a value and printed with three decimals. It is not computed from
                ' ξ here.
                Input(nFileNum, fD)
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
                WriteSpace(12, False)
                .InsertString("", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("=" & Format(fD, "###0.000"), False)
                .InsertLineString("", False)
                ' α_s, b and h0, then f_c and the capacity. Example:
                ' 0.104×1000.000×100.000²×10.8×10⁻⁶ = 11.2 kN·m.
                Input(nFileNum, fD)
                Input(nFileNum, fTemp1)
                Input(nFileNum, fTemp3)
                .InsertLineString("", False)
                .InsertString(("此层楼板所能承受的最大弯矩为："), False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("M", False)
                WriteDownNote(Format(RC_ptr, "###0"), False)
                .InsertString("=", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString(("bh"), False)
                WriteDownNote("0", False)
                WriteUpNote("2", False)
                .InsertString(("f"), False)
                WriteDownNote("c", False)
                .InsertString(" = " & Format(fD, "###0.000") & "×", False)
                .InsertString(Format(fTemp1, "###0.000") & "×", False)
                .InsertString(Format(fTemp3, "###0.000"), False)
                WriteUpNote("2", False)
                Input(nFileNum, fD)
                Input(nFileNum, fTemp8)

                .InsertString("×" & Format(fD, "###0.0") & "×10", False)
                WriteUpNote("-6", False)
                .InsertString("=" & Format(fTemp8, "###0.0") & "kN.m", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString(("结论：由于"), False)
                PowerBmp.InsertLaDing(strPath, 9, False)
                .InsertString(("M"), False)
                WriteDownNote("i", False)
                .InsertString(" = ", False)
                ' One moment is read for each floor counted so far. The block grows by one value
                ' on each pass of the outer loop: the first pass reads one value, the third reads
                ' three.
                For i = 1 To RC_ptr
                    Input(nFileNum, fD)
                    If i <> 1 Then .InsertString(("+"), False)
                    .InsertString(Format(fD, "###0.00"), False)
                Next
                ' The sum of the capacities just listed, followed by the demand M_max and the
                ' result flag.
                Input(nFileNum, fTemp8)
                .InsertString("=" & Format(fTemp8, "###0.00"), False)
                Input(nFileNum, fD)
                Input(nFileNum, nTemp3)
                ' Here 0 means the summed capacity of the cured floors is below the demand, so the
                ' supports under this level must stay. Neither outcome clears gblnOpt, unlike the
                ' pass flags elsewhere.
                If nTemp3 = 0 Then '区分是否满足
                    .InsertString((" < M"), False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(fD, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString(("所以第" & Format(RC_ptr * nTemp, "###0")), False)
                    .InsertString(("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。"), False)
                    .InsertLineString("", False)
                    .InsertString(("第" & Format(RC_ptr + 1, "###0")), False)
                    .InsertString(("层以下的模板支撑必须保存。"), False)
                    .InsertLineString("", False)
                Else

                    .InsertString((" > M"), False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(fD, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString(("所以第" & Format(RC_ptr * nTemp, "###0")), False)
                    .InsertString(("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。"), False)

                    .InsertLineString("", False)
                    .InsertString(("第" & Format(RC_ptr + 1, "###0")), False)
                    .InsertString(("层以下的模板支撑可以拆除。"), False)
                    .InsertLineString("", False)

                End If
                .InsertLineString("", False)
            Next RC_ptr
            .InsertLineString("", False)
        End With
    End Sub

End Class
