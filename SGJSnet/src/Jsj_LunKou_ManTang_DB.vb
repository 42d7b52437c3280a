Partial Public Class Jsj_LunKou_ManTang_DB : Inherits SGJSnet.ClsBK
    '定义变量将输入的参数进行保存以便利用
    Dim NGk, NQk As Double  '永久荷载和活荷载的标准值
    ''' <summary>
    ''' NGk and NQk are filled by WriteLoad and used by the non-national branch of WriteBaseForce,
    ''' so the loads section must be written before the foundation check.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim yFunc As New Jsj_Function
    ''' <summary>
    ''' ComMB_Fun writes the slab section. Write_Jing_Book passes it the same open file number, so
    ''' it has to start reading exactly where the foundation block, or the slab flag, leaves the
    ''' file position.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    Dim IndexLian, NumBigPole As Integer
    ''' <summary>
    ''' Both strengths are set in WriteBasicValue as nominal strength × reduction factor /
    ''' adjustment factor. They are only printed in the parameter section; the pass messages quote
    ''' fSteelT_Strength instead.
    ''' </summary>
    Dim fStrengthPole As Single     '钢管的抗弯强度设计值
    Dim fStrengthPoleH As Single    '水平杆的钢管抗弯强度值
    ''' <summary>
    ''' The constructor does nothing. The helper objects come from their declaration initializers.
    ''' The loads are set later by WriteLoad, and the two strengths by WriteBasicValue.
    ''' </summary>
    Sub New()
    End Sub

    '=======================================================================
    '函数功能:写入相应的计算结果
    '=======================================================================
    Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' The title must be written before the body, because every writer appends at the current
        ' end of the rich-text box.
        JSS_Title()
        ' strPath is the folder that holds the BMP sub-folder used for every diagram, and strWork
        ' is the folder that holds the data file. Both are passed on unchanged to the section
        ' writers.
        Write_Jing_Book(strPath, strWork)
        ' Sections in this class only ever set gblnOpt to False, never to True. This closing line
        ' therefore appears only if gblnOpt was already True on entry and no check cleared it.
        If gblnOpt = True Then
            ' This closing line passes True for all three WriteW flags. The per-check pass lines
            ' in the writers end with False, and the fail lines start with False.
            WriteW("轮扣满堂钢管脚手架计算满足要求！", True, True, True)
        End If
        ' From here on the instance has no bitmap helper, so a second call on the same object
        ' would fail at its first picture insert. Use a new instance for each report.
        PowerBmp = Nothing
    End Sub
    '=======================================================================
    '函数功能:写入封面和标题
    '=======================================================================
    Private Sub JSS_Title()
        ' No call inside this With block uses its member syntax. WriteT1, SetGreen_Color,
        ' WriteS_U_D and SetDefault are called directly.
        With frmTestMyControl.MyRechTxt1
            ' The title and the version line share the green colour; SetDefault restores normal
            ' text for the body.
            WriteT1("轮扣满堂钢管脚手架计算书", False)
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)
        End With
    End Sub
    '=======================================================================
    '函数功能:写入本块开始的计算过程
    '=======================================================================
    Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        ' nFileNum stays open across all the section writers called below and is their only link
        ' to the data. None of the writers in this class opens or closes it.
        Dim nFileNum As Integer
        ' nTemp receives the two flags read after the stability section. A value of 1 means the
        ' foundation or slab block follows in the file and is read and printed. Any other value
        ' means nothing for that block is read or printed.
        Dim nTemp As Integer
        ' strWork is joined directly to the file name, so it must already end with a path
        ' separator.
        Dim strFileName As String = strWork & "CAL_XXXX.DAT"

        ' The number from FreeFile is used both for FileOpen and for every Input call in the
        ' writers, so it must not be replaced while the file is open.
        nFileNum = FreeFile()
        ' FileOpen throws if the data file is missing, before anything is written into this
        ' section.
        FileOpen(nFileNum, strFileName, OpenMode.Input)

        With frmTestMyControl.MyRechTxt1
            ' Each numbered heading is fixed text printed here. The matching header string stored
            ' in the file is consumed separately at the start of each writer, so heading text can
            ' change without affecting the read order.
            Call SetHead_2(False)
            .InsertLineString("一、规范依据及计算参数:", False)
            Call SetDefault(False)
            ' Besides printing the parameters, this call stores the layout flag, γ0, both load
            ' factors and fSteelT_Strength in shared fields. Every later writer prints those
            ' values, so this call has to come first.
            WriteBasicValue(nFileNum, strPath)
            '计算横向水平杆
            Call SetHead_2(False)
            .InsertLineString("二、横向水平杆的计算:", False)
            Call SetDefault(False)
            ' The sections must run in exactly this order. The data file is read strictly in
            ' sequence, and each writer starts with its own header string and then consumes
            ' exactly the values the calculation wrote for it. Swapping, skipping or adding a read
            ' in any writer shifts every value after it.
            CalSmallPole2(nFileNum, strPath)

            '计算纵向水平杆
            Call SetHead_2(False)
            .InsertLineString("三、纵向水平杆的计算:", False)
            Call SetDefault(False)
            ' Like CalSmallPole2, this writer only clears gblnOpt on a failed check and never sets
            ' it back. A single failure anywhere keeps the final pass line from being printed.
            CalBigPole2(nFileNum, strPath)
            '计算盘扣节点抗剪强度
            Call SetHead_2(False)
            .InsertLineString("四、盘扣节点连接盘抗剪承载力的计算:", False)
            Call SetDefault(False)
            ' The node shear writer reads nMark_GuiFan only to choose which formula text to print.
            ' Its verdict comes from a flag in the file.
            WriteKouJian_FF(nFileNum, strPath)

            Call SetHead_2(False)
            .InsertLineString("五、脚手架荷载标准值:", False)
            Call SetDefault(False)
            ' WriteLoad reads a variable number of values. Its two wind blocks are read only when
            ' their own flags in the file are 1.
            WriteLoad(nFileNum, strPath)

            Call SetHead_2(False)
            .InsertLineString("六、立杆的稳定性计算:", False)
            Call SetDefault(False)
            ' When the test-account check returns True, the file is closed and the stability,
            ' foundation and slab sections are skipped. WriteJiSuanShu still prints the overall
            ' pass line if nothing before this point failed.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
                ' This close releases the handle on the early-exit path. The normal path releases
                ' it at the end of the method.
                FileClose(nFileNum)
                Exit Sub
            End If

            ' Flag 0 selects the national layout and flag 2 the 2021 layout; any other value falls
            ' back to WritePoleStability. The three writers read different numbers of values, so
            ' the branch must match the layout the calculation wrote.
            If nMark_GuiFan = 0 Then
                ' All three stability writers take the file number, the constant 1 and strPath.
                ' Each one reads its own header string before any value.
                WritePoleStability_National(nFileNum, 1, strPath)
            ElseIf nMark_GuiFan = 2 Then
                WritePoleStability_2021(nFileNum, 1, strPath)
            Else
                WritePoleStability(nFileNum, 1, strPath)
            End If

            '计算地基的承载力是否满足要求
            Input(nFileNum, nTemp)
            ' This flag is read straight after the last value the stability writer consumes. If
            ' that writer reads one value too many or too few, this flag and everything after it
            ' come from the wrong place.
            If nTemp = 1 Then
                Call SetHead_2(False)
                .InsertLineString("七、立杆的地基承载力计算", False)
                Call SetDefault(False)
                ' WriteBaseForce reads its own header string, then the values for the branch that
                ' matches nMark_GuiFan. The two branches do not read the same values.
                WriteBaseForce(nFileNum, strPath)
            End If
            '计算楼板强度
            Input(nFileNum, nTemp)
            ' The slab flag follows the foundation block whether or not that block was present,
            ' because the foundation flag was already consumed above.
            If nTemp = 1 Then
                Call SetHead_2(False)
                ' Unlike the numbered headings, the slab heading has no number and is preceded by
                ' an empty line in the heading style.
                .InsertLineString("", False)
                .InsertLineString("楼板强度的计算", False)
                Call SetDefault(False)
                ' The slab section is written by the shared slab helper, which keeps reading from
                ' the same open file handle.
                ComMB_Fun.y_WriteSlabQiangDu(2, nFileNum, strPath)
            End If
        End With
        ' The handle is closed here on the normal path and before the early exit above. Both paths
        ' must release it, or the next FreeFile call gets a different number.
        FileClose(nFileNum)
    End Sub

    '=======================================================================
    '函数功能:计算基本的计算参数
    '=======================================================================
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Steel grade, diameter, wall thickness and the adjustment factor come from the settings
        ' store through FindValue. Every other value in this section comes from the data file, in
        ' the order read below.
        Dim fPoleL, fPoleW, fPoleH As Single
        ' fEffic is reused after the strengths are computed. nWater and nDepthBase are reused too:
        ' nWater holds the safety net load, then the height coefficient, then the foundation
        ' capacity; nDepthBase holds the shape coefficient, then the base area.
        Dim fEffic, fPole_D, fPole_ST, fPoleH_D, fPoleH_ST As Single
        Dim nWater, nDepthBase As Single
        Dim LaXiShu As Single '钢管的拉压强度折减系数
        ' nReapeatCeng holds two counts in turn: first the number of working layers, then the
        ' number of board layers. Both are read as integers and only printed.
        Dim nReapeatCeng As Integer
        Dim nTemp As Integer
        Dim strTemp As String = ""

        '钢管的材质
        Dim nPoleTypeVert As Integer = Val(getdata(FindValue("盘扣式立杆钢管材质", "")))
        ' Val turns the settings text into a number and returns 0 for text that does not start
        ' with digits. Such a grade setting therefore takes the 205 N/mm² branch below, for the
        ' standing pole as well as the horizontal bars.
        Dim nPoleTypeHero As Integer = Val(getdata(FindValue("盘扣式水平杆钢管材质", "")))
        ' Diameter and wall thickness are only printed in the parameter list. The section values
        ' the checks use (radius, area, section modulus) are read from the data file inside the
        ' stability writers.
        fPole_D = Val(getdata(FindValue("盘扣式立杆钢管直径", "")))
        fPole_ST = Val(getdata(FindValue("盘扣式立杆钢管壁厚", "")))
        fPoleH_D = Val(getdata(FindValue("盘扣式水平杆钢管直径", "")))
        fPoleH_ST = Val(getdata(FindValue("盘扣式水平杆钢管壁厚", "")))

        '承载力设计值调整系数
        fEffic = Val(getdata(FindValue("盘扣式承载力设计值调整系数", "")))
        ' An adjustment factor below 1 is raised to 1, so dividing by it can only lower the steel
        ' strength, never raise it. Example: Q235 with reduction 0.95 gives 205 × 0.95 / 1 =
        ' 194.75, printed as 194.8.
        If fEffic < 1.0 Then
            ' An empty or non-numeric adjustment setting gives 0 through Val and is also raised to
            ' 1 here. Because fEffic is at least 1, the strength divisions below never divide by
            ' zero.
            fEffic = 1
        End If


        With frmTestMyControl.MyRechTxt1
            ' The section header string is consumed first, like every section in this file.
            Input(nFileNum, strTemp)
            ' nMark_GuiFan must be read here, before any other section runs. The horizontal bar,
            ' node shear, load, stability and foundation sections all branch on it. Flags 0 and 2
            ' add the importance factor γ0 to the printed formulas, and flag 2 also switches to
            ' the 1.3/1.5 load factors.
            Input(nFileNum, nMark_GuiFan)  '增加国家规范版本的判断
            ' The importance factor read here is the γ0 printed by every later section under flags
            ' 0 and 2.
            Input(nFileNum, gfImp_XiShu)
            ' gfDeadL_XiShu and gfLiveL_XiShu are shared fields. Every later writer prints them as
            ' the factors in its worked formulas.
            Input(nFileNum, gfDeadL_XiShu)
            Input(nFileNum, gfLiveL_XiShu)
            ' fSteelT_Str300 is stored in its shared field, but no writer in this class prints it.
            ' It still has to be read so that fSteelT_Strength comes from the right position.
            Input(nFileNum, fSteelT_Str300)
            Input(nFileNum, fSteelT_Strength)
            ' The two load factors just read from the file are replaced here. Flag 2 gets 1.3 dead
            ' and 1.5 live, and every other flag gets 1.2 and 1.4. The two reads above still have
            ' to stay, because without them every later value in the file would be read one or two
            ' places off.
            If nMark_GuiFan = 2 Then
                gfDeadL_XiShu = 1.3
                gfLiveL_XiShu = 1.5
            Else
                gfDeadL_XiShu = 1.2
                gfLiveL_XiShu = 1.4
            End If
            '按照规定开始计算
            WriteT3("依据规范:", False)
            ' The list of standards is fixed text and reads nothing from the file. Lines can be
            ' added or removed here without shifting any later read.
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021", True, False)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068-2018", True, False)
            WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", True, False)
            WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", True, False)
            WriteZWL_U_D("《钢结构设计标准》GB50017-2017", True, False)
            WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", True, False)
            WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011", True, False)

            ' From this heading on, each printed value is either a grade taken from the settings
            ' or a value read from the file in the order it is printed.
            WriteT3("计算参数:", False)
            ' The reduction factor is read before either strength is computed, and both strengths
            ' use it.
            Input(nFileNum, LaXiShu)

            ' Grade flag 0 means a 205 N/mm² base strength; any other value means 300 N/mm².
            If nPoleTypeVert = 0 Then
                WriteZWL_U_D("立杆钢管选择Q235,强度为205N/mm#2#", True, False)
                fStrengthPole = 205 * LaXiShu / fEffic
            Else
                WriteZWL_U_D("立杆钢管选择Q355,强度为300N/mm#2#", True, False)
                ' Example for the 300 N/mm² branch with reduction 0.9 and adjustment 1.1: 300 ×
                ' 0.9 / 1.1 = 245.45, printed as 245.5.
                fStrengthPole = 300 * LaXiShu / fEffic '单位N/mm2
            End If

            ' The horizontal bar grade follows the same rule as the standing pole but uses its own
            ' setting. Both use the same LaXiShu and fEffic, so two members of the same grade get
            ' the same strength.
            If nPoleTypeHero = 0 Then
                WriteZWL_U_D("水平杆钢管选择Q235,强度为205N/mm#2#,", True, False)
                fStrengthPoleH = 205 * LaXiShu / fEffic
            Else
                WriteZWL_U_D("水平杆钢管选择Q355,强度为300N/mm#2#,", True, False)
                fStrengthPoleH = 300 * LaXiShu / fEffic '单位N/mm2
            End If

            ' One reduction factor is printed for both steels, rounded to two decimals.
            WriteZWL_U_D("，钢管强度折减系数取" & Format(LaXiShu, "###0.00") & "。", True, False)
            ' Only flag 2 prints these two lines. They show the settings text as stored, not the
            ' value read from the file or computed above.
            If nMark_GuiFan = 2 Then
                WriteZWL_U_D("结构重要性系数取" & getdata(FindValue("盘扣式结构重要性系数", "")) & "；", True, False)
                WriteZWL_U_D("承载力设计值调整系数取" & getdata(FindValue("盘扣式承载力设计值调整系数", "")) & "；", True, False)
            End If
            WriteZWL_U_D("考虑脚手架重复使用和折旧情况：", True, False)
            ' Both strengths are rounded to one decimal for printing. The stored fields keep full
            ' precision, though no writer in this class reuses them.
            WriteZW_U_D("立杆钢管强度设计值取" & Format(fStrengthPole, "###0.0") & "N/mm#2#，", False, False)
            WriteZWL_U_D("水平钢管强度设计值取" & Format(fStrengthPoleH, "###0.0") & "N/mm#2#。", True, False)

            '写入计算简图和基本的计算假定
            Input(nFileNum, fPoleH)
            ' fPoleH first holds the scaffold height and is then overwritten with the step length.
            ' The file stores height, longitudinal spacing, transverse spacing and step in that
            ' order, so these four reads must keep this order.
            .InsertString("满堂脚手架搭设高度" & Format(fPoleH, "###0.0") & "米，", False)
            .InsertLineString("", False)

            ' The geometry values are not kept in fields. Later sections that need spacing or step
            ' length read their own copies from the file.
            Input(nFileNum, fPoleL)
            .InsertString("立杆的纵距" & Format(fPoleL, "###0.00") & "米，", False)

            Input(nFileNum, fPoleW)
            .InsertString("立杆的横距" & Format(fPoleW, "###0.00") & "米，", False)

            ' This read is the step length and overwrites the height read above.
            Input(nFileNum, fPoleH)
            .InsertLineString("脚手架步距" & Format(fPoleH, "###0.00") & "米。", False)
            ' Diameter and thickness are formatted with two decimals, so a 48 mm tube prints as
            ' 48.00.
            WriteZWL_U_D("立杆钢管选择：φ" & Format(fPole_D, "###0.00") & "×" & Format(fPole_ST, "###0.00") & "mm", True, False)
            WriteZWL_U_D("横杆钢管选择：φ" & Format(fPoleH_D, "###0.00") & "×" & Format(fPoleH_ST, "###0.00") & "mm", True, False)

            ' From here on fEffic only holds loads and wind values taken from the file. Both
            ' strength values above are already computed, so any new use of the adjustment factor
            ' has to come before this line.
            Input(nFileNum, fEffic)
            ' Format with "#" prints nothing for a count of 0. A zero layer count therefore leaves
            ' an empty spot in the sentence instead of a digit.
            Input(nFileNum, nReapeatCeng)
            ' The live load is printed with one decimal, while the board, railing and wind values
            ' below use two or four.
            .InsertString("施工活荷载为" & Format(fEffic, "###0.0") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("，同时考虑" & Format(nReapeatCeng, "#") & "层施工。", False)

            ' The second pair is the board load per m² and the number of board layers, read into
            ' the same two variables as the live pair.
            Input(nFileNum, fEffic)
            Input(nFileNum, nReapeatCeng)
            .InsertString("脚手板荷载为" & Format(fEffic, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("，按照铺设" & Format(nReapeatCeng, "#") & "层计算。", False)

            ' The railing load and the safety net load share this pair. The net load is printed
            ' with four decimals because its values are small.
            Input(nFileNum, fEffic)
            Input(nFileNum, nWater)
            .InsertString("栏杆荷载为" & Format(fEffic, "###0.00") & "kN/m", False)
            .InsertString("，安全网荷载取" & Format(nWater, "###0.0000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("。", False)

            ' The wind values are printed here only. WriteLoad and the stability writers read
            ' their own copies of the wind values later in the file.
            Input(nFileNum, fEffic) '基本风压
            Input(nFileNum, nWater)   '高度变化系数
            Input(nFileNum, nDepthBase) '体型系数
            .InsertString("基本风压" & Format(fEffic, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，高度变化系数" & Format(nWater, "###0.0000"), False)
            .InsertLineString("，体型系数" & Format(nDepthBase, "###0.0000") & "。", False)

            ' All four foundation values are read even when the flag is not 1, because the file
            ' holds them either way. Only the printing depends on the flag.
            Input(nFileNum, nTemp)
            ' nWater here is the capacity, printed with no decimals. nDepthBase is the base area,
            ' printed with three.
            Input(nFileNum, nWater)
            Input(nFileNum, nDepthBase)
            Input(nFileNum, fEffic)
            If nTemp = 1 Then
                .InsertString("地基承载力特征值" & Format(nWater, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("，基础底面扩展面积" & Format(nDepthBase, "###0.000") & "m", False)
                WriteUpNote("2", False)
                .InsertLineString("，地基承载力调整系数" & Format(fEffic, "###0.00") & "。", False)
            End If
            ' The section formulas printed here are I = π(D⁴−d⁴)/64 and W = π(D⁴−d⁴)/32D. Example:
            ' for a φ48×3 tube, I ≈ 10.78 cm⁴ and W ≈ 4.49 cm³.
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With
    End Sub
    '=======================================================================
    '函数功能:纵向水平杆的验算
    '=======================================================================
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        ' l, fTemp, P, P1 and P2 are scratch slots reused for every formula. In each group the
        ' result is the last value read, and the operands come before it in printed order.
        Dim fTemp, l, P, P1, P2 As Single
        Dim nTemp As Integer
        Dim strTemp As String = ""

        ' Header string for this section. It is not printed.
        Input(nFileNum, strTemp)
        ' Each formula line below prints operands and results exactly as read. Nothing in this
        ' writer computes a value, so a wrong total in the file prints unchanged.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("纵向水平杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("参照横向水平杆，按水平杆上面的脚手板和活荷作为均布荷载计算纵向水平杆的最大弯矩和变形。", False)
            WriteT3("1.荷载值计算", False)
            ' The bar self weight per metre is one value, printed with three decimals.
            Input(nFileNum, P)
            .InsertString("纵向水平杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN/m", False)

            ' Board load line: two factors and their product, all from the file. Example: 1.200 ×
            ' 0.300 = 0.360 kN/m.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000"), False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN/m", False)

            ' The live load follows the same two-factor pattern. Example: 1.200 × 2.000 = 2.400
            ' kN/m.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000"), False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN/m", False)


            ' q = γG × self weight + γG × board load + γQ × live load. Example: 1.2 × 0.04 + 1.2 ×
            ' 0.35 + 1.4 × 1.0 = 1.868 kN/m.
            Input(nFileNum, l)
            ' The four reads are self weight, board load, live load and the factored total, in
            ' that order.
            Input(nFileNum, fTemp)
            Input(nFileNum, P1)
            Input(nFileNum, P)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            ' Under flag 2 this line prints 1.30 and 1.50 as the factors, because WriteBasicValue
            ' replaced the file values. The total P printed at the end of the line is still the
            ' one from the file.
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(l, "###0.000") & "+", False)
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fTemp, "###0.000") & "+", False)
            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(P1, "###0.000"), False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN/m", False)
            ' The diagram is indented by 16 spaces and its caption by 24. SetDefault between the
            ' picture and the caption resets the text format.
            WriteSpace(16, False)
            ' strPath must end with a path separator, because the BMP sub-folder is appended
            ' directly.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("纵向水平杆计算简图", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值的弯矩和", False)
            .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
            WriteSpace(16, False)
            ' The transverse bar section uses the same moment formula picture. Only the
            ' introductory text differs.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' q is in kN/m and the span in m, giving M = q l² / 8 in kN·m. Example: 2.0 × 1.2² / 8
            ' = 0.36 kN·m.
            Input(nFileNum, l)
            ' Here l holds q and fTemp the span. WriteUpNote("2") puts the square on the span.
            Input(nFileNum, fTemp)
            Input(nFileNum, P)
            .InsertString("    M=" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN.m", False)

            ' M is printed × 10⁶ to turn kN·m into N·mm and divided by W in mm³. Example: 0.36 ×
            ' 10⁶ / 4490 = 80.2 N/mm². The γ0 factor is printed only for flags 0 and 2.
            Input(nFileNum, l)
            ' The three reads are the moment, the section modulus and the stress. They are read
            ' before the branch, so both formula texts consume the same values.
            Input(nFileNum, fTemp)
            Input(nFileNum, P)
            ' The branch changes only the printed formula. Under flags 0 and 2 the first number
            ' shown is gfImp_XiShu from the parameter section.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(l, "###0.000") & "×10#6#", False, False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format(l, "###0.000") & "×10#6#", False, False)
            End If

            ' The divisor is the section modulus in mm³, printed with one decimal. The stress
            ' follows with three decimals and a superscript 2 on mm.
            .InsertString("/" & Format(fTemp, "###0.0"), False)
            .InsertString("=" & Format(P, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' The verdict is the flag from the file. The limit quoted is fSteelT_Strength, read in
            ' WriteBasicValue.
            Input(nFileNum, nTemp)
            ' A failed strength check does not stop the section. The deflection values that follow
            ' are still read and printed, so the file must hold them either way.
            If nTemp = 1 Then
                WriteW("纵向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            Call SetDefault(False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值的挠度和", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' The standard load q is the plain sum of self weight, board and live load, without
            ' factors. Example: 0.040 + 0.360 + 2.400 = 2.800 kN/m.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P1)
            Input(nFileNum, P)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            .InsertString("=" & Format(l, "###0.000") & "+", False)
            .InsertString(Format(fTemp, "###0.000") & "+", False)
            .InsertString(Format(P1, "###0.000"), False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN/m", False)

            ' V = 5 q l⁴ / (384 E I), with E printed as a value × 10⁵ N/mm². A load in kN/m equals
            ' N/mm, so a span in mm gives a result in mm. Example: 5 × 1.5 × 1200⁴ / (384 × 2.06 ×
            ' 10⁵ × 107800) ≈ 1.82 mm.
            Input(nFileNum, l)
            ' The five reads are q, span, E, moment of inertia and deflection. The span and the
            ' moment of inertia are printed with one decimal.
            Input(nFileNum, fTemp)
            Input(nFileNum, P1)
            Input(nFileNum, P2)
            Input(nFileNum, P)
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString(Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.0"), False)
            ' The span printed just before this note gets the fourth power from it.
            WriteUpNote("4", False)
            .InsertString("/(384×" & Format(P1, "###0.00") & "×10", False)
            ' This note turns the printed 10 into 10⁵, which multiplies the E value in P1.
            WriteUpNote("5", False)
            ' P2 is the moment of inertia in mm⁴. In the existing example, 107800 mm⁴ is the 10.78
            ' cm⁴ tube.
            .InsertString("×" & Format(P2, "###0.0") & ")", False)
            .InsertLineString("=" & Format(P, "###0.000") & "mm", False)

            ' The limit is the smaller of span/150 and 10 mm. The verdict comes from the file
            ' flag.
            Input(nFileNum, l)
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                ' l here is the span in mm. Example: 1200 / 150 = 8 mm, which is below 10 mm, so 8
                ' mm is the limit that applies.
                WriteW("纵向水平杆的最大挠度小于" & Format(l, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的最大挠度大于" & Format(l, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            ' SetDefault ends the section, so the next heading in Write_Jing_Book starts from
            ' normal text.
            Call SetDefault(False)
        End With

    End Sub
    '=======================================================================
    '函数功能:横向水平杆的验算
    '=======================================================================
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Same scratch slots as in CalBigPole2. Each group of reads ends with the result it prints
        ' last.
        Dim fTemp, l, P, P1, P2 As Single
        Dim nTemp As Integer
        Dim strTemp As String = ""

        ' This writer reads the same value sequence as CalBigPole2, but it runs first, because the
        ' file holds the transverse bar block first.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)
            WriteT3("1.均布荷载值计算", False)
            ' The transverse bar self weight per metre is read and printed on its own line.
            Input(nFileNum, P)
            .InsertString("横向水平杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN/m", False)

            ' Board load on the transverse bar: two operands and their product, all from the file.
            ' Example: 0.900 × 0.350 = 0.315 kN/m.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000"), False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN/m", False)

            ' The live load uses the same layout. Example: 0.900 × 3.000 = 2.700 kN/m.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000"), False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN/m", False)


            ' The design load is read as four values: self weight, board load, live load and
            ' total. Example under flag 2: 1.30 × 0.038 + 1.30 × 0.315 + 1.50 × 2.700 = 4.509
            ' kN/m.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P1)
            Input(nFileNum, P)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(l, "###0.000") & "+", False)
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fTemp, "###0.000") & "+", False)
            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(P1, "###0.000"), False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN/m", False)
            WriteSpace(16, False)
            ' The transverse bar uses the same load diagram, CAL_1_A, as the longitudinal bar.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("横向水平杆计算简图", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)
            ' Here the formula picture is indented by 4 spaces, while the longitudinal section
            ' uses 16.
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' l is q and fTemp is the span. Example: 4.509 × 0.900² / 8 = 0.457 kN·m.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P)
            .InsertString("    M=" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN.m", False)

            ' Same unit conversion as the longitudinal bar: kN·m × 10⁶ over W in mm³ gives N/mm².
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P)
            ' Example under flag 2 with γ0 = 1: 1.000 × 0.457 × 10⁶ / 4490 = 101.8 N/mm².
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(l, "###0.000") & "×10#6#", False, False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format(l, "###0.000") & "×10#6#", False, False)
            End If
            .InsertString("/" & Format(fTemp, "###0.0"), False)
            .InsertString("=" & Format(P, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' The flag is the only input to the verdict. The printed stress is never compared with
            ' a limit in this writer.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW("横向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("横向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' The standard load is the unfactored sum. Example: 0.038 + 0.315 + 2.700 = 3.053
            ' kN/m.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P1)
            Input(nFileNum, P)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            .InsertString("=" & Format(l, "###0.000") & "+", False)
            .InsertString(Format(fTemp, "###0.000") & "+", False)
            .InsertString(Format(P1, "###0.000"), False)
            .InsertLineString("=" & Format(P, "###0.000") & "kN/m", False)

            ' Example: 5 × 3.053 × 900⁴ / (384 × 2.06 × 10⁵ × 107800) ≈ 1.17 mm.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P1)
            Input(nFileNum, P2)
            Input(nFileNum, P)
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString(Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" & Format(P1, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(P2, "###0.0") & ")", False)
            .InsertLineString("=" & Format(P, "###0.000") & "mm", False)

            ' The span read here is in mm. Example: 900 / 150 = 6 mm, smaller than 10 mm.
            Input(nFileNum, l)
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW("横向水平杆的最大挠度小于" & Format(l, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("横向水平杆的最大挠度大于" & Format(l, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            ' The section ends in the default format, ready for the node shear heading.
            Call SetDefault(False)
        End With
    End Sub

    '=======================================================================
    '函数功能:盘扣抗扣件强度设计计算
    '=======================================================================
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        ' l, fTemp, P and P2 hold operands and results in turn. P1 is used only for the live load
        ' operand of the design force.
        Dim fTemp, l, P, P1, P2 As Single
        Dim nTemp As Integer
        Dim strTemp As String = ""

        ' The header string is consumed first, as in every section. It is not printed.
        Input(nFileNum, strTemp)
        ' A flag follows the header and is read before any text; it does not change the layout.
        Input(nFileNum, nTemp)
        With frmTestMyControl.MyRechTxt1
            ' Both branches print text only and read nothing. The 40.0 kN shear capacity is fixed
            ' in the text and is not read from the file.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算:", False)
                WriteSpace(32, False)
                .InsertString("γ", False)
                WriteDownNote("0", False)
                .InsertString("F", False)
                WriteDownNote("R", False)
                .InsertString(" ≤ Q", False)
                WriteDownNote("b", False)
                .InsertLineString("", False)

                .InsertString("其中  Q", False)
                WriteDownNote("b", False)
                ' The capacity in this line is literal text. Changing it does not change the
                ' verdict, which comes from the file.
                .InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)

                .InsertString("      F", False)
                WriteDownNote("R", False)
                .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)

                .InsertString("     γ", False)
                WriteDownNote("0", False)
                .InsertLineString(" —— 结构重要性系数；", False)
            Else
                .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算(规范5.3.4):", False)
                WriteSpace(32, False)
                .InsertString("F", False)
                WriteDownNote("R", False)
                .InsertString(" ≤ Q", False)
                WriteDownNote("b", False)
                .InsertLineString("", False)

                .InsertString("其中  Q", False)
                WriteDownNote("b", False)
                .InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)

                .InsertString("      F", False)
                WriteDownNote("R", False)
                .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
            End If
            WriteT3("荷载值计算", False)
            ' Bar self weight at the node: length × weight per metre. Example: 1.200 × 0.040 =
            ' 0.048 kN.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P2)
            .InsertString("横杆的自重标准值    ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000"), False)
            .InsertLineString("=" & Format(P2, "###0.000") & "kN", False)

            ' Board load at the node: two spacings and the area load, then the result. Example:
            ' 1.200 × 1.200 × 0.350 = 0.504 kN.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P)
            Input(nFileNum, P2)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000") & "×", False)
            .InsertString(Format(P, "###0.000"), False)
            .InsertLineString("=" & Format(P2, "###0.000") & "kN", False)

            ' The live load uses the same three factors and result. Example: 1.200 × 1.200 × 2.000
            ' = 2.880 kN.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P)
            Input(nFileNum, P2)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000") & "×", False)
            .InsertString(Format(P, "###0.000"), False)
            .InsertLineString("=" & Format(P2, "###0.000") & "kN", False)

            ' For flags 0 and 2, R = γ0 × (γG × self weight + γG × board load + γQ × live load).
            ' Example: 1.0 × (1.3 × 0.1 + 1.3 × 0.5 + 1.5 × 2.0) = 3.78 kN, against the printed 40
            ' kN capacity.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, P1)
            Input(nFileNum, P2)
            ' Under other flags the same four values print without γ0 and without brackets.
            ' Example with 1.2 and 1.4: 1.2 × 0.048 + 1.2 × 0.504 + 1.4 × 2.880 = 4.694 kN.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("      荷载的计算值  γ&0&R = " & Format(gfImp_XiShu, "###0.000") & "×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(l, "###0.000"), False, False)
                .InsertString("+" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fTemp, "###0.000") & "+", False)
                .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(P1, "###0.000"), False)
                .InsertLineString(") = " & Format(P2, "###0.000") & "kN", False)
            Else
                .InsertString("      荷载的计算值  R", False)
                .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(l, "###0.000") & "+", False)
                .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fTemp, "###0.000") & "+", False)
                .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(P1, "###0.000"), False)
                .InsertLineString("=" & Format(P2, "###0.000") & "kN", False)
            End If
            ' The verdict comes from the file flag, not from comparing R with 40 kN here.
            Input(nFileNum, nTemp)
            ' Only the fail line clears gblnOpt. A pass leaves it as it was.
            If nTemp = 1 Then
                WriteW("盘扣节点抗剪承载力的设计计算满足要求!", True, True, False)
            Else
                WriteW("盘扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
        End With
    End Sub

    '=======================================================================
    '函数功能:计算立杆所承受的恒荷载和活荷载
    '=======================================================================
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' PI is a local Single that holds each result in turn. It is not a constant.
        Dim fTemp, l, P, PI As Single
        ' nTemp holds the railing count, the live layer count and the two wind flags in turn.
        ' nTemp1 holds only the number of board layers.
        Dim nTemp, nTemp1 As Integer
        Dim strTemp As String = ""
        ' fTemp_S_H is given a value only inside the first wind block. It is printed only there.
        Dim fTemp_S_H As Double

        ' The header string is read and discarded, as in every section writer.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)
            ' The three reads are self weight per metre, height and their product NG1.
            Input(nFileNum, P)
            Input(nFileNum, l)
            Input(nFileNum, PI)
            WriteZWL_U_D("(1)立杆承受结构自重N&G1&:", True, False)
            WriteZWL_U_D("   参考规范可得每米立杆承受结构自重标准值为" & Format(P, "###0.0000") & "kN/m；", True, False)
            WriteSpace(12, False)
            ' NG1 is the self weight per metre times the height. Example: 0.15 × 6 = 0.9 kN.
            WriteZW_U_D("N&G1& = " & Format(P, "###0.0000") & "×" & Format(l, "###0.000"), False, False)
            WriteZWL_U_D("=" & Format(PI, "###0.000") & "kN", True, False)

            ' The board load per m² is read alone and kept in P for the NG2 line that follows.
            Input(nFileNum, P)
            .InsertString("(2)脚手板的自重标准值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertString("脚手板标准值为" & Format(P, "###0.00"), False)
            .InsertLineString("", False)

            ' The layer count comes before the two dimensions and the result, so it must be read
            ' first.
            Input(nFileNum, nTemp1)
            ' After the layer count come the two spacings and the result. They are printed in that
            ' order after the board load.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, PI)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G2", False)
            ' Example: 0.350 × 1 × 1.200 × 1.200 = 0.504 kN.
            .InsertString(" = " & Format(P, "###0.000") & "×", False)
            .InsertString(Format(nTemp1, "###0") & "×", False)
            .InsertString(Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000"), False)
            .InsertString("=" & Format(PI, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' The railing load per metre is kept in P for the NG3 line.
            Input(nFileNum, P)
            .InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)
            .InsertString("本例栏杆脚手板挡板，自重标准值为" & Format(P, "###0.00"), False)
            .InsertLineString("", False)

            ' nTemp here is the count that multiplies railing load and spacing. Example: 0.170 ×
            ' 1.200 × 1 = 0.204 kN.
            Input(nFileNum, nTemp)
            Input(nFileNum, l)
            Input(nFileNum, PI)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G3", False)
            .InsertString(" = " & Format(P, "###0.000") & "×", False)
            .InsertString(Format(l, "###0.000") & "×", False)
            .InsertString("" & Format(nTemp, "###0") & "", False)
            .InsertString("=" & Format(PI, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' The net load per m² is kept in P for the NG4 line.
            Input(nFileNum, P)
            .InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertString("" & Format(P, "###0.000"), False)
            .InsertLineString("", False)

            ' NG4 is net load × spacing × height. Example: 0.010 × 1.200 × 6.000 = 0.072 kN.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, PI)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G4", False)
            .InsertString(" = " & Format(P, "###0.000") & "×", False)
            .InsertString(Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000"), False)
            .InsertString("=" & Format(PI, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' The total NG is read from the file, not summed from the four parts above. Example:
            ' 0.900 + 0.504 + 0.204 + 0.072 = 1.680 kN.
            Input(nFileNum, PI)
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
            .InsertString(" = " & Format(PI, "###0.000") & "kN。", False)
            .InsertLineString("", False)
            ' NGk keeps the total static load in kN for the foundation check.
            NGk = PI
            ' The live force is printed as area load × layer count × two spacings, then divided by
            ' 2.
            .InsertString("活荷载为施工荷载标准值产生的轴向力总和。", False)
            .InsertLineString("", False)

            ' The five reads are area load, layer count, the two spacings and the result.
            Input(nFileNum, P)
            Input(nFileNum, nTemp)
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, PI)
            .InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            .InsertString(" = " & Format(P, "###0.000") & "×", False)
            .InsertString(Format(nTemp, "###0") & "×", False)
            .InsertString(Format(l, "###0.000") & "×", False)
            .InsertString(Format(fTemp, "###0.000") & "/2", False)
            .InsertString("=" & Format(PI, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' NQk keeps the live axial force. The printed product is divided by 2. Example: 3.0 ×
            ' 1 × 1.2 × 1.2 / 2 = 2.16 kN.
            NQk = PI
            ' This flag controls the wind pressure and combined axial force blocks; a second flag
            ' further down controls the wind moment block. Values inside each block are read only
            ' when its flag is 1, so the file must hold them only in that case.
            Input(nFileNum, nTemp)
            ' All reads for Wk and the wind axial force happen inside this block. With the flag at
            ' any value other than 1, the file goes straight to the no-wind axial force.
            If nTemp = 1 Then
                '计算风荷载工况下的受力状态
                .InsertString("风荷载标准值应按照以下公式计算", False)
                .InsertLineString("", False)
                WriteSpace(4, False)
                ' The wind formula picture comes from the BMP folder under strPath, like every
                ' other diagram.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)
                Call SetDefault(False)
                ' W0 is kept in P, the height coefficient in l and the shape coefficient in fTemp.
                ' All three are printed again in the Wk line.
                Input(nFileNum, P)
                .InsertString("其中  W", False)
                WriteDownNote("0", False)
                .InsertString(" —— 基本风压(kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")，    W", False)
                WriteDownNote("0", False)
                .InsertString(" = " & Format(P, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, l)
                .InsertString("      U", False)
                WriteDownNote("z", False)
                .InsertString(" —— 风荷载高度变化系数，U", False)
                WriteDownNote("z", False)
                .InsertString(" = " & Format(l, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, fTemp)
                .InsertString("     U", False)
                WriteDownNote("s", False)
                .InsertString(" —— 风荷载体型系数：    U", False)
                WriteDownNote("s", False)
                .InsertString(" = " & Format(fTemp, "###0.000"), False)
                .InsertLineString("", False)

                ' Example: 0.300 × 1.000 × 0.800 = 0.240 kN/m².
                Input(nFileNum, PI)
                .InsertString("经计算得到：W", False)
                WriteDownNote("k", False)
                .InsertString(" = " & Format(P, "###0.000") & "×", False)
                .InsertString(Format(l, "###0.000") & "×", False)
                .InsertString(Format(fTemp, "###0.000"), False)
                .InsertString(" = " & Format(PI, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
                .InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
                .InsertLineString("", False)
                ' Only the formula line and fTemp_S_H differ by flag. The values read after the
                ' branch are the same for all three flags.
                If nMark_GuiFan = 0 Then
                    WriteZWL_U_D("    N = 1.2N&G& + 1.4N&Q&", True, False)
                    ' fTemp_S_H is the extra factor on the live term: 1.0 for flags 0 and 2, and
                    ' 0.9 for any other flag, matching the formula line printed just above.
                    ' Example for flag 1: 1.2 × 10 + 0.9 × 1.4 × 5 = 18.3 kN.
                    fTemp_S_H = 1.0
                ElseIf nMark_GuiFan = 2 Then
                    WriteZWL_U_D("    N = 1.3N&G& + 1.5N&Q&", True, False)
                    fTemp_S_H = 1.0
                Else
                    WriteZWL_U_D("    N = 1.2N&G& + 0.9×1.4N&Q&", True, False)
                    fTemp_S_H = 0.9
                End If
                ' The three reads are NG, NQ and N. Example under flag 2: 1.30 × 10.000 + 1.0 ×
                ' 1.50 × 5.000 = 20.500 kN.
                Input(nFileNum, P)
                Input(nFileNum, l)
                Input(nFileNum, PI)
                .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                .InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(P, "###0.000") & "+" & Format(fTemp_S_H, "###0.0") & "×" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(l, "###0.000") & "=", False)
                .InsertString(Format(PI, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            ' The no-wind formula is printed with the symbols λG and λQ for every flag. The worked
            ' line uses gfDeadL_XiShu and gfLiveL_XiShu.
            .InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
            ' The no-wind axial force block is always in the file, so it is read whatever the wind
            ' flag.
            Input(nFileNum, P)
            ' Example under flag 0: 1.20 × 10.000 + 1.40 × 5.000 = 19.000 kN.
            Input(nFileNum, l)
            Input(nFileNum, PI)
            .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
            .InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(P, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(l, "###0.000") & "=", False)
            .InsertString(Format(PI, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' Second wind flag. Each flag branch reads the same four values: the moment result
            ' first, then Wk, la and h.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                ' Under flag 0 the text includes ξ and 0.6. Flags 2 and others use the 0.9 × λQ
                ' form instead.
                If nMark_GuiFan = 0 Then
                    .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                    WriteDownNote("W", False)
                    .InsertLineString("计算公式", False)
                    .InsertString("    M", False)
                    WriteDownNote("W", False)
                    .InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & "×0.6×ξW", False)
                    WriteDownNote("k", False)
                    .InsertString("l", False)
                    WriteDownNote("a", False)
                    .InsertString("h", False)
                    WriteUpNote("2", False)
                    .InsertLineString("/10", False)
                    .InsertString("其中  W", False)
                    WriteDownNote("k", False)
                    .InsertString(" ——  风荷载标准值(kN/m", False)
                    WriteUpNote("2", False)
                    .InsertString(")；", False)
                    .InsertLineString("", False)

                    .InsertString("      l", False)
                    WriteDownNote("a", False)
                    .InsertString(" —— 立杆的纵距 (m)；", False)
                    .InsertLineString("", False)

                    ' ξ is fixed at 1.0 in this text, and the worked line below also prints 1.0 as
                    ' a literal.
                    .InsertString("      ξ —— 弯矩折减系数；取1.0", False)
                    .InsertLineString("", False)

                    .InsertString("      h —— 架体步距 (m)。", False)
                    .InsertLineString("", False)


                    ' The moment result is read first, then Wk, la and h. h is printed twice to
                    ' show h².
                    Input(nFileNum, PI)
                    Input(nFileNum, P)
                    Input(nFileNum, l)
                    Input(nFileNum, fTemp)
                    .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                    .InsertString("    M", False)
                    WriteDownNote("w", False)
                    ' Example for flag 0 with ξ = 1.0: 1.4 × 0.6 × 1.0 × 0.24 × 1.2 × 1.5 × 1.5 /
                    ' 10 = 0.054 kN·m.
                    .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×1.0×" & Format(P, "###0.00") & "×" & Format(l, "###0.000") & "×", False)
                    .InsertString(Format(fTemp, "###0.000") & "×", False)
                    .InsertString(Format(fTemp, "###0.000") & "/10 = ", False)
                    .InsertString(Format(PI, "###0.000") & "kN.m", False)
                    .InsertLineString("", False)
                ElseIf nMark_GuiFan = 2 Then
                    .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                    WriteDownNote("W", False)
                    .InsertLineString("计算公式", False)
                    WriteZWL_U_D("    M&W& = 0.9×λ&Q&W&k&l&a&h#2#/10", True, False)
                    .InsertString("其中  W", False)
                    WriteDownNote("k", False)
                    .InsertString(" ——  风荷载标准值(kN/m", False)
                    WriteUpNote("2", False)
                    .InsertString(")；", False)
                    .InsertLineString("", False)

                    .InsertString("      l", False)
                    WriteDownNote("a", False)
                    .InsertString(" —— 立杆的纵距 (m)；", False)
                    .InsertLineString("", False)

                    .InsertString("      h —— 立杆的步距 (m)。", False)
                    .InsertLineString("", False)

                    ' The read order is the same as under flag 0: result, Wk, la, h.
                    Input(nFileNum, PI)
                    Input(nFileNum, P)
                    Input(nFileNum, l)
                    Input(nFileNum, fTemp)
                    .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                    .InsertString("    M", False)
                    WriteDownNote("w", False)
                    ' Flags 2 and other share this formula; only the section text differs.
                    .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(P, "###0.000") & "×", False)
                    .InsertString(Format(l, "###0.000") & "×", False)
                    .InsertString(Format(fTemp, "###0.000") & "×", False)
                    .InsertString(Format(fTemp, "###0.000") & "/10 = ", False)
                    .InsertString(Format(PI, "###0.000") & "kN.m", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                    WriteDownNote("W", False)
                    .InsertLineString("计算公式", False)
                    WriteZWL_U_D("    M&W& = 0.9×λ&Q&W&k&l&a&h#2#/10", True, False)
                    .InsertString("其中  W", False)
                    WriteDownNote("k", False)
                    .InsertString(" ——  风荷载标准值(kN/m", False)
                    WriteUpNote("2", False)
                    .InsertString(")；", False)
                    .InsertLineString("", False)

                    .InsertString("      l", False)
                    WriteDownNote("a", False)
                    .InsertString(" —— 立杆的纵距 (m)；", False)
                    .InsertLineString("", False)

                    .InsertString("      h —— 立杆的步距 (m)。", False)
                    .InsertLineString("", False)

                    Input(nFileNum, PI)
                    Input(nFileNum, P)
                    Input(nFileNum, l)
                    Input(nFileNum, fTemp)
                    .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                    .InsertString("    M", False)
                    WriteDownNote("w", False)
                    .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(P, "###0.000") & "×", False)
                    .InsertString(Format(l, "###0.000") & "×", False)
                    .InsertString(Format(fTemp, "###0.000") & "×", False)
                    .InsertString(Format(fTemp, "###0.000") & "/10 = ", False)
                    .InsertString(Format(PI, "###0.000") & "kN.m", False)
                    .InsertLineString("", False)
                End If
            End If
        End With
    End Sub


    '=======================================================================
    '函数功能:验算立杆的稳定性----国家规范
    '=======================================================================
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' These locals are reused many times. For example, W holds the area and is later
        ' overwritten, and f1 holds [f] and later the stress.
        Dim l, P, PI, P1, P2 As Single
        Dim W, W1, f1, f2 As Single
        Dim W2, W3 As Single
        Dim nTemp As Integer
        Dim strTemp As String = ""

        ' The header string is consumed before any text is written.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The no-wind formula picture for this layout comes from strPath's BMP folder.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("", False)
            ' N is read here for the symbol list. It is read again with the stability values
            ' below.
            Input(nFileNum, P1)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(P1, "###0.00") & "kN", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            ' W2 keeps the radius of gyration in cm until the slenderness line, where it is
            ' multiplied by 10.
            Input(nFileNum, W2)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(W2, "###0.00"), False)
            .InsertLineString("", False)
            ' W keeps the area in cm² for the no-wind stress line. It is overwritten by the wind
            ' stress reads further down.
            Input(nFileNum, W)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(W, "###0.00"), False)
            .InsertLineString("", False)
            ' W3, the section modulus, is only printed. The wind stress line uses a later value
            ' read into PI.
            Input(nFileNum, W3)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(W3, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            ' f1 first holds [f]. The stability reads below overwrite it with σ, and [f] is not
            ' printed again.
            Input(nFileNum, f1)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(f1, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)

            .InsertString("参照《盘扣式规范》，由公式计算 ", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("立杆计算长度：l", False)
            WriteDownNote("0", False)
            .InsertString(" = ηh                        (2) ", False)
            .InsertLineString("", False)
            ' W1, the length factor η, is printed here and not used again.
            Input(nFileNum, W1)
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(W1, "###0.000") & "；", False)
            .InsertLineString("", False)
            ' f2 is the step length, printed here. It is reused later for Wk.
            Input(nFileNum, f2)
            .InsertString("     h —— 立杆步距；h = " & Format(f2, "###0.00") & "m；", False)
            .InsertLineString("", False)
            ' The axial force is read again together with the length, slenderness, stability
            ' factor and stress. These five reads must keep this order.
            Input(nFileNum, P1)
            ' The five reads are N, l0, slenderness, stability coefficient and stress.
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            Input(nFileNum, f1)
            WriteS_U_D("l&0&=" & Format(l, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' The length goes from m to mm (×1000) and the radius from cm to mm (×10), so the
            ' slenderness has no unit. Example: 1.8 m and 1.59 cm give 1800 / 15.9 = 113.2.
            WriteS_U_D("=" & Format(l * 1000, "###0") & "/" & Format(W2 * 10, "###0.0") & "=" & Format(P, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            ' The stability coefficient is printed with three decimals.
            .InsertString("=" & Format(PI, "###0.000"), False)
            .InsertLineString("", False)


            ' Example with γ0 = 1.00: 1.00 × 20000 / (0.500 × 424) = 94.340 N/mm².
            .InsertLineString("立杆稳定性验算:", False)
            ' N goes from kN to N (×1000) and A from cm² to mm² (×100), so σ is in N/mm². Example:
            ' 1.0 × 20000 / (0.5 × 424) = 94.3 N/mm².
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(P1 * 1000, "###0") & "/(" & Format(PI, "###0.000") & "×" & W * 100 & ")=" & Format(f1, "###0.000") & "N/mm#2#,", False, False)
            ' A failed no-wind check does not skip the wind check. Its values are still read and
            ' printed.
            Input(nFileNum, nTemp)
            ' The pass or fail verdict is the flag from the file. σ is not compared with [f] here.
            If nTemp = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The wind part starts with its own formula picture from the same BMP folder.
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            Call SetDefault(False)
            .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            .InsertString("计算公式", False)
            .InsertLineString("", False)
            .InsertString("                 M", False)
            WriteDownNote("W", False)
            ' This writer runs only under flag 0, so gfLiveL_XiShu prints 1.40 here.
            .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6W", False)
            WriteDownNote("k", False)
            .InsertString("l", False)
            WriteDownNote("a", False)
            .InsertString("h", False)
            WriteUpNote("2", False)
            .InsertString("/10", False)
            .InsertLineString("", False)
            .InsertString("其中  W", False)
            WriteDownNote("k", False)
            .InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            ' The result Wk comes first, then the three factors. Example: 1.0 × 0.8 × 0.3 = 0.24
            ' kN/m².
            Input(nFileNum, f2)
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(l, "###0.000") & "×", False, False)
            .InsertString(Format(P, "###0.000") & "×", False)
            .InsertString(Format(PI, "###0.000"), False)
            .InsertString("=" & Format(f2, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' Step, longitudinal spacing and transverse spacing are read only for the symbol list
            ' below.
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            .InsertString("      h —— 立杆的步距，" & Format(l, "###0.00") & "m；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("a", False)
            .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(P, "###0.00") & "m；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("b", False)
            .InsertString(" —— 立杆横向间距，" & Format(PI, "###0.00") & "m；", False)
            .InsertLineString("", False)

            ' Nw gets a label but no value. Nothing is read for it at this point.
            .InsertString("      N", False)
            WriteDownNote("w", False)
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            .InsertLineString("", False)

            ' The moment result is read first, then Wk, la and h. h is printed twice to show h².
            Input(nFileNum, P2)
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            ' For flag 0 the moment is γQ × 0.6 × Wk × la × h² / 10. Example: 1.4 × 0.6 × 0.24 ×
            ' 1.2 × 1.5 × 1.5 / 10 = 0.054 kN·m.
            .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(P, "###0.000") & "×", False)
            .InsertString(Format(PI, "###0.000") & "×", False)
            .InsertString(Format(PI, "###0.000") & "/10=", False)
            .InsertString(Format(P2, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)
            ' The six reads are N, φ, A, moment, section modulus and σ. A and the section modulus
            ' are in cm² and cm³.
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, W)
            Input(nFileNum, P2)
            Input(nFileNum, PI)
            Input(nFileNum, f1)
            .InsertLineString("立杆稳定性验算:", False)
            ' The moment goes from kN·m to N·mm (×10⁶) and W from cm³ to mm³ (×1000). Example:
            ' 0.0544 kN·m on 4.49 cm³ adds 54400 / 4490 = 12.1 N/mm² to the axial term.
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(l * 1000, "###0") & "/(" & Format(P, "###0.000") & "×" & W * 100 & ")+" & Format(P2 * 1000 * 1000, "###0") & "/" & Format(PI * 1000, "###0") & ")=" & Format(f1, "###0.000") & "N/mm#2#,", False, False)
            ' Only this flag decides the wind verdict. σ and [f] are not compared here.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)

            .InsertLineString("", False)

            Call SetDefault(False)
        End With
    End Sub

    '=======================================================================
    '函数功能:验算立杆的稳定性-----2021地方规范
    '=======================================================================
    Private Sub WritePoleStability_2021(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim l, P, PI, P1, P2 As Single
        Dim W, W1, f1, f2 As Single
        Dim W2, W3 As Single
        Dim nTemp As Integer
        Dim strTemp As String = ""
        Dim f_H_TZ As Single '调整系数

        ' The header string is consumed first. The read sequence then matches the national layout
        ' up to the effective length.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("", False)
            ' N is read here for the symbol list and read again with the stability values.
            Input(nFileNum, P1)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(P1, "###0.00") & "kN", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            Input(nFileNum, W2)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(W2, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, W)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(W, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, W3)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(W3, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            Input(nFileNum, f1)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(f1, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)

            .InsertString("参照《盘扣式规范》2021，由公式计算 ", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' This formula includes βH, which the national layout does not have.
            WriteZWL_U_D("立杆计算长度：l&0& = β&H&ηh  ", True, False)
            ' βH comes before η in the file, and l0 = βH·η·h. Example: 1.05 × 1.2 × 1.5 = 1.89 m.
            Input(nFileNum, f_H_TZ)
            WriteZWL_U_D("     β&H&—— 支撑架搭设高度调整系数，取值为" & Format(f_H_TZ, "###0.000") & "；", True, False)
            Input(nFileNum, W1)
            WriteZWL_U_D("     η—— 计算长度修正系数，取值为" & Format(W1, "###0.000") & "；", True, False)
            .InsertLineString("", False)
            Input(nFileNum, f2)
            WriteZWL_U_D("     h —— 立杆步距；h = " & Format(f2, "###0.00") & "m；", True, False)
            .InsertLineString("", False)
            ' The five reads come after the extra βH value. Example: 1.890 m and 1.59 cm give 1890
            ' / 15.9 = 118.9.
            Input(nFileNum, P1)
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            Input(nFileNum, f1)
            WriteS_U_D("l&0&=" & Format(l, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' Same unit conversion as the national layout: metres and centimetres both become
            ' millimetres before dividing.
            WriteS_U_D("=" & Format(l * 1000, "###0") & "/" & Format(W2 * 10, "###0.0") & "=" & Format(P, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(PI, "###0.000"), False)
            .InsertLineString("", False)


            .InsertLineString("立杆稳定性验算:", False)
            ' Example with γ0 = 1.00: 1.00 × 20000 / (0.450 × 424) = 104.8 N/mm².
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(P1 * 1000, "###0") & "/(" & Format(PI, "###0.000") & "×" & W * 100 & ")=" & Format(f1, "###0.000") & "N/mm#2#,", False, False)
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
            Call SetDefault(False)
            ' The moment formula prints 0.9 × gfLiveL_XiShu, which is 1.50 under flag 2.
            WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&W&计算公式", True, False)
            WriteZWL_U_D("      M&W&=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "W&k&l&a&h#2#/10", True, False)
            WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)

            ' The reads are Wk first, then the height coefficient, the shape coefficient and W0.
            Input(nFileNum, f2)
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(l, "###0.000") & "×", False, False)
            .InsertString(Format(P, "###0.000") & "×", False)
            .InsertString(Format(PI, "###0.000"), False)
            .InsertString("=" & Format(f2, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' Step, longitudinal spacing and transverse spacing are read for the symbol list only.
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            .InsertString("      h —— 立杆的步距，" & Format(l, "###0.00") & "m；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("a", False)
            .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(P, "###0.00") & "m；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("b", False)
            .InsertString(" —— 立杆横向间距，" & Format(PI, "###0.00") & "m；", False)
            .InsertLineString("", False)

            .InsertString("      N", False)
            WriteDownNote("w", False)
            .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
            .InsertLineString("", False)

            Input(nFileNum, P2)
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            ' For flag 2 the moment is 0.9 × λQ × Wk × la × h² / 10. Example: 0.9 × 1.5 × 0.24 ×
            ' 1.2 × 1.5 × 1.5 / 10 = 0.087 kN·m.
            .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(P, "###0.000") & "×", False)
            .InsertString(Format(PI, "###0.000") & "×", False)
            .InsertString(Format(PI, "###0.000") & "/10=", False)
            .InsertString(Format(P2, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)
            ' The reads are N, φ, A, moment, section modulus and σ. Example: 1.00 × (20000 /
            ' (0.450 × 424) + 87000 / 4490) = 104.8 + 19.4 = 124.2 N/mm².
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, W)
            Input(nFileNum, P2)
            Input(nFileNum, PI)
            Input(nFileNum, f1)
            .InsertLineString("立杆稳定性验算:", False)
            ' Both terms are in N/mm², and γ0 multiplies their sum.
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(l * 1000, "###0") & "/(" & Format(P, "###0.000") & "×" & W * 100 & ")+" & Format(P2 * 1000 * 1000, "###0") & "/" & Format(PI * 1000, "###0") & ")=" & Format(f1, "###0.000") & "N/mm#2#,", False, False)
            ' Only the fail line clears gblnOpt.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)

            .InsertLineString("", False)

            Call SetDefault(False)
        End With
    End Sub

    '=======================================================================
    '函数功能:验算立杆的稳定性
    '=======================================================================
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim l, P, PI, P1, P2 As Single
        Dim W, W1, f1, f2 As Single
        Dim W2, W3 As Single
        Dim nTemp As Integer
        Dim strTemp As String = ""

        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' This layout uses the pictures CAL_POL2 and CAL_POL3 instead of the WK-N pictures
            ' used by the other two layouts.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("", False)
            ' The reads match the national layout up to η: N, radius, area, section modulus and
            ' [f].
            Input(nFileNum, P1)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(P1, "###0.00") & "kN", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)
            Input(nFileNum, W2)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(W2, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, W)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " & Format(W, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, W3)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " & Format(W3, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            Input(nFileNum, f1)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " & Format(f1, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)

            .InsertString("参照《盘扣式规范》2010，由公式计算 ", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("立杆计算长度：l", False)
            WriteDownNote("0", False)
            .InsertString(" = ηh                        (2) ", False)
            .InsertLineString("", False)
            Input(nFileNum, W1)
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(W1, "###0.000") & "；", False)
            .InsertLineString("", False)
            ' The step is read only to stay aligned with the file; this layout does not print it.
            Input(nFileNum, f2)
            .InsertString("     h —— 立杆步距；", False)
            .InsertLineString("", False)
            ' These are the same five stability reads as in the other two layouts.
            Input(nFileNum, P1)
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            Input(nFileNum, f1)
            WriteS_U_D("l&0&=" & Format(l, "###0.000") & "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' Same conversion: l0 in mm over the radius in mm gives the slenderness.
            WriteS_U_D("=" & Format(l * 1000, "###0") & "/" & Format(W2 * 10, "###0.0") & "=" & Format(P, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(PI, "###0.000"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            ' In this layout the no-wind stress line carries no γ0 factor, while the wind check
            ' below does.
            WriteS_U_D("=" & Format(P1 * 1000, "###0") & "/(" & Format(PI, "###0.000") & "×" & W * 100 & ")=" & Format(f1, "###0.000") & "N/mm#2#,", False, False)
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False)
            Call SetDefault(False)

            .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            .InsertLineString("", False)
            .InsertString("                 M", False)
            WriteDownNote("W", False)
            ' The format "##0.0" prints the factor with one decimal, for example 1.4. The worked
            ' line below prints two decimals.
            .InsertString("=0.9×" & Format(gfLiveL_XiShu, "##0.0") & "W", False)
            WriteDownNote("k", False)
            .InsertString("l", False)
            WriteDownNote("a", False)
            .InsertString("h", False)
            WriteUpNote("2", False)
            .InsertString("/10", False)
            .InsertLineString("", False)
            .InsertString("其中  W", False)
            WriteDownNote("k", False)
            .InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            ' Here the result Wk is read first into l, and the three factors go into W1, P and PI.
            Input(nFileNum, l)
            ' W1 here holds the height coefficient, printed as the first factor.
            Input(nFileNum, W1)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(W1, "###0.000") & "×", False, False)
            .InsertString(Format(P, "###0.000") & "×", False)
            .InsertString(Format(PI, "###0.000"), False)
            .InsertString("=" & Format(l, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' Step, windward spacing and perpendicular spacing go into W1, P and PI. They are only
            ' printed.
            Input(nFileNum, W1)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            .InsertString("      h —— 立杆的步距，" & Format(W1, "###0.00") & "m；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("a", False)
            .InsertString(" —— 立杆迎风面的间距，" & Format(P, "###0.00") & "m；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("b", False)
            .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(PI, "###0.00") & "m；", False)
            .InsertLineString("", False)


            ' Example: 0.9 × 1.40 × 0.240 × 1.200 × 1.500 × 1.500 / 10 = 0.082 kN·m.
            Input(nFileNum, P2)
            Input(nFileNum, l)
            Input(nFileNum, P)
            Input(nFileNum, PI)
            .InsertString("风荷载产生的弯矩 M", False)
            WriteDownNote("w", False)
            .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(l, "###0.000") & "×", False)
            .InsertString(Format(P, "###0.000") & "×", False)
            .InsertString(Format(PI, "###0.000") & "×", False)
            .InsertString(Format(PI, "###0.000") & "/10=", False)
            .InsertString(Format(P2, "###0.000") & "kN.m；", False)
            .InsertLineString("", False)
            ' W1 and W2 are reused for the axial force and the area. The read order is N, φ, A, M,
            ' W and σ.
            Input(nFileNum, W1)
            Input(nFileNum, P)
            Input(nFileNum, W2)
            Input(nFileNum, P2)
            Input(nFileNum, PI)
            Input(nFileNum, f1)
            .InsertLineString("立杆稳定性验算:", False)
            ' Example: 1.00 × (20000 / (0.500 × 424) + 82000 / 4490) = 94.3 + 18.3 = 112.6 N/mm².
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(W1 * 1000, "###0") & "/(" & Format(P, "###0.000") & "×" & W2 * 100 & ")+" & Format(P2 * 1000 * 1000, "###0") & "/" & Format(PI * 1000, "###0") & ")=" & Format(f1, "###0.000") & "N/mm#2#,", False, False)
            ' A failed check clears gblnOpt and also prints advice text in the fail message.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)

            .InsertLineString("", False)

            Call SetDefault(False)
        End With
    End Sub

    '=======================================================================
    '函数功能:计算立杆的地基承载力
    '=======================================================================
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        ' AG is the base area under flag 0, and AK the base area under other flags. l is scratch
        ' for every other read.
        Dim AK, fTemp, l, AG As Single
        Dim nTemp As Integer
        ' The pressure and capacity are held as Double so that Pfk, computed from the Double
        ' loads, is compared at the same precision.
        Dim Pg, AMax, Pfk As Double
        Dim strTemp As String = ""

        Input(nFileNum, strTemp)
        ' The header string and one further value are consumed before either branch, so both
        ' branches start reading at the same point.
        Input(nFileNum, fTemp)
        With frmTestMyControl.MyRechTxt1
            '<----判断国家版本执行不同的代码
            If nMark_GuiFan = 0 Then
                .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
                .InsertLineString("", False)
                WriteZW_U_D("    p" & "&k&=N/A&g& ≤ γ&u&f&a&", True, False)
                ' The reads are pk, N and Ag. Example: 20.00 kN / 0.25 m² = 80.00 kPa.
                Input(nFileNum, AMax)
                Input(nFileNum, l)
                Input(nFileNum, AG)
                WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(AMax, "###0.00") & " (kPa)", True, False)
                WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(l, "###0.00") & "kN", True, False)
                .InsertString("      Ag", False)
                .InsertString(" —— 基础底面面积 (m", False)
                WriteUpNote("2", False)
                .InsertString(")；Ag", False)
                .InsertString(" = " & Format(AG, "###0.00"), False)
                .InsertLineString("", False)
                ' The factor 1.254 is fixed text here and fixed again in the division below.
                WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，双排脚手架取1.254", True, False)

                Input(nFileNum, l)
                .InsertString("     f", False)
                WriteDownNote("a", False)
                .InsertString(" —— 地基承载力设计值 (kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")；f", False)
                WriteDownNote("a", False)
                .InsertString(" = " & Format(l / 1.254, "###0.00"), False)
                .InsertLineString("", False)
                ' Pg keeps the value exactly as read, which is γu·fa. The report shows fa as that
                ' value divided by 1.254. Example: a value of 150.48 prints fa = 120.00, and pk is
                ' compared with 150.48.
                Pg = l

                .InsertString("地基承载力设计值应按下式计算", False)
                .InsertLineString("", False)
                WriteZWL_U_D("                   f&a& = r&u& × m&f& × f&ak&", True, False)
                ' mf is only printed. The capacity used in the check is the value read earlier
                ' into Pg.
                Input(nFileNum, l)
                .InsertString("其中  m", False)
                WriteDownNote("f", False)
                .InsertString(" —— 脚手架地基承载力调整系数；m", False)
                WriteDownNote("f", False)
                .InsertString(" = " & Format(l, "###0.00"), False)
                .InsertLineString("", False)
                .InsertString("     r", False)
                WriteDownNote("u", False)
                .InsertString(" —— 永久荷载和可变荷载分项系数加权平均值；r", False)
                WriteDownNote("u", False)
                .InsertString(" = 1.254", False)
                .InsertLineString("", False)
                ' fak is only printed, like mf above.
                Input(nFileNum, l)
                .InsertString("     f", False)
                WriteDownNote("ak", False)
                .InsertString(" —— 地基承载力特征值；f", False)
                WriteDownNote("ak", False)
                .InsertString(" = " & Format(l, "###0.00"), False)
                .InsertLineString("", False)

                Input(nFileNum, nTemp)
                ' The verdict here comes from comparing the printed pressure with Pg, not from the
                ' flag read just above. That flag is read only so the file position stays right
                ' for the next section.
                If AMax <= Pg Then
                    WriteW("地基承载力的计算满足要求!", True, True, False)
                Else
                    gblnOpt = False
                    WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                End If

                Call SetDefault(False)
            Else
                .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
                .InsertLineString("", False)
                WriteZW_U_D("    p&k& ≤ f&g&", True, False)
                ' Only the third of these three values is kept, as the base area. The first two
                ' are read only to stay aligned with the file.
                Input(nFileNum, l)
                Input(nFileNum, l)
                Input(nFileNum, l)
                AK = l
                ' The pressure is rebuilt from the standard loads that WriteLoad stored, so
                ' WriteLoad must run before this. kN divided by m² gives kPa. Example: (10 + 5) /
                ' 0.25 = 60 kPa. A zero area gives infinity (NaN if both loads are also zero), and
                ' the comparison below then marks the check as failed.
                Pfk = (NQk + NGk) / AK
                WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" & Format(Pfk, "###0.00") & " (kPa)", True, False)
                ' Example: 10.00 + 5.00 = 15.00 kN, printed as the numerator of pk.
                WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " & Format(NGk, "###0.00") & "+" & Format(NQk, "###0.00") & "=" & Format(NQk + NGk, "###0.00") & "kN", True, False)

                .InsertString("      A", False)
                .InsertString(" —— 基础底面面积 (m", False)
                WriteUpNote("2", False)
                .InsertString(")；A", False)
                .InsertString(" = " & Format(AK, "###0.00"), False)
                .InsertLineString("", False)

                ' The value read here is printed as fg and kept in Pg, which is the limit the
                ' pressure is checked against.
                Input(nFileNum, l)
                .InsertString("     f", False)
                WriteDownNote("g", False)
                .InsertString(" —— 地基承载力设计值 (kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")；f", False)
                WriteDownNote("g", False)
                .InsertString(" = " & Format(l, "###0.00"), False)
                .InsertLineString("", False)
                Pg = l

                .InsertString("地基承载力设计值应按下式计算", False)
                .InsertLineString("", False)
                .InsertString("                   f", False)
                WriteDownNote("g", False)
                .InsertString(" = k", False)
                WriteDownNote("c", False)
                .InsertString(" × f", False)
                WriteDownNote("gk", False)
                .InsertLineString("", False)

                ' kc and fgk are only printed. The check uses Pg.
                Input(nFileNum, l)
                .InsertString("其中  k", False)
                WriteDownNote("c", False)
                .InsertString(" —— 脚手架地基承载力调整系数；k", False)
                WriteDownNote("c", False)
                .InsertString(" = " & Format(l, "###0.00"), False)
                .InsertLineString("", False)
                Input(nFileNum, l)
                .InsertString("     f", False)
                WriteDownNote("gk", False)
                .InsertString(" —— 地基承载力特征值；f", False)
                WriteDownNote("gk", False)
                .InsertString(" = " & Format(l, "###0.00"), False)
                .InsertLineString("", False)

                Input(nFileNum, nTemp)
                ' As in the flag-0 branch, the verdict is the local comparison of Pfk with Pg. The
                ' flag read above does not decide it.
                If Pfk <= Pg Then
                    WriteW("地基承载力的计算满足要求!", True, True, False)
                Else
                    WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                    gblnOpt = False
                End If
                Call SetDefault(False)
            End If


            ' This second SetDefault runs after either branch, so the text that follows starts in
            ' the default format.
            Call SetDefault(False)
        End With
    End Sub

    '=======================================================================
    '函数功能:计算楼板强度
    '=======================================================================
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the slab check one layer at a time. Layer i is checked at i × nDayGJ days, so
        ' nDayGJ = 7 gives 7, 14 and 21 days. Block i reads i capacity values in its summary, so
        ' the total number of reads grows with the layer count.
        Dim l, nQPI, nQSH, P, fTemp, fTemp2, fTemp3 As Single
        ' nDayGJ is the days between layers, and nCengGJ the number of layers checked. nTempH is
        ' first a row count and later the pass flag for each layer.
        Dim nTemp, nDayGJ, nCengGJ, nTempH As Integer
        Dim strTemp As String = ""

        ' The header string is read before the explanation heading.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.计算楼板强度说明", False)
            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertLineString("", False)
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
            ' The span is printed with two decimals.
            Input(nFileNum, fTemp2)
            .InsertString("" & Format(fTemp2, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)
            .InsertLineString("", False)

            ' The reads are the rebar grade, the steel area in mm² and fy. The grade is printed as
            ' an integer.
            Input(nFileNum, nTemp)
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            .InsertString("宽度范围内配筋" & Format(nTemp, "###0") & "级钢筋，", False)
            .InsertString("配筋面积A", False)
            WriteDownNote("s", False)
            .InsertString("=" & Format(l, "###0.0") & "mm", False)
            WriteUpNote("2", False)
            .InsertString("，f", False)
            WriteDownNote("y", False)
            .InsertString("=" & Format(fTemp, "###0.0") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            ' The reads are b, h and h0, all in mm and printed without decimals.
            Input(nFileNum, l)
            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp2)
            .InsertString("板的截面尺寸为 b×h=", False)
            .InsertString("" & Format(l, "###0") & "mm×", False)
            .InsertString("" & Format(fTemp, "###0") & "mm，截面有效高度 h", False)
            WriteDownNote("0", False)
            .InsertString("=" & Format(fTemp2, "###0") & "mm。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' Example: nDayGJ = 7 prints 7, 14 and 21 days as the first three ages in this
            ' sentence.
            Input(nFileNum, nDayGJ)
            .InsertString("按照楼板每" & Format(nDayGJ, "###0") & "天浇筑一层，所以需要验算", False)
            .InsertString("" & Format(nDayGJ, "###0") & "天、", False)
            .InsertString("" & Format(nDayGJ * 2, "###0") & "天、", False)
            .InsertString("" & Format(nDayGJ * 3, "###0") & "天...的", False)
            .InsertLineString("", False)
            .InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100, True, False)
            Call SetDefault(False)

            ' A count of 0 or less runs no layer blocks, and nothing more is read by this method.
            Input(nFileNum, nCengGJ)
            ' Heading numbers start at 2 because heading 1 is the explanation above.
            For lLoop = 1 To nCengGJ

                SetBlackBold(False)
                ' The heading age is lLoop × nDayGJ. Example: layer 2 with 7 days prints 14 days.
                .InsertString("" & Format(lLoop + 1, "###0") & ".计算楼板混凝土", False)
                .InsertString("" & Format((lLoop) * nDayGJ, "###0") & "天的强度是否满足承载力要求", False)
                .InsertLineString("", False)
                Call SetDefault(False)

                .InsertLineString("", False)
                ' The long side, a factor and their product are read. The long side is printed
                ' twice.
                Input(nFileNum, l)
                Input(nFileNum, fTemp)
                Input(nFileNum, fTemp2)
                .InsertString("楼板计算长边" & Format(l, "###0.00") & "m，", False)
                .InsertString("短边" & Format(l, "###0.00"), False)
                .InsertString("×" & Format(fTemp, "###0.00"), False)
                .InsertString("=" & Format(fTemp2, "###0.00") & "m，", False)
                .InsertLineString("", False)

                ' nTemp and nTempH are the two row counts of scaffolding on the slab.
                Input(nFileNum, nTemp)
                ' The row counts read here are reused in the scaffold self-weight line below.
                Input(nFileNum, nTempH)
                .InsertString("楼板计算范围内摆放" & Format(nTemp, "#0"), False)
                .InsertString("×" & Format(nTempH, "#0") & "排脚手架，", False)
                .InsertString("将其荷载转换为计算宽度内均布荷载。", False)
                .InsertLineString("", False)
                .InsertString("第" & Format(lLoop + 1, "###0") & "层楼板所需承受的荷载为", False)
                .InsertLineString("", False)

                ' fTemp is read before l and fTemp2 are cleared. P is the second load value, used
                ' in the line for earlier layers.
                Input(nFileNum, fTemp)
                l = 0 : fTemp2 = 0
                Input(nFileNum, P)
                WriteSpace(12, False)
                .InsertString("q=" & Format(1, "###0") & "×", False)
                .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString("" & Format(l, "###0.00") & "+", False)
                .InsertString("" & Format(fTemp, "###0.00") & "×", False)
                .InsertString("" & Format(fTemp2, "###0.00") & ")+", False)
                .InsertLineString("", False)
                ' From the second layer on, an extra line is printed with lLoop − 1 as its
                ' multiplier.
                If lLoop > 1 Then
                    WriteSpace(12, False)
                    .InsertString("  " & Format(lLoop - 1, "###0") & "×", False)
                    .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    .InsertString("" & Format(l, "###0.00") & "+", False)
                    .InsertString("" & Format(fTemp, "###0.00") & "×", False)
                    .InsertString("" & Format(P, "###0.00") & ")+", False)
                    .InsertLineString("", False)
                End If
                ' The scaffold weight is spread over the slab area. Example: 1.68 × 4 × 4 / 4.50 /
                ' 4.50 = 1.33.
                Input(nFileNum, l)
                Input(nFileNum, fTemp)
                Input(nFileNum, fTemp2)
                WriteSpace(12, False)
                .InsertString("  " & Format(lLoop, "###0") & "×", False)
                .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString("" & Format(l, "###0.00") & "×", False)
                .InsertString("" & Format(nTemp, "###0") & "×", False)
                .InsertString("" & Format(nTempH, "###0") & "/", False)
                .InsertString("" & Format(fTemp, "###0.00") & "/", False)
                .InsertString("" & Format(fTemp2, "###0.00") & ")+", False)
                .InsertLineString("", False)
                l = 0
                ' The live load is multiplied by gfLiveL_XiShu, and nQPI is the total area load
                ' read from the file.
                Input(nFileNum, fTemp)
                Input(nFileNum, nQPI)
                WriteSpace(12, False)
                .InsertString("  ", False)
                .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
                .InsertString("" & Format(fTemp, "###0.00") & " = ", False)
                .InsertString("" & Format(nQPI, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("", False)
                .InsertLineString("", False)
                ' Example: 1.00 × 12.50 = 12.50 kN/m.
                Input(nFileNum, l)
                .InsertString("计算单元板带所承受均布荷载q=", False)
                .InsertString("" & Format(l, "###0.00") & "×", False)
                .InsertString("" & Format(nQPI, "###0.00") & "=", False)
                ' The strip load is the strip width times the area load q.
                .InsertString("" & Format(nQPI * l, "###0.00") & "kN/m", False)
                .InsertLineString("", False)

                Input(nFileNum, fTemp3)
                ' A value below 0.5 selects the one-way strip with both ends fixed, using ql²/12;
                ' otherwise the two-way plate is used with a coefficient from the file. The
                ' branches read three and four values.
                If fTemp3 < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                    .InsertLineString("", False)
                    ' The reads are q, the span and the moment.
                    Input(nFileNum, l)
                    Input(nFileNum, fTemp)
                    Input(nFileNum, nQSH)
                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=ql", False)
                    WriteUpNote("2", False)
                    .InsertString("/12=" & Format(l, "###0.00") & "×", False)
                    .InsertString("" & Format(fTemp, "###0.00"), False)
                    WriteUpNote("2", False)
                    ' Example: 10 × 3² / 12 = 7.5 kN·m.
                    .InsertString("/12=" & Format(nQSH, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                    .InsertLineString("", False)
                    ' The reads are the coefficient, q, the span and the moment. Example: 0.0513 ×
                    ' 12.50 × 4.50² = 12.99 kN·m.
                    Input(nFileNum, l)
                    Input(nFileNum, fTemp)
                    Input(nFileNum, fTemp2)
                    Input(nFileNum, nQSH)
                    WriteSpace(12, False)
                    .InsertString("M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(l, "###0.0000") & "×ql", False)
                    WriteUpNote("2", False)
                    .InsertString("=" & Format(l, "###0.0000") & "×", False)
                    .InsertString("" & Format(fTemp, "###0.00") & "×", False)
                    .InsertString("" & Format(fTemp2, "###0.00"), False)
                    WriteUpNote("2", False)
                    .InsertString("=" & Format(nQSH, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)
                ' The first of these two reads is not printed. fTemp is the percentage of strength
                ' reached.
                Input(nFileNum, l)
                Input(nFileNum, fTemp)
                WriteSpace(12, False)
                .InsertString("按照混凝土的强度换算", False)
                .InsertLineString("", False)
                .InsertString("得到" & Format(lLoop * nDayGJ, "###0"), False)
                .InsertString("天后混凝土强度达到", False)
                .InsertString("" & Format(fTemp, "###0.00") & "%，C", False)
                ' The reads are the design grade and its equivalent grade at this age.
                Input(nFileNum, l)
                Input(nFileNum, fTemp)
                .InsertString("" & Format(l, "###0.0") & "混凝土强度近似等效为C", False)
                .InsertString("" & Format(fTemp, "###0.0") & "。", False)
                .InsertLineString("", False)
                ' fc is in N/mm² and printed with two decimals.
                Input(nFileNum, l)
                .InsertString("混凝土轴心抗压强度设计值为f", False)
                WriteDownNote("c", False)
                .InsertString("=" & Format(l, "###0.00") & "N/mm", False)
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

                ' ξ = As fy / (b h0 fc). Example: 500 × 360 / (1000 × 100 × 14.3) = 0.126.
                Input(nFileNum, l)
                Input(nFileNum, fTemp)
                .InsertString("" & Format(l, "###0.00") & "×", False)
                .InsertString("" & Format(fTemp, "###0.00") & "/(", False)

                ' The reads are b, h0, fc and ξ, printed as the divisor and the result.
                Input(nFileNum, l)
                Input(nFileNum, fTemp)
                Input(nFileNum, fTemp2)
                Input(nFileNum, nQSH)
                .InsertString("" & Format(l, "###0.00") & "×", False)
                .InsertString("" & Format(fTemp, "###0.00") & "×", False)
                .InsertString("" & Format(fTemp2, "###0.00") & ")=", False)
                .InsertString("" & Format(nQSH, "###0.00"), False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                Input(nFileNum, l)
                ' αs = ξ(1 − 0.5ξ). Example: 0.126 gives 0.118.
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("=" & Format(l, "###0.000"), False)
                .InsertLineString("", False)
                ' The reads are αs, b and h0. h0 gets the superscript 2.
                Input(nFileNum, l)
                Input(nFileNum, fTemp)
                Input(nFileNum, fTemp2)
                .InsertLineString("", False)
                .InsertString("此层楼板所能承受的最大弯矩为：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("M", False)
                WriteDownNote(Format(lLoop, "###0"), False)
                .InsertString("=", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("s", False)
                .InsertString("bh", False)
                WriteDownNote("0", False)
                WriteUpNote("2", False)
                .InsertString("f", False)
                WriteDownNote("c", False)
                .InsertString(" = " & Format(l, "###0.000") & "×", False)
                .InsertString("" & Format(fTemp, "###0.000") & "×", False)
                .InsertString("" & Format(fTemp2, "###0.000"), False)
                WriteUpNote("2", False)
                ' Mu = αs b h0² fc × 10⁻⁶, which turns N·mm into kN·m. Example: 0.12 × 1000 × 100²
                ' × 14.3 × 10⁻⁶ = 17.2 kN·m.
                Input(nFileNum, l)
                Input(nFileNum, nQSH)
                .InsertString("×" & Format(l, "###0.0") & "×10", False)
                WriteUpNote("-6", False)
                .InsertString("=" & Format(nQSH, "###0.0") & "kN.m", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("结论：由于", False)
                PowerBmp.InsertLaDing(strPath, 9, False)
                .InsertString("M", False)
                WriteDownNote("i", False)
                .InsertString(" = ", False)
                ' One capacity is read per cured layer up to this one, and "+" goes only between
                ' terms.
                For nLoopTemp = 1 To lLoop
                    Input(nFileNum, l)
                    If nLoopTemp <> 1 Then
                        .InsertString("+", False)
                    End If
                    .InsertString("" & Format(l, "###0.00"), False)
                Next nLoopTemp
                ' This is the sum of the capacities listed just above.
                Input(nFileNum, nQSH)
                .InsertString("=" & Format(nQSH, "###0.00"), False)
                ' The demand moment Mmax is read before the flag. Both are printed in the
                ' conclusion.
                Input(nFileNum, l)
                Input(nFileNum, nTempH)
                ' Flag 0 means the summed capacity is below the demand, so supports under layer i
                ' + 1 must stay; any other value allows their removal.
                If nTempH = 0 Then
                    .InsertString(" < M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(l, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(lLoop * nDayGJ, "###0"), False)
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(lLoop + 1, "###0"), False)
                    .InsertString("层以下的模板支撑必须保存。", False)
                    .InsertLineString("", False)
                Else
                    .InsertString(" > M", False)
                    WriteDownNote("max", False)
                    .InsertString("=" & Format(l, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(lLoop * nDayGJ, "###0"), False)
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(lLoop + 1, "###0"), False)
                    .InsertString("层以下的模板支撑可以拆除。", False)
                    .InsertLineString("", False)
                End If
                ' A blank line separates each layer block from the next.
                .InsertLineString("", False)

            Next lLoop
            .InsertLineString("", False)
        End With
    End Sub

End Class
