' Produces the calculation report for a disc-lock steel tube support frame under beam formwork. It
' reads the results file CAL_XXXX.DAT in the work folder one value at a time and writes text,
' images and headings into the shared rich-text box of frmTestMyControl. WriteJiSuanShu writes the
' title and then calls Write_Jing_Book, which opens the file and passes its file number to
' WriteBasicValue and to each section writer in a fixed order. Each writer reads its own part of
' the file, so the sequence of Input calls across all of them must match the file layout exactly;
' one missed or extra read shifts every later value. The standard code nMark_GuiFan chooses
' between national and industry branches, and some partial factors read here are copied into
' shared globals for later sections.
Partial Public Class Jsj_PanKouBeamNew2018
    Inherits ClsBK
    Dim NGk, NQk As Double

    ''' <summary>
    ''' Image inserter used by WriteBasicValue for the support frame diagram; WriteJiSuanShu sets it
    ''' to Nothing once the report is finished.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim yFunc As Jsj_Function = New Jsj_Function
    Dim IndexLian, NumBigPole As Integer
    ''' <summary>
    ''' Helper whose WriteBookFunction writes the extra joist section when the joist selection read
    ''' from the file is 8.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH

    '新增变量
    Dim fDeadL_XiShu, fLiveL_XiShu As Single
    ''' <summary>
    ''' First value of the results file; when it is 1, one extra header value (nMark_nTypeYG)
    ''' follows, so it decides how many header values Write_Jing_Book reads.
    ''' </summary>
    Dim nMark_SB As Integer
    ''' <summary>
    ''' Set to True when the national branch (standard code 0 or 2) is taken and False for the
    ''' industry branch.
    ''' </summary>
    Dim bln As Boolean
    ''' <summary>
    ''' Filled from the wind-load setting in WriteBasicValue.
    ''' </summary>
    Dim blnWind As Integer
    ''' <summary>
    ''' Construction and stacking loads come from the settings, not from the results file;
    ''' Write_Jing_Book fills them before WriteBasicValue prints them.
    ''' </summary>
    Dim fShiGong, fDuifang As Single
    ''' <summary>
    ''' Entry point that writes the title first and then the body; the success line is appended only
    ''' when the global gblnOpt is True.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        Call JSS_Title()
        Call Write_Jing_Book(strPath, strWork)
        If gblnOpt = True Then WriteW("盘扣式梁底模板支架计算满足要求！", True, True, True)
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' Writes the report heading and the version line in green, then restores default formatting so
    ''' the text that follows is not green.
    ''' </summary>
    Private Sub JSS_Title()
        Dim TestBox As MyRechTxt2
        TestBox = frmTestMyControl.MyRechTxt1
        WriteT1("盘扣式梁底模板支架计算书", False)
        Call SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False) '加入版本公司书
        SetDefault(False)
        TestBox = Nothing
    End Sub
    '书写计算书 
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)

        ' These are read before the file is opened because WriteBasicValue prints both values in
        ' the load parameter paragraph.
        fDuifang = Val(getdata(FindValue("盘扣式堆放荷载", "")))
        fShiGong = Val(getdata(FindValue("盘扣式施工均布荷载标准值1", "")))

        Dim NumFile, nNext, nType, nNext2, nNext3 As Integer
        Dim StrFile, StrKong As String
        ' strWork is concatenated directly, so it must already end with a path separator.
        StrFile = strWork + "CAL_XXXX.DAT"

        ' FreeFile gives an unused file number; the same number is passed to every writer below
        ' and is closed only at the end.
        NumFile = FreeFile()
        FileOpen(NumFile, StrFile, OpenMode.Input)

        ' Reset so that a value from a previous run does not remain when nMark_SB is not 1.
        nMark_nTypeYG = 0
        Dim TestBox As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Input(NumFile, nMark_SB)   '模板方式标志
        ' WriteBasicValue reads this standard code again from a later part of the file, and the
        ' rest of the method uses that second value.
        Input(NumFile, nMark_GuiFan) '规范选择

        If nMark_SB = 1 Then
            Input(NumFile, nMark_nTypeYG) '梁或杆件方式 设梁方式时交互1次
        ElseIf nMark_SB = 2 Then
        End If

        SetDefault(False)

        WriteBasicValue(NumFile, strPath, strWork)

        ' Codes 0 and 2 take the national branch. Any other value, including 1 and 4, takes the
        ' industry branch, where the importance factor is forced to 1 and overrides the value
        ' WriteBasicValue has just read.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then '国标规范计算书
            bln = True
        Else '行标规范计算书
            gfImp_XiShu = 1 ' 不设置重要性系数
            bln = False
        End If


        SetHead_2(False)
        TestBox.InsertLineString("一、模板面板计算", False)


        SetDefault(False)
        WriteBeamPlate(NumFile, strWork, strPath)

        Dim nSelectBu2 As Integer
        ' Joist type selection. Cal_Beam_Down_WoodTuo uses it, and the value 8 also adds the joist
        ' section.
        Input(NumFile, nSelectBu2)

        SetHead_2(False)
        TestBox.InsertLineString("二、梁底支撑龙骨的计算", False)
        SetDefault(False)
        Call Cal_Beam_Down_WoodTuo(NumFile, nSelectBu2, strWork, strPath)  '梁底小木方计算或单槽钢计算
        If nSelectBu2 = 8 Then
            SetHead_2(False)
            TestBox.InsertLineString("托梁的计算", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(1, NumFile, strWork, strPath, gfImp_XiShu, False)  '计算托梁
        End If

        SetHead_2(False)
        Dim IndexC As Integer
        ' Both branches read two values into IndexC and do not use them; the reads keep the file
        ' position in step with the layout. Only the branch for codes other than 4 resets the
        ' formatting after the heading style.
        If nMark_GuiFan = 4 Then
            Input(NumFile, IndexC)
            Input(NumFile, IndexC)
        Else
            Input(NumFile, IndexC)
            Input(NumFile, IndexC)
            SetDefault(False)
        End If
        ' A second selection is read here; 9 or 10 adds the double channel steel beam section.
        Input(NumFile, nSelectBu2)
        If nSelectBu2 = 9 Or nSelectBu2 = 10 Then
            SetHead_2(False)
            TestBox.InsertLineString("双槽钢托梁计算", False)
            SetDefault(False)
            WriteCaoGangTuoBeam(NumFile, 2, strPath)
        End If
        SetHead_2(False)
        TestBox.InsertLineString("三、立杆的稳定性计算", False)

        ' Read only to move past this value; the stability writer chosen below does not receive
        ' it.
        Input(NumFile, nSelectBu2)

        SetDefault(False)
        ' Same split as above: code 0 or 2 uses the national pole stability writer, and any other
        ' code uses the industry one.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            WritePoleStability_National(NumFile, 2, strPath)  ' 计算立杆的稳定性
        Else
            WritePoleStability(NumFile, 2, strPath)  ' 计算立杆的稳定性
        End If

        SetHead_2(False)
        TestBox.InsertLineString("四、梁模板支架整体稳定性计算", False)
        SetDefault(False)
        ' In the national branch the overall stability section is always written and only the
        ' foundation is optional. In the industry branch a file flag decides both, and when the
        ' overall check is skipped a note states that the frame is under 8 m.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
            WriteFrameStability_National(NumFile, 1, strPath)
            Input(NumFile, nSelectBu2)
            If nSelectBu2 = 1 Then '计算基础承载力
                SetHead_2(False)
                TestBox.InsertLineString("五、基础承载力计算", False)
                SetDefault(False)
                WriteBaseForce_National(NumFile, strPath)
            End If
        Else
            Input(NumFile, nSelectBu2)
            If nSelectBu2 = 1 Then
                WriteFrameStability(NumFile, 1, strPath)
            Else
                TestBox.InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                TestBox.InsertLineString("", False)
            End If

            ' Second flag in the industry branch: the value 1 adds the foundation bearing section.
            Input(NumFile, nSelectBu2)
            If nSelectBu2 = 1 Then '计算基础承载力
                SetHead_2(False)
                TestBox.InsertLineString("五、基础承载力计算", False)
                SetDefault(False)

                WriteBaseForce(NumFile, strPath)
            End If
        End If

        TestBox = Nothing
        ' The file stays open across all the section writers, so it can be closed only after the
        ' last one has run.
        FileClose(NumFile)

    End Sub

    '定义并搜集基本计算变量
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim PP, HH, szong, stong, D1, D2, NKouJia As Single

        Dim rst As String
        Dim MaxLen, qzdiJi, qldiJi, nSelectBu2, nBZGun As Single
        Dim NCaoGang, CaoGangLei As Integer
        Dim BanHou, BanKunDu, nQBan, BanHuoLunCha, BanZiChong, NJieDian, BanWidth_H, BanWidth_L, BanLen As Single
        Dim JiChu_S, JiChu_A, JiChu_V, JiChu_B, JiChu_CC, JiChu_C, JiChu_T As Single
        Dim PP2, HH2, szong2, stong2, Tuoback As Single
        Dim cztg1, cztg2, cztg3, streTuoG, gTuo_R, DaGaoBeam, DaChangBeam As Single
        Dim Hu, tuobeam, nCaoGangMark As Single
        Dim CaoGangNumber As Integer
        Dim daTuoSelect, xiaoTuoSelect, Bangzhu_S, Bangzhu_V, Bangzhu_A, NocaoGang As Single
        Dim NochengZhong, bangzhu_L, bangzhu_W, NoBZ, nJiChengLiJu, BzNum, NAG As Single

        Dim nbf As Integer
        Dim WindP As Single
        Dim tmpStr As String = ""
        Dim tmp As Single

        Dim zhanL As Integer
        ' Setting value 0 or 1 prints the added-pole line and uses the generated elevation
        ' drawing; 2 and 3 select the two double channel diagrams.
        zhanL = Val(getdata(FindValue("梁底是否增加承重立杆2", "")))

        Dim ct As Integer
        Dim faiGk, faiQk As Single
        Dim bj, WallTP, PingTP As Single
        Dim Bgangzhu_Gk, bangzhu_st, tmpPJia, WindP2 As Single
        Dim Top_B, Top_L, Bottom_B, Bottom_L, DD, Fgql, Skct, bgdipan_ct, bgdipan_Ast, bangzhu_Ast, Hd, NHeTong, T_Cu As Single
        Dim nChao_ct, nChao_St, bangzhu_D, Hlang, LLang, nbanhou, maxD, minD, bijiao, bmax, bQin, bmiN, WindL1, WindL2, WindP1, laS, laA As Single
        Dim bij1, bij2 As Single
        Dim I As Integer

        Dim S1, S2, Scat, kHe1, Sylk, Sylz As Single
        Dim ChiPS As Integer


        ' A material value of 0 prints a pole strength of 205 N/mm²; any other value prints 300.
        ct = Val(getdata(FindValue("盘扣式立杆钢管材质", "")))
        Dim PoleCar_D1, PoleCar_D2, LanCar_D1, LanCar_D2 As Single
        PoleCar_D1 = Val(getdata(FindValue("盘扣式立杆钢管外径", "")))
        PoleCar_D2 = Val(getdata(FindValue("盘扣式立杆钢管壁厚", "")))
        LanCar_D1 = Val(getdata(FindValue("盘扣式横杆钢管外径", "")))
        LanCar_D2 = Val(getdata(FindValue("盘扣式横杆钢管壁厚", "")))

        Dim BanLeiLei, KeLeiLei, TuoLeiLei As String

        BanLeiLei = getdata(FindValue("盘扣式次龙骨选择", ""))
        KeLeiLei = getdata(FindValue("盘扣式托梁选择", ""))
        blnWind = Val(getdata(FindValue("盘扣式是否计算风载", "")))

        Dim PakouRst As String


        Dim fthu As Single
        Dim fthu2 As Single
        ' The first value of this block is read into rst and not used further.
        Input(nFileNum, rst)

        Dim TestBox As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        TestBox.InsertLineString("", False)


        Input(nFileNum, nMark_GuiFan)

        Input(nFileNum, gfImp_XiShu) '新加入的重要性系数，为1时按规范，不为1时按输入数值来处理
        Input(nFileNum, fDeadL_XiShu) '新加入的恒载分项系数，为1.3时按规范，不为1.3时按输入数值来处理
        Input(nFileNum, fLiveL_XiShu)  '新加入的活载分项系数，为1.5时按规范，不为1.5时按输入数值来处理
        Input(nFileNum, fSteelT_Strength) '钢材抗拉、抗压和抗弯强度设计值
        ' Copied into globals so the section writers called after this method use the same partial
        ' factors; fDeadL_XiShu is also printed below in the concentrated load line.
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        SetHead_2(False)
        TestBox.InsertLineString("依据规范:", False)
        SetDefault(False)

        ' Codes 0 and 2 list the national standards, and 2 adds GB50068-2018 first. Any other code
        ' lists only JGJ231-2010 before the common list.
        If nMark_GuiFan = 0 Then '0 是国标
            TestBox.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            TestBox.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
        ElseIf nMark_GuiFan = 2 Then
            TestBox.InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
            TestBox.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            TestBox.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
        Else  '1 是行标
            TestBox.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
        End If
        TestBox.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
        TestBox.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
        TestBox.InsertLineString("《钢结构设计标准》GB50017-2017", False)
        TestBox.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
        TestBox.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
        TestBox.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)


        SetHead_2(False)
        TestBox.InsertLineString("计算参数:", False)
        SetDefault(False)

        ' The reduction factor is printed with two decimals, so 0.9 shows as 0.90.
        Input(nFileNum, bj)  '钢管强度折减系数
        If ct = 0 Then '概念不清，钢管类型实际上指钢管强度。
            TestBox.InsertString("盘扣式脚手架立杆钢管强度为205N/mm", False)
        Else
            TestBox.InsertString("盘扣式脚手架立杆钢管强度为300N/mm", False)
        End If
        WriteUpNote("2", False)
        TestBox.InsertString("，水平杆钢管强度为205.0 N/mm", False)
        WriteUpNote("2", False)
        TestBox.InsertString("，钢管强度折减系数取" + Format(bj, "###0.00") + "。", False)
        TestBox.InsertLineString("", False)

        Input(nFileNum, NochengZhong) '模板支撑架搭设高度
        TestBox.InsertString("模板支架搭设高度为" + Format(NochengZhong, "###0.0") + "m，", False)
        TestBox.InsertLineString("", False)


        ' bangzhu_L is reused for the beam width here, then in turn for pole spacing, step and top
        ' step; each value is printed before the next read overwrites it. bangzhu_W holds the beam
        ' height.
        Input(nFileNum, bangzhu_L) '梁截面的宽
        Input(nFileNum, bangzhu_W) '梁截面的高
        ' The "###0" format rounds to whole millimetres, so 300.4 prints as 300.
        TestBox.InsertString("梁截面 B×D=" + Format(bangzhu_L, "###0") + "mm×", False)
        TestBox.InsertString(Format(bangzhu_W, "###0") + "mm，", False)

        Input(nFileNum, bangzhu_L)
        TestBox.InsertString("立杆的纵距(跨度方向) l=" + Format(bangzhu_L, "###0.00") + "m，", False)
        Input(nFileNum, bangzhu_L)
        TestBox.InsertString("脚手架步距 h=" + Format(bangzhu_L, "###0.00") + "m，", False)
        Input(nFileNum, bangzhu_L)
        TestBox.InsertString("脚手架顶层水平杆步距 h'=" + Format(bangzhu_L, "###0.00") + "m，", False)
        TestBox.InsertLineString("", False)


        TestBox.InsertLineString("立杆钢管选择：φ" + Format(PoleCar_D1, "###0.00") + "×" + Format(PoleCar_D2, "###0.00") + "mm", False)
        TestBox.InsertLineString("横杆钢管选择：φ" + Format(LanCar_D1, "###0.00") + "×" + Format(LanCar_D2, "###0.00") + "mm", False)

        Input(nFileNum, I)
        Input(nFileNum, I)
        Input(nFileNum, I)
        Input(nFileNum, I)
        Dim tmpZhuGun As Integer
        Input(nFileNum, tmpZhuGun)
        Dim jcTop As Integer
        ' jcTop also decides below whether an extra description string for double channels is
        ' read.
        Input(nFileNum, jcTop)   '顶托选择
        ' Values 0 and 1 print the added-pole count; with zhanL 2 or 3 the count is still read but
        ' not printed.
        If zhanL = 0 Or zhanL = 1 Then '表示可以输入。
            TestBox.InsertString("梁底增加" + Format(tmpZhuGun, "#0") + "道承重立杆。", False)
            TestBox.InsertLineString("", False)
        End If

        ' Panel properties in file order: thickness, shear strength, bending strength, elastic
        ' modulus.
        Input(nFileNum, bijiao)
        Input(nFileNum, bmax)
        Input(nFileNum, bij1)
        Input(nFileNum, bij2)
        TestBox.InsertString("面板厚度" + Format(bijiao, "###0.00") + "mm，剪切强度", False)
        TestBox.InsertString(Format(bmax, "###0.00") + "N/mm", False)
        WriteUpNote("2", False)
        TestBox.InsertString("，抗弯强度" + Format(bij1, "###0.00") + "N/mm", False)
        WriteUpNote("2", False)
        TestBox.InsertString("，弹性模量" + Format(bij2, "###0.00") + "N/mm", False)
        WriteUpNote("2", False)
        TestBox.InsertString("。", False)
        TestBox.InsertLineString("", False)

        '---------------木方 或小方的值-----------------------------
        Input(nFileNum, CaoGangLei)
        ' CaoGangLei and CaoGangNumber are printed as the two section dimensions of the timber.
        Input(nFileNum, CaoGangNumber)
        Input(nFileNum, bijiao)
        Input(nFileNum, bmax)
        Input(nFileNum, bij1)
        ' The five joist values are always read so the file stays aligned, but they are printed
        ' only when either material setting is type 3.
        If Val(getdata(FindValue("次龙骨材料类型", ""))) = 3 Or Val(getdata(FindValue("顶托内托梁材料类型", ""))) = 3 Then
            '木方
            TestBox.InsertString("木方" + Format(CaoGangLei, "###0.00") + "×", False)
            TestBox.InsertString(Format(CaoGangNumber, "###0.00") + "mm，剪切强度", False)
            TestBox.InsertString(Format(bijiao, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            TestBox.InsertString("，抗弯强度" + Format(bmax, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            TestBox.InsertString("，弹性模量" + Format(bij1, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            TestBox.InsertString("。", False)
            TestBox.InsertLineString("", False)
        End If

        If BanLeiLei <> "" Then
            TestBox.InsertLineString("梁底次龙骨选用" + BanLeiLei, False)
        End If

        Input(nFileNum, tmpStr)
        TestBox.InsertString(tmpStr, False)
        TestBox.InsertLineString("", False)

        ' Types 6 to 9 carry one extra string in the file. Reading it for any other type would
        ' shift all later values.
        If jcTop = 6 Or jcTop = 7 Or jcTop = 8 Or jcTop = 9 Then '双槽钢，不是双C型钢！！
            '双槽钢时，特殊处理
            Input(nFileNum, tmpStr)
            TestBox.InsertString(tmpStr + "。", False)
            TestBox.InsertLineString("", False)
        End If

        ' LineInput takes the rest of the current line instead of one comma-separated field, so
        ' this text may contain commas.
        tmpStr = LineInput(nFileNum)
        TestBox.InsertString(tmpStr, False)
        TestBox.InsertLineString("", False)


        ' Four load values are read: formwork self-weight, concrete and reinforcement weight,
        ' vibration load, and a fourth value in bij2 that this paragraph does not print.
        Input(nFileNum, bijiao)
        Input(nFileNum, bmax)
        Input(nFileNum, bij1)
        Input(nFileNum, bij2)

        TestBox.InsertString("模板自重" + Format(bijiao, "###0.00") + "kN/m", False)
        WriteUpNote("2", False)
        TestBox.InsertString("，混凝土钢筋自重" + Format(bmax, "###0.00") + "kN/m", False)
        WriteUpNote("3", False)
        TestBox.InsertLineString("。", False)

        TestBox.InsertString("施工均布荷载标准值" + Format(fShiGong, "###0.00") + "kN/m", False)
        WriteUpNote("2", False)
        TestBox.InsertString(",振捣混凝土均布荷载标准值" + Format(bij1, "###0.00") + "kN/m", False)
        WriteUpNote("2", False)
        TestBox.InsertString("，堆放荷载标准值" + Format(fDuifang, "###0.00") + "kN/m", False)
        WriteUpNote("2", False)
        TestBox.InsertLineString("。", False)

        ' Slab data is a flag followed by thickness and calculation length. The values are always
        ' read but printed only when the flag is 1.
        Input(nFileNum, ChiPS)
        Input(nFileNum, bijiao)
        Input(nFileNum, bmax)
        If ChiPS = 1 Then
            TestBox.InsertString("梁两侧的楼板厚度" + Format(bijiao, "###0.00") + "m", False)
            TestBox.InsertString("，梁两侧的楼板计算长度" + Format(bmax, "###0.00") + "m。", False)
            TestBox.InsertLineString("", False)
        End If

        ' Foundation data follows the same pattern: a flag, then bearing capacity, expansion area
        ' and adjustment factor.
        Input(nFileNum, ChiPS)
        Input(nFileNum, bijiao)
        Input(nFileNum, bmax)
        Input(nFileNum, bij1)
        If ChiPS = 1 Then
            TestBox.InsertString("地基承载力特征值" + Format(bijiao, "###0") + "kN/m", False)
            WriteUpNote("2", False)
            TestBox.InsertString("，基础底面扩展面积" + Format(bmax, "###0.000") + "m", False)
            WriteUpNote("2", False)
            TestBox.InsertString("，地基承载力调整系数" + Format(bij1, "###0.00") + "。", False)
            TestBox.InsertLineString("", False)
        End If

        Input(nFileNum, bijiao)
        TestBox.InsertString("扣件计算折减系数取" + Format(bijiao, "###0.00") + "。", False)
        TestBox.InsertLineString("", False)

        ' Each image is inserted only if Dir finds the file; otherwise the step is skipped with no
        ' message. Values 0 and 1 use the drawing in the work folder, and 2 and 3 use bitmaps in
        ' the BMP folder under strPath.
        If zhanL = 0 Or zhanL = 1 Then
            If (Dir(strWork & "yCAL_BEAM_H.WMF")) <> "" Then '表示有图
                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strWork & "yCAL_BEAM_H.WMF", 100, 100, True, False)
                TestBox.InsertLineString("           盘扣式梁模板支撑架立面简图", False)
            End If
        ElseIf zhanL = 2 Then
            If (Dir(strPath & "BMP\pk_bmp.bmp")) <> "" Then '表示有图
                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\pk_bmp.bmp", 90, 90, True, False)
                TestBox.InsertLineString("           盘扣式梁模板支撑架简图(双槽钢类型1)", False)
            End If
        ElseIf zhanL = 3 Then
            If (Dir(strPath & "BMP\pk2_bmp.bmp")) <> "" Then '表示有图
                Call WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\pk2_bmp.bmp", 90, 90, True, False)
                TestBox.InsertLineString("           盘扣式梁模板支撑架简图(双槽钢类型2)", False)
            End If
        End If


        ' These eight values are read whatever the standard code is, but the combination text is
        ' written only for code 0.
        Input(nFileNum, bijiao)      '输入恒载标准值
        Input(nFileNum, bmax)     '输入活载标准值
        Input(nFileNum, bij1)    ' 输入可变荷载分项系数
        Input(nFileNum, bij2)     '输入可变荷载组合值系数
        Input(nFileNum, fthu)
        Input(nFileNum, fthu2)
        Input(nFileNum, WindL1)
        Input(nFileNum, WindL2)

        If nMark_GuiFan = 0 Then '0 是国标时
            TestBox.InsertString("按照GB51210规范6.1.11条规定确定荷载组合分项系数如下：", False)
            TestBox.InsertLineString("", False)

            ' The printed expressions are assembled from file values; the results WindL1 and
            ' WindL2 come from the file and are not computed here.
            TestBox.InsertString("由可变荷载效应控制的组合S=", False)
            TestBox.InsertString("1.2×(" + Format(bijiao, "###0.00") + "×", False)
            TestBox.InsertString(Format(bmax, "###0.00") + "+", False)
            TestBox.InsertString(Format(bij1, "###0.00") + ")+", False)
            TestBox.InsertString(Format(bij2, "###0.00") + "×", False)
            TestBox.InsertString(Format(fthu, "###0.00") + "=", False)
            TestBox.InsertString(Format(WindL1, "###0.000") + "kN/m", False)
            WriteUpNote("2", False)
            TestBox.InsertLineString("", False)

            TestBox.InsertString("由永久荷载效应控制的组合S=", False)
            TestBox.InsertString("1.35×" + Format(fthu2, "###0.00") + "×", False)
            TestBox.InsertString(Format(bmax, "###0.00") + "+", False)
            TestBox.InsertString("0.7×" + Format(bij2, "###0.00") + "×", False)
            TestBox.InsertString(Format(fthu, "###0.00") + "=", False)
            TestBox.InsertString(Format(WindL2, "###0.000") + "kN/m", False)
            WriteUpNote("2", False)
            TestBox.InsertLineString("", False)

            ' The larger result governs, and a tie goes to the permanent-load branch. Example:
            ' with bij2 = 1.4, WindL1 = 10.5 and WindL2 = 11.2, the permanent branch is chosen and
            ' prints 0.7×1.40=0.98.
            If WindL1 > WindL2 Then
                TestBox.InsertLineString("由于可变荷载效应控制的组合S最大，", False)
                TestBox.InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" + Format(bij2, "###0.00"), False)
                TestBox.InsertLineString("", False)
            Else
                TestBox.InsertLineString("由于永久荷载效应控制的组合S最大，", False)
                TestBox.InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" + Format(bij2, "###0.00"), False)
                TestBox.InsertString("=" + Format(0.7 * bij2, "###0.00"), False)
                TestBox.InsertLineString("", False)

            End If

        End If

        ' NCaoGang 0 writes no concentrated load text, 1 writes the one-side text and 2 the
        ' both-sides text; the five numbers after it are read in every case.
        Input(nFileNum, NCaoGang)  '梁集中荷载的情况
        Input(nFileNum, bijiao)
        Input(nFileNum, bmax)
        Input(nFileNum, bij1)
        Input(nFileNum, bij2)
        Input(nFileNum, tmp)

        If NCaoGang = 1 Or NCaoGang = 2 Then
            If NCaoGang = 1 Then
                WriteS_U_D("计算中考虑梁单侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
            End If

            If NCaoGang = 2 Then
                WriteS_U_D("计算中考虑梁两侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
            End If

            ' F is printed as the dead load factor times four file values, with tmp from the file
            ' shown as the result. The product is not recomputed here, and the factors are printed
            ' to three decimals.
            TestBox.InsertString("集中力大小为 F = ", False)
            WriteS_U_D(Format(fDeadL_XiShu, "###0.00") + "×" + Format(bijiao, "###0.000") + "×" + Format(bmax, "###0.000") + "×" + Format(bij1, "###0.000") + "×", False, False)
            WriteS_U_D(Format(bij2, "###0.000") + "=" + Format(tmp, "###0.000") + "kN。", True, False)
        End If
        TestBox.InsertLineString("", False)

        ' Read only to move past this value; NCaoGang is not used again.
        Input(nFileNum, NCaoGang)
        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        TestBox = Nothing

        MdiMain.gPublicDog = 1 '标志位
    End Sub


End Class
