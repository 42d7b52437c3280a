''' <summary>
''' Turns the calculation data file CAL_XXXX.DAT into a formatted report for a disc-lock slab
''' formwork support frame, appending headings, formulas, figures and verdicts to the shared
''' rich-text control. WriteJiSuanShu writes the title and then calls Write_Jing_Book. That method
''' opens the file once and hands one file number to each section writer in turn. Every writer reads
''' its values with Input in a fixed order, and the flags read between sections decide which writers
''' run. Factors set by the first section are kept in fields and globals and printed by later ones,
''' and each failing verdict clears gblnOpt, which gates the closing line.
''' </summary>
Public Class Jsj_PanKou_High
    Inherits ClsBK
    ''' <summary>
    ''' Inserts figure files and inline symbol images into the report. Every figure path is built as
    ''' strPath &amp; "BMP\...", so strPath must end with a path separator or the lookup goes to the
    ''' wrong folder.
    ''' </summary>
    Private PowerBmp As New InsertBmp

    Private yFunc As New Jsj_Function
    ''' <summary>
    ''' Shared writer for blocks common to several reports. WriteBookFunction takes a numeric block
    ''' code plus this class's file number, so it reads from the same position and advances it. The
    ''' code passed must match the layout written at that point of the file. The same object also
    ''' supplies WritePlateSect and y_WriteSlabQiangDu.
    ''' </summary>
    Private ComMB_Fun As New AppSlabJH

    ''' <summary>
    ''' Dead and live load factors read from the data file in WriteBasicValue. They are printed as
    ''' multipliers in the pole-load, wind-combination, tube and beam-load formulas. The results
    ''' printed beside them are read from the file, so these fields affect only the text, never a
    ''' computed number.
    ''' </summary>
    Private fDeadL_XiShu As Single
    Private fLiveL_XiShu As Single
    Private nMark_SB As Integer
    Private n_fXishu As Single
    ''' <summary>
    ''' Passed to every WriteBookFunction call together with gfImp_XiShu. WriteBasicValue sets it to
    ''' False only for code selector 1, where gfImp_XiShu is also forced to 1, and to True for every
    ''' other code.
    ''' </summary>
    Private bln As Boolean
    ''' <summary>
    ''' Wind switch from the stored settings, held as an Integer. Only the value 1 prints the wind
    ''' part of the pole-stability writers. Any other value, including 0, takes the branch that
    ''' reads and discards the same wind block.
    ''' </summary>
    Private blnWind As Integer
    ''' <summary>
    ''' fDuifang is the stacking load taken from the stored settings. WriteBasicValue prints it in
    ''' the parameter list, and it never comes from the data file.
    ''' </summary>
    Private fShiGong As Single, fDuifang As Single
    ''' <summary>
    ''' Design strengths of the pole and the horizontal bar. WriteBasicValue sets each to 205 or 300
    ''' times the reduction factor read from the file, depending on that member's material flag in
    ''' the settings.
    ''' </summary>
    Private fStrengthPole As Single, fStrengthPoleH As Single

    ''' <summary>
    ''' Entry point for the report. The title goes first, then every section is read from the work
    ''' folder's CAL_XXXX.DAT. The overall verdict line comes last.
    ''' </summary>
    Public Sub WriteJiSuanShu(strPath As String, strWork As String)
        ' The title is written before any file is opened, so a missing data file still leaves the
        ' title in the control. gblnOpt must already be True when this method starts, because the
        ' sections below only record failures.
        JSS_Title()
        ' Write_Jing_Book does every read and closes the file itself. When it returns, gblnOpt
        ' reflects every verdict the sections wrote.
        Write_Jing_Book(strPath, strWork)
        ' Any failing check in the sections clears gblnOpt. This class only clears it and never
        ' sets it, so the overall "meets requirements" line appears only if no section reported a
        ' failure.
        If gblnOpt = True Then WriteW("盘扣式楼板模板支架计算满足要求！", True, True, True)

        ' The image helper and the shared calculation writer are released here. A second call on
        ' the same instance would then hit Nothing at the first image insert, so each instance
        ' writes one report.
        PowerBmp = Nothing

        ComMB_Fun = Nothing
    End Sub
    Private Sub JSS_Title()
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        WriteT1("盘扣式楼板模板支架计算书", False)
        ' The version title is written in green. The SetDefault right after it restores the normal
        ' style so the sections that follow are not coloured.
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)
        myRech = Nothing
    End Sub
    ''' <summary>
    ''' Reads the calculation data file strictly in sequence. Each section consumes its own block,
    ''' and the flags between sections (joist layout, frame stability, foundation, slab strength)
    ''' must appear in the file at exactly the points where they are read below.
    ''' </summary>
    Sub Write_Jing_Book(strPath As String, strWork As String)
        Dim nFileNum As Integer
        Dim nTP_Zhi_MQ As Integer
        ' nMark_PGL is reused for each flag read in this method: the layout selector, the
        ' frame-stability flag, the foundation flag and the slab-strength flag. Each Input
        ' replaces the previous value, so every test has to happen before the next read.
        Dim nMark_PGL As Integer
        ' These three settings come from the stored inputs, not from the data file, so they do not
        ' move the file position.
        fDuifang = Val(getdata(FindValue("盘扣式堆放荷载", "")))
        fShiGong = Val(getdata(FindValue("盘扣式施工均布荷载标准值2", "")))
        ' WriteBasicValue reads the same key again before any wind branch is reached, so the
        ' pole-stability writers actually depend on that later read.
        blnWind = Val(getdata(FindValue("是否计算风载2", "")))
        '打开计算数据文件
        Dim sFilePath_1 As String = strWork & "CAL_XXXX.DAT"

        ' One handle is shared by every section below. All readers advance the same position, and
        ' the handle is closed only at the end of this method.
        nFileNum = FreeFile()
        ' strWork is joined directly to the file name, so it must end with a path separator. Input
        ' mode needs the file to exist. If it is missing, FileOpen raises an error after the title
        ' has already been written.
        FileOpen(nFileNum, sFilePath_1, OpenMode.Input)
        ' Every writer fetches this same control from frmTestMyControl and appends at its current
        ' position, so the order of the calls below is the order of the report. Setting a local
        ' copy to Nothing only drops that reference.
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        '输出计算结果
        WriteBasicValue(nFileNum, strPath, strWork)
        '1.计算模板面板
        SetHead_2(False)
        myRech.InsertLineString("一、模板面板计算", False)
        SetDefault(False)
        ' Reads the panel block, which ends inside the shared writer with block 7 or 18. The
        ' layout flag read next must therefore directly follow that block in the file.
        WriteSlabPlate(nFileNum, strWork, strPath)

        ' Read right after the panel block. 0 selects secondary joist plus transverse and optional
        ' longitudinal tubes, 1 selects longitudinal then transverse tubes, and 2 selects
        ' secondary joist plus top support beam. Any other value writes no member section, yet the
        ' pole-load block is still read next.
        Input(nFileNum, nMark_PGL) '是否有龙骨
        If nMark_PGL = 0 Then
            '2.计算支承面板的支承大楞
            SetHead_2(False)
            myRech.InsertLineString("二、支撑次龙骨的计算", False)
            SetDefault(False)
            ' Consumes the secondary joist block, including its line-load block and shared beam
            ' block 4, before transverse tube block 10 is read.
            WriteSlabWood(nFileNum, strWork, strPath)
            '3.横向钢管支架
            SetHead_2(False)
            myRech.InsertLineString("三、横向支撑钢管计算", False)
            SetDefault(False)
            ' The numeric code tells the shared writer which block layout to expect at the current
            ' file position. It must match what the calculation stage wrote for this layout.
            Call ComMB_Fun.WriteBookFunction(10, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            '3.纵向钢管计算
            Input(nFileNum, nTP_Zhi_MQ)
            ' Only 1 prints and reads longitudinal block 11. For any other value the file must go
            ' straight on to the pole-load block, with no block 11 in between.
            If nTP_Zhi_MQ = 1 Then
                SetHead_2(False)
                myRech.InsertLineString("　　纵向支撑钢管计算", False)
                SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
        ElseIf nMark_PGL = 1 Then
            '2.纵向钢管计算
            SetHead_2(False)
            myRech.InsertLineString("二、纵向支撑钢管的计算", False)
            SetDefault(False)
            ' Reads the longitudinal tube's section properties, line loads, three-span results and
            ' checks. The transverse tube that follows uses shared block 9, not the block 10 used
            ' in layout 0.
            WriteSlabGang0(nFileNum, strPath)
            '3.横向钢管支架
            SetHead_2(False)
            myRech.InsertLineString("三、横向支撑钢管计算", False)
            SetDefault(False)
            Call ComMB_Fun.WriteBookFunction(9, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nMark_PGL = 2 Then
            '2.如果有托梁力方
            SetHead_2(False)
            myRech.InsertLineString("二、支撑次龙骨的计算", False)
            SetDefault(False)
            ' Layout 2 reuses the secondary joist writer from layout 0. It follows it with shared
            ' block 1 for the top support beam instead of the tube blocks.
            WriteSlabWood(nFileNum, strWork, strPath)
            '3.托梁的计算
            SetHead_2(False)
            myRech.InsertLineString("三、托梁的计算", False)
            SetDefault(False)
            Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)

        End If
        '计算立杆荷载
        SetHead_2(False)
        myRech.InsertLineString("四、立杆的稳定性计算荷载标准值", False)
        SetDefault(False)
        ' Runs for every layout, including unrecognised ones, so the pole-load block always sits
        ' right after whatever member block was written.
        WriteSlabLoad(nFileNum, strPath)
        '计算立杆的稳定性
        SetHead_2(False)
        myRech.InsertLineString("五、立杆的稳定性计算", False)
        SetDefault(False)
        ' Codes 0 and 2 use the GB51210-based pole and frame checks. Every other value uses the
        ' JGJ231-only versions, which read a different sequence of values.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            ' Both pole writers receive 1 as the second argument. Each prints its own verdicts and
            ' clears gblnOpt on failure; neither returns anything to this method.
            WritePoleStability_National(nFileNum, 1, strPath)
        Else
            WritePoleStability(nFileNum, 1, strPath)
        End If
        '盘扣式模板支架整体稳定性
        SetHead_2(False)
        myRech.InsertLineString("六、盘扣式模板支架整体稳定性计算", False)
        SetDefault(False)
        ' The national branch always prints the frame-overturning check and reads only the
        ' foundation flag afterwards. The other branch reads a frame-stability flag first and then
        ' the foundation flag. The data file must carry the matching number of flags for the
        ' selected code.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            WriteFrameStability_National(nFileNum, 1, strPath)
            ' In the national branch the flag read here is the foundation flag. These codes have
            ' no frame-stability flag in the file.
            Input(nFileNum, nMark_PGL) '是否计算基础承载力
            If nMark_PGL = 1 Then
                SetHead_2(False)
                myRech.InsertLineString("七、基础承载力计算", False)
                SetDefault(False)
                ' When the flag is anything other than 1, no foundation block is read, and the
                ' next value in the file must be the slab-strength flag.
                WriteBaseForce_National(nFileNum, strPath)
            End If

        Else
            ' 0 means the frame-stability block is absent from the file, and only the height note
            ' is printed.
            Input(nFileNum, nMark_PGL) '是否计算支架整体稳定
            If nMark_PGL = 1 Then
                WriteFrameStability(nFileNum, 1, strPath)
            Else
                ' This note is printed for any value other than 1, not only 0. Both lines are
                ' written with no heading.
                myRech.InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                myRech.InsertLineString("", False)
            End If

            Input(nFileNum, nMark_PGL) '是否计算基础承载力
            If nMark_PGL = 1 Then
                SetHead_2(False)
                myRech.InsertLineString("七、基础承载力计算", False)
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If

        End If

        ' Last flag in the file. When it is 1, the slab-strength block follows and is read by the
        ' shared writer.
        Input(nFileNum, nMark_PGL) '是否计算楼板强度

        ' Any value other than 1 skips the block. Nothing is read after this flag in either case.
        If nMark_PGL = 1 Then
            SetHead_2(False)
            myRech.InsertLineString("", False)
            myRech.InsertLineString("楼板强度的计算", False)

            SetDefault(False)

            ' The slab-strength block is read by the shared writer's y_WriteSlabQiangDu with first
            ' argument 1, not by this class's WriteSlabQiangDu. The file therefore has to carry
            ' the layout that writer expects.
            Call ComMB_Fun.y_WriteSlabQiangDu(1, nFileNum, strPath)

        End If

        myRech = Nothing
        ' Closed here, after the optional slab block, so that every section has read its part
        ' first.
        FileClose(nFileNum)
    End Sub
    ''' <summary>
    ''' Prints the code list and input parameters, and sets the class-wide factors used by later
    ''' sections: nMark_GuiFan, gfImp_XiShu, bln, the dead/live load factors and the pole strengths.
    ''' </summary>
    Private Sub WriteBasicValue(nFileNum As Integer, strPath As String, strWork As String)
        Dim f_H_GangKuan As Single, f_D_K As Single, f_D_KH As Single, f_T_Gangkuan_H As Single
        ' ff, fv, Fb_K and E are scratch slots reused for unrelated blocks: joist strengths,
        ' self-weights, foundation values and the load combinations. Each use reads fresh values
        ' first, so nothing carries from one block to the next. E means elastic modulus only in
        ' the panel block.
        Dim ff As Single, fv As Single, Fb_K As Single, E As Single, F_BanHou As Single, Fv_L As Single, Fb_K_L As Single, Fam_L As Single
        Dim ff_Plate As Single, fv_Plate As Single
        Dim nPtf As Integer
        Dim strJji As String = ""
        Dim myRech As MyRechTxt2

        Dim n_T_GanPole1 As Integer, nDaiH_GangK_Type As Integer, nDaiK_Former As Integer

        ' Material flags from the stored settings. 0 selects Q235 and any other value selects
        ' Q355, both for the pole and for the horizontal bar below.
        n_T_GanPole1 = Val(getdata(FindValue("盘扣式立杆钢管材质2", "")))
        nDaiH_GangK_Type = Val(getdata(FindValue("盘扣式水平杆钢管材质2", "")))

        ' Tube diameters and wall thicknesses come from the settings and are only printed. The
        ' section properties used in the stability lines (i, A, W) are read from the data file
        ' instead.
        f_D_K = Val(getdata(FindValue("盘扣式立杆钢管直径2", "")))
        f_H_GangKuan = Val(getdata(FindValue("盘扣式立杆钢管壁厚2", "")))
        f_D_KH = Val(getdata(FindValue("盘扣式水平杆钢管直径2", "")))
        f_T_Gangkuan_H = Val(getdata(FindValue("盘扣式水平杆钢管壁厚2", "")))

        blnWind = Val(getdata(FindValue("是否计算风载2", "")))

        ' The order is fixed: basis text, code selector, then importance factor. strJji is reused
        ' later for the optional extra line when v_ca_1 is 2.
        Input(nFileNum, strJji)  '计算依据的规范
        Input(nFileNum, nMark_GuiFan)  '计算依据的规范
        ' gfImp_XiShu is global. It is printed in the national pole stress lines and in the
        ' national overturning moment, and it is passed to each WriteBookFunction call.
        Input(nFileNum, gfImp_XiShu) '其余构件检验时才用到重要性系数

        ' For code 1 the importance factor is forced to 1 and bln is cleared, after the file value
        ' has already been consumed. The Input above is still needed so the position advances.
        If nMark_GuiFan = 1 Then
            ' For code 1 the shared writer receives bln False together with a factor of 1, and the
            ' standards list below shows only JGJ231.
            gfImp_XiShu = 1
            bln = False
        Else
            bln = True       '是否重要性系数
        End If

        myRech = frmTestMyControl.MyRechTxt1
        myRech.InsertLineString("", False)

        '计算板带自重线荷载
        Input(nFileNum, fDeadL_XiShu)
        '计算活载系数
        Input(nFileNum, fLiveL_XiShu)
        '钢材抗拉强度设计值
        Input(nFileNum, fSteelT_Strength)
        ' Copied to the globals because other writers, such as WriteLianLoad and the slab check
        ' here, print gfDeadL_XiShu and gfLiveL_XiShu rather than the private fields.
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        SetHead_2(False)
        myRech.InsertLineString("依据规范:", False)
        SetDefault(False)
        ' 0 lists GB51210 and JGJ231, 2 also adds GB50068, and any other value lists JGJ231 alone.
        ' The standards after this block are printed for every code.
        If nMark_GuiFan = 0 Then
            ' Code 0 lists GB51210 and JGJ231. Only this code also reads the eight-value
            ' combination block further down.
            myRech.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            myRech.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)

        ElseIf nMark_GuiFan = 2 Then
            ' Code 2 adds GB50068 to the same pair. It shares the national pole and frame writers
            ' with code 0, but not the combination block.
            myRech.InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
            myRech.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            myRech.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
        Else
            myRech.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
        End If

        myRech.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
        myRech.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
        myRech.InsertLineString("《钢结构设计标准》GB50017-2017", False)
        myRech.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
        myRech.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        myRech.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
        SetHead_2(False)
        myRech.InsertLineString("计算参数:", False)
        SetDefault(False)
        Dim v_ca_a As Single
        ' Strength reduction factor applied to the nominal steel strength. Example: Q235 with 0.90
        ' gives 205 × 0.90 = 184.5 N/mm².
        Input(nFileNum, v_ca_a)
        ' n_T_GanPole1 still holds the pole material flag from the settings at this point. It is
        ' overwritten further down with the joist spacing from the file, so this test must stay
        ' before that read.
        If n_T_GanPole1 = 0 Then
            WriteZWL_U_D("立杆钢管选择Q235,强度为205N/mm#2#", True, False)
            fStrengthPole = 205 * v_ca_a
        Else
            WriteZWL_U_D("立杆钢管选择Q355,强度为300N/mm#2#", True, False)
            fStrengthPole = 300 * v_ca_a
        End If
        ' The horizontal bar has its own material flag, so pole and bar can differ. Its strength
        ' uses the same reduction factor.
        If nDaiH_GangK_Type = 0 Then
            WriteZWL_U_D("水平杆钢管选择Q235,强度为205N/mm#2#,", True, False)
            fStrengthPoleH = 205 * v_ca_a
        Else
            WriteZWL_U_D("水平杆钢管选择Q355,强度为300N/mm#2#,", True, False)
            fStrengthPoleH = 300 * v_ca_a
        End If
        ' The reduction factor is printed with two decimals, so 0.9 prints as 0.90.
        WriteZWL_U_D("钢管强度折减系数取" & Format(v_ca_a, "###0.00") & "。", True, False)
        Dim n_H_G_Gaodu As Single
        ' Frame height in metres, printed with one decimal; for example, 12.46 prints as 12.5.
        Input(nFileNum, n_H_G_Gaodu)
        myRech.InsertLineString("模板支架搭设高度为" & Format(n_H_G_Gaodu, "###0.0") & "m，", False)
        Dim v_ca_1 As Integer, n_LG_K As Single
        ' v_ca_1 is read here but used only after the joist values. It controls whether the inner
        ' joist line is printed and whether an extra text line is read.
        Input(nFileNum, v_ca_1)
        ' n_LG_K is reused for four values read in a fixed order: longitudinal spacing b,
        ' transverse spacing l, step h, then top step h'.
        Input(nFileNum, n_LG_K)
        ' b and l use InsertString, which continues the line, while h uses InsertLineString, which
        ' ends it. So b, l and h share one line, and h' gets its own line.
        myRech.InsertString("立杆的纵距 b=" & Format(n_LG_K, "###0.00") & "m，", False)
        Input(nFileNum, n_LG_K)
        myRech.InsertString("立杆的横距 l=" & Format(n_LG_K, "###0.00") & "m，", False)
        Input(nFileNum, n_LG_K)
        myRech.InsertLineString("脚手架步距 h=" & Format(n_LG_K, "###0.00") & "m，", False)
        Input(nFileNum, n_LG_K)
        myRech.InsertLineString("顶层水平杆步距 h'=" & Format(n_LG_K, "###0.00") & "m。", False)
        '立杆 横杆钢管选择（mm）
        myRech.InsertLineString("立杆钢管选择：φ" & Format(f_D_K, "###0.00") & "×" & Format(f_H_GangKuan, "###0.00") & "mm", False)
        myRech.InsertLineString("横杆钢管选择：φ" & Format(f_D_KH, "###0.00") & "×" & Format(f_T_Gangkuan_H, "###0.00") & "mm", False)
        '模板

        Input(nFileNum, nPtf)
        ' These four reads advance past values this report does not print. nPtf is overwritten
        ' each time.
        Input(nFileNum, nPtf)
        Input(nFileNum, nPtf)
        Input(nFileNum, nPtf)

        ' Panel values come in the order thickness, shear strength, bending strength, elastic
        ' modulus, and are printed in that order.
        Input(nFileNum, ff_Plate)
        Input(nFileNum, fv_Plate)
        Input(nFileNum, Fb_K_L)
        Input(nFileNum, E)
        ' WriteUpNote("2") writes the superscript 2 of N/mm² right after each value. That is why
        ' each unit string stops at "N/mm".
        myRech.InsertString("面板厚度" & Format(ff_Plate, "###0.00") & "mm，剪切强度", False)
        myRech.InsertString(Format(fv_Plate, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myRech.InsertString("，抗弯强度" & Format(Fb_K_L, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myRech.InsertString("，弹性模量" & Format(E, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myRech.InsertString("。", False)
        myRech.InsertLineString("", False)

        ' 内龙骨
        Dim strDai As String = ""
        ' The joist description and its five numbers are always read, even when the joist line is
        ' not printed, so the position stays the same for every v_ca_1.
        Input(nFileNum, strDai)
        ' nDaiK_Former is the joist type code. Only the value 100 prints the wood strength line
        ' below.
        Input(nFileNum, nDaiK_Former)
        ' Overwrites the pole material flag with the joist spacing. Nothing after this reads it as
        ' a material flag.
        Input(nFileNum, n_T_GanPole1)
        ' Printed in order as shear strength, bending strength and elastic modulus, despite the
        ' names ff, fv and Fb_K.
        Input(nFileNum, ff)
        Input(nFileNum, fv)
        Input(nFileNum, Fb_K)

        ' Every v_ca_1 except 1 prints the joist line. With 1 nothing is printed, although the
        ' description and its numbers have already been consumed.
        If v_ca_1 <> 1 Then
            myRech.InsertLineString("内龙骨采用" & strDai & "，间距" & Format(n_T_GanPole1, "###0.00") & "mm，", False)
            ' The wood-strength line is printed only for joist type 100. Other types show just the
            ' description and spacing.
            If nDaiK_Former = 100 Then
                myRech.InsertString("木方剪切强度", False)
                myRech.InsertString(Format(ff, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                myRech.InsertString("，抗弯强度" & Format(fv, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                myRech.InsertString("，弹性模量" & Format(Fb_K, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                myRech.InsertString("。", False)
                myRech.InsertLineString("", False)

            End If

        End If
        ' Only layout 2 carries this extra text line. For any other layout the file must not
        ' contain it.
        If v_ca_1 = 2 Then
            Input(nFileNum, strJji)
            myRech.InsertString(strJji & "。", False)
            myRech.InsertLineString("", False)

        End If

        '计算梁板自重
        Input(nFileNum, ff)
        Input(nFileNum, fv)
        Input(nFileNum, Fb_K)
        Input(nFileNum, E)
        myRech.InsertString("模板自重" & Format(ff, "###0.00") & "kN/m", False)
        WriteUpNote("2", False)
        myRech.InsertString("，混凝土钢筋自重" & Format(fv, "###0.00") & "kN/m", False)
        WriteUpNote("3", False)
        myRech.InsertLineString("。", False)
        WriteZW_U_D("振捣混凝土荷载标准值" & Format(Fb_K, "###0.00") & "kN/m#2#，", False, False)
        WriteZWL_U_D("施工均布荷载标准值" & Format(E, "###0.00") & "kN/m#2#，", True, False)
        ' Only the stacking load on this line comes from the settings. It prints whatever the data
        ' file contains.
        WriteZWL_U_D("堆放荷载标准值" & Format(fDuifang, "###0.00") & "kN/m#2#。", True, False)
        '楼板设计
        Dim n_jichuWork As Integer
        ' Whether a frame foundation is designed. The three foundation values below are read in
        ' every case and printed only when this is 1.
        Input(nFileNum, n_jichuWork) '是否做支架基础

        ' The three foundation values are bearing capacity, spread area and adjustment factor.
        ' They are printed with zero, three and two decimals.
        Input(nFileNum, ff)
        Input(nFileNum, fv)
        Input(nFileNum, Fb_K)
        If n_jichuWork = 1 Then
            myRech.InsertString("地基承载力特征值" & Format(ff, "###0") & "kN/m", False)
            WriteUpNote("2", False)
            myRech.InsertString("，基础底面扩展面积" & Format(fv, "###0.000") & "m", False)
            WriteUpNote("2", False)
            myRech.InsertString("，地基承载力调整系数" & Format(Fb_K, "###0.00") & "。", False)
            myRech.InsertLineString("", False)
        End If
        ' WriteSpace pads the line before each figure. SetDefault after the insert restores the
        ' text style for the caption.
        WriteSpace(32, False)
        ' Both figures and their captions print for every code. Each figure is looked up in the
        ' BMP folder under strPath.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabPK.BMP", 100, 100, True, False)
        SetDefault(False)
        myRech.InsertLineString("                  图  盘扣式楼板支撑架立面简图", False)
        WriteSpace(32, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh2.BMP", 100, 100, True, False)
        SetDefault(False)
        myRech.InsertString("                  图  楼板支撑架立杆稳定性荷载计算单元", False)
        myRech.InsertLineString("", False)

        SetDefault(False)
        ' Only code 0 carries this combination block of eight values. For code 2 and the others
        ' the file goes straight on to the next section.
        If nMark_GuiFan = 0 Then
            ' Order: ff, fv, Fb_K, E, F_BanHou, Fv_L, then the two results Fb_K_L and Fam_L, which
            ' are read rather than computed. Example: 1.2 × (1.0 × 3.0 + 0.5) + 1.4 × 3.0 = 8.40
            ' against 1.35 × 1.0 × 3.0 + 0.7 × 1.4 × 3.0 = 6.99, so the variable combination
            ' governs.
            Input(nFileNum, ff)
            Input(nFileNum, fv)
            Input(nFileNum, Fb_K)
            Input(nFileNum, E)
            Input(nFileNum, F_BanHou)
            Input(nFileNum, Fv_L)
            Input(nFileNum, Fb_K_L)
            Input(nFileNum, Fam_L)
            myRech.InsertString("按照GB51210规范6.1.11条规定确定荷载组合分项系数如下：", False)
            myRech.InsertLineString("", False)

            myRech.InsertString("由可变荷载效应控制的组合S=", False)
            myRech.InsertString("1.2×(" & Format(ff, "###0.00") & "×", False)
            myRech.InsertString(Format(fv, "###0.00") & "+", False)
            myRech.InsertString(Format(Fb_K, "###0.00") & ")+", False)
            myRech.InsertString(Format(E, "###0.00") & "×", False)
            myRech.InsertString(Format(F_BanHou, "###0.00") & "=", False)
            myRech.InsertString(Format(Fb_K_L, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            myRech.InsertLineString("", False)

            myRech.InsertString("由永久荷载效应控制的组合S=", False)
            myRech.InsertString("1.35×" & Format(Fv_L, "###0.00") & "×", False)
            myRech.InsertString(Format(fv, "###0.00") & "+", False)
            myRech.InsertString("0.7×" & Format(E, "###0.00") & "×", False)
            myRech.InsertString(Format(F_BanHou, "###0.00") & "=", False)
            myRech.InsertString(Format(Fam_L, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            myRech.InsertLineString("", False)
            ' The larger of the two combinations governs the partial factors shown. When the
            ' permanent-load combination governs, the variable factor is printed as 0.7 × E.
            ' Example: E = 1.40 gives 0.98.
            If Fb_K_L > Fam_L Then
                myRech.InsertLineString("由于可变荷载效应控制的组合S最大，", False)
                myRech.InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" & Format(E, "###0.00"), False)
                myRech.InsertLineString("", False)
            Else
                ' Equal combinations also land here, because the test above is strict.
                myRech.InsertLineString("由于永久荷载效应控制的组合S最大，", False)
                myRech.InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" & Format(E, "###0.00"), False)
                myRech.InsertString("=" & Format(0.7 * E, "###0.00"), False)
                myRech.InsertLineString("", False)
            End If
        End If

        ' Formula text only. Example for φ48×3.0: D = 48 and d = 42 give I = π(48⁴ − 42⁴)/64 ≈
        ' 107,830 mm⁴ ≈ 10.78 cm⁴, and W = π(48⁴ − 42⁴)/(32 × 48) ≈ 4,493 mm³ ≈ 4.49 cm³.
        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        myRech = Nothing
    End Sub
    '计算立杆荷载
    Private Sub WriteSlabLoad(nFileNum As Integer, strPath As String)
        Dim fv As Single, fb_k As Single, L_Wood As Single, H_Wood As Single, QL_L As Single
        Dim strJyuJu As String = ""

        ' A heading string is read first and not printed. It only advances the file.
        Input(nFileNum, strJyuJu)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myRech.InsertLineString("", False)
        myRech.InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
        myRech.InsertLineString("", False)
        SetBlackBold(False)
        myRech.InsertString("1.静荷载标准值包括以下内容：", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        ' Each load term reads its factors followed by the precomputed result. The product is
        ' taken from the file, not recomputed here.
        Input(nFileNum, fv)
        Input(nFileNum, fb_k)
        Input(nFileNum, QL_L)
        myRech.InsertString("(1)脚手架钢管的自重(kN)：", False)
        myRech.InsertLineString("", False)
        WriteSpace(12, False)
        myRech.InsertString("N", False)
        WriteDownNote("G1", False)
        myRech.InsertString(" = " & Format(fv, "###0.000") & "×", False)
        myRech.InsertString(Format(fb_k, "###0.000"), False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "kN", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("钢管的自重计算参照《盘扣式规范》附录A 。", False)
        myRech.InsertLineString("", False)
        ' Three factors and then the result for the formwork weight, for example 0.300 × 0.900 ×
        ' 0.900 = 0.243 kN.
        Input(nFileNum, fv)
        Input(nFileNum, fb_k)
        Input(nFileNum, L_Wood)
        Input(nFileNum, QL_L)
        myRech.InsertString("(2)模板的自重(kN)：", False)
        myRech.InsertLineString("", False)
        WriteSpace(12, False)
        myRech.InsertString("N", False)
        WriteDownNote("G2", False)
        myRech.InsertString(" = " & Format(fv, "###0.000") & "×", False)
        myRech.InsertString(Format(fb_k, "###0.000") & "×", False)
        myRech.InsertString(Format(L_Wood, "###0.000"), False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "kN", False)
        myRech.InsertLineString("", False)

        ' Four factors and then the result for the slab self-weight, for example 25.1 × 0.12 × 0.9
        ' × 0.9 ≈ 2.440 kN.
        Input(nFileNum, fv)
        Input(nFileNum, fb_k)
        Input(nFileNum, L_Wood)
        Input(nFileNum, H_Wood)
        Input(nFileNum, QL_L)
        myRech.InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
        myRech.InsertLineString("", False)
        WriteSpace(12, False)
        myRech.InsertString("N", False)
        WriteDownNote("G3", False)
        myRech.InsertString(" = " & Format(fv, "###0.000") & "×", False)
        myRech.InsertString(Format(fb_k, "###0.000") & "×", False)
        myRech.InsertString(Format(L_Wood, "###0.000") & "×", False)
        myRech.InsertString(Format(H_Wood, "###0.000"), False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "kN", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)

        ' The total N_G is a single value read from the file. It is shown next to the symbolic sum
        ' of the three terms, and the three terms are not added here.
        Input(nFileNum, QL_L)
        myRech.InsertString("经计算得到，静荷载标准值 N", False)
        WriteDownNote("G", False)
        myRech.InsertString(" = (N", False)
        WriteDownNote("G1", False)
        myRech.InsertString("+N", False)
        WriteDownNote("G2", False)
        myRech.InsertString("+N", False)
        WriteDownNote("G3", False)
        myRech.InsertString(") = " & Format(QL_L, "###0.000") & "kN。", False)
        myRech.InsertLineString("", False)

        SetBlackBold(False)
        myRech.InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        ' Live load is read as two load intensities times two spacings, with the result last.
        ' Example: (2.5 + 1.0) × 0.9 × 0.9 = 2.835 kN.
        Input(nFileNum, fv)
        Input(nFileNum, fb_k)
        Input(nFileNum, L_Wood)
        Input(nFileNum, H_Wood)
        Input(nFileNum, QL_L)
        myRech.InsertString("经计算得到，活荷载标准值 N", False)
        WriteDownNote("Q", False)
        myRech.InsertString(" = (" & Format(fv, "###0.000") & "+", False)
        myRech.InsertString(Format(fb_k, "###0.000") & ")×", False)
        myRech.InsertString(Format(L_Wood, "###0.000") & "×", False)
        myRech.InsertString(Format(H_Wood, "###0.000"), False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "kN", False)
        myRech.InsertLineString("", False)

        SetBlackBold(False)
        myRech.InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        ' Example: with factors 1.2 and 1.4, N_G = 5.0 kN and N_Q = 3.0 kN give N = 6.0 + 4.2 =
        ' 10.2 kN.
        myRech.InsertString("                 N = ", False)
        ' Only the factors are printed in this formula. The pole-stability section reads its own
        ' value of N.
        myRech.InsertString(Format(fDeadL_XiShu, "###0.00") & "N", False)
        WriteDownNote("G", False)
        myRech.InsertString(" + ", False)
        myRech.InsertString(Format(fLiveL_XiShu, "###0.00") & "N", False)
        WriteDownNote("Q", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        myRech = Nothing
    End Sub

    ''' <summary>
    ''' Beam-bottom support writer. nTP_Zhi selects the block layout. For 4, 5, or values above 9,
    ''' only the name string is read and nothing is printed.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(nFileNum As Integer, nTP_Zhi As Integer, strWork As String, strPath As String)
        Dim strName As String = ""
        ' The name string is read for every nTP_Zhi, so the file position moves even when nothing
        ' is printed.
        Input(nFileNum, strName)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' Type 7 writes the beam-bottom wood: the load block, shared block 3, and then the top
        ' support beam with shared block 1.
        If nTP_Zhi = 7 Then
            SetBlackBold(False)
            myRech.InsertString("（一）梁底木方计算", False)
            myRech.InsertLineString("", False)
            SetDefault(False)
            Call Write_MB_ProduceA(nFileNum, strWork)
            Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            SetBlackBold(False)
            myRech.InsertString("（二）梁底顶托梁计算", False)
            myRech.InsertLineString("", False)
            SetDefault(False)
            Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)

        ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
            SetBlackBold(False)
            myRech.InsertString("  梁底龙骨计算", False)
            myRech.InsertLineString("", False)
            SetDefault(False)
            '计算梁底龙骨
            Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)

        ElseIf nTP_Zhi = 9 Then
            SetBlackBold(False)
            myRech.InsertString("（一）上层龙骨计算", False)
            myRech.InsertLineString("", False)
            SetDefault(False)
            Call Write_MB_ProduceA(nFileNum, strWork)
            Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            SetBlackBold(False)
            myRech.InsertString("（二）下层龙骨计算", False)
            myRech.InsertLineString("", False)
            SetDefault(False)
            Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)

        ElseIf nTP_Zhi = 6 Then
            SetBlackBold(False)
            myRech.InsertString(" 梁底顶托梁计算", False)
            myRech.InsertLineString("", False)
            SetDefault(False)
            Call ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, gfImp_XiShu, bln)

        End If
        myRech = Nothing
    End Sub
    '计算立杆的稳定性
    Private Sub WritePoleStability_National(nFileNum As Integer, nType As Long, strPath As String)
        Dim fb_k As Single, QL_L As Single, Fv As Single, Fb_K_L As Single, fCom_WW As Single, ffv As Single
        Dim f_q As Single, L_ya As Single, A As Single, L_i As Single, fL_a As Single, N_WW As Single, W As Single
        ' N_E holds the span count n. Apart from the verdict flags, it is the only integer in the
        ' wind block.
        Dim N_E As Integer
        Dim n_Result As Integer
        Dim str_ChangLi As String = ""

        ' The leading name string is read and not printed.
        Input(nFileNum, str_ChangLi)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myRech.InsertLineString("", False)
        myRech.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)

        WriteSpace(16, False)
        ' The formula image WK-N-1 is shown before its symbols are listed. The JGJ231 writer shows
        ' CAL_POL2 at this point instead.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
        SetDefault(False)
        myRech.InsertLineString("", False)

        ' First design axial force. It is read again below, after the length-factor values, and
        ' the second value is the one used in the stress line.
        Input(nFileNum, N_WW)

        ' This first N appears only in the legend. The second read below replaces it before the
        ' stress line is written.
        myRech.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(N_WW, "###0.00") & "kN", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("     ", False)
        ' InsertLaDing places a symbol image from strPath inline, just before the text that
        ' explains it. The same index is reused wherever that symbol appears again.
        PowerBmp.InsertLaDing(strPath, 5, False)
        myRech.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        myRech.InsertString("/i 查表得到；", False)
        myRech.InsertLineString("", False)
        ' Radius of gyration in cm. It is reused in the slenderness line, where × 10 converts it
        ' to mm.
        Input(nFileNum, L_i)
        myRech.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(L_i, "###0.00"), False)
        myRech.InsertLineString("", False)
        ' Net area in cm². The stress line converts it to mm² with × 100.
        Input(nFileNum, A)
        myRech.InsertString("      A", False)
        myRech.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        myRech.InsertString(")； A", False)
        myRech.InsertString(" = " & Format(A, "###0.00"), False)
        myRech.InsertLineString("", False)
        Input(nFileNum, W)
        myRech.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        myRech.InsertString(")；W = " & Format(W, "###0.00"), False)
        myRech.InsertLineString("", False)
        myRech.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        myRech.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        myRech.InsertString(")；", False)
        myRech.InsertLineString("", False)
        ' f_q holds [f] only until a later read overwrites it with σ. The verdict comes from the
        ' flag, not from comparing the two values.
        Input(nFileNum, f_q)
        myRech.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        myRech.InsertString("[f] = " & Format(f_q, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myRech.InsertString("；", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("      l", False)
        WriteDownNote("0", False)
        myRech.InsertString(" —— 计算长度 (m)；", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
        myRech.InsertLineString("", False)
        WriteSpace(16, False)
        myRech.InsertString("顶部立杆段：l", False)
        WriteDownNote("0", False)
        myRech.InsertString(" = h", False)
        WriteUpNote("'", False)
        myRech.InsertString("+2ka                    (1)", False)
        myRech.InsertLineString("", False)
        WriteSpace(16, False)
        myRech.InsertString("非顶部立杆段：l", False)
        WriteDownNote("0", False)
        myRech.InsertString(" = ηh                        (2) ", False)
        myRech.InsertLineString("", False)
        ' η is printed with three decimals. k is fixed text at 0.7 and is not read from the file.
        Input(nFileNum, fL_a)
        myRech.InsertString("     η—— 计算长度修正系数，取值为" & Format(fL_a, "###0.000") & "；", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("     k —— 计算长度折减系数，可取0.7；", False)
        myRech.InsertLineString("", False)
        ' Extension length a, in metres. With h' = 1.0 m, k = 0.7 and a = 0.5 m, formula (1) gives
        ' 1.0 + 2 × 0.7 × 0.5 = 1.7 m.
        Input(nFileNum, L_ya)
        myRech.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(L_ya, "###0.00") & "m；", False)
        myRech.InsertLineString("", False)
        ' Order: N, l0, slenderness, stability factor φ, then computed stress σ.
        Input(nFileNum, N_WW)
        Input(nFileNum, fb_k)
        Input(nFileNum, QL_L)
        Input(nFileNum, Fv)
        Input(nFileNum, f_q)
        ' In the WriteS_U_D/WriteZW_U_D/WriteZWL_U_D strings, &..& and #..# wrap subscripts and
        ' superscripts. This matches the WriteDownNote and WriteUpNote calls used for the same
        ' symbols elsewhere, for example l&0& here and l plus WriteDownNote("0") above.
        WriteS_U_D("l&0&=" & Format(fb_k, "###0.000") & "m；", False, False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        ' l0 is converted from m to mm and i from cm to mm, so the slenderness ratio has no units.
        ' Example: l0 = 1.5 m and i = 1.59 cm give 1500 / 15.9 = 94.3.
        WriteS_U_D("=" & Format(fb_k * 1000, "###0") & "/" & Format(L_i * 10, "###0.0") & "=" & Format(QL_L, "###0.000") & ",    ", False, False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        myRech.InsertString("=" & Format(Fv, "###0.000"), False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("立杆稳定性验算:", False)
        ' kN is converted to N and cm² to mm², so σ is in N/mm². Example: γ0 = 1.0, N = 20 kN, φ =
        ' 0.6 and A = 4.5 cm² give 20000 / (0.6 × 450) = 74.07 N/mm².
        WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(N_WW * 1000, "###0") & "/(" & Format(Fv, "###0.000") & "×" & (A * 100) & ")=" & Format(f_q, "###0.000") & "N/mm#2#,", False, False)
        ' 1 passes. Any other value prints the failing line and clears gblnOpt.
        Input(nFileNum, n_Result)
        If n_Result = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        myRech.InsertLineString("", False)
        ' blnWind comes from the stored settings. The data file must contain the wind block only
        ' in the shape the else branch skips, whatever the setting is.
        If blnWind = 1 Then
            myRech.InsertLineString("", False)
            myRech.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            myRech.InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            SetDefault(False)
            myRech.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            myRech.InsertString("计算公式", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("                 M", False)
            WriteDownNote("W", False)
            ' Wind moment per GB51210 in this report: M_w = γQ × 0.6 × Wk × la × h² / 10. Example:
            ' 1.4 × 0.6 × 0.3 × 0.9 × 1.5² / 10 ≈ 0.051 kN·m.
            myRech.InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6W", False)
            WriteDownNote("k", False)
            myRech.InsertString("l", False)
            WriteDownNote("a", False)
            myRech.InsertString("h", False)
            WriteUpNote("2", False)
            myRech.InsertString("/10", False)
            myRech.InsertLineString("", False)

            myRech.InsertString("其中  W", False)
            WriteDownNote("k", False)
            myRech.InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            myRech.InsertString(")；", False)
            myRech.InsertLineString("", False)
            ' Wk comes first as the result, then μz, μs and w0. The print order is factors
            ' followed by the result.
            Input(nFileNum, f_q)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fb_k, "###0.000") & "×", False, False)
            myRech.InsertString(Format(QL_L, "###0.000") & "×", False)
            myRech.InsertString(Format(Fv, "###0.000"), False)
            myRech.InsertString("=" & Format(f_q, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            myRech.InsertLineString("", False)
            ' Three geometry values: h, then the spacings la and lb, each printed with two
            ' decimals.
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            myRech.InsertString("      h —— 立杆的步距，" & Format(fb_k, "###0.00") & "m；", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("      l", False)
            WriteDownNote("a", False)
            myRech.InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(QL_L, "###0.00") & "m；", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("      l", False)
            WriteDownNote("b", False)
            myRech.InsertString(" —— 立杆横向间距，" & Format(Fv, "###0.00") & "m；", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("      N", False)
            WriteDownNote("w", False)
            myRech.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            myRech.InsertLineString("", False)
            ' Order: the wind moment M_w first, then Wk, la and h. h is printed twice to show h²,
            ' and the result shown is the file's value, not a product computed here.
            Input(nFileNum, fCom_WW)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            myRech.InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            myRech.InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(fb_k, "###0.000") & "×", False)
            myRech.InsertString(Format(QL_L, "###0.000") & "×", False)
            myRech.InsertString(Format(Fv, "###0.000") & "×", False)
            myRech.InsertString(Format(Fv, "###0.000") & "/10=", False)
            myRech.InsertString(Format(fCom_WW, "###0.000") & "kN.m；", False)
            myRech.InsertLineString("", False)

            myRech.InsertString("风荷载设计值产生的立杆段轴力 N", False)
            WriteDownNote("wk", False)
            myRech.InsertString("计算公式", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("                 N", False)
            WriteDownNote("wk", False)
            ' N_wk = 6n / ((n+1)(n+2)) × M_Tk / B. Example: n = 4 gives 24/30 = 0.8, and with M_Tk
            ' = 10 kN·m and B = 8 m, N_wk = 1.0 kN.
            myRech.InsertString("=(6n/(n+1)(n+2))*M", False)
            WriteDownNote("Tk", False)
            myRech.InsertString("/B", False)
            myRech.InsertLineString("", False)

            myRech.InsertString("其中  M", False)
            WriteDownNote("Tk", False)
            myRech.InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)
            WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
            myRech.InsertString("      B —— 模板支撑架横向宽度(m)；", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
            myRech.InsertLineString("", False)
            ' Order: the M_Tk result, then wk, H, la and Hm. H is printed twice, once in the
            ' product and once inside the bracket.
            Input(nFileNum, f_q)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, Fb_K_L)
            WriteSpace(16, False)

            ' Printed as wk × H × la × (0.5H + Hm), which equals 0.5H²·la·w + H·la·Hm·w when both
            ' wind terms are the same. Example: 0.3 × 10 × 0.9 × (5 + 1) = 16.2 kN·m.
            WriteZWL_U_D("M&Tk& = " & Format(fb_k, "###0.000") & "×" & Format(QL_L, "###0.0") & "×" & Format(Fv, "###0.00") & "×(0.5×" & Format(QL_L, "###0.0") & "+" & Format(Fb_K_L, "###0.00") & ")=" & Format(f_q, "###0.000") & "kN.m", True, False)

            ' Order: the N_wk result, then B, n and M_Tk.
            Input(nFileNum, f_q)
            Input(nFileNum, fb_k)
            ' The span count n is read as an integer. Its position must match the integer the
            ' calculation stage wrote.
            Input(nFileNum, N_E)
            Input(nFileNum, QL_L)
            WriteSpace(16, False)
            WriteZWL_U_D("N&wk& = 6×" & Format(N_E, "###0") & "/(" & Format(N_E, "###0") & "+1)/(" & Format(N_E, "###0") & "+2)×(" & Format(QL_L, "###0.000") & "/" & Format(fb_k, "###0.00") & ")=" & Format(f_q, "###0.000") & "kN", True, False)
            '立杆荷载组合
            WriteSpace(16, False)
            ' Order: N_G, N_Q, N_wk, then the combined N_w.
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, ffv)
            ' Combined pole force with wind: dead and live loads factored, plus γQ × 0.6 × N_wk.
            WriteZWL_U_D("立杆N&w& = " & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fb_k, "###0.000") & "+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(QL_L, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(Fv, "###0.000") & "=" & Format(ffv, "###0.000") & "kN", True, False)
            ' Order: N_w, φ, A, M_w, W, σ. Example: 12 kN, φ = 0.6 and A = 4.5 cm² give 12000 /
            ' 270 = 44.4 N/mm² before the bending term is added.
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, A)
            Input(nFileNum, fCom_WW)
            Input(nFileNum, Fv)
            Input(nFileNum, f_q)
            myRech.InsertLineString("立杆稳定性验算:", False)
            ' The moment is converted from kN·m to N·mm and W from cm³ to mm³. Example: M = 0.1
            ' kN·m and W = 4.73 cm³ give 100000 / 4730 = 21.1 N/mm², which is added to the axial
            ' term.
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(fb_k * 1000, "###0") & "/(" & Format(QL_L, "###0.000") & "×" & (A * 100) & ")+" & Format(fCom_WW * 1000 * 1000, "###0") & "/" & Format(Fv * 1000, "###0") & ")=" & Format(f_q, "###0.000") & "N/mm#2#,", False, False)
            Input(nFileNum, n_Result)
            If n_Result = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            myRech.InsertLineString("", False)

            SetDefault(False)
        Else
            ' When wind is not checked, the file still holds the full wind block. These reads
            ' consume it in the same order and count as the printing branch above, and the values
            ' are thrown away. Every later section reads from the same file position, so adding,
            ' removing or reordering a read in either branch shifts everything after it.
            Input(nFileNum, f_q)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, fCom_WW)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, f_q)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, Fb_K_L)
            Input(nFileNum, f_q)
            Input(nFileNum, fb_k)
            Input(nFileNum, N_E)
            Input(nFileNum, QL_L)
            '立杆荷载组合
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, ffv)
            '验算
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, A)
            Input(nFileNum, fCom_WW)
            Input(nFileNum, Fv)
            Input(nFileNum, f_q)
            ' Both branches read 31 values from the start of the wind block, and this flag is the
            ' last of them.
            Input(nFileNum, n_Result)
        End If
        myRech = Nothing
    End Sub
    ''' <summary>
    ''' Pole stability for the JGJ231-only path. It has the same shape as the national version, but
    ''' the wind moment uses the 0.9 × γQ form, and the wind block holds N, l0, λ, φ, M, W and σ
    ''' again.
    ''' </summary>
    Private Sub WritePoleStability(nFileNum As Integer, nType As Long, strPath As String)
        Dim fb_k As Single, QL_L As Single, Fv As Single, F_BanHou As Single, Fb_K_L As Single, fCom_WW As Single, ffv As Single
        Dim f_q As Single, L_ya As Single, A As Single, L_i As Single, fL_a As Single, N_WW As Single, W As Single
        Dim n_Result As Integer
        Dim str_ChangLi As String = ""

        Input(nFileNum, str_ChangLi)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myRech.InsertLineString("", False)
        myRech.InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)

        WriteSpace(16, False)
        ' Uses CAL_POL2 instead of WK-N-1. The legend that follows matches the national writer
        ' value for value.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
        SetDefault(False)
        myRech.InsertLineString("", False)

        Input(nFileNum, N_WW)

        myRech.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(N_WW, "###0.00") & "kN", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        myRech.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        myRech.InsertString("/i 查表得到；", False)
        myRech.InsertLineString("", False)
        Input(nFileNum, L_i)
        myRech.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(L_i, "###0.00"), False)
        myRech.InsertLineString("", False)
        Input(nFileNum, A)
        myRech.InsertString("      A", False)
        myRech.InsertString(" —— 立杆净截面面积 (cm", False)
        WriteUpNote("2", False)
        myRech.InsertString(")； A", False)
        myRech.InsertString(" = " & Format(A, "###0.00"), False)
        myRech.InsertLineString("", False)
        Input(nFileNum, W)
        myRech.InsertString("      W —— 立杆净截面抵抗矩(cm", False)
        WriteUpNote("3", False)
        myRech.InsertString(")；W = " & Format(W, "###0.00"), False)
        myRech.InsertLineString("", False)
        myRech.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        myRech.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        myRech.InsertString(")；", False)
        myRech.InsertLineString("", False)
        Input(nFileNum, f_q)
        myRech.InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
        myRech.InsertString("[f] = " & Format(f_q, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myRech.InsertString("；", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("      l", False)
        WriteDownNote("0", False)
        myRech.InsertString(" —— 计算长度 (m)；", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
        myRech.InsertLineString("", False)
        WriteSpace(16, False)
        myRech.InsertString("顶部立杆段：l", False)
        WriteDownNote("0", False)
        myRech.InsertString(" = h", False)
        WriteUpNote("'", False)
        myRech.InsertString("+2ka                    (1)", False)
        myRech.InsertLineString("", False)
        WriteSpace(16, False)
        myRech.InsertString("非顶部立杆段：l", False)
        WriteDownNote("0", False)
        myRech.InsertString(" = ηh                        (2) ", False)
        myRech.InsertLineString("", False)
        Input(nFileNum, fL_a)
        myRech.InsertString("     η—— 计算长度修正系数，取值为" & Format(fL_a, "###0.000") & "；", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("     k —— 计算长度折减系数，可取0.7；", False)
        myRech.InsertLineString("", False)
        Input(nFileNum, L_ya)
        myRech.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(L_ya, "###0.00") & "m；", False)
        myRech.InsertLineString("", False)
        ' Same five-value order as the national writer: N, l0, λ, φ, σ.
        Input(nFileNum, N_WW)
        Input(nFileNum, fb_k)
        Input(nFileNum, QL_L)
        Input(nFileNum, Fv)
        Input(nFileNum, f_q)
        WriteS_U_D("l&0&=" & Format(fb_k, "###0.000") & "m；", False, False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        WriteS_U_D("=" & Format(fb_k * 1000, "###0") & "/" & Format(L_i * 10, "###0.0") & "=" & Format(QL_L, "###0.000") & ",    ", False, False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        myRech.InsertString("=" & Format(Fv, "###0.000"), False)
        myRech.InsertLineString("", False)
        myRech.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 6, False)
        ' This stress line has no importance factor. The national writer prints gfImp_XiShu in
        ' front of the same expression.
        WriteS_U_D("=" & Format(N_WW * 1000, "###0") & "/(" & Format(Fv, "###0.000") & "×" & (A * 100) & ")=" & Format(f_q, "###0.000") & "N/mm#2#,", True, False)
        Input(nFileNum, n_Result)
        If n_Result = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        myRech.InsertLineString("", False)
        If blnWind = 1 Then
            myRech.InsertLineString("", False)
            myRech.InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            myRech.InsertLineString("", False)
            WriteSpace(16, False)
            ' CAL_POL3 is the combined-formula image for this path. The national path uses WK-N-2.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
            SetDefault(False)
            myRech.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            myRech.InsertString("依据扣件脚手架规范计算公式5.2.9", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("                 M", False)
            WriteDownNote("W", False)
            ' M_w = 0.9 × γQ × Wk × la × h² / 10. Example: 0.9 × 1.4 × 0.3 × 0.9 × 1.5² / 10 ≈
            ' 0.077 kN·m.
            myRech.InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W", False)
            WriteDownNote("k", False)
            myRech.InsertString("l", False)
            WriteDownNote("a", False)
            myRech.InsertString("h", False)
            WriteUpNote("2", False)
            myRech.InsertString("/10", False)
            myRech.InsertLineString("", False)

            myRech.InsertString("其中  W", False)
            WriteDownNote("k", False)
            myRech.InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            myRech.InsertString(")；", False)
            myRech.InsertLineString("", False)
            ' Order: the Wk result, then μz, μs and w0, as in the national writer.
            Input(nFileNum, f_q)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fb_k, "###0.000") & "×", False, False)
            myRech.InsertString(Format(QL_L, "###0.000") & "×", False)
            myRech.InsertString(Format(Fv, "###0.000"), False)
            myRech.InsertString("=" & Format(f_q, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            myRech.InsertLineString("", False)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            myRech.InsertString("      h —— 立杆的步距，" & Format(fb_k, "###0.00") & "m；", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("      l", False)
            WriteDownNote("a", False)
            myRech.InsertString(" —— 立杆迎风面的间距，" & Format(QL_L, "###0.00") & "m；", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("      l", False)
            WriteDownNote("b", False)
            myRech.InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(Fv, "###0.00") & "m；", False)
            myRech.InsertLineString("", False)
            ' Order: the M_w result, then Wk, la and h, with h printed twice to show h².
            Input(nFileNum, fCom_WW)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            myRech.InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            myRech.InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fb_k, "###0.000") & "×", False)
            myRech.InsertString(Format(QL_L, "###0.000") & "×", False)
            myRech.InsertString(Format(Fv, "###0.000") & "×", False)
            myRech.InsertString(Format(Fv, "###0.000") & "/10=", False)
            myRech.InsertString(Format(fCom_WW, "###0.000") & "kN.m；", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("      N", False)
            WriteDownNote("w", False)
            myRech.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            myRech.InsertLineString("", False)
            WriteSpace(16, False)
            ' Read order: N_G, N_Q, wind block count, wind moment, combined N_w.
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, fCom_WW)
            Input(nFileNum, ffv)
            myRech.InsertString("立杆N", False)
            WriteDownNote("w", False)
            myRech.InsertString("=" & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fb_k, "###0.000"), False)
            myRech.InsertString("+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(QL_L, "###0.000"), False)
            ' fLiveL_XiShu here and gfLiveL_XiShu in the moment line are equal once
            ' WriteBasicValue has copied the value, so both lines show the same factor.
            myRech.InsertString("+0.9×" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fCom_WW, "###0.000"), False)
            myRech.InsertString("/" & Format(Fv, "###0.000"), False)
            myRech.InsertString("=" & Format(ffv, "###0.000") & "kN", False)
            myRech.InsertLineString("", False)
            ' Second set of N, l0, λ and φ, followed by M_w, W and σ for the combined check. N_WW
            ' now holds the wind-combined force.
            Input(nFileNum, N_WW)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, F_BanHou)
            Input(nFileNum, Fb_K_L)
            Input(nFileNum, f_q)
            ' l0 is concatenated without Format here, so it prints in the Single's default text
            ' form rather than with three decimals.
            WriteS_U_D("l&0&=" & fb_k & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fb_k * 1000, "###0") & "/" & Format(L_i * 10, "###0.0") & "=" & Format(QL_L, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            myRech.InsertString("=" & Format(Fv, "###0.000"), False)
            myRech.InsertLineString("", False)
            myRech.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' The bending term converts kN·m to N·mm and W from cm³ to mm³, the same as the axial
            ' term's kN to N and cm² to mm².
            WriteS_U_D("=" & Format(N_WW * 1000, "###0") & "/(" & Format(Fv, "###0.000") & "×" & (A * 100) & ")+" & Format(F_BanHou * 1000 * 1000, "###0") & "/" & Format(Fb_K_L * 1000, "###0") & "=" & Format(f_q, "###0.000") & "N/mm#2#,", True, False)
            ' Same flag rule as the check without wind: 1 passes, and anything else clears
            ' gblnOpt.
            Input(nFileNum, n_Result)
            If n_Result = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            myRech.InsertLineString("", False)

            SetDefault(False)
        Else
            ' When wind is not checked, these reads skip the wind block in the same order as the
            ' printing branch above. This keeps the file position aligned for the frame-stability,
            ' foundation and slab sections that follow. Both branches must always read the same
            ' number of values.
            Input(nFileNum, f_q)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, fCom_WW)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            '立杆荷载组合
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, fCom_WW)
            Input(nFileNum, ffv)
            Input(nFileNum, N_WW)
            Input(nFileNum, fb_k)
            Input(nFileNum, QL_L)
            Input(nFileNum, Fv)
            Input(nFileNum, F_BanHou)
            Input(nFileNum, Fb_K_L)
            Input(nFileNum, f_q)
            ' Both branches read 24 values from the start of the wind block, and this flag is the
            ' last of them.
            Input(nFileNum, n_Result)
        End If
        ' This advice line is printed whether or not wind was checked.
        WriteSpace(8, False)
        myRech.InsertLineString("架体尽量利用已有结构进行拉结(如剪力墙或柱等)，增强架体的稳定性，加强架体施工安全措施。", False)
        myRech = Nothing
    End Sub
    ''' <summary>
    ''' Secondary joist section: a heading string, the line-load block, three values for the
    ''' concentrated force, then the shared beam block with code 4.
    ''' </summary>
    Private Sub WriteSlabWood(nFileNum As Integer, strWork As String, strPath As String)
        Dim fN_Lian As Single, fN_D As Single, fN_Jianju As Single, s3 As String = ""
        ' s3 is a heading string that is read but not printed.
        Input(nFileNum, s3)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        myRech.InsertLineString("", False)
        myRech.InsertString("次龙骨按照均布荷载计算。", False)
        myRech.InsertLineString("", False)

        SetBlackBold(False)
        WriteT3("1.荷载的计算", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        ' Consumes the full line-load block, which must come before the three concentrated-force
        ' values.
        WriteLianLoad(nFileNum, strPath)

        ' Three values: two loads and a spacing. The file carries no result value for this line.
        Input(nFileNum, fN_Lian)
        Input(nFileNum, fN_D)
        Input(nFileNum, fN_Jianju)

        myRech.InsertString("计算单元内的次龙骨集中力为(" & Format(fN_Lian, "###0.000") & "+", False)
        myRech.InsertString(Format(fN_D, "###0.000") & ")×", False)
        myRech.InsertString(Format(fN_Jianju, "###0.000"), False)

        ' Example: (2.5 + 1.2) × 0.9 = 3.330 kN.
        myRech.InsertString("=" & Format((fN_Lian + fN_D) * fN_Jianju, "###0.000") & "kN", False)
        myRech.InsertLineString("", False)
        myRech = Nothing

        myRech = frmTestMyControl.MyRechTxt1

        SetBlackBold(False)
        WriteT3("2.次龙骨的计算", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        ' Shared block 4 must directly follow the three concentrated-force values in the file.
        Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        myRech = Nothing

    End Sub
    '计算纵向钢管
    Private Sub WriteSlabGang1(nFileNum As Integer, strPath As String)
        Dim f1 As Single, F2 As Single, Fv As Single, fb_k As Single, Qfv As Single, QL_L As Single
        Dim str_s3 As String = ""
        Dim Res As Integer

        ' Heading string, read only to advance the file.
        Input(nFileNum, str_s3)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myRech.InsertLineString("", False)

        myRech.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        myRech.InsertLineString("", False)
        ' The section properties are read and printed by the shared writer from the same file
        ' handle.
        ComMB_Fun.WritePlateSect(nFileNum)
        WriteSpace(16, False)
        ' CAL_1_4 is the beam sketch. Only this variant prints it; WriteSlabGang0 goes straight
        ' from the section properties to the loads.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
        SetDefault(False)
        WriteSpace(28, False)
        myRech.InsertString("纵向钢管计算简图", False)
        myRech.InsertLineString("", False)
        '强度计算
        WriteT3("1.荷载的计算：", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        ' q1 = f1 + Fv × fb_k, with QL_L as the result, for example 0.150 + 0.350 × 0.900 = 0.465
        ' kN/m.
        Input(nFileNum, f1)
        Input(nFileNum, Fv)
        Input(nFileNum, fb_k)
        Input(nFileNum, QL_L)
        myRech.InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
        myRech.InsertLineString("", False)
        WriteSpace(12, False)
        myRech.InsertString("q", False)
        WriteDownNote("1", False)
        myRech.InsertString(" =" & Format(f1, "###0.000") & "+", False)
        myRech.InsertString(Format(Fv, "###0.000") & "×", False)
        myRech.InsertString(Format(fb_k, "###0.000") & "", False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        ' q21 and then q22 below each take two factors followed by their result.
        Input(nFileNum, f1)
        Input(nFileNum, Fv)
        Input(nFileNum, QL_L)
        myRech.InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
        myRech.InsertLineString("", False)
        WriteSpace(12, False)
        myRech.InsertString("q", False)
        WriteDownNote("21", False)
        myRech.InsertString(" = " & Format(f1, "###0.000") & "×", False)
        myRech.InsertString(Format(Fv, "###0.000"), False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("(3)施工荷载标准值(kN/m)：", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, Fv)
        Input(nFileNum, QL_L)
        WriteSpace(12, False)
        myRech.InsertString("q", False)
        WriteDownNote("22", False)
        myRech.InsertString(" = " & Format(f1, "###0.000") & "×", False)
        myRech.InsertString(Format(Fv, "###0.000"), False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        ' q2 is printed as q21 + q22 with the file's sum, for example 0.900 + 2.250 = 3.150 kN/m.
        Input(nFileNum, f1)
        Input(nFileNum, Fv)
        Input(nFileNum, QL_L)
        myRech.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        myRech.InsertString(" = " & Format(f1, "###0.000") & "+", False)
        myRech.InsertString(Format(Fv, "###0.000"), False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        WriteT3("2.抗弯强度计算", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        myRech.InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("最大弯矩计算公式如下:", False)
        myRech.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
        SetDefault(False)
        myRech.InsertLineString("", False)
        myRech.InsertString("最大支座力计算公式如下:", False)
        myRech.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
        SetDefault(False)

        ' Design dead load: the dead factor from WriteBasicValue times q1, with Fv as the file's
        ' result.
        Input(nFileNum, f1)
        Input(nFileNum, Fv)
        myRech.InsertString("静荷载 q1 = ", False)
        myRech.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        myRech.InsertString(Format(f1, "###0.000") & "=", False)
        myRech.InsertString(Format(Fv, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        ' The live factor multiplies each of the two live parts, for example 1.40 × 0.900 + 1.40 ×
        ' 2.250 = 4.410 kN/m.
        Input(nFileNum, f1)
        Input(nFileNum, Fv)
        Input(nFileNum, fb_k)
        myRech.InsertString("活荷载 q2 = ", False)
        myRech.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        myRech.InsertString(Format(f1, "###0.000") & "+", False)
        myRech.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        myRech.InsertString(Format(Fv, "###0.000") & "=", False)
        myRech.InsertString(Format(fb_k, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        ' Order: q1, q2, span l, then M. The second value read is q2 and the third is the span,
        ' which differs from the variable names.
        Input(nFileNum, f1)
        Input(nFileNum, fb_k)
        Input(nFileNum, Fv)
        Input(nFileNum, QL_L)
        myRech.InsertString("最大弯矩 M", False)
        WriteDownNote("max", False)
        ' Three-span continuous beam coefficients. Example: q1 = 2.0, q2 = 1.5 and l = 1.2 m give
        ' (0.2 + 0.1755) × 1.44 = 0.541 kN·m.
        myRech.InsertString("=(0.10×" & Format(f1, "###0.000") & "+", False)
        myRech.InsertString("0.117×" & Format(fb_k, "###0.000") & ")×", False)
        myRech.InsertString(Format(Fv, "###0.000"), False)
        WriteUpNote("2", False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "kN.m", False)
        myRech.InsertLineString("", False)
        ' Only the result is read here. q1, q2 and l are reused from the moment line. Example:
        ' (1.1 × 2.0 + 1.2 × 1.5) × 1.2 = 4.800 kN.
        Input(nFileNum, QL_L)
        myRech.InsertString("最大支座力 N = (1.1×" & Format(f1, "###0.000"), False)
        myRech.InsertString("+1.2×" & Format(fb_k, "###0.00"), False)
        myRech.InsertString(")×" & Format(Fv, "###0.00"), False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "kN", False)
        myRech.InsertLineString("", False)
        ' Order: M, W, then the bending stress.
        Input(nFileNum, f1)
        Input(nFileNum, Fv)
        Input(nFileNum, QL_L)
        myRech.InsertString("抗弯计算强度 f", False)
        ' The moment in kN·m is multiplied by 10⁶ to get N·mm and divided by W in mm³, giving
        ' N/mm².
        myRech.InsertString("=" & Format(f1, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        myRech.InsertString("/" & Format(Fv, "###0.0"), False)
        myRech.InsertString("=" & Format(QL_L, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myRech.InsertLineString("", False)
        ' 1 passes and other values clear gblnOpt. The limit shown is fSteelT_Strength, not the
        ' stress read above.
        Input(nFileNum, Res)
        If Res = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        myRech.InsertLineString("", False)
        SetBlackBold(False)
        WriteT3("3.挠度计算", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        myRech.InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("计算公式如下:", False)
        myRech.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
        SetDefault(False)
        ' Deflection uses unfactored loads: q1 alone, then the two live parts and their sum.
        Input(nFileNum, f1)
        myRech.InsertString("静荷载 q1 = ", False)
        myRech.InsertString(Format(f1, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, Fv)
        Input(nFileNum, fb_k)
        myRech.InsertString("活荷载 q2 = ", False)
        myRech.InsertString(Format(f1, "###0.000") & "+", False)
        myRech.InsertString(Format(Fv, "###0.000") & "=", False)
        myRech.InsertString(Format(fb_k, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        ' Order: q1, q2, l, E (printed as × 10⁵), I, then the deflection. Example: (0.677 × 2.0 +
        ' 0.990 × 1.5) × 1200⁴ / (100 × 2.06 × 10⁵ × 107800) ≈ 2.65 mm.
        Input(nFileNum, f1)
        Input(nFileNum, F2)
        Input(nFileNum, Fv)
        Input(nFileNum, fb_k)
        Input(nFileNum, Qfv)
        Input(nFileNum, QL_L)
        myRech.InsertLineString("", False)
        myRech.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        myRech.InsertLineString("", False)
        ' Three-span deflection coefficients 0.677 for dead load and 0.990 for live load. The
        ' denominator is 100 × E × 10⁵ × I.
        myRech.InsertString("V=(0.677×", False)
        myRech.InsertString(Format(f1, "###0.000") & "+0.990×", False)
        myRech.InsertString(Format(F2, "###0.000") & ")×", False)
        myRech.InsertString(Format(Fv, "###0.0"), False)
        WriteUpNote("4", False)
        myRech.InsertString("/(100×" & Format(fb_k, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        myRech.InsertString("×" & Format(Qfv, "###0.0") & ")", False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "mm", False)
        myRech.InsertLineString("", False)
        ' The span is read before the flag only so the l/150 limit can be shown in the text. The
        ' verdict itself is the flag.
        Input(nFileNum, f1)
        Input(nFileNum, Res)
        If Res = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(f1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(f1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If
        myRech.InsertLineString("", False)
        myRech = Nothing
    End Sub
    '计算纵向钢管
    Private Sub WriteSlabGang0(nFileNum As Integer, strPath As String)
        Dim f1 As Single, F2 As Single, Fv As Single, fb_k As Single, Qfv As Single, QL_L As Single
        Dim str_s3 As String = ""
        Dim Res As Integer

        ' Heading string, read only to advance the file.
        Input(nFileNum, str_s3)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myRech.InsertLineString("", False)

        myRech.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        myRech.InsertLineString("", False)
        ' Section properties are read first. WriteLianLoad then expects its block immediately
        ' after them.
        ComMB_Fun.WritePlateSect(nFileNum)
        '强度计算
        WriteT3("1.荷载的计算", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        ' Reads the line-load block and prints factored q1 and q2 using the global factors.
        WriteLianLoad(nFileNum, strPath)

        myRech = Nothing
        myRech = frmTestMyControl.MyRechTxt1
        WriteT3("2.抗弯强度计算", False)
        myRech.InsertLineString("", False)
        SetDefault(False)

        ' Consumes three triples (moment, shear, support force) before the stress values read
        ' below.
        WriteLianMQ(nFileNum, strPath)
        ' Order: M, W, bending stress, matching the end of WriteSlabGang1's strength part.
        Input(nFileNum, f1)
        Input(nFileNum, fb_k)
        Input(nFileNum, QL_L)
        myRech.InsertString("抗弯计算强度 f", False)
        myRech.InsertString("=" & Format(f1, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        myRech.InsertString("/" & Format(fb_k, "###0.0"), False)
        myRech.InsertString("=" & Format(QL_L, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myRech.InsertLineString("", False)
        ' 1 passes and other values clear gblnOpt.
        Input(nFileNum, Res)
        If Res = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        myRech.InsertLineString("", False)
        SetDefault(False)
        myRech.InsertLineString("", False)
        WriteT3("3.挠度计算", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        ' Same six-value deflection block as WriteSlabGang1, but without the unfactored-load lines
        ' that come before it there.
        Input(nFileNum, f1)
        Input(nFileNum, F2)
        Input(nFileNum, Fv)
        Input(nFileNum, fb_k)
        Input(nFileNum, Qfv)
        Input(nFileNum, QL_L)
        myRech.InsertLineString("", False)
        myRech.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("V=(0.677×", False)
        myRech.InsertString(Format(f1, "###0.000") & "+0.990×", False)
        myRech.InsertString(Format(F2, "###0.000") & ")×", False)
        myRech.InsertString(Format(Fv, "###0.0"), False)
        WriteUpNote("4", False)
        myRech.InsertString("/(100×" & Format(fb_k, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        myRech.InsertString("×" & Format(Qfv, "###0.0") & ")", False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "mm", False)
        myRech.InsertLineString("", False)
        ' The span is read for the l/150 text, then the verdict flag.
        Input(nFileNum, f1)
        Input(nFileNum, Res)
        If Res = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(f1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(f1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        myRech.InsertLineString("", False)
        myRech = Nothing
    End Sub

    ''' <summary>
    ''' Panel section. nBeam 0 means a three-span beam with shared block 7, and any other value
    ''' means a simply supported beam with block 18.
    ''' </summary>
    Private Sub WriteSlabPlate(nFileNum As Integer, strWork As String, strPath As String)
        '计算模板面板
        Dim L1 As Single, A As Single, n_DeadL As Single, n_LivebL As Single, F_BanHou As Single
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' nBeam is declared Long, and Input converts the file value to that type.
        Dim nBeam As Long

        myRech.InsertLineString("", False)

        ' 0 selects the three-span text and block 7. Any other value selects the simply supported
        ' text and block 18.
        Input(nFileNum, nBeam)
        If nBeam = 0 Then
            myRech.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
        Else
            myRech.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
        End If
        '强度计算
        myRech.InsertLineString("", False)
        ' L1 is the strip width and is read before the factors. The dead-load result comes last.
        Input(nFileNum, L1)
        ' Example for the dead-load line: 25.1 × 0.12 × 1.0 + 0.3 × 1.0 = 3.312 kN/m.
        Input(nFileNum, A)
        Input(nFileNum, n_DeadL)
        Input(nFileNum, n_LivebL)
        Input(nFileNum, F_BanHou)
        myRech.InsertString("静荷载标准值 q1 = " & Format(A, "###0.000"), False)
        myRech.InsertString("×" & Format(n_DeadL, "###0.000"), False)
        myRech.InsertString("×" & Format(L1, "###0.000"), False)
        myRech.InsertString("+" & Format(n_LivebL, "###0.000"), False)
        myRech.InsertString("×" & Format(L1, "###0.000"), False)
        myRech.InsertString("=" & Format(F_BanHou, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        ' Second group: L1, two live loads, then the result. q2 = (A + n_DeadL) × L1, for example
        ' (2.5 + 2.0) × 1.0 = 4.500 kN/m. n_DeadL holds a live load here.
        Input(nFileNum, L1)
        Input(nFileNum, A)
        Input(nFileNum, n_DeadL)
        Input(nFileNum, F_BanHou)
        myRech.InsertString("活荷载标准值 q2 = (" & Format(A, "###0.000"), False)
        myRech.InsertString("+" & Format(n_DeadL, "###0.000"), False)
        myRech.InsertString(")×" & Format(L1, "###0.000"), False)
        myRech.InsertString("=" & Format(F_BanHou, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        If nBeam = 0 Then

            ' Block 7 continues reading from the file directly after q2.
            ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)

        Else
            ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        End If
        myRech = Nothing
    End Sub
    '计算梁底板带
    Private Sub WriteBeamPlate(nFileNum As Integer, strWork As String, strPath As String)
        Dim L1 As Single, A As Single, n_DeadL As Single, n_LivebL As Single, F_BanHou As Single
        Dim nBeam As Long
        ' nBeam is read before anything is printed. Values up to 3, plus 6 and 8, use the
        ' multi-span layout; 5 uses the simply supported layout; any other value uses the
        ' three-span layout.
        Input(nFileNum, nBeam)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myRech.InsertLineString("", False)
        If nBeam <= 3 Or nBeam = 6 Or nBeam = 8 Then
            myRech.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
            myRech.InsertLineString("", False)
            ' The multi-span layout reads the beam load block first, then shared block 5.
            Write_MB_ProduceA(nFileNum, strWork)
            Call ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        Else
            If nBeam = 5 Then
                myRech.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            Else
                myRech.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            End If
            myRech.InsertLineString("", False)
            '强度计算
            Input(nFileNum, L1)
            Input(nFileNum, A)
            Input(nFileNum, n_DeadL)
            Input(nFileNum, n_LivebL)
            Input(nFileNum, F_BanHou)
            ' Codes 3 and 5 prefix the load with 0.9 or n_fXishu and open a parenthesis. That
            ' parenthesis is closed by the matching branch below.
            If nMark_GuiFan = 3 Then
                myRech.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(A, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                myRech.InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(A, "###0.000"), False)
            Else
                myRech.InsertString("静荷载标准值 q1 = " & Format(A, "###0.000"), False)
            End If
            myRech.InsertString("×" & Format(n_DeadL, "###0.000"), False)
            myRech.InsertString("×" & Format(L1, "###0.000"), False)
            myRech.InsertString("+" & Format(n_LivebL, "###0.000"), False)
            myRech.InsertString("×" & Format(L1, "###0.000"), False)
            ' The closing parenthesis must match the opening chosen above, so both tests check the
            ' same codes, 3 and 5.
            If nMark_GuiFan = 3 Then
                myRech.InsertString(")=" & Format(F_BanHou, "###0.000") & "kN/m", False)
            ElseIf nMark_GuiFan = 5 Then
                myRech.InsertString(")=" & Format(F_BanHou, "###0.000") & "kN/m", False)
            Else
                myRech.InsertString("=" & Format(F_BanHou, "###0.000") & "kN/m", False)
            End If
            myRech.InsertLineString("", False)
            Input(nFileNum, L1)
            Input(nFileNum, A)
            Input(nFileNum, n_DeadL)
            Input(nFileNum, F_BanHou)
            ' Each q2 prefix ends with an open parenthesis that the shared ")×" below closes, so
            ' L1 stays outside the factor for every code.
            If nMark_GuiFan = 3 Then
                myRech.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(A, "###0.000"), False)
            ElseIf nMark_GuiFan = 5 Then
                myRech.InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(A, "###0.000"), False)
            Else
                myRech.InsertString("活荷载标准值 q2 = (" & Format(A, "###0.000"), False)
            End If
            myRech.InsertString("+" & Format(n_DeadL, "###0.000"), False)
            myRech.InsertString(")×" & Format(L1, "###0.000"), False)
            myRech.InsertString("=" & Format(F_BanHou, "###0.000") & "kN/m", False)
            myRech.InsertLineString("", False)
            ' Here only 5 uses block 18, while the slab panel uses 18 for any non-zero value.
            If nBeam = 5 Then
                Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If

        End If

        myRech = Nothing
    End Sub

    ''' <summary>
    ''' Beam load block: concrete line load, formwork line load, live point load, then factored q
    ''' and P.
    ''' </summary>
    Private Sub Write_MB_ProduceA(nFileNum As Integer, strWork As String)
        Dim A As Single, F1 As Single, L1 As Single, n_DeadL As Single, n_LivebL As Single
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myRech.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
        myRech.InsertLineString("", False)
        WriteT3("1.荷载的计算：", False)
        myRech.InsertLineString("", False)
        ' q1 is three factors and a result, for example 25.5 × 0.3 × 0.8 = 6.120 kN/m.
        Input(nFileNum, A)
        Input(nFileNum, F1)
        Input(nFileNum, L1)
        Input(nFileNum, n_LivebL)
        myRech.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
        myRech.InsertLineString("", False)
        WriteSpace(12, False)
        myRech.InsertString("q", False)
        WriteDownNote("1", False)
        myRech.InsertString(" = " & Format(A, "###0.000") & "×", False)
        myRech.InsertString(Format(F1, "###0.000") & "×", False)
        myRech.InsertString(Format(L1, "###0.000"), False)
        myRech.InsertString("=" & Format(n_LivebL, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        ' q2 = A × F1 × (2 × L1 + n_DeadL) / n_DeadL, with n_LivebL as the result. Example: 0.3 ×
        ' 1.0 × (2 × 0.6 + 0.3) / 0.3 = 1.500 kN/m.
        Input(nFileNum, A)
        Input(nFileNum, F1)
        Input(nFileNum, L1)
        Input(nFileNum, n_DeadL)
        Input(nFileNum, n_LivebL)
        myRech.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        myRech.InsertLineString("", False)
        WriteSpace(12, False)
        myRech.InsertString("q", False)
        WriteDownNote("2", False)
        myRech.InsertString(" = " & Format(A, "###0.000") & "×", False)
        myRech.InsertString(Format(F1, "###0.000") & "×(2×", False)
        myRech.InsertString(Format(L1, "###0.000") & "+", False)
        myRech.InsertString(Format(n_DeadL, "###0.000") & ")/", False)
        myRech.InsertString(Format(n_DeadL, "###0.000"), False)
        myRech.InsertString("=" & Format(n_LivebL, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        ' P1 = (A + F1) × L1 × n_DeadL, for example (2.0 + 2.0) × 0.3 × 1.0 = 1.200 kN.
        Input(nFileNum, A)
        Input(nFileNum, F1)
        Input(nFileNum, L1)
        Input(nFileNum, n_DeadL)
        Input(nFileNum, n_LivebL)
        myRech.InsertString("经计算得到，活荷载标准值 P", False)
        WriteDownNote("1", False)
        myRech.InsertString(" = (" & Format(A, "###0.000") & "+", False)
        myRech.InsertString(Format(F1, "###0.000") & ")×", False)
        myRech.InsertString(Format(L1, "###0.000") & "×", False)
        myRech.InsertString(Format(n_DeadL, "###0.000"), False)
        myRech.InsertString("=" & Format(n_LivebL, "###0.000") & "kN", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        ' Three values: the two dead terms and the combined q. Example: 1.2 × 7.5 + 1.2 × 0.9 =
        ' 10.080 kN/m.
        Input(nFileNum, A)
        Input(nFileNum, F1)
        Input(nFileNum, L1)
        ' Code 3 prints a fixed 0.9 and code 5 prints n_fXishu in front. Only the text changes,
        ' because q is read as a result.
        If nMark_GuiFan = 3 Then
            myRech.InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
        ElseIf nMark_GuiFan = 5 Then
            myRech.InsertString("考虑结构重要系数，均布荷载 q =" & Format(n_fXishu, "###0.00") & "×(", False)
        Else
            myRech.InsertString("均布荷载 q = ", False)
        End If
        myRech.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        myRech.InsertString(Format(A, "###0.000") & "+", False)
        myRech.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
        ' Closes the parenthesis opened for codes 3 and 5.
        If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
            myRech.InsertString(Format(F1, "###0.000") & ")=", False)
        Else
            myRech.InsertString(Format(F1, "###0.000") & "=", False)
        End If
        myRech.InsertString(Format(L1, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        ' Two values: the live term and P. Example: 1.4 × 2.0 = 2.800 kN.
        Input(nFileNum, A)
        Input(nFileNum, F1)
        If nMark_GuiFan = 3 Then
            myRech.InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
        ElseIf nMark_GuiFan = 5 Then
            myRech.InsertString("考虑结构重要系数，集中荷载 P =" & Format(n_fXishu, "###0.00") & "×", False)
        Else
            myRech.InsertString("集中荷载 P = ", False)
        End If
        myRech.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
        myRech.InsertString(Format(A, "###0.000") & "=", False)
        myRech.InsertString(Format(F1, "###0.000") & "kN", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)

        myRech = Nothing

    End Sub

    '计算梁底龙骨荷载
    Private Sub WriteLianLoad(nFileNum As Integer, strPath As String)
        Dim f1 As Single, F2 As Single, L_Wood As Single, T_L_Wood As Single, QC_Gang As Single
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' Called by WriteSlabWood and WriteSlabGang0, after WriteBasicValue has set the global
        ' factors. q11 = f1 × F2 × L_Wood with T_L_Wood as the result, for example 25.1 × 0.12 ×
        ' 0.3 = 0.904 kN/m.
        Input(nFileNum, f1)
        Input(nFileNum, F2)
        Input(nFileNum, L_Wood)
        Input(nFileNum, T_L_Wood)
        myRech.InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
        myRech.InsertLineString("", False)
        WriteSpace(12, False)
        myRech.InsertString("q", False)
        WriteDownNote("11", False)
        myRech.InsertString(" = " & Format(f1, "###0.000") & "×", False)
        myRech.InsertString(Format(F2, "###0.000") & "×", False)
        myRech.InsertString(Format(L_Wood, "###0.000"), False)
        myRech.InsertString("=" & Format(T_L_Wood, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)

        myRech.InsertLineString("", False)
        ' q12 = f1 × F2, for example 0.3 × 0.3 = 0.090 kN/m.
        Input(nFileNum, f1)
        Input(nFileNum, F2)
        Input(nFileNum, T_L_Wood)
        myRech.InsertString("(2)模板的自重线荷载(kN/m)：", False)
        myRech.InsertLineString("", False)
        WriteSpace(12, False)
        myRech.InsertString("q", False)
        WriteDownNote("12", False)
        myRech.InsertString(" = " & Format(f1, "###0.000") & "×", False)
        myRech.InsertString(Format(F2, "###0.000"), False)
        myRech.InsertString("=" & Format(T_L_Wood, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
        myRech.InsertLineString("", False)
        ' q2 = (f1 + F2) × QC_Gang, for example (2.5 + 2.0) × 0.3 = 1.350 kN/m.
        Input(nFileNum, f1)
        Input(nFileNum, F2)
        Input(nFileNum, QC_Gang)
        Input(nFileNum, T_L_Wood)
        myRech.InsertString("经计算得到，活荷载标准值 q", False)
        WriteDownNote("2", False)
        myRech.InsertString(" = (" & Format(f1, "###0.000") & "+", False)
        myRech.InsertString(Format(F2, "###0.000") & ")×", False)
        myRech.InsertString(Format(QC_Gang, "###0.000"), False)
        myRech.InsertString("=" & Format(T_L_Wood, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        Input(nFileNum, f1)
        Input(nFileNum, F2)
        Input(nFileNum, L_Wood)
        ' Factored dead load uses the global factor copied in WriteBasicValue. Example: 1.2 × 2.4
        ' + 1.2 × 0.3 = 3.24 kN/m.
        myRech.InsertString("静荷载 q1 = ", False)
        myRech.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        myRech.InsertString(Format(f1, "###0.000") & "+", False)
        myRech.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×", False)
        myRech.InsertString(Format(F2, "###0.000") & "=", False)
        myRech.InsertString(Format(L_Wood, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        ' Design live load: gfLiveL_XiShu × f1 = F2, for example 1.4 × 1.35 = 1.890 kN/m. Callers
        ' continue reading directly after F2.
        Input(nFileNum, f1)
        Input(nFileNum, F2)
        myRech.InsertString("活荷载 q2 = ", False)
        myRech.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
        myRech.InsertString(Format(f1, "###0.000") & "=", False)
        myRech.InsertString(Format(F2, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        myRech = Nothing
    End Sub
    ''' <summary>
    ''' Prints three results in a fixed order (moment, shear, support force), each with two inputs
    ''' first and the result last.
    ''' </summary>
    Private Sub WriteLianMQ(nFileNum As Integer, strPath As String)
        Dim f1 As Single, F2 As Single, L_Wood As Single
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Input(nFileNum, f1)
        Input(nFileNum, F2)
        Input(nFileNum, L_Wood)
        myRech.InsertString("最大弯矩 M = 0.1ql", False)
        WriteUpNote("2", False)
        ' M = 0.1ql². The second value read is printed as q and the first as l, twice. Example: q
        ' = 5.0 and l = 0.9 give 0.405 kN·m.
        myRech.InsertString("=0.1×" & Format(F2, "###0.00"), False)
        myRech.InsertString("×" & Format(f1, "###0.00"), False)
        myRech.InsertString("×" & Format(f1, "###0.00"), False)
        myRech.InsertString("=" & Format(L_Wood, "###0.000") & "kN.m", False)
        myRech.InsertLineString("", False)
        ' Shear Q = 0.6 × f1 × F2, for example 0.6 × 5.0 × 0.9 = 2.700 kN.
        Input(nFileNum, f1)
        Input(nFileNum, F2)
        Input(nFileNum, L_Wood)
        myRech.InsertString("最大剪力 Q=0.6×", False)
        myRech.InsertString(Format(f1, "###0.000") & "×", False)
        myRech.InsertString(Format(F2, "###0.000") & "=", False)
        myRech.InsertString(Format(L_Wood, "###0.000") & "kN", False)
        myRech.InsertLineString("", False)
        ' Support force N = 1.1 × f1 × F2, for example 1.1 × 5.0 × 0.9 = 4.950 kN.
        Input(nFileNum, f1)
        Input(nFileNum, F2)
        Input(nFileNum, L_Wood)
        myRech.InsertString("最大支座力 N=1.1×", False)
        myRech.InsertString(Format(f1, "###0.000") & "×", False)
        myRech.InsertString(Format(F2, "###0.000") & "=", False)
        myRech.InsertString(Format(L_Wood, "###0.000") & "kN", False)
        myRech.InsertLineString("", False)
        myRech = Nothing
    End Sub
    ''' <summary>
    ''' GB51210 overturning check. It prints the resisting and overturning moments from the file,
    ''' and the verdict comes from the result flag.
    ''' </summary>
    Public Sub WriteFrameStability_National(nFileNum As Integer, nType As Long, strPath As String)
        Dim f_Tk1 As Single, W_l_A As Single, W_l_c As Single, W_l_b As Single, W_H_m As Single, f_u As Single
        Dim MR As Single, ALan_xie As Single
        Dim fCom_W As Single
        Dim n_Result As Integer
        Dim strName As String = ""

        ' Name string, read but not printed.
        Input(nFileNum, strName)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myRech.InsertLineString("依据规范GB51210,盘扣式模板支架应进行整体抗倾覆验算。", False)
        myRech.InsertLineString("支架的抗倾覆验算应满足下式要求：", False)

        WriteS_U_D("        M&T&<M&R&", True, False)
        WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
        WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100, True, False)
        SetDefault(False)

        myRech.InsertLineString("", False)
        ' Seven values, the last being M_R. M_R is the only result among them; the other numbers
        ' are only shown in the printed formula.
        Input(nFileNum, f_Tk1)
        Input(nFileNum, W_l_A)
        Input(nFileNum, W_l_c)
        Input(nFileNum, W_l_b)
        Input(nFileNum, W_H_m)
        Input(nFileNum, fCom_W)
        Input(nFileNum, MR)
        WriteS_U_D("抗倾覆力矩：", True, False)
        ' The quotient W_l_c / W_l_A / W_l_b is evaluated left to right, for example 36 / 6 / 2 =
        ' 3.000. Because these are Single values, a zero divisor puts infinity or NaN into the
        ' text instead of raising an error.
        WriteS_U_D("M&R&=" & Format(f_Tk1, "###0.000") & "#2#×" & Format(W_l_A, "###0.000") & "×(" & Format(W_l_c / W_l_A / W_l_b, "###0.000") & "+" & Format(W_H_m, "###0.000") & ")+2×(" & Format(fCom_W, "###0.000") & "×" & Format(f_Tk1, "###0.000") & "×" & Format(W_l_A, "###0.000") & ")×" & Format(f_Tk1, "###0.000") & "/2=" & Format(MR, "###0.000") & "kN.m", True, False)
        ' f_u, then M_T as the result.
        Input(nFileNum, f_u)
        Input(nFileNum, ALan_xie)
        WriteS_U_D("倾覆力矩：", True, False)
        ' M_T = 3 × γ0 × f_u. Example: γ0 = 1.1 and f_u = 2.0 give 6.6 kN·m.
        WriteS_U_D("M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(f_u, "###0.000") & " = " & Format(ALan_xie, "###0.000") & "kN.m", True, False)

        ' Only this flag decides the verdict; M_T and M_R are not compared in code here.
        Input(nFileNum, n_Result)

        If n_Result = 1 Then
            SetRed_Color(False)

            WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
        Else
            SetGreen_Color(False)
            WriteS_U_D(" 盘扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
            WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)

            gblnOpt = False
        End If
        SetDefault(False)

        myRech = Nothing

    End Sub
    ''' <summary>
    ''' JGJ231 overturning check in two load cases, before pouring and during pouring. Each case has
    ''' its own result flag, and either one can clear gblnOpt.
    ''' </summary>
    Public Sub WriteFrameStability(nFileNum As Integer, nType As Long, strPath As String)
        Dim f_Tk1 As Single, W_l_A As Single, W_l_c As Single, W_l_b As Single, W_H_m As Single, f_u As Single
        Dim MR As Single
        Dim fCom_W As Single
        Dim n_Result As Integer
        Dim strName As String = ""

        Input(nFileNum, strName)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myRech.InsertLineString("依据盘扣式规范JGJ 231-2010 和混凝土施工规范GB 50666-2011：", False)
        myRech.InsertLineString("盘扣式板模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。", False)
        myRech.InsertLineString("支架的抗倾覆验算应满足下式要求：", False)

        WriteS_U_D("        M&T&<M&R&", True, False)
        WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
        WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)
        myRech.InsertLineString("", False)
        ' M_G1 = 0.9 × f_Tk1 / W_l_A × W_l_c² / 2, with W_l_b as the result. Example: 0.9 × 20 / 2
        ' × 6 × 6 / 2 = 162.000 kN·m.
        Input(nFileNum, f_Tk1)
        Input(nFileNum, W_l_A)
        Input(nFileNum, W_l_c)
        Input(nFileNum, W_l_b)
        myRech.InsertLineString("支架自重产生抗倾覆力矩：", False)
        ' Four values per moment term: three factors and then the result, which is printed after
        ' the equals sign.
        WriteS_U_D("     M&G1& = 0.9×" & Format(f_Tk1, "###0.000") & "/" & Format(W_l_A, "###0.000") & "×" & Format(W_l_c, "###0.000") & "×" & Format(W_l_c, "###0.000") & "/2 = " & Format(W_l_b, "###0.000") & "kN.m", True, False)
        ' M_G2 has the same shape but multiplies by W_l_A, for example 0.9 × 0.5 × 10 × 6 × 6 / 2
        ' = 81.000 kN·m.
        Input(nFileNum, f_Tk1)
        Input(nFileNum, W_l_A)
        Input(nFileNum, W_l_c)
        Input(nFileNum, W_l_b)
        myRech.InsertLineString("模板自重产生抗倾覆力矩：", False)
        WriteS_U_D("     M&G2& = 0.9×" & Format(f_Tk1, "###0.000") & "×" & Format(W_l_A, "###0.000") & "×" & Format(W_l_c, "###0.000") & "×" & Format(W_l_c, "###0.000") & "/2 = " & Format(W_l_b, "###0.000") & "kN.m", True, False)
        ' M_G3 takes five values, with the squared arm in W_l_b and the result in W_H_m. Example:
        ' 0.9 × 25 × 0.12 × 10 × 6 × 6 / 2 = 486.000 kN·m.
        Input(nFileNum, f_Tk1)
        Input(nFileNum, W_l_A)
        Input(nFileNum, W_l_c)
        Input(nFileNum, W_l_b)
        Input(nFileNum, W_H_m)
        myRech.InsertLineString("钢筋混凝土自重产生抗倾覆力矩：", False)
        WriteS_U_D("     M&G3& = 0.9×" & Format(f_Tk1, "###0.000") & "×" & Format(W_l_A, "###0.000") & "×" & Format(W_l_c, "###0.000") & "×" & Format(W_l_b, "###0.000") & "×" & Format(W_l_b, "###0.000") & "/2 = " & Format(W_H_m, "###0.000") & "kN.m", True, False)
        ' Seven values: the wk result, its three factors, then the height, the arm and M_w. M_w =
        ' γQ × wk × W_H_m × fCom_W² / 2, for example 1.4 × 0.3 × 6 × 10² / 2 = 126.000 kN·m.
        Input(nFileNum, f_Tk1)
        Input(nFileNum, W_l_A)
        Input(nFileNum, W_l_c)
        Input(nFileNum, W_l_b)
        Input(nFileNum, W_H_m)
        Input(nFileNum, fCom_W)
        Input(nFileNum, MR)
        myRech.InsertLineString("风荷载产生的倾覆力矩：", False)
        WriteS_U_D("     w&k& = " & Format(W_l_A, "###0.000") & "×" & Format(W_l_c, "###0.000") & "×" & Format(W_l_b, "###0.000") & " = " & Format(f_Tk1, "###0.000") & "kN/m2", True, False)
        WriteS_U_D("     M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(f_Tk1, "###0.000") & "×" & Format(W_H_m, "###0.000") & "×" & Format(fCom_W, "###0.000") & "#2# / 2  = " & Format(MR, "###0.000") & "kN.m", True, False)
        ' Seven values, of which only the permanent load, F_sp, the arm and M_sp are printed. The
        ' second, third and fifth are read only to keep the position. Example: 1.4 × 10.0 × 8.0 =
        ' 112.000 kN·m.
        Input(nFileNum, f_Tk1)
        Input(nFileNum, W_l_A)
        Input(nFileNum, W_l_c)
        Input(nFileNum, W_l_b)
        Input(nFileNum, W_H_m)
        Input(nFileNum, fCom_W)
        Input(nFileNum, MR)
        ' The extra horizontal load is 2% of the permanent load. Example: 500 kN gives 10 kN.
        myRech.InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：", False)
        WriteS_U_D("     永久荷载(包括支架、模板、钢筋混凝土自重)为 " & Format(f_Tk1, "###0.000") & "kN", True, False)
        WriteS_U_D("     附加水平荷载：F&sp& = " & Format(f_Tk1, "###0.000") & "×2% = " & Format(W_l_b, "###0.000") & "kN", True, False)
        WriteS_U_D("     M&sp& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(W_l_b, "###0.000") & "×" & Format(fCom_W, "###0.000") & " = " & Format(MR, "###0.000") & "kN.m", True, False)

        ' Read once and used as the multiplier for the overturning moment in both load cases.
        Input(nFileNum, f_u)

        myRech.InsertLineString("工况一：混凝土浇筑前", False)

        ' Five values for the pre-pour case: the base moment, M_T, two resisting parts and M_R.
        ' Example: 1.1 × 120 = 132.000 against 300 + 81 = 381.000.
        Input(nFileNum, f_Tk1)
        Input(nFileNum, W_l_A)
        Input(nFileNum, W_l_c)
        Input(nFileNum, W_l_b)
        Input(nFileNum, W_H_m)

        ' The flag for this case is read before its two lines are printed. The lines only show the
        ' numbers, and the flag decides the verdict.
        Input(nFileNum, n_Result)

        WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(f_u, "###0.000") & "×" & Format(f_Tk1, "###0.000") & "=" & Format(W_l_A, "###0.000") & "kN.m", True, False)
        ' Before pouring there are two resisting parts. During pouring, below, there are three.
        WriteS_U_D("　　　　抗倾覆力矩 M&R&=" & Format(W_l_c, "###0.000") & "+" & Format(W_l_b, "###0.000") & "=" & Format(W_H_m, "###0.000") & "kN.m", True, False)
        If n_Result = 1 Then
            SetRed_Color(False)
            WriteS_U_D(" 浇筑前抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
        Else
            SetGreen_Color(False)
            WriteS_U_D(" 浇筑前抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
            WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)

            gblnOpt = False
        End If
        SetDefault(False)

        myRech.InsertLineString("工况二：混凝土浇筑时", False)
        ' Seven values for the pouring case: the base moment, M_T, three resisting parts, M_R and
        ' the flag. As in case one, the flag is read before the lines are printed.
        Input(nFileNum, f_Tk1)
        Input(nFileNum, W_l_A)
        Input(nFileNum, W_l_c)
        Input(nFileNum, W_l_b)
        Input(nFileNum, W_H_m)
        Input(nFileNum, fCom_W)
        Input(nFileNum, n_Result)

        WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(f_u, "###0.000") & "×" & Format(f_Tk1, "###0.000") & "=" & Format(W_l_A, "###0.000") & "kN.m", True, False)
        WriteS_U_D("　　　　抗倾覆力矩   M&R&=" & Format(W_l_c, "###0.000") & "+" & Format(W_l_b, "###0.000") & "+" & Format(W_H_m, "###0.000") & "=" & Format(fCom_W, "###0.000") & "kN.m", True, False)
        If n_Result = 1 Then
            SetRed_Color(False)
            WriteS_U_D(" 浇筑时抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
        Else
            SetGreen_Color(False)
            WriteS_U_D(" 浇筑时抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
            WriteS_U_D(" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)

            gblnOpt = False
        End If
        SetDefault(False)

        myRech = Nothing

    End Sub


    ''' <summary>
    ''' GB51210 foundation check, p_k = N / A_g ≤ γu × fa, with five values and then the adjustment
    ''' factor, characteristic value and result flag.
    ''' </summary>
    Private Sub WriteBaseForce_National(nFileNum As Integer, strPath As String)
        Dim Ag As Double
        Dim n_fe As Single
        Dim fu As Double
        Dim n_Result As Integer
        Dim N_G As Double
        Dim strNa As String = ""
        ' Heading string, read only to advance the file.
        Input(nFileNum, strNa)
        Dim newfk_dpgbz As Double
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        myRech.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        myRech.InsertLineString("", False)
        WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)
        ' The order is γu, p_k, N, A_g. The second number read is the pressure, not the force.
        Input(nFileNum, fu)
        Input(nFileNum, N_G)
        Input(nFileNum, n_fe)
        Input(nFileNum, Ag)
        WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(N_G, "###0.00") & " (kPa)", True, False)
        WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(n_fe, "###0.00") & "kN", True, False)
        myRech.InsertString("      Ag", False)
        myRech.InsertString(" —— 基础底面面积 (m", False)
        WriteUpNote("2", False)
        myRech.InsertString(")；Ag", False)
        myRech.InsertString(" = " & Format(Ag, "###0.00"), False)
        myRech.InsertLineString("", False)
        WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " & Format(fu, "###0.000"), True, False)
        ' This value is printed divided by γu as f_a, and kept undivided for the verdict. Example:
        ' 156 / 1.3 prints f_a = 120.00.
        Input(nFileNum, n_fe)
        myRech.InsertString("     f", False)
        WriteDownNote("a", False)
        myRech.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        myRech.InsertString(")；f", False)
        WriteDownNote("a", False)
        myRech.InsertString(" = " & Format(n_fe / fu, "###0.00"), False)
        myRech.InsertLineString("", False)
        ' Saved here because n_fe is overwritten by m_f and f_ak below.
        newfk_dpgbz = n_fe
        myRech.InsertString("地基承载力设计值应按下式计算", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("                   f", False)
        WriteDownNote("a", False)
        myRech.InsertString(" = m", False)
        WriteDownNote("f", False)
        myRech.InsertString(" × f", False)
        WriteDownNote("ak", False)
        myRech.InsertLineString("", False)
        ' m_f and f_ak are only displayed. f_a is not recomputed from their product.
        Input(nFileNum, n_fe)
        myRech.InsertString("其中  m", False)
        WriteDownNote("f", False)
        myRech.InsertString(" —— 脚手架地基承载力调整系数；m", False)
        WriteDownNote("f", False)
        myRech.InsertString(" = " & Format(n_fe, "###0.00"), False)
        myRech.InsertLineString("", False)

        Input(nFileNum, n_fe)
        myRech.InsertString("     f", False)
        WriteDownNote("ak", False)
        myRech.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("ak", False)
        myRech.InsertString(" = " & Format(n_fe, "###0.00"), False)
        myRech.InsertLineString("", False)
        ' The flag is consumed to keep the position. The verdict instead compares p_k with the
        ' value saved above, and equality passes. Example: 95 ≤ 156 passes.
        Input(nFileNum, n_Result)
        If N_G <= newfk_dpgbz Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            gblnOpt = False
            WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
        End If
        SetDefault(False)
        myRech = Nothing
    End Sub
    ''' <summary>
    ''' JGJ231 foundation check, p ≤ fg = kc × fgk. The first value read is overwritten before it is
    ''' printed.
    ''' </summary>
    Private Sub WriteBaseForce(nFileNum As Integer, strPath As String)
        Dim n_fe As Single
        Dim n_gg As Integer
        Dim strNa As String = ""
        Input(nFileNum, strNa)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Input(nFileNum, n_fe)
        myRech.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("                   p ≤ f", False)
        WriteDownNote("g", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        ' p in kN/m², for example N = 20 kN over A = 0.25 m² gives 80.00.
        Input(nFileNum, n_fe)
        myRech.InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m", False)
        WriteUpNote("2", False)
        myRech.InsertString(")，p = N/A；p = " & Format(n_fe, "###0.00"), False)
        myRech.InsertLineString("", False)
        Input(nFileNum, n_fe)
        myRech.InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(n_fe, "###0.00"), False)
        myRech.InsertLineString("", False)
        Input(nFileNum, n_fe)
        myRech.InsertString("      A", False)
        myRech.InsertString(" —— 基础底面面积 (m", False)
        WriteUpNote("2", False)
        myRech.InsertString(")；A", False)
        myRech.InsertString(" = " & Format(n_fe, "###0.00"), False)
        myRech.InsertLineString("", False)
        ' f_g is printed before its formula. k_c and f_gk follow, for example 1.0 × 120 = 120.00.
        Input(nFileNum, n_fe)
        myRech.InsertString("     f", False)
        WriteDownNote("g", False)
        myRech.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        myRech.InsertString(")；f", False)
        WriteDownNote("g", False)
        myRech.InsertString(" = " & Format(n_fe, "###0.00"), False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("地基承载力设计值应按下式计算", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("                   f", False)
        WriteDownNote("g", False)
        myRech.InsertString(" = k", False)
        WriteDownNote("c", False)
        myRech.InsertString(" × f", False)
        WriteDownNote("gk", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        Input(nFileNum, n_fe)
        myRech.InsertString("其中  k", False)
        WriteDownNote("c", False)
        myRech.InsertString(" —— 脚手架地基承载力调整系数；k", False)
        WriteDownNote("c", False)
        myRech.InsertString(" = " & Format(n_fe, "###0.00"), False)
        myRech.InsertLineString("", False)

        Input(nFileNum, n_fe)
        myRech.InsertString("     f", False)
        WriteDownNote("gk", False)
        myRech.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("gk", False)
        myRech.InsertString(" = " & Format(n_fe, "###0.00"), False)
        myRech.InsertLineString("", False)
        ' The verdict comes only from this flag.
        Input(nFileNum, n_gg)
        If n_gg = 1 Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
            gblnOpt = False
        End If
        myRech.InsertLineString("", False)
        SetDefault(False)
        myRech = Nothing
    End Sub
    ''' <summary>
    ''' Staged slab-strength check. For each pour interval it compares the moment capacity of the
    ''' cured floors with the moment from the floors and frames above.
    ''' </summary>
    Private Sub WriteSlabQiangDu(nFileNum As Integer, strPath As String)
        Dim Bfx As Single, L_Slab As Single, B_Slab As Single, Qslab As Single, NN2 As Single, Deadg As Single
        Dim L_Wood As Single, f_As As Single, fsy As Single, fc As Single
        Dim sNo As Integer, Lpao As Integer, Hpao As Integer, N_G1 As Integer, nNo As Integer, nKy As Integer
        Dim nTime As Integer, nN1 As Integer
        Dim strName As String = ""

        ' Name string, read but not printed.
        Input(nFileNum, strName)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myRech.InsertLineString("", False)

        '计算说明
        SetBlackBold(False)
        myRech.InsertString("1.计算楼板强度说明", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        myRech.InsertLineString("", False)
        ' Slab span in metres, printed with two decimals.
        Input(nFileNum, L_Wood)
        myRech.InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
        myRech.InsertString(Format(L_Wood, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)
        myRech.InsertLineString("", False)

        ' The steel grade is read as an integer and printed without decimals, followed by As and
        ' fy.
        Input(nFileNum, N_G1)
        Input(nFileNum, f_As)
        Input(nFileNum, fsy)
        myRech.InsertString("宽度范围内配筋" & Format(N_G1, "###0") & "级钢筋，", False)
        myRech.InsertString("配筋面积A", False)
        WriteDownNote("s", False)
        myRech.InsertString("=" & Format(f_As, "###0.0") & "mm", False)
        WriteUpNote("2", False)
        myRech.InsertString("，f", False)
        WriteDownNote("y", False)
        myRech.InsertString("=" & Format(fsy, "###0.0") & "N/mm", False)
        WriteUpNote("2", False)
        myRech.InsertString("。", False)
        myRech.InsertLineString("", False)

        ' f_As, fsy and fc are reused here for b, h and h0, all in mm.
        Input(nFileNum, f_As)
        Input(nFileNum, fsy)
        Input(nFileNum, fc)
        myRech.InsertString("板的截面尺寸为 b×h=", False)
        myRech.InsertString(Format(f_As, "###0") & "mm" & "×", False)
        myRech.InsertString(Format(fsy, "###0") & "mm，截面有效高度 h", False)
        WriteDownNote("0", False)
        myRech.InsertString("=" & Format(fc, "###0") & "mm。", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)

        ' Days per floor cycle. The checks fall at sNo, 2 × sNo and so on. Example: 7 gives 7, 14,
        ' 21 days.
        Input(nFileNum, sNo)
        myRech.InsertString("按照楼板每" & Format(sNo, "###0") & "天浇筑一层，所以需要验算", False)
        myRech.InsertString(Format(sNo, "###0") & "天、", False)
        myRech.InsertString(Format(sNo * 2, "###0") & "天、", False)
        myRech.InsertString(Format(sNo * 3, "###0") & "天...的", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
        myRech.InsertLineString("", False)
        myRech.InsertLineString("", False)
        WriteSpace(16, False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100, True, False)
        SetDefault(False)

        ' Number of intervals. If it is zero or negative the loop body never runs, and only the
        ' explanation and the figure are printed.
        Input(nFileNum, nNo)
        ' nNo intervals, each reading a variable-length block. The headings are numbered nTime + 1
        ' because section 1 is the explanation above.
        For nTime = 1 To nNo
            SetBlackBold(False)
            myRech.InsertString(Format(nTime + 1, "###0") & ".计算楼板混凝土", False)
            myRech.InsertString(Format(nTime * sNo, "###0") & "天的强度是否满足承载力要求", False)
            myRech.InsertLineString("", False)
            SetDefault(False)
            myRech.InsertLineString("", False)
            ' Each interval reads 37 fixed values, plus 3 or 4 for the moment branch, plus nTime
            ' capacity values. For example, the second interval of a two-way slab reads 37 + 4 + 2
            ' = 43 values.
            Input(nFileNum, L_Slab)
            Input(nFileNum, B_Slab)
            Input(nFileNum, Qslab)
            myRech.InsertString("楼板计算长边" & Format(L_Slab, "###0.00") & "m，", False)
            myRech.InsertString("短边" & Format(L_Slab, "###0.00"), False)
            myRech.InsertString("×" & Format(B_Slab, "###0.00"), False)
            myRech.InsertString("=" & Format(Qslab, "###0.00") & "m，", False)
            myRech.InsertLineString("", False)

            ' Lpao and Hpao are integers. They appear again as multipliers in the frame-load line.
            Input(nFileNum, Lpao)
            Input(nFileNum, Hpao)
            myRech.InsertString("楼板计算范围内摆放" & Format(Lpao, "#0"), False)
            myRech.InsertString("×" & Format(Hpao, "#0") & "排脚手架，", False)
            myRech.InsertString("将其荷载转换为计算宽度内均布荷载。", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("第" & Format(nTime + 1, "###0") & "层楼板所需承受的荷载为", False)
            myRech.InsertLineString("", False)
            ' Four values: the first three form the current floor's term, and NN2 is used only in
            ' the extra-floor term.
            Input(nFileNum, L_Slab)
            Input(nFileNum, B_Slab)
            Input(nFileNum, Qslab)
            Input(nFileNum, NN2)
            WriteSpace(12, False)
            ' The leading 1 is a constant, not a value from the file.
            myRech.InsertString("q=" & Format(1, "###0") & "×", False)
            myRech.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
            myRech.InsertString(Format(L_Slab, "###0.00") & "+", False)
            myRech.InsertString(Format(B_Slab, "###0.00") & "×", False)
            myRech.InsertString(Format(Qslab, "###0.00") & ")+", False)
            myRech.InsertLineString("", False)
            ' The additional-floor term is printed only from the second interval on, multiplied by
            ' nTime − 1.
            If nTime > 1 Then
                WriteSpace(12, False)
                myRech.InsertString("  " & Format(nTime - 1, "###0") & "×", False)
                myRech.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                myRech.InsertString(Format(L_Slab, "###0.00") & "+", False)
                myRech.InsertString(Format(B_Slab, "###0.00") & "×", False)
                myRech.InsertString(Format(NN2, "###0.00") & ")+", False)
                myRech.InsertLineString("", False)
            End If
            ' Three values for the frame-load term, printed as nTime × factor × (value × Lpao ×
            ' Hpao / value / value).
            Input(nFileNum, L_Slab)
            Input(nFileNum, B_Slab)
            Input(nFileNum, Qslab)
            WriteSpace(12, False)
            myRech.InsertString("  " & Format(nTime, "###0") & "×", False)
            myRech.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
            myRech.InsertString(Format(L_Slab, "###0.00") & "×", False)
            myRech.InsertString(Format(Lpao, "###0") & "×", False)
            myRech.InsertString(Format(Hpao, "###0") & "/", False)
            myRech.InsertString(Format(B_Slab, "###0.00") & "/", False)
            myRech.InsertString(Format(Qslab, "###0.00") & ")+", False)
            myRech.InsertLineString("", False)
            ' Deadg is the total load per square metre, read from the file and not summed from the
            ' lines above.
            Input(nFileNum, L_Slab)
            Input(nFileNum, B_Slab)
            Input(nFileNum, Deadg)
            WriteSpace(12, False)
            myRech.InsertString("  ", False)
            myRech.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
            myRech.InsertString(Format(B_Slab, "###0.00") & " = ", False)
            myRech.InsertString(Format(Deadg, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            myRech.InsertString("", False)
            myRech.InsertLineString("", False)

            ' Width of the computed strip. The strip load is Deadg × L_Slab, for example 12.5 ×
            ' 1.0 = 12.50 kN/m.
            Input(nFileNum, L_Slab)
            myRech.InsertString("计算单元板带所承受均布荷载q=", False)
            myRech.InsertString(Format(L_Slab, "###0.00") & "×", False)
            myRech.InsertString(Format(Deadg, "###0.00") & "=", False)
            ' This product is computed here rather than read. The file must not contain a value
            ' for it.
            myRech.InsertString(Format(Deadg * L_Slab, "###0.00") & "kN/m", False)
            myRech.InsertLineString("", False)
            Input(nFileNum, Bfx)
            ' Bfx below 0.5 means a one-way slab fixed on two edges, M = ql²/12, with three
            ' values. Otherwise it is a two-way slab fixed on four edges, which reads four values.
            ' The writer must emit the count for the branch taken.
            If Bfx < 0.5 Then
                myRech.InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                myRech.InsertLineString("", False)
                ' One-way case: q, span, then the moment. Example: 12.5 × 4.0² / 12 = 16.67 kN·m.
                Input(nFileNum, L_Slab)
                Input(nFileNum, B_Slab)
                Input(nFileNum, Deadg)
                WriteSpace(12, False)
                myRech.InsertString("M", False)
                WriteDownNote("max", False)
                myRech.InsertString("=ql", False)
                WriteUpNote("2", False)
                myRech.InsertString("/12=" & Format(L_Slab, "###0.00") & "×", False)
                myRech.InsertString(Format(B_Slab, "###0.00"), False)
                WriteUpNote("2", False)
                myRech.InsertString("/12=" & Format(Deadg, "###0.00") & "kN.m", False)
                myRech.InsertLineString("", False)

            Else
                myRech.InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                myRech.InsertLineString("", False)
                ' Two-way case: coefficient, q, span, then the moment. Example: 0.0513 × 12.5 ×
                ' 4.0² ≈ 10.26 kN·m.
                Input(nFileNum, L_Slab)
                Input(nFileNum, B_Slab)
                Input(nFileNum, Qslab)
                Input(nFileNum, Deadg)
                WriteSpace(12, False)
                myRech.InsertString("M", False)
                WriteDownNote("max", False)
                myRech.InsertString("=" & Format(L_Slab, "###0.0000") & "×ql", False)
                WriteUpNote("2", False)
                myRech.InsertString("=" & Format(L_Slab, "###0.0000") & "×", False)
                myRech.InsertString(Format(B_Slab, "###0.00") & "×", False)
                myRech.InsertString(Format(Qslab, "###0.00"), False)
                WriteUpNote("2", False)
                myRech.InsertString("=" & Format(Deadg, "###0.00") & "kN.m", False)
                myRech.InsertLineString("", False)

            End If
            myRech.InsertLineString("", False)
            ' The first value is read but not printed. The second is the strength percentage
            ' reached after nTime × sNo days.
            Input(nFileNum, L_Slab)
            Input(nFileNum, B_Slab)
            WriteSpace(12, False)
            myRech.InsertString("按照混凝土的强度换算", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("得到" & Format(nTime * sNo, "###0"), False)
            myRech.InsertString("天后混凝土强度达到", False)
            myRech.InsertString(Format(B_Slab, "###0.00") & "%，C", False)
            ' Nominal grade and equivalent grade, each printed with one decimal.
            Input(nFileNum, L_Slab)
            Input(nFileNum, B_Slab)
            myRech.InsertString(Format(L_Slab, "###0.0") & "混凝土强度近似等效为C", False)
            myRech.InsertString(Format(B_Slab, "###0.0") & "。", False)
            myRech.InsertLineString("", False)
            ' fc of the equivalent grade, printed with two decimals.
            Input(nFileNum, L_Slab)
            myRech.InsertString("混凝土轴心抗压强度设计值为f", False)
            WriteDownNote("c", False)
            myRech.InsertString("=" & Format(L_Slab, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            myRech.InsertLineString("", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("则可以得到矩形截面相对受压区高度：", False)
            myRech.InsertLineString("", False)
            WriteSpace(12, False)
            PowerBmp.InsertLaDing(strPath, 10, False)
            myRech.InsertString("= A", False)
            WriteDownNote("s", False)
            myRech.InsertString("f", False)
            WriteDownNote("y", False)
            myRech.InsertString("/bh", False)
            WriteDownNote("0", False)
            myRech.InsertString("f", False)
            WriteDownNote("c", False)
            myRech.InsertString(" = ", False)
            ' ξ = As·fy / (b·h0·fc). Example: As = 393, fy = 360, b = 1000, h0 = 100 and fc = 9.6
            ' give ξ = 141480 / 960000 ≈ 0.147.
            Input(nFileNum, L_Slab)
            Input(nFileNum, B_Slab)
            myRech.InsertString(Format(L_Slab, "###0.00") & "×", False)
            myRech.InsertString(Format(B_Slab, "###0.00") & "/(", False)
            ' b, h0, fc and ξ, closing the bracket opened on the line above.
            Input(nFileNum, L_Slab)
            Input(nFileNum, B_Slab)
            Input(nFileNum, Qslab)
            Input(nFileNum, Deadg)
            myRech.InsertString(Format(L_Slab, "###0.00") & "×", False)
            myRech.InsertString(Format(B_Slab, "###0.00") & "×", False)
            myRech.InsertString(Format(Qslab, "###0.00") & ")=", False)
            myRech.InsertString(Format(Deadg, "###0.00"), False)
            myRech.InsertLineString("", False)
            myRech.InsertLineString("", False)
            Input(nFileNum, L_Slab)
            ' αs = ξ(1 − 0.5ξ). Example: ξ = 0.147 gives αs ≈ 0.136.
            WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
            myRech.InsertLineString("", False)
            WriteSpace(12, False)
            myRech.InsertString("", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("s", False)
            myRech.InsertString("=" & Format(L_Slab, "###0.000"), False)
            myRech.InsertLineString("", False)
            ' αs, b and h0 for the capacity line. fc and M_i follow after the b·h0² term.
            Input(nFileNum, L_Slab)
            Input(nFileNum, B_Slab)
            Input(nFileNum, Qslab)
            myRech.InsertLineString("", False)
            myRech.InsertString("此层楼板所能承受的最大弯矩为：", False)
            myRech.InsertLineString("", False)
            WriteSpace(12, False)
            myRech.InsertString("M", False)
            WriteDownNote(Format(nTime, "###0"), False)
            myRech.InsertString("=", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            WriteDownNote("s", False)
            myRech.InsertString("bh", False)
            WriteDownNote("0", False)
            WriteUpNote("2", False)
            myRech.InsertString("f", False)
            WriteDownNote("c", False)
            myRech.InsertString(" = " & Format(L_Slab, "###0.000") & "×", False)
            myRech.InsertString(Format(B_Slab, "###0.000") & "×", False)
            myRech.InsertString(Format(Qslab, "###0.000"), False)
            WriteUpNote("2", False)
            Input(nFileNum, L_Slab)
            Input(nFileNum, Deadg)
            ' The ×10⁻⁶ converts N·mm to kN·m. Example: 0.136 × 1000 × 100² × 9.6 × 10⁻⁶ ≈ 13.1
            ' kN·m.
            myRech.InsertString("×" & Format(L_Slab, "###0.0") & "×10", False)
            WriteUpNote("-6", False)
            myRech.InsertString("=" & Format(Deadg, "###0.0") & "kN.m", False)
            myRech.InsertLineString("", False)
            myRech.InsertLineString("", False)
            myRech.InsertString("结论：由于", False)
            PowerBmp.InsertLaDing(strPath, 9, False)
            myRech.InsertString("M", False)
            WriteDownNote("i", False)
            myRech.InsertString(" = ", False)
            ' Interval nTime reads exactly nTime capacity values, one per cured floor, so the
            ' block grows by one value for each interval.
            For nN1 = 1 To nTime
                Input(nFileNum, L_Slab)
                If nN1 <> 1 Then
                    myRech.InsertString("+", False)
                End If
                myRech.InsertString(Format(L_Slab, "###0.00"), False)
            Next
            ' The sum of the nTime capacities, read from the file rather than added here. Example:
            ' 13.1 + 9.8 = 22.90.
            Input(nFileNum, Deadg)
            myRech.InsertString("=" & Format(Deadg, "###0.00"), False)
            ' M_max and then the flag that chooses the conclusion.
            Input(nFileNum, L_Slab)
            Input(nFileNum, nKy)
            ' The flag picks the conclusion. 0 means the shoring below this floor must stay, and
            ' any other value means it can be removed. Neither case changes gblnOpt.
            If nKy = 0 Then
                myRech.InsertString(" < M", False)
                WriteDownNote("max", False)
                myRech.InsertString("=" & Format(L_Slab, "###0.00"), False)
                myRech.InsertLineString("", False)
                myRech.InsertString("所以第" & Format(nTime * sNo, "###0"), False)
                myRech.InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                myRech.InsertLineString("", False)
                myRech.InsertString("第" & Format(nTime + 1, "###0"), False)
                myRech.InsertString("层以下的模板支撑必须保存。", False)
                myRech.InsertLineString("", False)
            Else
                myRech.InsertString(" > M", False)
                WriteDownNote("max", False)
                myRech.InsertString("=" & Format(L_Slab, "###0.00"), False)
                myRech.InsertLineString("", False)
                myRech.InsertString("所以第" & Format(nTime * sNo, "###0"), False)
                myRech.InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                myRech.InsertLineString("", False)
                myRech.InsertString("第" & Format(nTime + 1, "###0"), False)
                myRech.InsertString("层以下的模板支撑可以拆除。", False)
                myRech.InsertLineString("", False)
            End If
            myRech.InsertLineString("", False)
        Next
        myRech.InsertLineString("", False)
        myRech = Nothing
    End Sub

End Class
