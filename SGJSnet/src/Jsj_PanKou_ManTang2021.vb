Option Strict Off
Option Explicit On

''' <summary>
''' This prints one calculation report for a disc-lock scaffold from precomputed values. Every
''' routine reads the shared data file in a fixed order and only prints numbers and flags. The one
''' exception is the slenderness limit, checked in this code, and the foundation verdicts, compared
''' in this code. Any failed check clears gblnOpt.
''' </summary>
Public Class Jsj_PanKou_ManTang2021
    Inherits ClsBK
    ''' <summary>
    ''' These are the permanent and live standard totals set by WriteLoad and read by
    ''' WriteBaseForce.
    ''' </summary>
    Private NGk, NQk As Double
    ''' <summary>
    ''' The picture helper is used by every section that inserts a formula image or glyph.
    ''' </summary>
    Private PowerBmp As InsertBmp = New InsertBmp
    Private yFunc As Jsj_Function = New Jsj_Function
    ''' <summary>
    ''' Shared helper that writes the slab-strength and combined safety-factor sections.
    ''' Write_Jing_Book hands it the same open file number. Its Input calls therefore continue from
    ''' where this class's own sections stopped, and they must consume exactly their own records.
    ''' </summary>
    Private ComMB_Fun As AppSlabJH = New AppSlabJH
    Private IndexLian As Integer '扣件节点的最大抗滑策点的索引
    Private NumBigPole As Integer ' 立杆的个数
    ''' <summary>
    ''' The pole strength is derived in WriteBasicValue and is only printed there.
    ''' </summary>
    Private fStrengthPole As Single ' 钢管强度
    ''' <summary>
    ''' Ledger design strength, worked out in WriteBasicValue from the ledger material code with the
    ''' same two factors as the pole strength. It is only printed; the bar-strength verdicts quote
    ''' fSteelT_Strength from the file header instead.
    ''' </summary>
    Private fStrengthPoleH As Single ' 钢管强度
    ''' <summary>
    ''' 根据计算书的模板， 而输入的文件名，最后写入结果
    ''' a) 由于使用的方法过于老土， 目前只得用
    ''' b) 所以必须严格依照制定的顺序写入
    ''' </summary>
    ''' <param name="strPath"></param>
    ''' <param name="strWork"></param>
    ''' <remarks></remarks>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' 1> 标题
        Call JSS_Title()
        ' 2> 写入计算过程
        Call Write_Jing_Book(strPath, strWork)

        ' 3> 写入计算结论
        If gblnOpt = True Then
            ' Only glngSign 101 selects the full-height frame; every other value is treated as the
            ' unloading platform.
            If glngSign = 101 Then '钢管满堂
                ' Nothing in this class sets gblnOpt back to True; the sections only clear it. The
                ' success line therefore depends on gblnOpt's value before the report started and
                ' on no section clearing it. A failed report prints no closing line, since there
                ' is no Else branch.
                WriteW("盘扣满堂钢管脚手架计算满足要求！", True, True, True)
            Else ' 落地式卸料平台
                ' Any glngSign other than 101, including zero, takes this branch, so the platform
                ' wording is also the fallback for unknown values.
                WriteW("盘扣落地式卸料平台计算满足要求！", True, True, True)
            End If
        End If
        ' This releases the picture helper, after which any picture insert on this instance would
        ' find it Nothing. One instance therefore writes one report.
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' 1. 写入标题内容
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub JSS_Title()
        ' All output in this class is appended to this one rich-text control, so the order of
        ' calls is the order of the finished document. The title has to be written before
        ' Write_Jing_Book starts appending sections.
        With frmTestMyControl.MyRechTxt1
            ' The title uses the same test as the conclusion: 101 for the frame, anything else for
            ' the platform.
            If glngSign = 101 Then '钢管满堂
                Call WriteT1("盘扣满堂钢管脚手架计算书", False)
            Else ' 落地式卸料平台
                Call WriteT1("盘扣落地式卸料平台计算书", False)
            End If
            ' The version line is written in green, and SetDefault restores the default style
            ' right after it so the first section heading does not inherit the colour.
            SetGreen_Color(False)
            Call WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' 2. 写入具体内容
    ''' </summary>
    ''' <param name="strPath"></param>
    ''' <param name="strWork"></param>
    ''' <remarks></remarks>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer
        Dim nMark As Integer
        Dim nSerial As Integer = 1 ' 序号

        ' Every section below reads this one file strictly in order with sequential Input calls.
        ' Each read must therefore match the writer field for field, because one extra or missing
        ' read shifts every later value and verdict. The name is joined to strWork as it is, so
        ' strWork must already end with a path separator.
        Dim m_fileName As String = strWork & "CAL_XXXX.DAT"

        ' FreeFile returns a file number not yet in use. It is taken immediately before FileOpen,
        ' and the same number goes to every section writer and to ComMB_Fun so they all share one
        ' read position.
        nFileNum = FreeFile()

        '[1] 第一次， 打开主文件
        FileOpen(nFileNum, m_fileName, OpenMode.Input)
        With frmTestMyControl.MyRechTxt1
            ' 1> 
            Call SetHead_2(False)
            ' The number printed is taken before nSerial advances, so the first section is number
            ' 1.
            Call .InsertLineString(Change2Num(nSerial) & "、规范依据及计算参数", False)
            nSerial = nSerial + 1
            Call SetDefault(False)
            ' WriteBasicValue has to be the first reader. It consumes the header and sets
            ' nMark_GuiFan, gfImp_XiShu and the two load factors that every later section uses to
            ' choose its layout and print its formulas.
            Call WriteBasicValue(nFileNum, strPath)
            ' 2> 横向水平杆的计算
            Call SetHead_2(False)
            Call .InsertLineString(Change2Num(nSerial) & "、横向水平杆的计算", False)
            nSerial = nSerial + 1
            Call SetDefault(False)
            ' The transverse bar section comes before the longitudinal one because that is the
            ' record order in the file. Both read the same number of values, so swapping the calls
            ' would not stop with an error but would print each bar with the other's numbers.
            Call CalSmallPole2(nFileNum, strPath)

            ' 3> 纵向水平杆的计算
            Call SetHead_2(False)
            Call .InsertLineString(Change2Num(nSerial) & "、纵向水平杆的计算", False)
            nSerial = nSerial + 1
            Call SetDefault(False)
            ' CalBigPole2 reads the longitudinal bar records. Like the transverse section, it can
            ' clear gblnOpt on either its strength flag or its deflection flag.
            Call CalBigPole2(nFileNum, strPath)

            ' 4> 计算连接盘抗剪承载力的计算
            Call SetHead_2(False)
            Call .InsertLineString(Change2Num(nSerial) & "、盘扣节点连接盘抗剪承载力的计算", False)
            nSerial = nSerial + 1
            Call SetDefault(False)
            ' The disc-joint shear section follows the bars. Its formula text depends on
            ' nMark_GuiFan, which is why it must run after WriteBasicValue has read the edition.
            Call WriteKouJian_FF(nFileNum, strPath)

            ' 5> 计算脚手架的荷载标准值
            Call SetHead_2(False)
            Call .InsertLineString(Change2Num(nSerial) & "、脚手架荷载标准值", False)
            nSerial = nSerial + 1
            Call SetDefault(False)
            ' Besides printing, WriteLoad stores NGk and NQk on the instance. The foundation
            ' section reads them later for every edition other than 0, so this call must stay
            ' ahead of WriteBaseForce.
            Call WriteLoad(nFileNum, strPath)

            ' 6> 立杆的稳定性计算
            Call SetHead_2(False)
            Call .InsertLineString(Change2Num(nSerial) & "、立杆的稳定性计算", False)
            nSerial = nSerial + 1
            Call SetDefault(False)
            ' In test-account mode the stability, foundation, slab and safety-factor sections are
            ' skipped and their records are left unread. The file is still closed after the With
            ' block, so nothing else reads the leftover records.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then '授权计算
            Else

                ' The edition chooses the stability writer: 0 gives the national form, 2 the 2021
                ' form, and any other value the 2010 form. The 2021 writer reads one extra value,
                ' the height factor. The branch must therefore match the edition the file was
                ' written for, or every later record shifts by one.
                If nMark_GuiFan = 0 Then ' 国标
                    Call WritePoleStability_National(nFileNum, 1, strPath)
                Else
                    If nMark_GuiFan = 2 Then ' 2021行标
                        Call WritePoleStability_2021(nFileNum, 1, strPath)
                    Else
                        Call WritePoleStability(nFileNum, 1, strPath)
                    End If
                End If


                ' 7> 立杆的地基承载力计算
                Input(nFileNum, nMark)
                ' The section flags are read here rather than inside the section writers, so a
                ' zero flag still consumes its own record and the section body is not read.
                ' nSerial advances only for printed sections, so the section numbers have no gaps.
                If nMark = 1 Then
                    Call SetHead_2(False)
                    Call .InsertLineString(Change2Num(nSerial) & "、立杆的地基承载力计算", False)
                    nSerial = nSerial + 1
                    Call SetDefault(False)
                    Call WriteBaseForce(nFileNum, strPath)
                End If

                ' 8> 立杆的楼板强度计算
                Input(nFileNum, nMark)
                ' Only a slab flag of exactly 1 prints the slab section and reads its records.
                ' Zero or any other value skips it, and the next read then goes straight to the
                ' safety-factor records.
                If nMark = 1 Then
                    Call SetHead_2(False)
                    ' The slab section alone gets an extra blank line before its heading.
                    Call .InsertLineString("", False)
                    Call .InsertLineString(Change2Num(nSerial) & "、楼板强度的计算", False)
                    nSerial = nSerial + 1
                    Call SetDefault(False)
                    ' This reads its part of the slab records from the same open file. It must
                    ' stay after the foundation section and before the safety-factor check,
                    ' because that is their order in the file.
                    Call ComMB_Fun.y_WriteSlabQiangDu(2, nFileNum, strPath)
                End If

                ' 综合安全系数验算
                Call SetHead_2(False)
                ' The safety-factor section has no flag and prints whenever the test-account
                ' branch is not taken. Its number follows on from the optional sections: 7 when
                ' neither foundation nor slab was printed, 8 with one of them, 9 with both.
                Call .InsertLineString(Change2Num(nSerial) & "、综合安全系数指标验算:", False)
                nSerial = nSerial + 1
                Call SetDefault(False)
                ' gfImp_XiShu is the importance factor read from the file header in
                ' WriteBasicValue.
                Call ComMB_Fun.y_WriteBetaTest(nFileNum, strPath, gfImp_XiShu, 0)
            End If
        End With
        ' Normal paths close the file here, including test-account mode, where the later sections
        ' are skipped.
        FileClose(nFileNum)

    End Sub
    ''' <summary>
    ''' 输出初始参数
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The two material codes come from the project data store, not the sequential file, so
        ' reading them here does not move the file position.
        Dim ncjinzhizhuangzhi_type As Integer, ncgJRL As Integer
        Dim fGangGuanDiameter_Stand As Single, fGangGuanDiameter_Ledge As Single
        Dim fGangGuanWallT_Stand As Single, fGangGuanWallT_Ledge As Single
        Dim fGangGuanTiaoZheng_Stand As Single
        Dim fStrengthXiShu As Single
        Dim nIsCheck As Integer
        Dim fJiaoBanHetolal_Stand As Single
        Dim fJiaoBanDingmian_Stand As Single
        Dim fJiaoBanDibu_Stand As Single
        Dim fLanGan_Stand As Single
        Dim fAnquanWang_Stand As Single
        Dim fBaseW0 As Single, fBaseHeightXiShu As Single
        Dim fBaseTestXiShu As Single, nDimesion As Integer
        Dim fBaseCheck As Single, ffBaseArea_Stand As Single
        Dim fBaseAk_Stand As Single, fJiaObaseCheck As Single
        Dim strToString As String = ""

        ' Val takes the leading number of the stored text. Material code 0 selects Q235, and any
        ' other value selects Q355.
        ncjinzhizhuangzhi_type = Val(Data.getdata(Data.FindValue("盘扣式立杆钢管材质", "")))
        ncgJRL = Val(Data.getdata(Data.FindValue("盘扣式水平杆钢管材质", "")))

        ' Tube diameters and wall thicknesses also come from the data store and are used only in
        ' the two tube-size lines. The section properties printed in the checks come ready-made
        ' from the file.
        fGangGuanDiameter_Stand = Val(Data.getdata(Data.FindValue("盘扣式立杆钢管直径", "")))
        fGangGuanWallT_Stand = Val(Data.getdata(Data.FindValue("盘扣式立杆钢管壁厚", "")))
        fGangGuanDiameter_Ledge = Val(Data.getdata(Data.FindValue("盘扣式水平杆钢管直径", "")))
        fGangGuanWallT_Ledge = Val(Data.getdata(Data.FindValue("盘扣式水平杆钢管壁厚", "")))
        fGangGuanTiaoZheng_Stand = Val(Data.getdata(Data.FindValue("盘扣式承载力设计值调整系数", "")))
        ' A factor below 1, including the zero that Val gives for a missing key, is raised to 1.
        ' The design strength can therefore only be reduced, and the divisions below never divide
        ' by zero.
        If fGangGuanTiaoZheng_Stand < 1 Then
            fGangGuanTiaoZheng_Stand = 1
        End If

        ' Each section starts with a text record that is read and thrown away. It must stay to
        ' keep the file position.
        Input(nFileNum, strToString)

        ' The header fields come in this order: edition, importance factor, dead factor, live
        ' factor, and two steel strengths. The edition is 0 for the national standard, 1 for the
        ' 2010 industry standard and 2 for the 2021 industry standard.
        Input(nFileNum, nMark_GuiFan)
        Input(nFileNum, gfImp_XiShu)
        Input(nFileNum, gfDeadL_XiShu)
        Input(nFileNum, gfLiveL_XiShu)
        Input(nFileNum, fSteelT_Str300)
        ' fSteelT_Strength is the limit quoted in both bar-strength verdicts. The verdicts
        ' themselves come from file flags, so this value is display only.
        Input(nFileNum, fSteelT_Strength)
        ' The dead and live load factors just read from the file are replaced here according to
        ' the edition: 1.3/1.5 when nMark_GuiFan is 2, and 1.2/1.4 for every other value. The two
        ' reads above must stay only to keep the file position.
        If nMark_GuiFan = 2 Then
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else
            gfDeadL_XiShu = 1.2
            gfLiveL_XiShu = 1.4
        End If

        With frmTestMyControl.MyRechTxt1

            ' The cited standards depend only on nMark_GuiFan. Editions 0 and 1 both cite the 2010
            ' disc-lock code, and edition 0 adds the unified scaffold standard. Edition 2 prints
            ' three general codes through yGuifan, then the 2021 disc-lock standard and two more.
            Call WriteT2("依据规范:", False)
            SetDefault(False)

            If nMark_GuiFan = 0 Then '国标
                Call .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                Call .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            Else
                ' A value other than 0, 1 or 2 matches none of these branches, so only the common
                ' list below is printed.
                If nMark_GuiFan = 1 Then '行标
                    Call .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
                Else ' 2021行标
                    If nMark_GuiFan = 2 Then
                        WriteZWL(yGuifan("GB55023", False), True, False)
                        WriteZWL(yGuifan("GB55006", False), True, False)
                        WriteZWL(yGuifan("GB55005", False), True, False)

                        Call .InsertLineString("《建筑施工承插型盘扣式钢管脚手架安全技术标准》JGJ/T231-2021", False)
                        Call .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                        Call .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                    End If
                End If
            End If
            ' These five standards are printed for every edition, after the edition-specific
            ' lines.
            Call .InsertLineString("《承插型盘扣式钢管支架构件》JG/T 503-2016", False)
            Call .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            Call .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            Call .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            Call .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)

            Call WriteT2("计算参数:", False)
            SetDefault(False)
            ' a) 钢管参数
            Input(nFileNum, fStrengthXiShu)

            If ncjinzhizhuangzhi_type = 0 Then
                Call WriteZWL_U_D("立杆钢管选择Q235,强度为205N/mm#2#", True, False)
                ' Example: 205 × 0.90 / 1.00 = 184.5 N/mm². The same two factors apply to both the
                ' poles and the ledgers; only the base strength of 205 or 300 depends on the
                ' material code.
                fStrengthPole = 205 * fStrengthXiShu / fGangGuanTiaoZheng_Stand
            Else
                Call WriteZWL_U_D("立杆钢管选择Q355,强度为300N/mm#2#", True, False)
                fStrengthPole = 300 * fStrengthXiShu / fGangGuanTiaoZheng_Stand
            End If
            If ncgJRL = 0 Then
                Call WriteZWL_U_D("水平杆钢管选择Q235,强度为205N/mm#2#,", True, False)
                fStrengthPoleH = 205 * fStrengthXiShu / fGangGuanTiaoZheng_Stand
            Else
                Call WriteZWL_U_D("水平杆钢管选择Q355,强度为300N/mm#2#,", True, False)
                fStrengthPoleH = 300 * fStrengthXiShu / fGangGuanTiaoZheng_Stand
            End If
            ' 代表了2021年或者更高的版本
            If nMark_GuiFan >= 2 Then
                ' Both lines print the stored text from the data store, not the numeric factor
                ' used in the strength calculation above.
                WriteZWL_U_D("结构重要性系数取" & Data.getdata(Data.FindValue("盘扣式结构重要性系数", "")) & "；", True, False)
                WriteZWL_U_D("承载力设计值调整系数取" & Data.getdata(Data.FindValue("盘扣式承载力设计值调整系数", "")) & "；", True, False)
            End If

            ' 考虑了脚手架重复使用和折旧情况：
            ' 钢管的强度设计值
            Call WriteZWL_U_D("考虑脚手架重复使用和折旧情况：", True, False)
            Call WriteZW_U_D("立杆钢管强度设计值取" & Format(fStrengthPole, "###0.0") & "N/mm#2#，", False, False)
            Call WriteZWL_U_D("水平钢管强度设计值取" & Format(fStrengthPoleH, "###0.0") & "N/mm#2#。", True, False)
            ' b) 搭设高度

            Input(nFileNum, fBaseHeightXiShu)
            Call .InsertString("满堂脚手架搭设高度" & Format(fBaseHeightXiShu, "###0.00") & "米，", False)
            Call .InsertLineString("", False)
            ' c) 立杆的纵横步距等
            Input(nFileNum, fBaseHeightXiShu)
            ' fBaseHeightXiShu is a scratch variable for every parameter printed from here on.
            ' Each Input overwrites it, so each value must be printed before the next read into
            ' the same variable.
            Call .InsertString("立杆的纵距" & Format(fBaseHeightXiShu, "###0.00") & "米，", False)
            Input(nFileNum, fBaseHeightXiShu)
            Call .InsertString("立杆的横距" & Format(fBaseHeightXiShu, "###0.00") & "米，", False)
            Input(nFileNum, fBaseHeightXiShu)
            Call .InsertLineString("脚手架步距" & Format(fBaseHeightXiShu, "###0.00") & "米。", False)

            ' These two lines use the data-store dimensions read at the top of the method. For
            ' example, a diameter of 48 and a wall of 3.2 print as φ48.00×3.20mm.
            Call WriteZWL_U_D("立杆钢管选择：φ" & Format(fGangGuanDiameter_Stand, "###0.00") & "×" & Format(fGangGuanWallT_Stand, "###0.00") & "mm", True, False)
            Call WriteZWL_U_D("横杆钢管选择：φ" & Format(fGangGuanDiameter_Ledge, "###0.00") & "×" & Format(fGangGuanWallT_Ledge, "###0.00") & "mm", True, False)
            '  施工活荷和层数
            Input(nFileNum, fBaseHeightXiShu)
            ' Live load and the number of working layers come as a pair. Format with "#" prints a
            ' count of 0 as an empty string, so a zero layer count leaves a gap in the sentence
            ' rather than a 0.
            Input(nFileNum, nDimesion)
            Call .InsertString("施工活荷载为" & Format(fBaseHeightXiShu, "###0.0") & "kN/m", False)
            ' WriteUpNote places the superscript 2 after the unit, turning kN/m into kN/m². The
            ' same call follows every area unit in this class.
            WriteUpNote("2", False)
            Call .InsertLineString("，同时考虑" & Format(nDimesion, "#") & "层施工。", False)
            ' 脚手板所在层数
            Input(nFileNum, fBaseHeightXiShu)
            ' ncgJRL is reused here to hold the number of boarded layers, which overwrites the
            ' ledger material code. The material code must be used before this line, which it is
            ' at the ledger strength selection.
            Input(nFileNum, ncgJRL)
            Call .InsertString("脚手板荷载为" & Format(fBaseHeightXiShu, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            Call .InsertLineString("，按照铺设" & Format(ncgJRL, "#") & "层计算。", False)
            ' 栏杆与挡脚手板自重标准值(kN/m)；
            Input(nFileNum, fBaseHeightXiShu)
            ' Railing load and safety-net load are read together. The net value is printed with
            ' four decimals and the railing with two.
            Input(nFileNum, fBaseTestXiShu)
            Call .InsertString("栏杆荷载为" & Format(fBaseHeightXiShu, "###0.00") & "kN/m", False)
            Call .InsertString("，安全网荷载取" & Format(fBaseTestXiShu, "###0.0000") & "kN/m", False)
            WriteUpNote("2", False)
            Call .InsertLineString("。", False)
            '基本风压
            Input(nFileNum, fBaseHeightXiShu)
            ' The wind parameters come in the order basic pressure, height factor, shape factor.
            ' They are only printed here; WriteLoad and the stability sections read their own
            ' copies later in the file.
            Input(nFileNum, fBaseTestXiShu)
            Input(nFileNum, fBaseW0)
            Call .InsertString("基本风压" & Format(fBaseHeightXiShu, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            Call .InsertString("，高度变化系数" & Format(fBaseTestXiShu, "###0.0000"), False)
            Call .InsertLineString("，体型系数" & Format(fBaseW0, "###0.0000") & "。", False)
            '地基承载力
            Input(nFileNum, nIsCheck)
            ' The three foundation values are characteristic capacity, base area and adjustment
            ' factor. They are read whatever nIsCheck holds and printed only when it is 1, so this
            ' part consumes the same number of records every time.
            Input(nFileNum, fBaseHeightXiShu)
            Input(nFileNum, fBaseTestXiShu)
            Input(nFileNum, fBaseW0)
            If nIsCheck = 1 Then
                Call .InsertString("地基承载力特征值" & Format(fBaseHeightXiShu, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                Call .InsertString("，基础底面扩展面积" & Format(fBaseTestXiShu, "###0.000") & "m", False)
                WriteUpNote("2", False)
                Call .InsertLineString("，地基承载力调整系数" & Format(fBaseW0, "###0.00") & "。", False)
            End If
            Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With

    End Sub

    ''' <summary>
    ''' 计算大横杆的计算
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Locals are reused across record groups, so what a variable holds depends only on its
        ' place in the read sequence. For instance, fWeight carries the result printed after "="
        ' in nearly every group.
        Dim fBaseFG As Single, fBaseMK As Single
        Dim fW_Xishu As Single, fZengJian_Q_Stand As Single
        Dim fW_JH_G As Single, fBaseQQ As Single
        Dim fNKBaseBq As Single, Smax As Single
        Dim fStrengthCheck As Integer, fWeight As Single
        Dim fBaseXeZc As Single, is_OK As Integer, fVmax As Single
        Dim fNKB_DX_Type As Single, fNKB_QZ_Type As Single, fBaseL0 As Single
        Dim fBaseW0 As Single
        Dim strToString As String = ""

        ' A leading text record is read and thrown away to keep this section aligned with the
        ' file.
        Input(nFileNum, strToString)
        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("纵向水平杆按照简支梁进行强度和挠度计算，", False)
            Call .InsertLineString("参照横向水平杆，按水平杆上面的脚手板和活荷作为均布荷载计算纵向水平杆的最大弯矩和变形。", False)

            Call WriteT3("1.荷载值计算", False)
            ' 1> 找到自重荷载标准值
            Input(nFileNum, fWeight)
            Call .InsertString("纵向水平杆的自重标准值  ", False)
            Call .InsertString("P", False)
            WriteDownNote("1", False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN/m", False)
            ' 2> 脚手板的荷载
            Input(nFileNum, fBaseFG)
            ' Board load is two factors and their product. The product after "=" is read from the
            ' file, not multiplied here. Example: 0.350×1.200 = 0.420 kN/m.
            Input(nFileNum, fBaseW0)
            Input(nFileNum, fWeight)

            Call .InsertString("脚手板的荷载标准值  ", False)
            Call .InsertString("P", False)
            WriteDownNote("2", False)
            Call .InsertString("=" & Format(fBaseFG, "###0.000") & "×", False)
            Call .InsertString(Format(fBaseW0, "###0.000"), False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN/m", False)
            ' Live load uses the same three-value layout as the board load. Example: 2.000×1.200 =
            ' 2.400 kN/m.
            Input(nFileNum, fBaseFG)
            Input(nFileNum, fBaseW0)
            Input(nFileNum, fWeight)
            Call .InsertString("      活荷载标准值  ", False)
            Call .InsertString("Q", False)
            Call .InsertString("=" & Format(fBaseFG, "###0.000") & "×", False)
            Call .InsertString(Format(fBaseW0, "###0.000"), False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN/m", False)

            ' 1> 脚手板和架子自重
            Input(nFileNum, fBaseFG)
            ' This is the design line load: the dead factor on the bar and board terms, the live
            ' factor on the live term. The factors are the edition values set in WriteBasicValue,
            ' and the total is the file's. Example for edition 2: 1.30×0.040 + 1.30×0.420 +
            ' 1.50×2.400 = 4.198 kN/m.
            Input(nFileNum, fBaseW0)
            Input(nFileNum, fNKBaseBq)
            Input(nFileNum, fWeight)
            Call .InsertString("      荷载的计算值  ", False)
            Call .InsertString("q", False)
            Call .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fBaseFG, "###0.000") & "+", False)
            Call .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fBaseW0, "###0.000") & "+", False)
            Call .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fNKBaseBq, "###0.000"), False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN/m", False)

            ' * 脚手板计算简图
            Call WriteSpace(16, False)
            ' Picture paths are joined to strPath as they are, so strPath must end with a path
            ' separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            ' SetDefault after each picture restores the text style before the caption or the next
            ' line is written.
            Call SetDefault(False)
            Call WriteSpace(24, False)
            Call .InsertLineString("纵向水平杆计算简图", False)

            ' 抗弯强度计算和验算
            Call WriteT3("2.抗弯强度计算", False)
            Call .InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值的弯矩和", False)
            Call .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
            Call WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            Call SetDefault(False)

            Input(nFileNum, fBaseW0)
            Input(nFileNum, fBaseFG)
            Input(nFileNum, fWeight)
            ' Here the first value read is the span and the second the load, printed as q×l²/8.
            ' The transverse section reads them the other way round, so each must match its own
            ' writer. Example: 2.500×1.200²/8 = 0.450 kN·m.
            Call .InsertString("    M=" & Format(fBaseFG, "###0.000") & "×", False)
            Call .InsertString(Format(fBaseW0, "###0.000"), False)
            WriteUpNote("2", False)
            Call .InsertString("/8", False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN.m", False)

            ' 参考了公式
            Input(nFileNum, fBaseW0)
            ' The stress inputs are the moment in kN·m, the section modulus in mm³ and the stress.
            ' Multiplying the moment by 10⁶ turns it into N·mm, so the quotient is already in
            ' N/mm².
            Input(nFileNum, fBaseFG)
            Input(nFileNum, fWeight)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                ' γ0 is shown only for editions 0 and 2, but the stress after "=" is read from the
                ' file in every edition. Example: 1.000×0.450×10⁶/4490.0 = 100.223 N/mm².
                Call WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(fBaseW0, "###0.000") & "×10#6#", False, False)
            Else
                Call WriteZW_U_D("    σ=M/W = " & Format(fBaseW0, "###0.000") & "×10#6#", False, False)
            End If
            Call .InsertString("/" & Format(fBaseFG, "###0.0"), False)
            Call .InsertString("=" & Format(fWeight, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            Call .InsertLineString("", False)
            ' Despite its prefix this is an Integer flag: 1 passes, and any other value fails and
            ' clears gblnOpt.
            Input(nFileNum, fStrengthCheck)
            If fStrengthCheck = 1 Then
                Call WriteW("纵向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("纵向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            Call .InsertLineString("", False)

            ' 挠度计算和验算
            Call SetDefault(False)
            Call WriteT3("3.挠度计算", False)
            Call .InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值的挠度和", False)
            Call .InsertLineString("计算公式如下:", False)
            Call WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)

            Call SetDefault(False)

            ' Deflection uses the unfactored standard load, so the three terms are summed with no
            ' load factors. Example: 0.040 + 0.420 + 2.400 = 2.860 kN/m, with the total coming
            ' from the file.
            Input(nFileNum, fBaseW0)
            Input(nFileNum, fNKBaseBq)
            Input(nFileNum, fZengJian_Q_Stand)
            Input(nFileNum, fWeight)
            Call .InsertString("荷载标准值", False)
            Call .InsertString(" q", False)
            Call .InsertString("=" & Format(fBaseW0, "###0.000") & "+", False)
            Call .InsertString(Format(fNKBaseBq, "###0.000") & "+", False)
            Call .InsertString(Format(fZengJian_Q_Stand, "###0.000"), False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN/m", False)
            ' Five values follow: load, span, elastic modulus in units of 10⁵ N/mm², moment of
            ' inertia and the deflection. The span prints with one decimal, and the superscript 4
            ' is written after it.
            Input(nFileNum, fBaseW0)
            Input(nFileNum, fNKBaseBq)
            Input(nFileNum, fZengJian_Q_Stand)
            Input(nFileNum, fBaseXeZc)
            Input(nFileNum, fWeight)
            Call .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            Call .InsertString("    V=5.0×", False)
            Call .InsertString(Format(fBaseW0, "###0.000") & "×", False)
            Call .InsertString(Format(fNKBaseBq, "###0.0"), False)
            WriteUpNote("4", False)
            ' This is the deflection 5ql⁴/(384EI), with E printed in units of 10⁵ N/mm². A load in
            ' kN/m equals N/mm, so the result is in mm. Example:
            ' 5×1.800×1200⁴/(384×2.06×10⁵×107800) ≈ 2.188 mm.
            Call .InsertString("/(384×" & Format(fZengJian_Q_Stand, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            Call .InsertString("×" & Format(fBaseXeZc, "###0.0") & ")", False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "mm", False)
            ' 检查是否符合要求
            Input(nFileNum, fBaseW0)
            ' The span read just before this flag is used only to print the span/150 limit text.
            Input(nFileNum, is_OK)
            If is_OK = 1 Then
                ' The limit is the smaller of span/150 and 10 mm. The verdict comes from the
                ' file's flag, not from a comparison made here.
                Call WriteW("纵向水平杆的最大挠度小于" & Format(fBaseW0, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("纵向水平杆的最大挠度大于" & Format(fBaseW0, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' 计算小横杆的计算
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The record layout matches CalBigPole2 value for value. Only the wording differs, along
        ' with the order in which the moment line uses its first two inputs.
        Dim fBaseFG As Single, fBaseMK As Single
        Dim fW_Xishu As Single, fZengJian_Q_Stand As Single
        Dim fW_JH_G As Single, fBaseQQ As Single
        Dim fNKBaseBq As Single, Smax As Single
        Dim fStrengthCheck As Integer, fWeight As Single
        Dim fBaseXeZc As Single, is_OK As Integer
        Dim fNKB_DX_Type As Single, fNKB_QZ_Type As Single
        Dim fBaseW0 As Single
        Dim strToString As String = ""

        ' A leading text record is read and thrown away to keep this section aligned with the
        ' file.
        Input(nFileNum, strToString)
        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)
            Call .InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)

            Call WriteT3("1.均布荷载值计算", False)
            ' 1> 找到自重荷载标准值
            Call Input(nFileNum, fWeight)
            Call .InsertString("横向水平杆的自重标准值  ", False)
            Call .InsertString("P", False)
            WriteDownNote("1", False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN/m", False)
            ' 2> 脚手板的荷载
            Call Input(nFileNum, fBaseFG)
            ' Board load for the transverse bar is two factors and their product, all from the
            ' file. Example: 0.350×1.200 = 0.420 kN/m.
            Call Input(nFileNum, fBaseW0)
            Call Input(nFileNum, fWeight)
            Call .InsertString("脚手板的荷载标准值  ", False)
            Call .InsertString("P", False)
            WriteDownNote("2", False)
            Call .InsertString("=" & Format(fBaseFG, "###0.000") & "×", False)
            Call .InsertString(Format(fBaseW0, "###0.000"), False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN/m", False)
            Call Input(nFileNum, fBaseFG)
            Call Input(nFileNum, fBaseW0)
            Call Input(nFileNum, fWeight)
            Call .InsertString("      活荷载标准值  ", False)
            Call .InsertString("Q", False)
            Call .InsertString("=" & Format(fBaseFG, "###0.000") & "×", False)
            Call .InsertString(Format(fBaseW0, "###0.000"), False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN/m", False)

            ' 1> 脚手板和架子自重
            Call Input(nFileNum, fBaseFG)
            Call Input(nFileNum, fBaseW0)
            Call Input(nFileNum, fNKBaseBq)
            Call Input(nFileNum, fWeight)
            Call .InsertString("      荷载的计算值  ", False)
            Call .InsertString("q", False)
            Call .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fBaseFG, "###0.000") & "+", False)
            Call .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fBaseW0, "###0.000") & "+", False)
            Call .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fNKBaseBq, "###0.000"), False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN/m", False)

            ' * 脚手板计算简图
            Call WriteSpace(16, False)
            ' The transverse section reuses the diagram file of the longitudinal section; only the
            ' caption below it differs.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            Call SetDefault(False)
            Call WriteSpace(24, False)
            Call .InsertLineString("横向水平杆计算简图", False)
            ' 抗弯强度计算和验算
            Call WriteT3("2.抗弯强度计算", False)
            Call .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            Call .InsertLineString("计算公式如下:", False)
            Call WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' The moment inputs are load, span and moment. Example: 4.198×1.200²/8 = 0.756 kN·m,
            ' with the moment itself read from the file.
            Input(nFileNum, fBaseW0)
            Input(nFileNum, fBaseFG)
            Input(nFileNum, fWeight)
            ' Here the first value read is the load and the second the span, the reverse of the
            ' longitudinal section. Example: 2.500×1.200²/8 = 0.450 kN·m.
            Call .InsertString("    M=" & Format(fBaseW0, "###0.000") & "×", False)
            Call .InsertString(Format(fBaseFG, "###0.000"), False)
            WriteUpNote("2", False)
            Call .InsertString("/8", False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN.m", False)
            ' 参考了公式
            Call Input(nFileNum, fBaseW0)
            Call Input(nFileNum, fBaseFG)
            Call Input(nFileNum, fWeight)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                ' γ0 is shown only for editions 0 and 2, but the stress is read from the file
                ' either way.
                Call WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(fBaseW0, "###0.000") & "×10#6#", False, False)
            Else
                Call WriteZW_U_D("    σ=M/W = " & Format(fBaseW0, "###0.000") & "×10#6#", False, False)
            End If
            Call .InsertString("/" & Format(fBaseFG, "###0.0"), False)
            Call .InsertString("=" & Format(fWeight, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            Call .InsertLineString("", False)
            Call Input(nFileNum, fStrengthCheck)
            If fStrengthCheck = 1 Then
                Call WriteW("横向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("横向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            Call .InsertLineString("", False)

            ' 挠度计算和验算
            Call WriteT3("3.挠度计算", False)
            Call .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            Call .InsertLineString("计算公式如下:", False)
            Call WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' The deflection load sum mirrors the longitudinal section: three standard terms added
            ' without factors, and a total taken from the file.
            Call Input(nFileNum, fBaseW0)
            Call Input(nFileNum, fNKBaseBq)
            Call Input(nFileNum, fZengJian_Q_Stand)
            Call Input(nFileNum, fWeight)
            Call .InsertString("荷载标准值", False)
            Call .InsertString(" q", False)
            Call .InsertString("=" & Format(fBaseW0, "###0.000") & "+", False)
            Call .InsertString(Format(fNKBaseBq, "###0.000") & "+", False)
            Call .InsertString(Format(fZengJian_Q_Stand, "###0.000"), False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "kN/m", False)
            ' Deflection example: 5×2.860×1200⁴/(384×2.06×10⁵×107800) ≈ 3.477 mm. The value
            ' printed after "=" is the file's own result.
            Call Input(nFileNum, fBaseW0)
            Call Input(nFileNum, fNKBaseBq)
            Call Input(nFileNum, fZengJian_Q_Stand)
            Call Input(nFileNum, fBaseXeZc)
            Call Input(nFileNum, fWeight)
            Call .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            Call .InsertString("    V=5.0×", False)
            Call .InsertString(Format(fBaseW0, "###0.000") & "×", False)
            Call .InsertString(Format(fNKBaseBq, "###0.0"), False)
            WriteUpNote("4", False)
            Call .InsertString("/(384×" & Format(fZengJian_Q_Stand, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            Call .InsertString("×" & Format(fBaseXeZc, "###0.0") & ")", False)
            Call .InsertLineString("=" & Format(fWeight, "###0.000") & "mm", False)
            ' 检查是否符合要求
            Call Input(nFileNum, fBaseW0)
            Call Input(nFileNum, is_OK)
            If is_OK = 1 Then
                ' As for the longitudinal bar, only a flag of 1 passes; the limit text shows
                ' span/150 and 10 mm.
                Call WriteW("横向水平杆的最大挠度小于" & Format(fBaseW0, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("横向水平杆的最大挠度大于" & Format(fBaseW0, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)

        End With

    End Sub

    ''' <summary>
    ''' 计算扣件抗滑承载力
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        ' fGG, W, fQQ and fR are reused for each load group, and in every group fR holds the
        ' result printed after "=".
        Dim fQQ As Single, fGG As Single, is_OK As Integer
        Dim fR As Single, W As Single
        Dim strToString As String = ""

        ' A leading text record is read and thrown away to keep this section aligned with the
        ' file.
        Input(nFileNum, strToString)
        ' This first flag is overwritten by the second read before the verdict and is never used.
        ' It is read only to keep the file position.
        Input(nFileNum, is_OK)
        With frmTestMyControl.MyRechTxt1
            ' Editions 0 and 2 print the check with γ0 on the load side and define γ0. Every other
            ' edition prints the plain F_R ≤ Q_b and cites clause 5.3.4.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then '国标
                Call .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算:", False)
                Call WriteSpace(32, False)
                Call .InsertString("γ", False)
                WriteDownNote("0", False)
                Call .InsertString("F", False)
                WriteDownNote("R", False)
                Call .InsertString(" ≤ Q", False)
                WriteDownNote("b", False)
                Call .InsertLineString("", False)
                Call .InsertString("其中  Q", False)
                WriteDownNote("b", False)
                ' The 40 kN capacity is fixed text and is not read. The verdict below is the
                ' file's flag.
                Call .InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)
                Call .InsertString("      F", False)
                WriteDownNote("R", False)
                Call .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
                Call .InsertString("     γ", False)
                WriteDownNote("0", False)
                Call .InsertLineString(" —— 结构重要性系数；", False)

            Else
                Call .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算(规范5.3.4):", False)
                Call WriteSpace(32, False)
                Call .InsertString("F", False)
                WriteDownNote("R", False)
                Call .InsertString(" ≤ Q", False)
                WriteDownNote("b", False)
                Call .InsertLineString("", False)
                Call .InsertString("其中  Q", False)
                WriteDownNote("b", False)
                Call .InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)
                Call .InsertString("      F", False)
                WriteDownNote("R", False)
                Call .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
            End If

            Call WriteT3("荷载值计算", False)
            '找到自重荷载标准值
            ' 横杆参数: 长度， 单位长度大横杆自重
            Call Input(nFileNum, fGG)
            ' Bar self-weight is length × weight per metre, giving a load in kN. Example:
            ' 1.200×0.040 = 0.048 kN.
            Call Input(nFileNum, W)
            Call Input(nFileNum, fR)
            Call .InsertString("横杆的自重标准值    ", False)
            Call .InsertString("P", False)
            WriteDownNote("1", False)
            Call .InsertString("=" & Format(fGG, "###0.000") & "×", False)
            Call .InsertString(Format(W, "###0.000"), False)
            Call .InsertLineString("=" & Format(fR, "###0.000") & "kN", False)

            '脚手板的荷载
            Call Input(nFileNum, fGG)
            ' Board load on the joint is three factors and their product. Example:
            ' 1.200×1.200×0.350 = 0.504 kN.
            Call Input(nFileNum, W)
            Call Input(nFileNum, fQQ)
            Call Input(nFileNum, fR)
            Call .InsertString("脚手板的荷载标准值  ", False)
            Call .InsertString("P", False)
            WriteDownNote("2", False)
            Call .InsertString("=" & Format(fGG, "###0.000") & "×", False)
            Call .InsertString(Format(W, "###0.000") & "×", False)
            Call .InsertString(Format(fQQ, "###0.000"), False)
            Call .InsertLineString("=" & Format(fR, "###0.000") & "kN", False)
            Call Input(nFileNum, fGG)
            Call Input(nFileNum, W)
            Call Input(nFileNum, fQQ)
            Call Input(nFileNum, fR)
            Call .InsertString("      活荷载标准值  ", False)
            Call .InsertString("Q", False)
            Call .InsertString("=" & Format(fGG, "###0.000") & "×", False)
            Call .InsertString(Format(W, "###0.000") & "×", False)
            Call .InsertString(Format(fQQ, "###0.000"), False)
            Call .InsertLineString("=" & Format(fR, "###0.000") & "kN", False)
            '脚手板和架子自重
            Call Input(nFileNum, fGG)
            ' The design reaction inputs are bar weight, board load, live load and the result. The
            ' printed sum uses the edition load factors, with γ0 in front for editions 0 and 2.
            Call Input(nFileNum, W)
            Call Input(nFileNum, fQQ)
            Call Input(nFileNum, fR)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                ' Example with the 2021 factors: 1.000×(1.30×0.200 + 1.30×0.500 + 1.50×3.000) =
                ' 5.410 kN.
                Call WriteZW_U_D("      荷载的计算值  γ&0&R = " & Format(gfImp_XiShu, "###0.000") & "×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fGG, "###0.000"), False, False)
                Call .InsertString("+" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(W, "###0.000") & "+", False)
                Call .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fQQ, "###0.000"), False)
                Call .InsertLineString(") = " & Format(fR, "###0.000") & "kN", False)
            Else
                Call .InsertString("      荷载的计算值  R", False)
                ' The 2010 edition shows the same sum without γ0. Example: 1.20×0.200 + 1.20×0.500
                ' + 1.40×3.000 = 5.040 kN.
                Call .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fGG, "###0.000") & "+", False)
                Call .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(W, "###0.000") & "+", False)
                Call .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fQQ, "###0.000"), False)
                Call .InsertLineString("=" & Format(fR, "###0.000") & "kN", False)
            End If
            ' This second flag decides the verdict: 1 passes, and any other value prints the
            ' failure line and clears gblnOpt.
            Call Input(nFileNum, is_OK)
            If is_OK = 1 Then
                Call WriteW("盘扣节点抗剪承载力的设计计算满足要求!", True, True, False)
            Else
                Call WriteW("盘扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call .InsertLineString("", False)
            Call SetDefault(False)

        End With

    End Sub

    ''' <summary>
    ''' 计算脚手架传给立杆的荷载（恒载，活载，顺风车和风载）
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' fOPT is only a display factor for the wind combination line. The totals all come from
        ' the file.
        Dim fGG As Single
        Dim fChangDu As Single, fWeight As Single
        Dim fKuanDu As Single
        Dim is_Wind As Integer
        Dim maxGe_Di_12 As Integer
        Dim fUz As Single, fUs As Single, fW0 As Single
        Dim t1 As Single, t2 As Single, t3 As Single
        Dim fWk As Single ' 风荷载值
        Dim nCeng_12 As Integer
        Dim strToString As String = ""
        Dim fOPT As Double ' 考虑风载时，乘以的荷载放大系数

        ' A leading text record is read and thrown away to keep this section aligned with the
        ' file.
        Input(nFileNum, strToString)

        With frmTestMyControl.MyRechTxt1
            ' 恒荷载的计算主要是立杆所受到的压力没有确定大小
            Call .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)
            ' 1> 找到自重荷载标准值
            Input(nFileNum, fGG)
            ' These are the per-metre structure weight, the height it acts over, and N_G1.
            ' Example: 0.1500×10.000 = 1.500 kN.
            Input(nFileNum, fChangDu)
            Input(nFileNum, fWeight)
            Call .InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" & Format(fGG, "###0.0000"), False)
            Call .InsertLineString("", False)
            Call WriteSpace(12, False)
            Call .InsertString("N", False)
            WriteDownNote("G1", False)
            Call .InsertString(" = " & Format(fGG, "###0.000") & "×", False)
            Call .InsertString(Format(fChangDu, "###0.000"), False)
            Call .InsertString("=" & Format(fWeight, "###0.000") & "kN", False)
            Call .InsertLineString("", False)

            '脚手板的荷载
            Call Input(nFileNum, fGG)
            Call .InsertString("(2)脚手板的自重标准值(kN/m", False)
            WriteUpNote("2", False)
            Call .InsertString(")；", False)
            Call .InsertString("脚手板标准值为" & Format(fGG, "###0.00"), False)
            Call .InsertLineString("", False)
            ' N_G2 is board weight × layers × two spacings. Example: 0.35×2×1.200×1.200 = 1.008
            ' kN. The layer count is an Integer and prints without decimals.
            Call Input(nFileNum, nCeng_12)
            Call Input(nFileNum, fChangDu)
            Call Input(nFileNum, fKuanDu)
            Call Input(nFileNum, fWeight)

            Call WriteSpace(12, False)
            Call .InsertString("N", False)
            WriteDownNote("G2", False)
            Call .InsertString(" = " & Format(fGG, "###0.000") & "×", False)
            Call .InsertString(Format(nCeng_12, "###0") & "×", False)
            Call .InsertString(Format(fChangDu, "###0.000") & "×", False)
            Call .InsertString(Format(fKuanDu, "###0.000"), False)
            Call .InsertString("=" & Format(fWeight, "###0.000") & "kN", False)

            Call .InsertLineString("", False)

            ' 栏杆与挡脚手板自重标准值(kN/m)；
            Call Input(nFileNum, fGG)
            Call .InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)
            Call .InsertString("本例栏杆脚手板挡板，自重标准值为" & Format(fGG, "###0.00"), False)
            Call .InsertLineString("", False)
            ' N_G3 is railing weight × length × count, printed in that order. Example:
            ' 0.17×1.200×2 = 0.408 kN.
            Call Input(nFileNum, maxGe_Di_12)
            Call Input(nFileNum, fChangDu)
            Call Input(nFileNum, fWeight)
            Call WriteSpace(12, False)
            Call .InsertString("N", False)
            WriteDownNote("G3", False)
            Call .InsertString(" = " & Format(fGG, "###0.000") & "×", False)
            Call .InsertString(Format(fChangDu, "###0.000") & "×", False)
            Call .InsertString("" & Format(maxGe_Di_12, "###0") & "", False)
            Call .InsertString("=" & Format(fWeight, "###0.000") & "kN", False)
            Call .InsertLineString("", False)


            ' 挂密目网
            Call Input(nFileNum, fGG)
            Call .InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False)
            WriteUpNote("2", False)
            Call .InsertString(")；", False)
            Call .InsertString(Format(fGG, "###0.000"), False)
            Call .InsertLineString("", False)
            ' N_G4 is net weight × two lengths. Example: 0.010×1.200×10.000 = 0.120 kN.
            Call Input(nFileNum, fChangDu)
            Call Input(nFileNum, fKuanDu)
            Call Input(nFileNum, fWeight)
            Call WriteSpace(12, False)
            Call .InsertString("N", False)
            WriteDownNote("G4", False)
            Call .InsertString(" = " & Format(fGG, "###0.000") & "×", False)
            Call .InsertString(Format(fChangDu, "###0.000") & "×", False)
            Call .InsertString(Format(fKuanDu, "###0.000"), False)
            Call .InsertString("=" & Format(fWeight, "###0.000") & "kN", False)
            Call .InsertLineString("", False)

            ' The permanent total is read from the file rather than summed from the four values
            ' above. Example: 1.500 + 1.008 + 0.408 + 0.120 = 3.036 kN.
            Call Input(nFileNum, fWeight)
            Call .InsertString("经计算得到，静荷载标准值 N", False)
            WriteDownNote("G", False)
            Call .InsertString(" = N", False)
            WriteDownNote("G1", False)
            Call .InsertString("+N", False)
            WriteDownNote("G2", False)
            Call .InsertString("+N", False)
            WriteDownNote("G3", False)
            Call .InsertString("+N", False)
            WriteDownNote("G4", False)
            Call .InsertString(" = " & Format(fWeight, "###0.000") & "kN。", False)
            Call .InsertLineString("", False)

            ' NGk keeps the permanent-load total for the 2010 and 2021 foundation check, which
            ' reads it after this section.
            NGk = fWeight
            '活荷载
            Call .InsertString("活荷载为施工荷载标准值产生的轴向力总和。", False)
            Call .InsertLineString("", False)
            ' Live load is load × layers × two spacings, shown with the printed /2. Example:
            ' 3.0×2×1.200×1.200/2 = 4.320 kN. The total comes from the file.
            Call Input(nFileNum, fGG)
            Call Input(nFileNum, nCeng_12)
            Call Input(nFileNum, fChangDu)
            Call Input(nFileNum, fKuanDu)
            Call Input(nFileNum, fWeight)
            Call .InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            Call .InsertString(" = " & Format(fGG, "###0.000") & "×", False)
            Call .InsertString(Format(nCeng_12, "###0") & "×", False)
            Call .InsertString(Format(fChangDu, "###0.000") & "×", False)
            ' The "/2" and the other factors are display text. The total comes from the file, and
            ' that total is what NQk stores.
            Call .InsertString(Format(fKuanDu, "###0.000") & "/2", False)
            Call .InsertString("=" & Format(fWeight, "###0.000") & "kN", False)
            Call .InsertLineString("", False)
            ' NQk keeps the live-load total for the foundation check. In those editions the
            ' pressure is worked out in WriteBaseForce as (NGk+NQk)/A.
            NQk = fWeight
            Input(nFileNum, is_Wind)
            ' When the flag is not 1, no wind values are read and the combined-load lines are not
            ' printed. The no-wind result after this block is always read.
            If is_Wind = 1 Then
                Call .InsertString("风荷载标准值应按照以下公式计算", False)
                Call .InsertLineString("", False)
                Call WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)
                Call SetDefault(False)
                ' t. 基本风压
                Call Input(nFileNum, fW0)
                Call .InsertString("其中  W", False)
                WriteDownNote("0", False)
                Call .InsertString(" —— 基本风压(kN/m", False)
                WriteUpNote("2", False)
                Call .InsertString(")，    W", False)
                WriteDownNote("0", False)
                Call .InsertString(" = " & Format(fW0, "###0.000"), False)
                Call .InsertLineString("", False)
                ' z.风压高度变化系数
                Call Input(nFileNum, fUz)
                Call .InsertString("      U", False)
                WriteDownNote("z", False)
                Call .InsertString(" —— 风荷载高度变化系数，U", False)
                WriteDownNote("z", False)
                Call .InsertString(" = " & Format(fUz, "###0.000"), False)
                Call .InsertLineString("", False)
                ' s.风荷载体型系数
                Call Input(nFileNum, fUs)
                Call .InsertString("     U", False)
                WriteDownNote("s", False)
                Call .InsertString(" —— 风荷载体型系数：    U", False)
                WriteDownNote("s", False)
                Call .InsertString(" = " & Format(fUs, "###0.000"), False)
                Call .InsertLineString("", False)
                ' 风荷载
                Call Input(nFileNum, fWk)
                ' Wk is printed as W0×Uz×Us, with the product taken from the file. Example:
                ' 0.400×1.250×0.900 = 0.450 kN/m².
                Call .InsertString("经计算得到：W", False)
                WriteDownNote("k", False)
                Call .InsertString(" = " & Format(fW0, "###0.000") & "×", False)
                Call .InsertString(Format(fUz, "###0.000") & "×", False)
                Call .InsertString(Format(fUs, "###0.000"), False)
                Call .InsertString(" = " & Format(fWk, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                Call .InsertString("。", False)
                Call .InsertLineString("", False)

                ' 组合荷载
                Call .InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
                Call .InsertLineString("", False)
                ' The national and 2021 editions put a factor of 1 on the live term, so fOPT
                ' prints as 1.0 in the line below.
                If nMark_GuiFan = 0 Then ' 国标规范
                    ' The formula line is fixed text for each edition, while the worked line below
                    ' prints gfDeadL_XiShu and gfLiveL_XiShu. For edition 0 those are 1.2 and 1.4,
                    ' so text and numbers agree.
                    Call WriteZWL_U_D("    N = 1.2N&G& + 1.4N&Q&", True, False)
                    fOPT = 1
                Else
                    If nMark_GuiFan = 2 Then ' 2021行标
                        Call WriteZWL_U_D("    N = 1.3N&G& + 1.5N&Q&", True, False)
                        fOPT = 1
                    Else '行标
                        Call WriteZWL_U_D("    N = 1.2N&G& + 0.9×1.4N&Q&", True, False)
                        ' Only the 2010 edition, meaning any nMark_GuiFan other than 0 or 2,
                        ' scales the live term by 0.9. The printed factor is display only and the
                        ' total comes from the file. Example: 1.20×12.000 + 0.9×1.40×5.000 =
                        ' 20.700 kN.
                        fOPT = 0.9
                    End If
                End If

                ' t1 is N_G, t2 is N_Q and the third value is the total. Example for edition 0:
                ' 1.20×12.000 + 1.0×1.40×5.000 = 21.400 kN.
                Call Input(nFileNum, t1)
                Call Input(nFileNum, t2)
                Call Input(nFileNum, fWeight)

                Call .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                Call .InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
                Call .InsertString(Format(t1, "###0.000") & "+" & Format(fOPT, "###0.0") & "×" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
                Call .InsertString(Format(t2, "###0.000") & "=", False)
                Call .InsertString(Format(fWeight, "###0.000") & "kN", False)
                Call .InsertLineString("", False)
            End If

            Call .InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            Call WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
            ' The no-wind combination is read whatever the wind flag was. Example for edition 2:
            ' 1.30×12.000 + 1.50×5.000 = 23.100 kN, and the printed total is the file's.
            Call Input(nFileNum, t1)
            Call Input(nFileNum, t2)
            Call Input(nFileNum, fWeight)

            Call .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
            Call .InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            Call .InsertString(Format(t1, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
            Call .InsertString(Format(t2, "###0.000") & "=", False)
            Call .InsertString(Format(fWeight, "###0.000") & "kN", False)
            Call .InsertLineString("", False)
            ' This is a second wind flag, separate from the first. Each wind block reads its
            ' values only when its own flag is 1, so the writer must emit values under the same
            ' two flags.
            Input(nFileNum, is_Wind)
            ' The moment block prints only when the second flag is 1, and the edition then picks
            ' the formula text. All three branches read the same four values, so the edition
            ' choice does not change the record count here.
            If is_Wind = 1 Then
                If nMark_GuiFan = 0 Then '国标规范
                    Call .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                    WriteDownNote("W", False)
                    Call .InsertLineString("计算公式", False)
                    Call .InsertString("    M", False)
                    WriteDownNote("W", False)
                    Call .InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & "×0.6×ξW", False)
                    WriteDownNote("k", False)
                    Call .InsertString("l", False)
                    WriteDownNote("a", False)
                    Call .InsertString("h", False)
                    WriteUpNote("2", False)
                    Call .InsertLineString("/10", False)
                    Call .InsertString("其中  W", False)
                    WriteDownNote("k", False)
                    Call .InsertString(" ——  风荷载标准值(kN/m", False)
                    WriteUpNote("2", False)
                    Call .InsertString(")；", False)
                    Call .InsertLineString("", False)
                    Call .InsertString("      l", False)
                    WriteDownNote("a", False)
                    Call .InsertString(" —— 立杆的纵距 (m)；", False)
                    Call .InsertLineString("", False)
                    Call .InsertString("      ξ —— 弯矩折减系数；取1.0", False)
                    Call .InsertLineString("", False)
                    Call .InsertString("      h —— 架体步距 (m)。", False)
                    Call .InsertLineString("", False)
                    ' The moment comes first in the file but is printed last. The next three
                    ' values are Wk, la and h.
                    Call Input(nFileNum, fWeight)
                    Call Input(nFileNum, t1)
                    Call Input(nFileNum, t2)
                    Call Input(nFileNum, t3)
                    Call .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                    Call .InsertString("    M", False)
                    WriteDownNote("w", False)
                    ' Example: 1.40×0.6×1.0×0.35×1.200×1.500×1.500/10 = 0.079 kN·m. t1 is Wk, t2
                    ' the pole spacing, and t3 the step, printed twice for h².
                    Call .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×1.0×" & Format(t1, "###0.00") & "×" & Format(t2, "###0.000") & "×", False)
                    Call .InsertString(Format(t3, "###0.000") & "×", False)
                    Call .InsertString(Format(t3, "###0.000") & "/10 = ", False)
                    Call .InsertString(Format(fWeight, "###0.000") & "kN.m", False)
                    Call .InsertLineString("", False)
                Else
                    ' 2021 example: 0.9×1.50×0.300×1.500×1.800×1.800/10 = 0.197 kN·m. The total is
                    ' read from the file.
                    If nMark_GuiFan = 2 Then  '2021行标
                        Call .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                        WriteDownNote("W", False)
                        Call .InsertLineString("计算公式", False)
                        ' The 2021 and 2010 branches print the same formula text. The factor in
                        ' the worked line is gfLiveL_XiShu as set by the edition in
                        ' WriteBasicValue.
                        Call WriteZWL_U_D("    M&W& = 0.9×λ&Q&W&k&l&a&h#2#/10", True, False)
                        Call .InsertString("其中  W", False)
                        WriteDownNote("k", False)
                        Call .InsertString(" ——  风荷载标准值(kN/m", False)
                        WriteUpNote("2", False)
                        Call .InsertString(")；", False)
                        Call .InsertLineString("", False)
                        Call .InsertString("      l", False)
                        WriteDownNote("a", False)
                        Call .InsertString(" —— 立杆的纵距 (m)；", False)
                        Call .InsertLineString("", False)
                        Call .InsertString("      h —— 立杆的步距 (m)。", False)
                        Call .InsertLineString("", False)
                        ' The read order matches the national branch: moment, Wk, la, h.
                        Call Input(nFileNum, fWeight)
                        Call Input(nFileNum, t1)
                        Call Input(nFileNum, t2)
                        Call Input(nFileNum, t3)
                        Call .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                        Call .InsertString("    M", False)
                        WriteDownNote("w", False)
                        Call .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(t1, "###0.000") & "×", False)
                        Call .InsertString(Format(t2, "###0.000") & "×", False)
                        Call .InsertString(Format(t3, "###0.000") & "×", False)
                        Call .InsertString(Format(t3, "###0.000") & "/10 = ", False)
                        Call .InsertString(Format(fWeight, "###0.000") & "kN.m", False)
                        Call .InsertLineString("", False)

                    Else ' 行标
                        Call .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                        WriteDownNote("W", False)
                        Call .InsertLineString("计算公式", False)
                        Call WriteZWL_U_D("    M&W& = 0.9×λ&Q&W&k&l&a&h#2#/10", True, False)
                        Call .InsertString("其中  W", False)
                        WriteDownNote("k", False)
                        Call .InsertString(" ——  风荷载标准值(kN/m", False)
                        WriteUpNote("2", False)
                        Call .InsertString(")；", False)
                        Call .InsertLineString("", False)
                        Call .InsertString("      l", False)
                        WriteDownNote("a", False)
                        Call .InsertString(" —— 立杆的纵距 (m)；", False)
                        Call .InsertLineString("", False)
                        Call .InsertString("      h —— 立杆的步距 (m)。", False)
                        Call .InsertLineString("", False)
                        ' 2010 example: 0.9×1.40×0.300×1.500×1.800×1.800/10 = 0.184 kN·m, with the
                        ' factor coming from gfLiveL_XiShu.
                        Call Input(nFileNum, fWeight)
                        Call Input(nFileNum, t1)
                        Call Input(nFileNum, t2)
                        Call Input(nFileNum, t3)
                        Call .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                        Call .InsertString("    M", False)
                        WriteDownNote("w", False)
                        Call .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(t1, "###0.000") & "×", False)
                        Call .InsertString(Format(t2, "###0.000") & "×", False)
                        Call .InsertString(Format(t3, "###0.000") & "×", False)
                        Call .InsertString(Format(t3, "###0.000") & "/10 = ", False)
                        Call .InsertString(Format(fWeight, "###0.000") & "kN.m", False)
                        Call .InsertLineString("", False)

                    End If

                End If
            End If


        End With

    End Sub

    ''' <summary>
    ''' 计算立杆的稳定性
    ''' nType = 1 带圆杆抗剪 ,否则没有
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' The national stability writer reads two groups, the no-wind check and then the wind
        ' check. Each group ends in its own flag, and either flag can clear gblnOpt.
        Dim t1 As Single, t2 As Single, fI_BanJing As Single
        Dim nCheck As Integer, fW_Mda As Single
        Dim UOz As Single, UOs As Single, fW0 As Single
        Dim WK As Single, Pk As Single
        Dim nL_0 As Integer
        ' WK-1 和 WK-2
        Dim fValue As Single, fri As Single, fA_Mkd As Single
        Dim Smax As Single, is_OK As Integer
        Dim fXiShu_D As Single
        Dim strToString As String = ""

        ' A leading text record is read and thrown away to keep this section aligned with the
        ' file.
        Input(nFileNum, strToString)
        With frmTestMyControl.MyRechTxt1
            ' ***********************************************************************
            ' 不考虑风荷载时，立杆的稳定性计算公式
            '************************************************************************
            Call .InsertLineString("", False)
            Call .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            ' This is the no-wind formula image shared with the 2021 writer. The 2010 writer uses
            ' its own pair of images.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            Call SetDefault(False)
            Call .InsertLineString("", False)
            ' This first N is printed only in the legend. The σ line uses the second N read
            ' further down.
            Input(nFileNum, fri)
            Call .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fri, "###0.00") & "kN", False)
            Call .InsertLineString("", False)
            Call .InsertString("     ", False)
            ' Glyph 5 stands where the stability-factor symbol goes in this legend line. It is
            ' inserted again before the φ value in the worked line.
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            ' 2> 长细比
            Call .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            Call .InsertString("/i 查表得到；", False)
            Call .InsertLineString("", False)
            ' The radius of gyration is read in cm and later multiplied by 10 to print in mm in
            ' the slenderness line.
            Input(nFileNum, fI_BanJing)
            Call .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fI_BanJing, "###0.00"), False)
            Call .InsertLineString("", False)
            Input(nFileNum, fA_Mkd)
            Call .InsertString("      A", False)
            Call .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            Call .InsertString(")； A", False)
            Call .InsertString(" = " & Format(fA_Mkd, "###0.00"), False)
            Call .InsertLineString("", False)

            ' W is printed in the legend only. The wind σ line uses its own W, read later.
            Input(nFileNum, fW_Mda)
            Call .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            Call .InsertString(")；W = " & Format(fW_Mda, "###0.00"), False)
            Call .InsertLineString("", False)

            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            Call .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            Call .InsertString(")；", False)
            Call .InsertLineString("", False)

            ' [f] is printed here. fValue is then overwritten by the next group, where it holds σ.
            Input(nFileNum, fValue)
            Call .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            Call .InsertString("[f] = " & Format(fValue, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)
            Call .InsertString("      l", False)
            WriteDownNote("0", False)
            Call .InsertString(" —— 计算长度 (m)；", False)
            Call .InsertLineString("", False)

            Call .InsertString("参照《盘扣式规范》，由公式计算 ", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call .InsertString("立杆计算长度：l", False)
            WriteDownNote("0", False)
            Call .InsertString(" = ηh                        (2) ", False)
            Call .InsertLineString("", False)
            ' η is printed, but l0 itself comes from the file in the next group and is not formed
            ' from η×h here.
            Input(nFileNum, fXiShu_D)
            Call .InsertString("     η—— 计算长度修正系数，取值为" & Format(fXiShu_D, "###0.000") & "；", False)
            Call .InsertLineString("", False)

            ' UOz holds the step h here. It is reused for wind values further down.
            Input(nFileNum, UOz)
            Call .InsertString("     h —— 立杆步距；h = " & Format(UOz, "###0.00") & "m；", False)
            Call .InsertLineString("", False)
            ' N is read again here, and this second value is the one used in the σ line.
            Input(nFileNum, fri)
            ' After the second N come l0 in metres, the slenderness λ, the stability factor φ and
            ' the stress σ. All are printed as read, with only unit conversions made here.
            Input(nFileNum, t1)
            Input(nFileNum, t2)
            Input(nFileNum, Pk)
            Input(nFileNum, fValue)

            Call WriteS_U_D("l&0&=" & Format(t1, "###0.000") & "m；", False, False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            ' The length in metres and the radius in centimetres are both turned into millimetres
            ' so the ratio shows as λ. Example: 1.800 m and 1.59 cm print as 1800/15.9 = 113.208.
            Call WriteS_U_D("=" & Format(t1 * 1000, "###0") & "/" & Format(fI_BanJing * 10, "###0.0") & "=" & Format(t2, "###0.000") & ",    ", False, False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            Call .InsertString("=" & Format(Pk, "###0.000"), False)
            Call .InsertLineString("", False)
            Call .InsertLineString("立杆稳定性验算:", False)
            ' N in kN ×1000 gives N, and A in cm² ×100 gives mm². Example: 1.00×20000/(0.500×571)
            ' = 70.053 N/mm². The value after "=" is the file's own result and is not recomputed
            ' here.
            Call WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fri * 1000, "###0") & "/(" & Format(Pk, "###0.000") & "×" & fA_Mkd * 100 & ")=" & Format(fValue, "###0.000") & "N/mm#2#,", False, False)

            ' As elsewhere, only a flag of 1 passes; σ and [f] are not compared here.
            Input(nFileNum, is_OK)
            If is_OK = 1 Then
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)

            '*******************************************************************
            ' 考虑风荷载时，立杆的稳定性计算
            '*******************************************************************

            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            ' This is the wind-case image. The legend below lists each symbol before the worked
            ' values.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            Call SetDefault(False)
            Call .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            Call .InsertString("计算公式", False)
            Call .InsertLineString("", False)
            Call .InsertString("                 M", False)
            WriteDownNote("W", False)
            ' The printed factor is gfLiveL_XiShu, which for edition 0 is 1.40, so the line reads
            ' 1.40×0.6Wk·la·h²/10.
            Call .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6W", False)
            WriteDownNote("k", False)
            Call .InsertString("l", False)
            WriteDownNote("a", False)
            Call .InsertString("h", False)
            WriteUpNote("2", False)
            Call .InsertString("/10", False)
            Call .InsertLineString("", False)
            Call .InsertString("其中  W", False)
            WriteDownNote("k", False)
            Call .InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            Call .InsertString(")；", False)
            Call .InsertLineString("", False)
            ' Wk comes first, then the height factor, the shape factor and the basic pressure. The
            ' printed order is Uz×Us×W0 = Wk.
            Input(nFileNum, WK)
            Input(nFileNum, UOz)
            Input(nFileNum, UOs)
            Input(nFileNum, fW0)
            Call WriteSpace(16, False)
            ' Example: 1.000×0.800×0.350 = 0.280 kN/m². The result after "=" comes from the file.
            Call WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(UOz, "###0.000") & "×", False, False)
            Call .InsertString(Format(UOs, "###0.000") & "×", False)
            Call .InsertString(Format(fW0, "###0.000"), False)
            Call .InsertString("=" & Format(WK, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            Call .InsertLineString("", False)
            ' From here UOz, UOs and WK hold the step h, the spacing la and the spacing lb, not
            ' the wind factors they held above.
            Input(nFileNum, UOz)
            ' These three spacings are only printed. The moment line below reads its own copies.
            Input(nFileNum, UOs)
            Input(nFileNum, WK)
            Call .InsertString("      h —— 立杆的步距，" & Format(UOz, "###0.00") & "m；", False)
            Call .InsertLineString("", False)
            Call .InsertString("      l", False)
            WriteDownNote("a", False)
            Call .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(UOs, "###0.00") & "m；", False)
            Call .InsertLineString("", False)

            Call .InsertString("      l", False)
            WriteDownNote("b", False)
            Call .InsertString(" —— 立杆横向间距，" & Format(WK, "###0.00") & "m；", False)

            Call .InsertLineString("", False)

            Call .InsertString("      N", False)
            WriteDownNote("w", False)
            Call .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            Call .InsertLineString("", False)

            ' Smax is the wind moment, UOz is Wk and UOs is la. WK is the step h, which is printed
            ' twice to show h².
            Input(nFileNum, Smax)
            Input(nFileNum, UOz)
            Input(nFileNum, UOs)
            Input(nFileNum, WK)

            Call .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            ' The national form is 1.4×0.6×Wk×la×h²/10. Example:
            ' 1.40×0.6×0.280×1.200×1.500×1.500/10 = 0.064 kN·m.
            Call .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(UOz, "###0.000") & "×", False)
            Call .InsertString(Format(UOs, "###0.000") & "×", False)
            Call .InsertString(Format(WK, "###0.000") & "×", False)
            Call .InsertString(Format(WK, "###0.000") & "/10=", False)
            Call .InsertString(Format(Smax, "###0.000") & "kN.m；", False)
            Call .InsertLineString("", False)


            ' Example: 1.00×(20000/(0.500×571)+64000/5080) = 82.651 N/mm². Here 64000 N·mm is
            ' 0.064 kN·m and 5080 mm³ is 5.08 cm³.
            Input(nFileNum, UOz)
            Input(nFileNum, UOs)
            Input(nFileNum, fA_Mkd)
            Input(nFileNum, Smax)
            Input(nFileNum, WK)
            Input(nFileNum, fValue)
            Call .InsertLineString("立杆稳定性验算:", False)
            ' N goes from kN to N (×1000), M from kN·m to N·mm (×10⁶) and W from cm³ to mm³
            ' (×1000). At this point UOz, UOs, Smax and WK hold N, φ, M and W, not the wind values
            ' they held earlier.
            Call WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(UOz * 1000, "###0") & "/(" & Format(UOs, "###0.000") & "×" & fA_Mkd * 100 & ")+" & Format(Smax * 1000 * 1000, "###0") & "/" & Format(WK * 1000, "###0") & ")=" & Format(fValue, "###0.000") & "N/mm#2#,", False, False)

            Input(nFileNum, is_OK)
            ' Only a wind-case flag of 1 passes. The failure text suggests a different remedy from
            ' the no-wind case.
            If is_OK = 1 Then
                Call WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            Call .InsertLineString("", False)
            Call SetDefault(False)
        End With

    End Sub

    ''' <summary>
    ''' 计算立杆的稳定性
    ''' nType = 1 带圆杆抗剪 
    ''' 2021年版本B2.2 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WritePoleStability_2021(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim t1 As Single, t2 As Single, fI_BanJing As Single
        Dim nCheck As Integer, fW_Mda As Single
        Dim UOz As Single, UOs As Single, fW0 As Single
        Dim WK As Single, Pk As Single
        Dim nL_0 As Integer
        ' WK-1 和 WK-2
        Dim fValue As Single, fri As Single, fA_Mkd As Single
        Dim Smax As Single, is_OK As Integer
        Dim fXiShu_D As Single, fXiShu_H As Single
        Dim strToString As String = ""

        ' A leading text record is read and thrown away to keep this section aligned with the
        ' file.
        Input(nFileNum, strToString)
        With frmTestMyControl.MyRechTxt1
            ' ***********************************************************************
            ' 不考虑风荷载时，立杆的稳定性计算公式
            '************************************************************************
            Call .InsertLineString("", False)
            Call .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            ' The 2021 writer uses the same no-wind formula image as the national one.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            Call SetDefault(False)
            Call .InsertLineString("", False)
            Input(nFileNum, fri)
            Call .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fri, "###0.00") & "kN", False)
            Call .InsertLineString("", False)
            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            ' 2> 长细比
            Call .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            Call .InsertString("/i 查表得到；", False)
            Call .InsertLineString("", False)
            Input(nFileNum, fI_BanJing)
            Call .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fI_BanJing, "###0.00"), False)
            Call .InsertLineString("", False)
            Input(nFileNum, fA_Mkd)
            Call .InsertString("      A", False)
            Call .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            Call .InsertString(")； A", False)
            Call .InsertString(" = " & Format(fA_Mkd, "###0.00"), False)
            Call .InsertLineString("", False)

            Input(nFileNum, fW_Mda)
            Call .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            Call .InsertString(")；W = " & Format(fW_Mda, "###0.00"), False)
            Call .InsertLineString("", False)

            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            Call .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            Call .InsertString(")；", False)
            Call .InsertLineString("", False)

            Input(nFileNum, fValue)
            Call .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            Call .InsertString("[f] = " & Format(fValue, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)
            Call .InsertString("      l", False)
            WriteDownNote("0", False)
            Call .InsertString(" —— 计算长度 (m)；", False)
            Call .InsertLineString("", False)

            Call .InsertString("参照《盘扣式规范》2021，由公式计算 ", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)

            Call WriteZWL_U_D("立杆计算长度：l&0& = β&H&ηh  ", True, False)
            ' The 2021 layout has the height factor βH before η, which is one more value than the
            ' other editions read. The two must stay in this order.
            Input(nFileNum, fXiShu_H)
            ' βH is printed with three decimals, such as 1.000. It enters no calculation here,
            ' since l0 comes from the file.
            Call WriteZWL_U_D("     β&H&—— 支撑架搭设高度调整系数，取值为" & Format(fXiShu_H, "###0.000") & "；", True, False)

            Input(nFileNum, fXiShu_D)
            Call WriteZWL_U_D("     η—— 计算长度修正系数，取值为" & Format(fXiShu_D, "###0.000") & "；", True, False)
            Call .InsertLineString("", False)

            Input(nFileNum, UOz)
            Call WriteZWL_U_D("     h —— 立杆步距；h = " & Format(UOz, "###0.00") & "m；", True, False)
            Call .InsertLineString("", False)
            ' N is read again here, and this second value is the one used in the σ line.
            Input(nFileNum, fri)
            ' After the second N come l0, λ, φ and σ. The λ read here is the value compared
            ' against the 210 limit below.
            Input(nFileNum, t1)
            Input(nFileNum, t2)
            Input(nFileNum, Pk)
            Input(nFileNum, fValue)

            Call WriteS_U_D("l&0&=" & Format(t1, "###0.000") & "m；", False, False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            Call WriteS_U_D("=" & Format(t1 * 1000, "###0") & "/" & Format(fI_BanJing * 10, "###0.0") & "=" & Format(t2, "###0.000") & ",    ", False, False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            Call .InsertString("=" & Format(Pk, "###0.000"), False)
            Call .InsertLineString("", False)

            '2021长细比计算
            If t2 <= 210 Then
                ' This limit check needs no file flag, so it adds no read. Exactly 210 passes. For
                ' example, λ = 113.208 passes, while 215.000 fails and clears gblnOpt.
                Call .InsertString("长细比  λ≤ 210，", False)
                Call WriteW("长细比验算满足要求!", True, True, False)
            Else
                Call .InsertString("长细比  λ ＞ 210，", False)
                Call WriteW("长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            Call .InsertLineString("立杆稳定性验算:", False)
            ' The 2021 no-wind σ line has the same form as the national one, with γ0 printed from
            ' gfImp_XiShu.
            Call WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fri * 1000, "###0") & "/(" & Format(Pk, "###0.000") & "×" & fA_Mkd * 100 & ")=" & Format(fValue, "###0.000") & "N/mm#2#,", False, False)

            Input(nFileNum, is_OK)
            If is_OK = 1 Then
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)

            '*******************************************************************
            ' 考虑风荷载时，立杆的稳定性计算
            '*******************************************************************

            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            Call SetDefault(False)
            Call WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&W&计算公式", True, False)
            ' For the 2021 edition this prints as 0.9×1.50, because gfLiveL_XiShu was set to 1.5.
            Call WriteZWL_U_D("      M&W&=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W&k&l&a&h#2#/10", True, False)
            Call WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)
            ' The read order is Wk, height factor, shape factor, basic pressure. They are printed
            ' as Uz×Us×W0 = Wk.
            Input(nFileNum, WK)
            Input(nFileNum, UOz)
            Input(nFileNum, UOs)
            Input(nFileNum, fW0)
            Call WriteSpace(16, False)
            Call WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(UOz, "###0.000") & "×", False, False)
            Call .InsertString(Format(UOs, "###0.000") & "×", False)
            Call .InsertString(Format(fW0, "###0.000"), False)
            Call .InsertString("=" & Format(WK, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            Call .InsertLineString("", False)

            ' Step h, spacing la and spacing lb are printed in the legend only.
            Input(nFileNum, UOz)
            Input(nFileNum, UOs)
            Input(nFileNum, WK)
            Call .InsertString("      h —— 立杆的步距，" & Format(UOz, "###0.00") & "m；", False)
            Call .InsertLineString("", False)
            Call .InsertString("      l", False)
            WriteDownNote("a", False)
            Call .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(UOs, "###0.00") & "m；", False)
            Call .InsertLineString("", False)

            Call .InsertString("      l", False)
            WriteDownNote("b", False)
            Call .InsertString(" —— 立杆横向间距，" & Format(WK, "###0.00") & "m；", False)

            Call .InsertLineString("", False)

            Call .InsertString("      N", False)
            WriteDownNote("w", False)
            Call .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            Call .InsertLineString("", False)

            Input(nFileNum, Smax)
            Input(nFileNum, UOz)
            Input(nFileNum, UOs)
            ' Example: 0.9×1.50×0.280×1.200×1.500×1.500/10 = 0.102 kN·m. UOz is Wk, UOs is la, and
            ' WK is the step, printed twice for h².
            Input(nFileNum, WK)

            Call .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            Call .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(UOz, "###0.000") & "×", False)
            Call .InsertString(Format(UOs, "###0.000") & "×", False)
            Call .InsertString(Format(WK, "###0.000") & "×", False)
            Call .InsertString(Format(WK, "###0.000") & "/10=", False)
            Call .InsertString(Format(Smax, "###0.000") & "kN.m；", False)
            Call .InsertLineString("", False)


            ' The wind-case σ inputs are N, φ, A, M, W and σ. Example:
            ' 1.00×(20000/(0.500×571)+102000/5080) = 90.132 N/mm².
            Input(nFileNum, UOz)
            Input(nFileNum, UOs)
            Input(nFileNum, fA_Mkd)
            Input(nFileNum, Smax)
            Input(nFileNum, WK)
            Input(nFileNum, fValue)
            Call .InsertLineString("立杆稳定性验算:", False)
            Call WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(UOz * 1000, "###0") & "/(" & Format(UOs, "###0.000") & "×" & fA_Mkd * 100 & ")+" & Format(Smax * 1000 * 1000, "###0") & "/" & Format(WK * 1000, "###0") & ")=" & Format(fValue, "###0.000") & "N/mm#2#,", False, False)

            ' The wind-case verdict is the file's flag; 1 passes and any other value clears
            ' gblnOpt.
            Input(nFileNum, is_OK)
            If is_OK = 1 Then
                Call WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            Call .InsertLineString("", False)
            Call SetDefault(False)
        End With

    End Sub

    ''' <summary>
    ''' 计算立杆的稳定性
    ''' nType = 1 带圆杆抗剪 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' The 2010 writer has the same record layout as the national one. What differs is the
        ' images, the absence of γ0 in the no-wind σ line, the unprinted step, and the labels of
        ' the spacings.
        Dim t1 As Single, t2 As Single, fI_BanJing As Single
        Dim nCheck As Integer, fW_Mda As Single
        Dim UOz As Single, UOs As Single, fW0 As Single
        Dim WK As Single, Pk As Single
        Dim nL_0 As Integer
        ' WK-1 和 WK-2
        Dim fValue As Single, fri As Single, fA_Mkd As Single
        Dim Smax As Single, is_OK As Integer
        Dim fXiShu_D As Single
        Dim strToString As String = ""

        ' A leading text record is read and thrown away to keep this section aligned with the
        ' file.
        Input(nFileNum, strToString)
        With frmTestMyControl.MyRechTxt1
            ' ***********************************************************************
            ' 不考虑风荷载时，立杆的稳定性计算公式
            '************************************************************************
            Call .InsertLineString("", False)
            Call .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            ' The 2010 edition takes its no-wind formula from CAL_POL2 and its wind formula from
            ' CAL_POL3, instead of the WK-N images.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            Call .InsertLineString("", False)
            Input(nFileNum, fri)
            Call .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fri, "###0.00") & "kN", False)
            Call .InsertLineString("", False)
            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            ' 2> 长细比
            Call .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            Call .InsertString("/i 查表得到；", False)
            Call .InsertLineString("", False)
            Input(nFileNum, fI_BanJing)
            Call .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fI_BanJing, "###0.00"), False)
            Call .InsertLineString("", False)
            Input(nFileNum, fA_Mkd)
            Call .InsertString("      A", False)
            Call .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            Call .InsertString(")； A", False)
            Call .InsertString(" = " & Format(fA_Mkd, "###0.00"), False)
            Call .InsertLineString("", False)

            Input(nFileNum, fW_Mda)
            Call .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            Call .InsertString(")；W = " & Format(fW_Mda, "###0.00"), False)
            Call .InsertLineString("", False)

            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            Call .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            Call .InsertString(")；", False)
            Call .InsertLineString("", False)

            Input(nFileNum, fValue)
            Call .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            Call .InsertString("[f] = " & Format(fValue, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)
            Call .InsertString("      l", False)
            WriteDownNote("0", False)
            Call .InsertString(" —— 计算长度 (m)；", False)
            Call .InsertLineString("", False)

            Call .InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            Call .InsertString("立杆计算长度：l", False)
            WriteDownNote("0", False)
            Call .InsertString(" = ηh                        (2) ", False)
            Call .InsertLineString("", False)
            Input(nFileNum, fXiShu_D)
            Call .InsertString("     η—— 计算长度修正系数，取值为" & Format(fXiShu_D, "###0.000") & "；", False)
            Call .InsertLineString("", False)

            Input(nFileNum, UOz)
            ' The step value is read but not printed in this edition. The read must still stay for
            ' the file position.
            Call .InsertString("     h —— 立杆步距；", False)
            Call .InsertLineString("", False)
            ' N is read a second time, and this value feeds the σ line, as in the other editions.
            Input(nFileNum, fri)
            Input(nFileNum, t1)
            Input(nFileNum, t2)
            Input(nFileNum, Pk)
            Input(nFileNum, fValue)

            Call WriteS_U_D("l&0&=" & Format(t1, "###0.000") & "m；", False, False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            Call WriteS_U_D("=" & Format(t1 * 1000, "###0") & "/" & Format(fI_BanJing * 10, "###0.0") & "=" & Format(t2, "###0.000") & ",    ", False, False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            Call .InsertString("=" & Format(Pk, "###0.000"), False)
            Call .InsertLineString("", False)

            Call .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            ' There is no γ0 in this line. fA_Mkd*100 is joined without Format, so the area prints
            ' in default number-to-text form. Example: 20000/(0.500×571) = 70.053 N/mm².
            Call WriteS_U_D("=" & Format(fri * 1000, "###0") & "/(" & Format(Pk, "###0.000") & "×" & fA_Mkd * 100 & ")=" & Format(fValue, "###0.000") & "N/mm#2#,", False, False)
            Input(nFileNum, is_OK)
            If is_OK = 1 Then
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            '*******************************************************************
            ' 考虑风荷载时，立杆的稳定性计算
            '*******************************************************************
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
            Call SetDefault(False)
            Call .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            Call .InsertLineString("", False)
            Call .InsertString("                 M", False)
            WriteDownNote("W", False)
            ' This line uses "##0.0", so the factor prints with one decimal, such as 1.4, while
            ' the worked moment line below uses two.
            Call .InsertString("=0.9×" & Format(gfLiveL_XiShu, "##0.0") & "W", False)
            WriteDownNote("k", False)
            Call .InsertString("l", False)
            WriteDownNote("a", False)
            Call .InsertString("h", False)
            WriteUpNote("2", False)
            Call .InsertString("/10", False)
            Call .InsertLineString("", False)
            Call .InsertString("其中  W", False)
            WriteDownNote("k", False)
            Call .InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            Call .InsertString(")；", False)
            Call .InsertLineString("", False)
            ' The values are Wk, height factor, shape factor and basic pressure, in that order,
            ' with Wk printed last.
            Input(nFileNum, WK)
            Input(nFileNum, UOz)
            Input(nFileNum, UOs)
            Input(nFileNum, fW0)
            Call WriteSpace(16, False)
            Call WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(UOz, "###0.000") & "×", False, False)
            Call .InsertString(Format(UOs, "###0.000") & "×", False)
            Call .InsertString(Format(fW0, "###0.000"), False)
            Call .InsertString("=" & Format(WK, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            Call .InsertLineString("", False)
            Input(nFileNum, UOz)
            Input(nFileNum, UOs)
            Input(nFileNum, WK)
            Call .InsertString("      h —— 立杆的步距，" & Format(UOz, "###0.00") & "m；", False)
            Call .InsertLineString("", False)
            Call .InsertString("      l", False)
            WriteDownNote("a", False)
            ' The 2010 labels describe la as the spacing on the windward face and lb as the
            ' spacing at right angles to it.
            Call .InsertString(" —— 立杆迎风面的间距，" & Format(UOs, "###0.00") & "m；", False)
            Call .InsertLineString("", False)

            Call .InsertString("      l", False)
            WriteDownNote("b", False)
            Call .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(WK, "###0.00") & "m；", False)
            Call .InsertLineString("", False)

            ' The values are moment, Wk, la and h, and h is printed twice for h². Example:
            ' 0.9×1.40×0.280×1.200×1.500×1.500/10 = 0.095 kN·m.
            Input(nFileNum, Smax)
            Input(nFileNum, UOz)
            Input(nFileNum, UOs)
            Input(nFileNum, WK)

            Call .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            Call .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(UOz, "###0.000") & "×", False)
            Call .InsertString(Format(UOs, "###0.000") & "×", False)
            Call .InsertString(Format(WK, "###0.000") & "×", False)
            Call .InsertString(Format(WK, "###0.000") & "/10=", False)
            Call .InsertString(Format(Smax, "###0.000") & "kN.m；", False)
            Call .InsertLineString("", False)


            Input(nFileNum, UOz)
            Input(nFileNum, UOs)
            Input(nFileNum, fA_Mkd)
            Input(nFileNum, Smax)
            Input(nFileNum, WK)
            Input(nFileNum, fValue)
            Call .InsertLineString("立杆稳定性验算:", False)
            ' Unlike the no-wind line of this edition, the wind σ line does print γ0 from
            ' gfImp_XiShu.
            Call WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(UOz * 1000, "###0") & "/(" & Format(UOs, "###0.000") & "×" & fA_Mkd * 100 & ")+" & Format(Smax * 1000 * 1000, "###0") & "/" & Format(WK * 1000, "###0") & ")=" & Format(fValue, "###0.000") & "N/mm#2#,", False, False)
            Input(nFileNum, is_OK)
            If is_OK = 1 Then
                Call WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                Call WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            Call .InsertLineString("", False)
            Call SetDefault(False)
        End With

    End Sub

    ''' <summary>
    ''' 计算脚手架立杆地基承载力
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)

        ' UOs is a Double, so the division by the base area in the non-national branch is done in
        ' Double.
        Dim UOs As Double
        Dim UOz As Single, nL_0 As Single
        Dim is_OK As Integer
        Dim fBaseAk_Stand As Double, BaseFacK As Double
        Dim fBaseFa As Double ' 地基承载力设计值

        Dim strToString As String = ""
        ' A leading text record is read and thrown away to keep this section aligned with the
        ' file.
        Input(nFileNum, strToString)
        ' This value is read and discarded before the edition branches only to keep the file
        ' position.
        Input(nFileNum, nL_0)
        With frmTestMyControl.MyRechTxt1
            ' Edition 0 checks the stored design pressure against γu·fa, both read from the file.
            ' Every other edition computes the standard pressure here from NGk and NQk.
            If nMark_GuiFan = 0 Then ' 国标
                Call .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
                Call .InsertLineString("", False)
                Call WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)
                ' The values are design pressure pk, axial force N and base area Ag, in that
                ' order. pk is printed as read and is not recomputed from N/Ag.
                Input(nFileNum, fBaseAk_Stand)
                Input(nFileNum, UOz)
                Input(nFileNum, UOs)
                Call WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(fBaseAk_Stand, "###0.00") & " (kPa)", True, False)

                Call WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(UOz, "###0.00") & "kN", True, False)

                Call .InsertString("      Ag", False)
                Call .InsertString(" —— 基础底面面积 (m", False)
                WriteUpNote("2", False)
                Call .InsertString(")；Ag", False)
                Call .InsertString(" = " & Format(UOs, "###0.00"), False)
                Call .InsertLineString("", False)
                ' γu = 1.254 is fixed text here and matches the divisor used when fa is printed
                ' below.
                Call WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，双排脚手架取1.254", True, False)


                Input(nFileNum, UOz)
                Call .InsertString("     f", False)
                WriteDownNote("a", False)
                Call .InsertString(" —— 地基承载力设计值 (kN/m", False)
                WriteUpNote("2", False)
                Call .InsertString(")；f", False)
                WriteDownNote("a", False)
                ' The value in the file is γu·fa. It is printed divided by the fixed 1.254 but
                ' stored undivided, so the check below is pk ≤ γu·fa. Example: a stored 150.48
                ' prints as fa = 120.00.
                Call .InsertString(" = " & Format(UOz / 1.254, "###0.00"), False)
                Call .InsertLineString("", False)
                fBaseFa = UOz

                Call .InsertString("地基承载力设计值应按下式计算", False)
                Call .InsertLineString("", False)
                Call WriteZWL_U_D("                   f&a& = r&u& × m&f& × f&ak&", True, False)
                ' mf is printed only; fa is not recomputed here from γu, mf and fak.
                Input(nFileNum, UOz)
                Call .InsertString("其中  m", False)
                WriteDownNote("f", False)
                Call .InsertString(" —— 脚手架地基承载力调整系数；m", False)
                WriteDownNote("f", False)
                Call .InsertString(" = " & Format(UOz, "###0.00"), False)
                Call .InsertLineString("", False)
                Call .InsertString("     r", False)
                WriteDownNote("u", False)
                Call .InsertString(" —— 永久荷载和可变荷载分项系数加权平均值；r", False)
                WriteDownNote("u", False)
                Call .InsertString(" = 1.254", False)
                Call .InsertLineString("", False)

                ' fak is the last value before the flag, and it too is only printed.
                Input(nFileNum, UOz)
                Call .InsertString("     f", False)
                WriteDownNote("ak", False)
                Call .InsertString(" —— 地基承载力特征值；f", False)
                WriteDownNote("ak", False)
                Call .InsertString(" = " & Format(UOz, "###0.00"), False)
                Call .InsertLineString("", False)
                ' The verdict in this branch comes from the comparison below, not from this flag;
                ' the read keeps the file position. Example: pk = 60.00 against a stored 150.48
                ' passes.
                Input(nFileNum, is_OK)
                ' 地基符合承载
                If fBaseAk_Stand <= fBaseFa Then
                    Call WriteW("地基承载力的计算满足要求!", True, True, False)
                Else
                    gblnOpt = False
                    Call WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                End If

                Call SetDefault(False)

            Else ' 行标不同
                ' For editions other than 0 the check is pk ≤ fg, with pk worked out in this
                ' method rather than read.
                Call .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
                Call .InsertLineString("", False)
                Call WriteZW_U_D("    p&k& ≤ f&g&", True, False)

                ' Three values are read into the same variable and only the third, the base area,
                ' is kept. The first two are read only to stay in step with the file.
                Input(nFileNum, UOz)

                Input(nFileNum, UOz)
                Input(nFileNum, UOz)
                UOs = UOz
                ' This uses NGk and NQk stored by WriteLoad, so the load section must run before
                ' this one. Example: (10.50 + 4.50) / 0.25 m² = 60.00 kPa. The area is a Double,
                ' so a zero area gives infinity rather than an error, and the check below then
                ' fails.
                BaseFacK = (NQk + NGk) / UOs ' 计算标准值
                Call WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" & Format(BaseFacK, "###0.00") & " (kPa)", True, False)

                ' Example: 10.50 + 4.50 = 15.00 kN, printed from the NGk and NQk stored by
                ' WriteLoad.
                Call WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " & Format(NGk, "###0.00") & "+" & Format(NQk, "###0.00") & "=" & Format(NQk + NGk, "###0.00") & "kN", True, False)
                Call .InsertString("      A", False)
                Call .InsertString(" —— 基础底面面积 (m", False)
                WriteUpNote("2", False)
                Call .InsertString(")；A", False)
                Call .InsertString(" = " & Format(UOs, "###0.00"), False)
                Call .InsertLineString("", False)
                ' fg is stored and compared as read. The kc and fgk printed below do not change
                ' it.
                Input(nFileNum, UOz)

                Call .InsertString("     f", False)
                WriteDownNote("g", False)

                Call .InsertString(" —— 地基承载力设计值 (kN/m", False)
                WriteUpNote("2", False)
                Call .InsertString(")；f", False)
                WriteDownNote("g", False)
                Call .InsertString(" = " & Format(UOz, "###0.00"), False)
                Call .InsertLineString("", False)
                fBaseFa = UOz

                Call .InsertString("地基承载力设计值应按下式计算", False)
                Call .InsertLineString("", False)
                Call .InsertString("                   f", False)
                WriteDownNote("g", False)
                Call .InsertString(" = k", False)
                WriteDownNote("c", False)
                Call .InsertString(" × f", False)
                WriteDownNote("gk", False)
                Call .InsertLineString("", False)

                Input(nFileNum, UOz)
                Call .InsertString("其中  k", False)
                WriteDownNote("c", False)
                Call .InsertString(" —— 脚手架地基承载力调整系数；k", False)
                WriteDownNote("c", False)
                Call .InsertString(" = " & Format(UOz, "###0.00"), False)
                Call .InsertLineString("", False)

                Input(nFileNum, UOz)
                Call .InsertString("     f", False)
                WriteDownNote("gk", False)
                Call .InsertString(" —— 地基承载力特征值；f", False)
                WriteDownNote("gk", False)
                Call .InsertString(" = " & Format(UOz, "###0.00"), False)
                Call .InsertLineString("", False)
                ' As in the national branch, the flag is read only to keep the file position. The
                ' verdict is the comparison of BaseFacK with fg.
                Input(nFileNum, is_OK)
                ' 地基符合承载
                If BaseFacK <= fBaseFa Then
                    ' Example: 60.00 ≤ 120.00 passes, while 130.00 against 120.00 fails and clears
                    ' gblnOpt.
                    Call WriteW("地基承载力的计算满足要求!", True, True, False)
                Else
                    Call WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                    gblnOpt = False
                End If
                Call SetDefault(False)
            End If
            Call SetDefault(False)

        End With


    End Sub

    ''' <summary>
    ''' [1]. 验算施工过程中， 楼板强度
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        ' The slab check is multi-stage, and its record count depends on the loop count and on the
        ' branch taken at each stage. The writer and this reader must agree on both.
        Dim fBaseTestXiShu As Single
        Dim fBaseYSLong As Single, fBaseYSx As Single
        Dim fBaseCheck As Single, t1 As Single
        Dim fBaseArea_Stand As Single, fBaseAk_Stand As Single
        Dim UOz As Single
        Dim H0 As Single, fBaseLenght As Single, k As Integer
        Dim sLang As Integer, sQU_Dao As Integer, sPai_Dao As Integer
        Dim sTemp As Integer
        Dim fBaseLenght2 As Single, TianS As Integer
        Dim nLoop As Integer, I As Integer, nTianshu(0 To 2) As Integer
        Dim strToString As String = ""

        ' The discarded heading record keeps the reads aligned with the slab block.
        Input(nFileNum, strToString)
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("", False)
            SetBlackBold(False)
            Call .InsertString("1.计算楼板强度说明", False)
            Call .InsertLineString("", False)
            SetDefault(False)
            Call .InsertLineString("", False)
            ' The slab span is in metres and printed with two decimals.
            Input(nFileNum, fBaseLenght2)
            Call .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
            Call .InsertString(Format(fBaseLenght2, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)
            Call .InsertLineString("", False)

            ' The values are the reinforcement grade as an integer, the steel area As in mm², and
            ' the yield strength fy in N/mm².
            Input(nFileNum, sLang)
            Input(nFileNum, fBaseYSLong)
            Input(nFileNum, fBaseYSx)

            Call .InsertString("宽度范围内配筋" & Format(sLang, "###0") & "级钢筋，", False)
            Call .InsertString("配筋面积A", False)
            WriteDownNote("s", False)
            Call .InsertString("=" & Format(fBaseYSLong, "###0.0") & "mm", False)
            WriteUpNote("2", False)
            Call .InsertString("，f", False)
            WriteDownNote("y", False)
            Call .InsertString("=" & Format(fBaseYSx, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            Call .InsertString("。", False)

            Call .InsertLineString("", False)
            ' Width b, depth h and effective depth h0 are all in mm and printed without decimals.
            Input(nFileNum, fBaseYSLong)
            Input(nFileNum, fBaseYSx)
            Input(nFileNum, H0)
            Call .InsertString("板的截面尺寸为 b×h=", False)
            Call .InsertString(Format(fBaseYSLong, "###0") & "mm×", False)
            Call .InsertString(Format(fBaseYSx, "###0") & "mm，截面有效高度 h", False)
            WriteDownNote("0", False)
            Call .InsertString("=" & Format(H0, "###0") & "mm。", False)

            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            ' TianS is the number of days per floor. The intro lists its first three multiples;
            ' for example, 7 gives 7, 14 and 21 days.
            Input(nFileNum, TianS)
            Call .InsertString("按照楼板每" & Format(TianS, "###0") & "天浇筑一层，所以需要验算", False)
            Call .InsertString(Format(TianS, "###0") & "天、", False)
            Call .InsertString(Format(2 * TianS, "###0") & "天、", False)
            Call .InsertString(Format(3 * TianS, "###0") & "天...的", False)
            Call .InsertLineString("", False)
            Call .InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
            Call .InsertLineString("", False)
            Call .InsertLineString("", False)
            Call WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100, True, False)
            Call SetDefault(False)

            ' 计算各层的荷载，强度.....
            Input(nFileNum, nLoop)
            For I = 1 To nLoop
                SetBlackBold(False)
                Call .InsertString(Format(I + 1, "###0") & ".计算楼板混凝土", False)
                Call .InsertString(Format(I * TianS, "###0") & "天的强度是否满足承载力要求", False)
                Call .InsertLineString("", False)
                SetDefault(False)
                Call .InsertLineString("", False)
                ' These are the long side, the short side and their product for this stage.
                Input(nFileNum, fBaseYSLong)
                Input(nFileNum, fBaseYSx)
                Input(nFileNum, fBaseLenght)
                Call .InsertString("楼板计算长边" & Format(fBaseYSLong, "###0.00") & "m，", False)
                Call .InsertString("短边" & Format(fBaseYSLong, "###0.00"), False)
                Call .InsertString("×" & Format(fBaseYSx, "###0.00"), False)
                Call .InsertString("=" & Format(fBaseLenght, "###0.00") & "m，", False)

                ' These are the numbers of scaffold rows in each direction, used in the next lines
                ' to spread the scaffold load over the slab strip.
                Input(nFileNum, sQU_Dao)
                Input(nFileNum, sPai_Dao)
                Call .InsertLineString("", False)
                Call .InsertString("楼板计算范围内摆放" & Format(sQU_Dao, "#0"), False)
                Call .InsertString("×" & Format(sPai_Dao, "#0") & "排脚手架，", False)
                Call .InsertString("将其荷载转换为计算宽度内均布荷载。", False)
                Call .InsertLineString("", False)
                Call .InsertString("第" & Format(I + 1, "###0") & "层楼板所需承受的荷载为", False)
                Call .InsertLineString("", False)

                Input(nFileNum, fBaseYSx) ' 模板自重
                fBaseYSLong = 0
                fBaseLenght = 0

                ' t1 is printed only in the lower-floor line, which appears from the second stage
                ' on.
                Input(nFileNum, t1)

                Call WriteSpace(12, False)
                Call .InsertString("q=" & Format(1, "###0") & "×", False)
                Call .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                Call .InsertString(Format(fBaseYSLong, "###0.00") & "+", False)
                Call .InsertString(Format(fBaseYSx, "###0.00") & "×", False)
                Call .InsertString(Format(fBaseLenght, "###0.00") & ")+", False)
                Call .InsertLineString("", False)
                ' From the second stage on, the lower floors add a line with multiplier I−1. Stage
                ' 1 has no such line and reads nothing extra for it.
                If I > 1 Then
                    Call WriteSpace(12, False)
                    Call .InsertString("  " & Format(I - 1, "###0") & "×", False)
                    Call .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    Call .InsertString(Format(fBaseYSLong, "###0.00") & "+", False)
                    Call .InsertString(Format(fBaseYSx, "###0.00") & "×", False)
                    Call .InsertString(Format(t1, "###0.00") & ")+", False)
                    Call .InsertLineString("", False)
                End If
                ' These are the scaffold load and the two lengths it is divided by; the row counts
                ' are printed between them.
                Input(nFileNum, fBaseYSLong)
                Input(nFileNum, fBaseYSx)
                Input(nFileNum, fBaseLenght)
                Call WriteSpace(12, False)
                Call .InsertString("  " & Format(I, "###0") & "×", False)
                Call .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                Call .InsertString(Format(fBaseYSLong, "###0.00") & "×", False)
                Call .InsertString(Format(sQU_Dao, "###0") & "×", False)
                Call .InsertString(Format(sPai_Dao, "###0") & "/", False)
                Call .InsertString(Format(fBaseYSx, "###0.00") & "/", False)
                Call .InsertString(Format(fBaseLenght, "###0.00") & ")+", False)
                Call .InsertLineString("", False)

                ' These are the live load and the total floor load in kN/m², with the total read
                ' from the file.
                fBaseYSLong = 0
                Input(nFileNum, fBaseYSx)
                Input(nFileNum, fBaseLenght)
                WriteSpace(12, False)
                Call .InsertString("  ", False)
                Call .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
                Call .InsertString(Format(fBaseYSx, "###0.00") & " = ", False)
                Call .InsertString(Format(fBaseLenght, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                Call .InsertString("", False)
                Call .InsertLineString("", False)
                Input(nFileNum, fBaseYSLong)
                Call .InsertString("计算单元板带所承受均布荷载q=", False)
                Call .InsertString(Format(fBaseYSLong, "###0.00") & "×", False)
                Call .InsertString(Format(fBaseLenght, "###0.00") & "=", False)
                ' This product is computed here from the strip width and the load rather than
                ' read. Example: 1.20×12.50 = 15.00 kN/m.
                Call .InsertString(Format(fBaseLenght * fBaseYSLong, "###0.00") & "kN/m", False)
                Call .InsertLineString("", False)
                ' UOz picks the moment formula: below 0.5 gives one-way with three reads,
                ' otherwise two-way with four. Because the read count differs, the file must use
                ' the same threshold. Example: 0.40 gives one-way, and 0.50 gives two-way.
                Input(nFileNum, UOz)
                If UOz < 0.5 Then
                    Call .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                    Call .InsertLineString("", False)
                    ' One-way fixed-end moment. Example: 15.00×4.50²/12 = 25.31 kN·m.
                    Input(nFileNum, fBaseYSLong)
                    Input(nFileNum, fBaseYSx)
                    Input(nFileNum, fBaseLenght)
                    Call WriteSpace(12, False)
                    Call .InsertString("M", False)
                    WriteDownNote("max", False)
                    Call .InsertString("=ql", False)
                    WriteUpNote("2", False)
                    Call .InsertString("/12=" & Format(fBaseYSLong, "###0.00") & "×", False)
                    Call .InsertString(Format(fBaseYSx, "###0.00"), False)
                    WriteUpNote("2", False)
                    Call .InsertString("/12=" & Format(fBaseLenght, "###0.00") & "kN.m", False)
                    Call .InsertLineString("", False)
                Else
                    Call .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                    Call .InsertLineString("", False)
                    ' The two-way moment is coefficient × q × l². Example: 0.0513×15.00×4.50² =
                    ' 15.58 kN·m.
                    Input(nFileNum, fBaseYSLong)
                    Input(nFileNum, fBaseYSx)
                    Input(nFileNum, H0)
                    Input(nFileNum, fBaseLenght)
                    Call WriteSpace(12, False)
                    Call .InsertString("M", False)
                    WriteDownNote("max", False)
                    Call .InsertString("=" & Format(fBaseYSLong, "###0.0000") & "×ql", False)
                    WriteUpNote("2", False)
                    Call .InsertString("=" & Format(fBaseYSLong, "###0.0000") & "×", False)
                    Call .InsertString(Format(fBaseYSx, "###0.00") & "×", False)
                    Call .InsertString(Format(H0, "###0.00"), False)
                    WriteUpNote("2", False)
                    Call .InsertString("=" & Format(fBaseLenght, "###0.00") & "kN.m", False)
                    Call .InsertLineString("", False)
                End If
                Call .InsertLineString("", False)
                ' Only the second of these two values is printed: the percentage of strength
                ' reached at I×TianS days.
                Input(nFileNum, fBaseYSLong)
                Input(nFileNum, fBaseYSx)
                Call WriteSpace(12, False)
                Call .InsertString("按照混凝土的强度换算", False)
                Call .InsertLineString("", False)
                Call .InsertString("得到" & Format(I * TianS, "###0"), False)
                Call .InsertString("天后混凝土强度达到", False)
                Call .InsertString(Format(fBaseYSx, "###0.00") & "%，C", False)

                ' These are the design grade and the equivalent grade it is taken as.
                Input(nFileNum, fBaseYSLong)
                Input(nFileNum, fBaseYSx)
                Call .InsertString(Format(fBaseYSLong, "###0.0") & "混凝土强度近似等效为C", False)
                Call .InsertString(Format(fBaseYSx, "###0.0") & "。", False)

                Call .InsertLineString("", False)
                ' This is fc for the equivalent grade, in N/mm².
                Input(nFileNum, fBaseYSLong)
                Call .InsertString("混凝土轴心抗压强度设计值为f", False)
                WriteDownNote("c", False)
                Call .InsertString("=" & Format(fBaseYSLong, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                Call .InsertLineString("", False)
                Call .InsertLineString("", False)
                Call .InsertString("则可以得到矩形截面相对受压区高度：", False)
                Call .InsertLineString("", False)
                Call WriteSpace(12, False)
                Call PowerBmp.InsertLaDing(strPath, 10, False)
                ' 先求解出相对受压区的高度
                Call .InsertString("= A", False)
                WriteDownNote("s", False)
                Call .InsertString("f", False)
                WriteDownNote("y", False)
                Call .InsertString("/bh", False)
                WriteDownNote("0", False)
                Call .InsertString("f", False)
                WriteDownNote("c", False)
                Call .InsertString(" = ", False)
                ' ξ = As·fy/(b·h0·fc). Example: 1000×360/(1000×100×14.30) = 0.25. The result is
                ' read, not computed.
                Input(nFileNum, fBaseYSLong)
                Input(nFileNum, fBaseYSx)
                Call .InsertString(Format(fBaseYSLong, "###0.00") & "×", False)
                Call .InsertString(Format(fBaseYSx, "###0.00") & "/(", False)
                Input(nFileNum, fBaseYSLong)
                Input(nFileNum, fBaseYSx)
                Input(nFileNum, H0)
                Input(nFileNum, fBaseLenght)
                Call .InsertString(Format(fBaseYSLong, "###0.00") & "×", False)
                Call .InsertString(Format(fBaseYSx, "###0.00") & "×", False)
                Call .InsertString(Format(H0, "###0.00") & ")=", False)
                Call .InsertString(Format(fBaseLenght, "###0.00"), False)
                Call .InsertLineString("", False)
                Call .InsertLineString("", False)
                ' αs is read ready-made, and the printed ξ(1−0.5ξ) text shows how it relates to ξ.
                ' Example: ξ = 0.25 gives 0.25×0.875 = 0.219.
                Input(nFileNum, fBaseYSLong)

                Call WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)

                Call .InsertLineString("", False)
                Call WriteSpace(12, False)
                Call .InsertString("", False)
                Call PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                Call .InsertString("=" & Format(fBaseYSLong, "###0.000"), False)
                Call .InsertLineString("", False)

                ' The capacity is Mmax = αs·b·h0²·fc×10⁻⁶. Example: 0.220×1000×100²×14.3×10⁻⁶ =
                ' 31.46, printed as 31.5 kN·m.
                Input(nFileNum, fBaseYSLong)
                Input(nFileNum, fBaseYSx)
                Input(nFileNum, H0)
                Call .InsertLineString("", False)
                Call .InsertString("此层楼板所能承受的最大弯矩为：", False)
                Call .InsertLineString("", False)
                Call WriteSpace(12, False)
                Call .InsertString("M", False)
                WriteDownNote(Format(I, "###0"), False)
                Call .InsertString("=", False)
                Call PowerBmp.InsertLaDing(strPath, 1, False)

                WriteDownNote("s", False)
                Call .InsertString("bh", False)
                WriteDownNote("0", False)
                WriteUpNote("2", False)
                Call .InsertString("f", False)
                WriteDownNote("c", False)
                Call .InsertString(" = " & Format(fBaseYSLong, "###0.000") & "×", False)
                Call .InsertString(Format(fBaseYSx, "###0.000") & "×", False)
                Call .InsertString(Format(H0, "###0.000"), False)
                WriteUpNote("2", False)
                Input(nFileNum, fBaseYSLong)
                Input(nFileNum, fBaseCheck)
                Call .InsertString("×" & Format(fBaseYSLong, "###0.0") & "×10", False)
                WriteUpNote("-6", False)
                Call .InsertString("=" & Format(fBaseCheck, "###0.0") & "kN.m", False)
                Call .InsertLineString("", False)
                Call .InsertLineString("", False)
                Call .InsertString("结论：由于", False)
                Call PowerBmp.InsertLaDing(strPath, 9, False)
                Call .InsertString("M", False)
                WriteDownNote("i", False)
                Call .InsertString(" = ", False)

                For k = 1 To I
                    Input(nFileNum, fBaseYSLong)
                    If k <> 1 Then
                        Call .InsertString("+", False)
                    End If
                    Call .InsertString(Format(fBaseYSLong, "###0.00"), False)
                Next k
                ' The summed moment comes from the file; it is not added up here.
                Input(nFileNum, fBaseCheck)
                Call .InsertString("=" & Format(fBaseCheck, "###0.00"), False)

                ' sTemp 0 means the summed capacity falls short and the supports must stay; any
                ' other value means they can be removed. This verdict only prints text and does
                ' not change gblnOpt.
                Input(nFileNum, fBaseYSLong)
                Input(nFileNum, sTemp)
                If sTemp = 0 Then
                    Call .InsertString(" < M", False)
                    WriteDownNote("max", False)
                    Call .InsertString("=" & Format(fBaseYSLong, "###0.00"), False)
                    Call .InsertLineString("", False)
                    Call .InsertString("所以第" & Format(I * TianS, "###0"), False)
                    Call .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                    Call .InsertLineString("", False)
                    Call .InsertString("第" & Format(I + 1, "###0"), False)
                    Call .InsertString("层以下的模板支撑必须保存。", False)
                    Call .InsertLineString("", False)
                Else
                    Call .InsertString(" > M", False)
                    WriteDownNote("max", False)
                    Call .InsertString("=" & Format(fBaseYSLong, "###0.00"), False)
                    Call .InsertLineString("", False)
                    Call .InsertString("所以第" & Format(I * TianS, "###0"), False)
                    Call .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                    Call .InsertLineString("", False)
                    Call .InsertString("第" & Format(I + 1, "###0"), False)
                    Call .InsertString("层以下的模板支撑可以拆除。", False)
                    Call .InsertLineString("", False)
                End If
                ' Each stage ends with a blank line, and the next stage starts reading at once
                ' with no separator record.
                Call .InsertLineString("", False)
            Next
            Call .InsertLineString("", False)
        End With

    End Sub

End Class
