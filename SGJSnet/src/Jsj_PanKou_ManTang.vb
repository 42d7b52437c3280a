' Builds a calculation report for a disk-lock steel scaffold by reading a precomputed data file
' strictly in sequence and writing headings, formulas, pictures and verdicts into
' frmTestMyControl.MyRechTxt1. Depending on glngSign, the report is for either a full-floor
' support frame or a ground-standing unloading platform. WriteJiSuanShu writes the title, then
' Write_Jing_Book opens the file and passes one file number to each section writer in turn. Each
' writer pulls its values with Input in a fixed order, so the reads across all writers must match
' the order in which the file was written. Most numbers shown come straight from the file rather
' than being recomputed. WriteLoad stores the axial loads in NGk and NQk for the foundation check,
' and any failed check clears the shared flag gblnOpt, which decides whether the closing verdict
' appears.
Imports DevExpress.XtraEditors

Public Class Jsj_PanKou_ManTang
    Inherits ClsBK

    ''' <summary>
    ''' Static axial load total that WriteLoad copies from the file. The WriteBaseForce branch for
    ''' codes other than 0 and 2 divides it by the base area. WriteLoad must therefore run earlier
    ''' in the same report; otherwise this still holds 0 or a value left from an earlier report on
    ''' the same instance.
    ''' </summary>
    Dim NGk As Double
    ''' <summary>
    ''' Live axial load total that WriteLoad copies from the file. It is added to NGk when
    ''' WriteBaseForce derives the foundation pressure itself, so the same ordering rule applies.
    ''' </summary>
    Dim NQk As Double
    ''' <summary>
    ''' Inserts formula pictures and symbols for the sections that need them. WriteJiSuanShu sets it
    ''' to Nothing once the report is finished, so a fresh instance is needed for each report.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Turns the tube type codes read in WriteBasicValue into display text. The second argument is
    ''' 0 for the upright tube and 1 for both horizontal bars.
    ''' </summary>
    Dim yFunc As New Jsj_Function
    ''' <summary>
    ''' Writes the optional slab-strength part. It receives the same open file number, so it
    ''' continues reading exactly where Write_Jing_Book stopped.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    Dim IndexLian As Integer
    Dim NumBigPole As Integer

    ''' <summary>
    ''' Entry point for one report. strPath is the folder prefix for pictures ("BMP\" is appended to
    ''' it) and strWork the folder prefix for the data file; both are joined by plain concatenation,
    ''' so each must already end with a path separator. This class only ever sets gblnOpt to False,
    ''' never to True. The caller must set it to True beforehand for the closing "meets
    ''' requirements" line to appear when every check passes.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        JSS_Title()

        Write_Jing_Book(strPath, strWork)

        ' gblnOpt is still True only if no section recorded a failure. glngSign 101 selects the
        ' full-floor scaffold wording and any other value the unloading platform wording, the same
        ' split JSS_Title uses for the title.
        If gblnOpt = True Then
            If glngSign = 101 Then
                WriteW("盘扣满堂钢管脚手架计算满足要求！", True, True, True)
            Else
                WriteW("盘扣落地式卸料平台计算满足要求！", True, True, True)

            End If
        End If

        ' After this line, any later call on this instance that inserts a picture would find no
        ' object to call, which is why one instance serves one report.
        PowerBmp = Nothing

    End Sub

    ''' <summary>
    ''' Writes the main title, chosen by glngSign exactly as in the closing verdict. It then writes
    ''' strTestVersionBookTitle between SetGreen_Color and SetDefault, so the style change applies
    ''' only to that line.
    ''' </summary>
    Private Sub JSS_Title()
        With frmTestMyControl.MyRechTxt1
            If glngSign = 101 Then
                WriteT1("盘扣满堂钢管脚手架计算书", False)
            Else
                WriteT1("盘扣落地式卸料平台计算书", False)
            End If

            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)

        End With
    End Sub

    ''' <summary>
    ''' Opens the data file for sequential input and runs every section in the file's order:
    ''' parameters, transverse bar, longitudinal bar, joint shear, loads, upright stability, then
    ''' two optional parts. All sections read from one nFileNum, so each starts where the previous
    ''' one stopped. Adding, removing or reordering a section, or a single Input inside one, shifts
    ''' every later value into the wrong place, usually without any error.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer
        Dim strCAL_XXXX As String
        ' Def receives each optional-section flag in turn; its value is 1 when the matching block
        ' is present in the file.
        Dim Def As Integer
        strCAL_XXXX = strWork & "CAL_XXXX.DAT"
        ' FreeFile returns a file number not currently in use by the VB file functions, so this
        ' report does not collide with another file opened the same way.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strCAL_XXXX, OpenMode.Input)    '打开文件
        With frmTestMyControl.MyRechTxt1

            SetHead_2(False)
            .InsertLineString("一、规范依据及计算参数:", False)
            SetDefault(False)
            ' Must come first: besides printing the parameters, it loads nMark_GuiFan, gfImp_XiShu
            ' and fSteelT_Strength, and fixes gfDeadL_XiShu and gfLiveL_XiShu. Every later section
            ' uses these in its formula text and verdicts.
            WriteBasicValue(nFileNum, strPath)  '基础信息等除了地震信息外的输入信息

            SetHead_2(False)
            .InsertLineString("二、横向水平杆的计算:", False)
            SetDefault(False)
            ' The transverse bar is written before the longitudinal bar because that is the order
            ' of their blocks in the data file; the Chinese heading numbers follow the same order.
            CalSmallPole2(nFileNum, strPath)  '横向水平杆的计算

            SetHead_2(False)
            .InsertLineString("三、纵向水平杆的计算:", False)
            SetDefault(False)
            CalBigPole2(nFileNum, strPath)  '纵向水平杆的计算

            SetHead_2(False)
            .InsertLineString("四、盘扣节点连接盘抗剪承载力的计算:", False)
            SetDefault(False)
            WriteKouJian_FF(nFileNum, strPath)  '盘扣节点连接盘抗剪承载力计算

            SetHead_2(False)
            .InsertLineString("五、脚手架荷载标准值:", False)

            SetDefault(False)

            ' WriteLoad sets NGk and NQk, which WriteBaseForce may need further down, so it has to
            ' stay ahead of that section.
            WriteLoad(nFileNum, strPath)   '脚手架荷载标准值

            SetHead_2(False)
            .InsertLineString("六、立杆的稳定性计算:", False)
            SetDefault(False)
            ' Codes 0 and 2 take the variant whose formulas carry the importance factor; any other
            ' value takes the other one. Both variants read the same number of values in the same
            ' order, so this choice changes only the text, not the file layout.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WritePoleStability_National(nFileNum, 1, strPath) '单立杆的稳定性计算
            Else
                WritePoleStability(nFileNum, 1, strPath) '单立杆的稳定性计算
            End If



            ' First optional flag: 1 means a foundation-bearing block follows in the file. Any
            ' other value means the file has no such block, and the heading is skipped too.
            Input(nFileNum, Def)
            If Def = 1 Then
                SetHead_2(False)
                .InsertLineString("七、立杆的地基承载力计算", False)
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If


            ' Second flag, read whether or not the foundation block was present. A value of 1 adds
            ' the slab-strength part, which ComMB_Fun writes with first argument 2 while reading
            ' on from this same file.
            Input(nFileNum, Def)
            If Def = 1 Then
                SetHead_2(False)
                .InsertLineString("", False)

                .InsertLineString("楼板强度的计算", False)
                SetDefault(False)
                ComMB_Fun.y_WriteSlabQiangDu(2, nFileNum, strPath)

            End If
        End With
        ' The file is closed only after the last optional block, because every section writer
        ' shares this file number.
        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Reads the header block, prints the standards list and the input parameters, and sets the
    ''' globals later sections rely on. Most values are printed right after being read, and several
    ''' scratch variables are reused for unrelated numbers.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        '计算基本参数
        '---------------------------
        Dim fSteelT_Str205 As Single
        Dim fPressZheJian As Single
        Dim ExcPowerZheJian As Single
        Dim ExcMJiao As Single
        Dim fHeight As Single
        Dim nStepH As Integer
        Dim St As Integer
        Dim strSt As String = ""
        ' The version string is read only to move past it. strSt is reused further down to hold
        ' tube descriptions.
        Input(nFileNum, strSt)      '读取版本信息
        Input(nFileNum, nMark_GuiFan) '规范标志
        Input(nFileNum, gfImp_XiShu)   '结构重要性系数
        ' These two reads have to happen even though both factors are overwritten just below;
        ' skipping them would shift every later value in the file.
        Input(nFileNum, gfDeadL_XiShu)   '永久荷载分项系数 
        Input(nFileNum, gfLiveL_XiShu)   '可变荷载分项系数 
        Input(nFileNum, fSteelT_Str300) '钢管强度     
        Input(nFileNum, fSteelT_Strength) '钢管强度

        ' The factors shown in all later formulas come from the code, not the file: 1.3 and 1.5
        ' for code 2, and 1.2 and 1.4 for every other code. With nMark_GuiFan = 0, for example, a
        ' bar load reads 1.20×P1+1.20×P2+1.40×Q.
        If nMark_GuiFan = 2 Then
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else
            gfDeadL_XiShu = 1.2
            gfLiveL_XiShu = 1.4
        End If


        With frmTestMyControl.MyRechTxt1


            '计算依据
            WriteT2("依据规范:", False)
            SetDefault(False)
            ' Code 0 lists the unified scaffold standard plus the disk-lock specification. Code 2
            ' lists the reliability standard plus the unified scaffold standard. Any other value
            ' lists only the disk-lock specification. The four general standards after the If are
            ' printed in every case.
            If nMark_GuiFan = 0 Then
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            ElseIf nMark_GuiFan = 2 Then
                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            Else
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            End If
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)

            '计算参数
            WriteT2("计算参数:", False)
            SetDefault(False)
            '----------------------
            Input(nFileNum, fSteelT_Str205)
            ' The two strengths in this sentence are fixed text. Only the reduction factor read
            ' just before comes from the file, shown with two decimals, so 0.9 prints as 0.90.
            .InsertString("盘扣式脚手架立杆钢管强度为300N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，水平杆钢管强度为205.0 N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，钢管强度折减系数取" & Format(fSteelT_Str205, "###0.00") & "。", False)
            .InsertLineString("", False)
            '----------------------

            .InsertString("满堂脚手架", False)
            ' The height uses the one-decimal pattern "###0.0", so 24 prints as 24.0.
            Input(nFileNum, fHeight)
            .InsertString("搭设高度" & Format(fHeight, "###0.0") & "米，", False)
            '----------------------
            .InsertLineString("", False)


            ' fPressZheJian serves as scratch space for one value at a time: longitudinal spacing,
            ' transverse spacing, step, then the loads below. Each value is printed before the
            ' next read overwrites it.
            Input(nFileNum, fPressZheJian)
            .InsertString("立杆的纵距" & Format(fPressZheJian, "###0.00") & "米，", False)

            Input(nFileNum, fPressZheJian)
            .InsertString("立杆的横距" & Format(fPressZheJian, "###0.00") & "米，", False)
            Input(nFileNum, fPressZheJian)
            .InsertLineString("脚手架步距" & Format(fPressZheJian, "###0.00") & "米。", False)

            ' Each tube type code is read and at once turned into text by yFunc. The upright
            ' passes 0 as the second argument and both horizontal bars pass 1.
            Input(nFileNum, St)               '立杆钢管类型
            strSt = yFunc.GetSteelTubeType(St, 0)
            .InsertLineString("立杆钢管类型选择：" & strSt & ";", False)

            Input(nFileNum, St)                 '横向水平杆钢管类型
            strSt = yFunc.GetSteelTubeType(St, 1)
            .InsertLineString("横向水平杆钢管类型选择：" & strSt & ";", False)

            Input(nFileNum, St)                 '纵向水平杆钢管类型
            strSt = yFunc.GetSteelTubeType(St, 1)
            .InsertLineString("纵向水平杆钢管类型选择：" & strSt & ";", False)

            '----------------------
            Input(nFileNum, fPressZheJian)
            ' The construction live load and the number of working levels are read as a pair. The
            ' "#" pattern prints the count with no decimals, so 2 shows as 2.
            Input(nFileNum, nStepH)

            .InsertString("施工活荷载为" & Format(fPressZheJian, "###0.0") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("，同时考虑" & Format(nStepH, "#") & "层施工。", False)
            '----------------------
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, nStepH)
            .InsertString("脚手板荷载为" & Format(fPressZheJian, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("，按照铺设" & Format(nStepH, "#") & "层计算。", False)


            '----------------------
            Input(nFileNum, fPressZheJian)
            ' The railing load and the safety net load are read together but printed to different
            ' precision: two decimals for the railing and four for the net.
            Input(nFileNum, ExcMJiao)
            .InsertString("栏杆荷载为" & Format(fPressZheJian, "###0.00") & "kN/m", False)
            .InsertString("，安全网荷载取" & Format(ExcMJiao, "###0.0000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("。", False)


            '----------------------
            Input(nFileNum, fPressZheJian)
            ' Basic wind pressure and the height and shape coefficients are always read here, so
            ' the file carries them even when WriteLoad later finds wind switched off.
            Input(nFileNum, ExcMJiao)
            Input(nFileNum, ExcPowerZheJian)
            .InsertString("基本风压" & Format(fPressZheJian, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，高度变化系数" & Format(ExcMJiao, "###0.0000"), False)
            .InsertLineString("，体型系数" & Format(ExcPowerZheJian, "###0.0000") & "。", False)

            ' All four foundation values are read before the If, so the file position is the same
            ' whether or not St is 1; only the printing depends on the flag.
            Input(nFileNum, St)   '地基
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, ExcMJiao)
            Input(nFileNum, ExcPowerZheJian)
            If St = 1 Then '有地基
                .InsertString("地基承载力特征值" & Format(fPressZheJian, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("，基础底面扩展面积" & Format(ExcMJiao, "###0.000") & "m", False)
                WriteUpNote("2", False)
                .InsertLineString("，地基承载力调整系数" & Format(ExcPowerZheJian, "###0.00") & "。", False)
            End If

            ' Fixed text for the section property formulas; no value is read for it.
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        End With
    End Sub
    ''' <summary>
    ''' Longitudinal bar section, treated as a simply supported span under uniform load. It reads,
    ''' in order: self weight; board load factors and result; live load factors and result; the
    ''' factored load terms; the moment terms; the stress terms; a pass flag; the deflection load
    ''' terms; the deflection terms; the span; and a second pass flag. It prints each formula with
    ''' those numbers and does no arithmetic. CalSmallPole2 reads the same sequence, so both blocks
    ''' in the file have the same shape.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)


        Dim PKuan As Single
        Dim fStress As Single
        Dim fVolMent As Single
        Dim fAInter As Single
        Dim fAA As Single
        Dim fPressZheJian As Single
        Dim jfgChang As Single
        Dim fMyI As Single
        Dim yRes As Integer
        Dim aStr As String = ""

        Input(nFileNum, aStr) '读取版本信息

        With frmTestMyControl.MyRechTxt1

            '纵向水平杆的计算
            '----------------------------------------------------------------------------------------
            .InsertLineString("纵向水平杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("参照横向水平杆，按水平杆上面的脚手板和活荷作为均布荷载计算纵向水平杆的最大弯矩和变形。", False)

            '荷载的计算：
            '-------------------------
            WriteT3("1.荷载值计算", False)
            ' P1 is the bar's own weight per metre, shown with three decimals.
            Input(nFileNum, fAA)
            .InsertString("纵向水平杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            ' The board load is shown as two file values and the file's product, e.g.
            ' 0.350×1.200=0.420 kN/m. The product is not recomputed, so the line is only
            ' consistent if the file is.
            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, fAA)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(fPressZheJian, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, fAA)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False) : .InsertString("=" & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(fPressZheJian, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            ' Factored load: dead factor × self weight + dead factor × board load + live factor ×
            ' live load. With factors 1.2 and 1.4, P1 = 0.040, P2 = 0.420 and Q = 1.200, the line
            ' reads 1.20×0.040+1.20×0.420+1.40×1.200=2.232 kN/m, with the total supplied by the
            ' file.
            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgChang)
            Input(nFileNum, fAA)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
            Format(PKuan, "###0.000") & "+", False)
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
             Format(fPressZheJian, "###0.000") & "+", False)
            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(jfgChang, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)
            WriteSpace(16, False)
            ' Pictures are loaded from the BMP subfolder of strPath. The same CAL_1_A, CAL_2_1 and
            ' CAL_2_2 files serve every horizontal bar section in this class.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("纵向水平杆计算简图", False)

            '抗弯强度计算
            '--------------------------------
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值的弯矩和", False)
            .InsertLineString("均布荷载最大弯矩计算公式如下:", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Uniform load on a simple span gives M = q×l²/8. For example, 2.232×1.200²/8 = 0.402
            ' kN·m; the printed result is the third value read.
            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fAA)
            .InsertString("    M=" & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(fVolMent, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN.m", False)

            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fAA)

            ' Codes 0 and 2 put the importance factor before the moment. The moment in kN·m times
            ' 10⁶ gives N·mm, which is then divided by W in mm³. For example,
            ' 1.000×0.402×10⁶/4490.0 is about 89.5 N/mm².
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(PKuan, "###0.000") & "×10#6#", False, False) '脚手板均布荷载产生的最大弯矩
            Else
                WriteZW_U_D("    σ=M/W = " & Format(PKuan, "###0.000") & "×10#6#", False, False)   '脚手板均布荷载产生的最大弯矩
            End If

            .InsertString("/" & Format(fVolMent, "###0.0"), False)
            .InsertString("=" & Format(fAA, "###0.000") & "N/mm", False)
            WriteUpNote("2", False) : .InsertLineString("", False)

            ' A flag of 1 from the file means the stress is within fSteelT_Strength. Any other
            ' value prints the failing verdict and clears gblnOpt, which suppresses the report's
            ' closing line.
            Input(nFileNum, yRes)
            If yRes = 1 Then
                WriteW("纵向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            SetDefault(False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值的挠度和", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Deflection uses unfactored loads: the three standard values summed, e.g.
            ' 0.040+0.420+1.200=1.660 kN/m.
            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fMyI)
            Input(nFileNum, fAA)
            .InsertString("荷载标准值", False) '纵向水平杆跨中的最大扰度
            .InsertString(" q", False) : .InsertString("=" & Format(PKuan, "###0.000") & "+", False)
            .InsertString(Format(fVolMent, "###0.000") & "+", False)
            .InsertString(Format(fMyI, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            ' Printed as V = 5×q×l⁴/(384×E×10⁵×I), with the modulus given as a multiple of 10⁵.
            ' For q = 1.660, l = 1200, E = 2.06 and I = 107800, this comes to about 2.02 mm.
            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fMyI)
            Input(nFileNum, fAInter)
            Input(nFileNum, fAA)

            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString(Format(PKuan, "###0.000") & "×", False)

            .InsertString(Format(fVolMent, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" & Format(fMyI, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fAInter, "###0.0") & ")", False)

            .InsertLineString("=" & Format(fAA, "###0.000") & "mm", False)

            ' The span read here is placed in the limit text: 1200 prints as "1200.0/150", i.e.
            ' 8.0 mm, alongside the fixed 10 mm. The flag that follows decides the verdict.
            Input(nFileNum, PKuan)
            Input(nFileNum, yRes)
            If yRes = 1 Then
                WriteW("纵向水平杆的最大挠度小于" & Format(PKuan, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的最大挠度大于" & Format(PKuan, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Transverse bar section. It reads exactly the same sequence of values as CalBigPole2 and
    ''' differs only in wording and in the spacing before the moment picture. Like the other bar
    ''' sections, it prints the file's results instead of computing them.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim PKuan As Single
        Dim fStress As Single
        Dim fVolMent As Single
        Dim fAInter As Single
        Dim fAA As Single
        Dim jfgKuan As Single
        Dim jfgChang As Single
        Dim fMyI As Single
        Dim yRes As Integer
        Dim aStr As String = ""

        Input(nFileNum, aStr) '读取版本信息

        With frmTestMyControl.MyRechTxt1

            '横梁的计算
            '----------------------------------------------------------------------------------------
            .InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)

            .InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)

            '荷载的计算：
            '-------------------------
            WriteT3("1.均布荷载值计算", False)

            Input(nFileNum, fAA)
            .InsertString("横向水平杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            ' The board share on the transverse bar is board weight times the second factor, e.g.
            ' 0.350×1.200=0.420 kN/m, with the product taken from the file.
            Input(nFileNum, PKuan)
            Input(nFileNum, jfgKuan)
            Input(nFileNum, fAA)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(jfgKuan, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            ' The live load line has the same shape: load per area times the same kind of second
            ' factor, with the product read last.
            Input(nFileNum, PKuan)
            Input(nFileNum, jfgKuan)
            Input(nFileNum, fAA)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False) : .InsertString("=" & Format(PKuan, "###0.000") & "×", False)

            .InsertString(Format(jfgKuan, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            ' Same factored sum as the longitudinal bar, using the load factors fixed in
            ' WriteBasicValue: 1.30 and 1.50 for code 2, 1.20 and 1.40 otherwise.
            Input(nFileNum, PKuan)
            Input(nFileNum, jfgKuan)
            Input(nFileNum, jfgChang)
            Input(nFileNum, fAA)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False) : .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
            Format(PKuan, "###0.000") & "+", False)
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
             Format(jfgKuan, "###0.000") & "+", False)
            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(jfgChang, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("横向水平杆计算简图", False)

            '抗弯强度计算
            '--------------------------------
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Moment line, e.g. 2.232×1.200²/8=0.402 kN·m; the result is read, not computed.
            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fAA)
            .InsertString("    M=" & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(fVolMent, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN.m", False)

            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fAA)

            ' The γ0 form for codes 0 and 2 matches the longitudinal bar, so a code change affects
            ' both bar sections the same way.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(PKuan, "###0.000") & "×10#6#", False, False) '脚手板均布荷载产生的最大弯矩
            Else
                WriteZW_U_D("    σ=M/W = " & Format(PKuan, "###0.000") & "×10#6#", False, False)   '脚手板均布荷载产生的最大弯矩
            End If


            .InsertString("/" & Format(fVolMent, "###0.0"), False)
            .InsertString("=" & Format(fAA, "###0.000") & "N/mm", False)
            WriteUpNote("2", False) : .InsertLineString("", False)

            ' The strength verdict depends only on this flag from the file. A failure clears
            ' gblnOpt for the rest of the report, and no later check sets it back.
            Input(nFileNum, yRes)
            If yRes = 1 Then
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
            SetDefault(False)

            ' Standard load for deflection: the sum of the three unfactored values, read together
            ' with its total.
            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fMyI)
            Input(nFileNum, fAA)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False) : .InsertString("=" & Format(PKuan, "###0.000") & "+", False)
            .InsertString(Format(fVolMent, "###0.000") & "+", False)
            .InsertString(Format(fMyI, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            ' Five values make up the deflection line: load, span, modulus factor, second moment
            ' of area and the result in mm.
            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fMyI)
            Input(nFileNum, fAInter)
            Input(nFileNum, fAA)

            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString(Format(PKuan, "###0.000") & "×", False)

            .InsertString(Format(fVolMent, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" & Format(fMyI, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fAInter, "###0.0") & ")", False)

            .InsertLineString("=" & Format(fAA, "###0.000") & "mm", False)

            ' The span goes into the limit text, e.g. 900 prints as "900.0/150" (6.0 mm) beside
            ' the fixed 10 mm; the flag after it sets pass or fail.
            Input(nFileNum, PKuan)
            Input(nFileNum, yRes)
            If yRes = 1 Then
                WriteW("横向水平杆的最大挠度小于" & Format(PKuan, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("横向水平杆的最大挠度大于" & Format(PKuan, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Variant for an intermediate bar between transverse bars. It reads a bar count IJian right
    ''' after the version string and shows the board and live load shares divided by IJian + 1.
    ''' Apart from that extra leading value, its read sequence matches the other bar sections.
    ''' </summary>
    Private Sub CalSmallPoleKuan(ByVal nFileNum As Integer, ByVal strPath As String)
        '梁的参数
        '-------------------------------------
        Dim PKuan As Single
        Dim fStress As Single
        Dim fVolMent As Single
        Dim fAInter As Single
        Dim fAA As Single
        Dim jfgKuan As Single
        Dim jfgChang As Single
        Dim fMyI As Single
        Dim IJian As Integer
        Dim yRes As Integer
        Dim aStr As String = ""

        Input(nFileNum, aStr) '读取版本信息
        ' IJian must be read at this point, because both load lines below use IJian + 1 as the
        ' printed divisor.
        Input(nFileNum, IJian) '横杆间数
        With frmTestMyControl.MyRechTxt1

            '横梁的计算
            '----------------------------------------------------------------------------------------
            .InsertLineString("跨间水平杆按照简支梁进行强度和挠度计算，", False)

            .InsertLineString("按照脚手板和活荷载作为均布荷载计算跨间水平杆的最大弯矩和变形。", False)

            '荷载的计算：
            '-------------------------
            WriteT3("1.均布荷载值计算", False)

            Input(nFileNum, fAA)
            .InsertString("跨间水平杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            Input(nFileNum, PKuan)
            Input(nFileNum, jfgKuan)
            Input(nFileNum, fAA)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(jfgKuan, "###0.000") & "/", False)
            ' The divisor is printed as a whole number: IJian = 1 gives "/2" and IJian = 0 gives
            ' "/1". For example, 0.350×1.200/2=0.210 kN/m, with the result from the file.
            .InsertString(Format(IJian + 1, "###0"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            Input(nFileNum, PKuan)
            Input(nFileNum, jfgKuan)
            Input(nFileNum, fAA)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False) : .InsertString("=" & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(jfgKuan, "###0.000") & "/", False)
            .InsertString(Format(IJian + 1, "###0"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            Input(nFileNum, PKuan)
            Input(nFileNum, jfgKuan)
            Input(nFileNum, jfgChang)
            Input(nFileNum, fAA)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False) : .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
            Format(PKuan, "###0.000") & "+", False)
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
             Format(jfgKuan, "###0.000") & "+", False)
            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(jfgChang, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("跨间水平杆计算简图", False)

            '抗弯强度计算
            '--------------------------------
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)

            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fAA)
            .InsertString("    M=" & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(fVolMent, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN.m", False)

            ' Stress line built the same way as in the other bar sections: moment × 10⁶ over W,
            ' with γ0 shown for codes 0 and 2.
            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fAA)

            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(PKuan, "###0.000") & "×10#6#", False, False) '脚手板均布荷载产生的最大弯矩
            Else
                WriteZW_U_D("    σ=M/W = " & Format(PKuan, "###0.000") & "×10#6#", False, False)   '脚手板均布荷载产生的最大弯矩
            End If

            .InsertString("/" & Format(fVolMent, "###0.0"), False)
            .InsertString("=" & Format(fAA, "###0.000") & "N/mm", False)
            WriteUpNote("2", False) : .InsertLineString("", False)

            ' A flag other than 1 clears gblnOpt, the same rule as the other bar checks.
            Input(nFileNum, yRes)
            If yRes = 1 Then
                WriteW("跨间水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("跨间水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            SetDefault(False)

            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fMyI)
            Input(nFileNum, fAA)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False) : .InsertString("=" & Format(PKuan, "###0.000") & "+", False)
            .InsertString(Format(fVolMent, "###0.000") & "+", False)
            .InsertString(Format(fMyI, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN/m", False)

            Input(nFileNum, PKuan)
            Input(nFileNum, fVolMent)
            Input(nFileNum, fMyI)
            Input(nFileNum, fAInter)
            Input(nFileNum, fAA)

            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString(Format(PKuan, "###0.000") & "×", False)

            .InsertString(Format(fVolMent, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" & Format(fMyI, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fAInter, "###0.0") & ")", False)

            .InsertLineString("=" & Format(fAA, "###0.000") & "mm", False)

            ' Span for the limit text and the deflection pass flag, in the same order as the other
            ' bar sections.
            Input(nFileNum, PKuan)
            Input(nFileNum, yRes)
            If yRes = 1 Then
                WriteW("跨间水平杆的最大挠度小于" & Format(PKuan, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("跨间水平杆的最大挠度大于" & Format(PKuan, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Disc-lock joint shear check: compares the vertical design force at one connection disc with
    ''' the capacity Q_b of 40 kN given in the text. The flag read first is overwritten before it is
    ''' ever tested; the read only keeps the file position.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        '盘扣节点连接盘的抗剪承载力验算'
        Dim PKuan As Single
        Dim fStress As Single
        Dim fVolMent As Single
        Dim fAInter As Single
        Dim fAA As Single
        Dim fPressZheJian As Single
        Dim jfgKuan As Single
        Dim yRes As Integer
        Dim aStr As String = ""

        Input(nFileNum, aStr) '读取版本信息
        Input(nFileNum, yRes)   '连接盘的承载力验算

        With frmTestMyControl.MyRechTxt1

            ' Codes 0 and 2 write γ0·F_R ≤ Q_b and explain γ0; other values write F_R ≤ Q_b
            ' without it. Neither branch reads anything, so the file layout is the same for both.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算(规范5.3.4):", False)
                WriteSpace(32, False)
                .InsertString("γ", False)
                WriteDownNote("0", False)
                .InsertString("F", False)
                WriteDownNote("R", False)
                .InsertString(" ≤ Q", False)
                WriteDownNote("b", False)
                .InsertLineString("", False)
                .InsertString("其中  Q", False) : WriteDownNote("b", False)
                .InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)
                .InsertString("      F", False) : WriteDownNote("R", False)
                .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
                .InsertString("     γ", False) : WriteDownNote("0", False)
                .InsertLineString(" —— 结构重要性系数；", False)
            Else
                .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算(规范5.3.4):", False)
                WriteSpace(32, False)
                .InsertString("F", False)
                WriteDownNote("R", False)
                .InsertString(" ≤ Q", False)
                WriteDownNote("b", False)
                .InsertLineString("", False)
                .InsertString("其中  Q", False) : WriteDownNote("b", False)
                .InsertLineString(" —— 连接盘抗剪承载力设计值,取40.0kN；", False)
                .InsertString("      F", False) : WriteDownNote("R", False)
                .InsertLineString(" —— 作用在盘扣节点处连接盘上的竖向力设计值；", False)
            End If

            WriteT3("荷载值计算", False)
            ' Bar self weight at the joint is weight per metre times a length, e.g.
            ' 0.040×1.200=0.048 kN.
            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, fAA)
            .InsertString("横杆的自重标准值    ", False)
            .InsertString("P", False) : WriteDownNote("1", False)
            .InsertString("=" & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(fPressZheJian, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN", False)

            ' Board and live loads at the joint are a load per area times two spacings, e.g.
            ' 0.350×1.200×0.600=0.252 kN, each with the product from the file.
            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgKuan)
            Input(nFileNum, fAA)
            .InsertString("脚手板的荷载标准值  ", False)

            .InsertString("P", False) : WriteDownNote("2", False)
            .InsertString("=" & Format(PKuan, "###0.000") & "×", False)

            .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
            .InsertString(Format(jfgKuan, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN", False)

            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgKuan)
            Input(nFileNum, fAA)

            .InsertString("      活荷载标准值  ", False)

            .InsertString("Q", False) : .InsertString("=" & Format(PKuan, "###0.000") & "×", False)

            .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
            .InsertString(Format(jfgKuan, "###0.000"), False)
            .InsertLineString("=" & Format(fAA, "###0.000") & "kN", False)

            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgKuan)
            Input(nFileNum, fAA)

            ' With codes 0 and 2 the whole sum is multiplied by gfImp_XiShu, e.g.
            ' 1.000×(1.30×0.048+1.30×0.252+1.50×0.864) = 1.686 kN. Both branches print the same
            ' four values read above.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("      荷载的计算值  γ&0&R = " & Format(gfImp_XiShu, "###0.000") & "×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
                  Format(PKuan, "###0.000"), False, False)
                .InsertString("+" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
                 Format(fPressZheJian, "###0.000") & "+", False)
                .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(jfgKuan, "###0.000"), False)
                .InsertLineString(") = " & Format(fAA, "###0.000") & "kN", False)
            Else
                .InsertString("      荷载的计算值  " & "R", False)

                .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
                 Format(PKuan, "###0.000") & "+", False)
                .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & _
                 Format(fPressZheJian, "###0.000") & "+", False)
                .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(jfgKuan, "###0.000"), False)
                .InsertLineString("=" & Format(fAA, "###0.000") & "kN", False)
            End If

            ' The second flag, not the first one, decides the verdict. A failure clears gblnOpt.
            Input(nFileNum, yRes)
            If yRes = 1 Then
                WriteW("盘扣节点抗剪承载力的设计计算满足要求!", True, True, False)
            Else
                WriteW("盘扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If


            .InsertLineString("", False)
            SetDefault(False)


        End With
    End Sub

    ''' <summary>
    ''' Axial loads on one upright: four static parts and their total, the live total, the design
    ''' axial force with and without wind, and the wind moment. The static and live totals are kept
    ''' in NGk and NQk for WriteBaseForce. Two separate wind flags guard their own blocks of reads,
    ''' so the file holds those values only when the matching flag is 1.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim PKuan As Single
        Dim fStress As Single
        Dim fVolMent As Single
        Dim fAInter As Single
        Dim fAA As Single
        Dim fPressZheJian As Single
        Dim jfgChang As Single
        Dim NShu As Integer
        Dim nStepN As Integer
        Dim yRes As Integer
        Dim StrBM As String = ""   '版本号
        ' The version string starts the block and is read only to step over it.
        Input(nFileNum, StrBM)     '版本号
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)

            ' N_G1 is the structure weight per metre of upright times a length, e.g.
            ' 0.150×24.000=3.600 kN. The first value is also shown in the sentence with four
            ' decimals.
            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, fAA)
            .InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" & Format(PKuan, "###0.0000"), False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False) : WriteDownNote("G1", False)
            .InsertString(" = " & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(fPressZheJian, "###0.000"), False)
            .InsertString("=" & Format(fAA, "###0.000") & "kN", False)
            .InsertLineString("", False)
            '-------------------

            Input(nFileNum, PKuan)
            .InsertString("(2)脚手板的自重标准值(kN/m", False) : WriteUpNote("2", False) : .InsertString(")；", False)


            .InsertString("脚手板标准值为" & Format(PKuan, "###0.00"), False)
            '-----------------------------------
            .InsertLineString("", False)
            ' N_G2 multiplies board weight, number of board layers and two spacings. For example,
            ' 0.350×2×1.200×1.200=1.008 kN, with the board layer count printed as a whole number.
            Input(nFileNum, NShu)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgChang)
            Input(nFileNum, fAA)
            WriteSpace(12, False)
            .InsertString("N", False) : WriteDownNote("G2", False)
            .InsertString(" = " & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(NShu, "###0") & "×", False)
            .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
            .InsertString(Format(jfgChang, "###0.000"), False)
            .InsertString("=" & Format(fAA, "###0.000") & "kN", False)
            .InsertLineString("", False)

            '-----------------------------
            Input(nFileNum, PKuan)
            .InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)


            .InsertString("本例栏杆脚手板挡板，自重标准值为" & Format(PKuan, "###0.00"), False)
            '------------------------------
            .InsertLineString("", False)

            ' N_G3 is railing weight times a length times the count nStepN, e.g.
            ' 0.150×1.200×2=0.360 kN.
            Input(nFileNum, nStepN)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, fAA)
            WriteSpace(12, False)
            .InsertString("N", False) : WriteDownNote("G3", False)

            .InsertString(" = " & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
            .InsertString(Format(nStepN, "###0") & "", False)
            .InsertString("=" & Format(fAA, "###0.000") & "kN", False)

            .InsertLineString("", False)
            '-----------------------------
            Input(nFileNum, PKuan)
            .InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False) : WriteUpNote("2", False) : .InsertString(")；", False)
            .InsertString(Format(PKuan, "###0.000"), False)
            .InsertLineString("", False)
            '--------------------------
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgChang)
            Input(nFileNum, fAA)
            WriteSpace(12, False)
            .InsertString("N", False) : WriteDownNote("G4", False)

            .InsertString(" = " & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
            .InsertString(Format(jfgChang, "###0.000"), False)
            .InsertString("=" & Format(fAA, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' N_G is read as a finished total rather than summed from the four parts printed
            ' above. NGk stores this file value.
            Input(nFileNum, fAA)
            .InsertString("经计算得到，静荷载标准值 N", False) : WriteDownNote("G", False) : .InsertString(" = N", False) : WriteDownNote("G1", False) : .InsertString("+N", False) : WriteDownNote("G2", False) : .InsertString("+N", False) : WriteDownNote("G3", False) : .InsertString("+N", False) : WriteDownNote("G4", False)


            .InsertString(" = " & Format(fAA, "###0.000") & "kN。", False)

            .InsertLineString("", False)
            NGk = fAA
            .InsertString("活荷载为施工荷载标准值产生的轴向力总和。", False)
            .InsertLineString("", False)
            ' N_Q is live load × working levels × two spacings / 2. For example,
            ' 2.000×2×1.200×1.200/2=2.880 kN. NQk keeps the file's result.
            Input(nFileNum, PKuan)
            Input(nFileNum, nStepN)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgChang)
            Input(nFileNum, fAA)
            .InsertString("经计算得到，活荷载标准值 N", False) : WriteDownNote("Q", False)
            .InsertString(" = " & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(nStepN, "###0") & "×", False)
            .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
            .InsertString(Format(jfgChang, "###0.000") & "/2", False)
            .InsertString("=" & Format(fAA, "###0.000") & "kN", False)


            .InsertLineString("", False)
            NQk = fAA
            ' First wind flag: 1 means the file continues with wind pressure, the two
            ' coefficients, W_k and the wind-included axial force. Any other value skips all of
            ' them.
            Input(nFileNum, yRes)  '是否考虑风荷载
            If yRes = 1 Then
                .InsertString("风荷载标准值应按照以下公式计算", False)
                .InsertLineString("", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)
                SetDefault(False)

                Input(nFileNum, PKuan)
                .InsertString("其中  W", False) : WriteDownNote("0", False) : .InsertString(" —— 基本风压(kN/m", False)
                WriteUpNote("2", False) : .InsertString(")，    W", False) : WriteDownNote("0", False)
                .InsertString(" = " & Format(PKuan, "###0.000"), False)
                .InsertLineString("", False)

                Input(nFileNum, fPressZheJian)
                .InsertString("      U", False) : WriteDownNote("z", False) : .InsertString(" —— 风荷载高度变化系数，U", False) : WriteDownNote("z", False)
                .InsertString(" = " & Format(fPressZheJian, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, fAInter)
                .InsertString("     U", False) : WriteDownNote("s", False)
                .InsertString(" —— 风荷载体型系数：    U", False) : WriteDownNote("s", False)
                .InsertString(" = " & Format(fAInter, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, fAA)
                ' W_k = W0×Uz×Us, e.g. 0.300×1.000×0.800=0.240 kN/m², with the product read from
                ' the file.
                .InsertString("经计算得到：W", False) : WriteDownNote("k", False)
                .InsertString(" = " & Format(PKuan, "###0.000") & "×", False)
                .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
                .InsertString(Format(fAInter, "###0.000"), False)

                .InsertString(" = " & Format(fAA, "###0.000") & "kN/m", False) : WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)

                .InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
                .InsertLineString("", False)

                Dim p2 As Double

                ' p2 is the extra multiplier shown on the live term of the result line: 1 for
                ' codes 0 and 2, 0.9 otherwise. The "###0.0" pattern prints it as 1.0 or 0.9. It
                ' changes only the text; the axial force itself comes from the file.
                If nMark_GuiFan = 0 Then
                    WriteZWL_U_D("    N = 1.2N&G& + 1.4N&Q&", True, False)
                    p2 = 1
                ElseIf nMark_GuiFan = 2 Then
                    WriteZWL_U_D("    N = 1.3N&G& + 1.5N&Q&", True, False)
                    p2 = 1
                Else
                    WriteZWL_U_D("    N = 1.2N&G& + 0.9×1.4N&Q&", True, False)
                    p2 = 0.9
                End If

                Input(nFileNum, PKuan)
                Input(nFileNum, fPressZheJian)
                Input(nFileNum, fAA)
                .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                .InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(PKuan, "###0.000") & "+" & Format(p2, "###0.0") & "×" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(fPressZheJian, "###0.000") & "=", False)
                .InsertString(Format(fAA, "###0.000") & "kN", False)

                .InsertLineString("", False)
            End If

            ' The no-wind design force is always printed, and its three values are always read,
            ' whatever the wind flags say.
            .InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)

            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, fAA)
            .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
            .InsertString("    N=" & Format(gfDeadL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(PKuan, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×", False)
            .InsertString(Format(fPressZheJian, "###0.000") & "=", False)
            .InsertString(Format(fAA, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' Second wind flag, independent of the first. A value of 1 adds the wind moment block
            ' and its four values.
            Input(nFileNum, yRes)  '是否考虑风荷载
            If yRes = 1 Then '考虑风荷载

                ' Codes 0 and 2 print M_W = γQ×0.6×ξ×W_k×l_a×h²/10 with ξ = 1.0. Other values
                ' print 0.9×γQ×W_k×l_a×h²/10. Both read the moment first, then W_k, l_a and h, so
                ' the layout is the same.
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                    .InsertString("风荷载设计值产生的立杆段弯矩 M", False) : WriteDownNote("W", False) : .InsertLineString("计算公式", False)

                    .InsertString("    M", False) : WriteDownNote("W", False) : .InsertString(" = " & Format(gfLiveL_XiShu, "###0.00") & "×0.6×ξW", False)
                    WriteDownNote("k", False)
                    .InsertString("l", False) : WriteDownNote("a", False)
                    .InsertString("h", False) : WriteUpNote("2", False) : .InsertLineString("/10", False)
                    .InsertString("其中  W", False) : WriteDownNote("k", False)
                    .InsertString(" ——  风荷载标准值(kN/m", False) : WriteUpNote("2", False) : .InsertString(")；", False) : .InsertLineString("", False)
                    .InsertString("      l", False) : WriteDownNote("a", False) : .InsertString(" —— 立杆的纵距 (m)；", False) : .InsertLineString("", False)
                    .InsertString("      ξ —— 弯矩折减系数；取1.0", False) : .InsertLineString("", False)
                    .InsertString("      h —— 架体步距 (m)。", False) : .InsertLineString("", False)

                    Input(nFileNum, fAA)
                    Input(nFileNum, PKuan)
                    Input(nFileNum, fPressZheJian)
                    Input(nFileNum, jfgChang)
                    .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                    ' The step is printed twice because h is squared. For example,
                    ' 1.50×0.6×1.0×0.30×1.200×1.500×1.500/10 = 0.073 kN·m.
                    .InsertString("    M", False) : WriteDownNote("w", False) : .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×1.0×" & Format(PKuan, "###0.00") & "×" & Format(fPressZheJian, "###0.000") & "×", False)
                    .InsertString(Format(jfgChang, "###0.000") & "×", False)
                    .InsertString(Format(jfgChang, "###0.000") & "/10 = ", False)
                    .InsertString(Format(fAA, "###0.000") & "kN.m", False)
                    .InsertLineString("", False)
                Else
                    '----------------------
                    .InsertString("风荷载设计值产生的立杆段弯矩 M", False) : WriteDownNote("W", False) : .InsertLineString("计算公式", False)

                    WriteZWL_U_D("    M&W& = 0.9×λ&Q&W&k&l&a&h#2#/10", True, False)
                    .InsertString("其中  W", False) : WriteDownNote("k", False)
                    .InsertString(" ——  风荷载标准值(kN/m", False) : WriteUpNote("2", False) : .InsertString(")；", False) : .InsertLineString("", False)
                    .InsertString("      l", False) : WriteDownNote("a", False) : .InsertString(" —— 立杆的纵距 (m)；", False) : .InsertLineString("", False)
                    .InsertString("      h —— 立杆的步距 (m)。", False) : .InsertLineString("", False)

                    Input(nFileNum, fAA)
                    Input(nFileNum, PKuan)
                    Input(nFileNum, fPressZheJian)
                    Input(nFileNum, jfgChang)
                    .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                    ' Same terms with 0.9 in front, e.g. 0.9×1.40×0.240×1.200×1.500×1.500/10 ≈
                    ' 0.082 kN·m.
                    .InsertString("    M", False) : WriteDownNote("w", False) : .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(PKuan, "###0.000") & "×", False)
                    .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
                    .InsertString(Format(jfgChang, "###0.000") & "×", False)
                    .InsertString(Format(jfgChang, "###0.000") & "/10 = ", False)
                    .InsertString(Format(fAA, "###0.000") & "kN.m", False)
                    .InsertLineString("", False)
                End If

            End If

        End With
    End Sub

    ''' <summary>
    ''' Upright stability for codes 0 and 2: first without wind, σ = γ0×N/(φ×A), then with wind, σ =
    ''' γ0×(N/(φA) + M_W/W). Inputs and results both come from the file; the code only converts
    ''' units in the printed text. Symbols are inserted by index through InsertLaDing: 5 where the
    ''' text names the stability coefficient, 6 where it names the computed stress, and 7 before the
    ''' slenderness line.
    ''' </summary>
    Private Sub WritePoleStability_National(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        '立杆的计算
        '*************************************************************************
        Dim lOtherL As Single
        Dim PKuan As Single
        Dim fStress As Single
        Dim fSectArea As Single
        Dim fAA As Single
        Dim fMyI As Single
        Dim fWInter As Single
        Dim fyInter As Single
        Dim fAInter As Single
        Dim fPressZheJian As Single
        Dim jfgKuan As Single
        Dim yRes As Integer
        Dim aStr As String = ""
        Dim nStEnd As Integer
        Dim fCheck As Single  '确定修改系数'
        Dim fHight As Single
        Dim xXiu As Single
        Dim Excpres As Integer
        Dim fK As Single
        Input(nFileNum, aStr)     '读取版本信息
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)
            SetDefault(False)


            .InsertLineString("", False)
            ' This first fK value feeds only the legend line. fK is read again further down for
            ' the stress line.
            Input(nFileNum, fK)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fK, "###0.00") & "kN", False)
            .InsertLineString("", False)

            .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False) : WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False) : .InsertLineString("", False)

            Input(nFileNum, fMyI)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fMyI, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fSectArea)
            .InsertString("      A", False) : .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False) : .InsertString(")； A", False) : .InsertString(" = " & Format(fSectArea, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fWInter)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False) : .InsertString(")；W = " & Format(fWInter, "###0.00"), False) : .InsertLineString("", False)

            .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False) : .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False) : .InsertString(")；", False) : .InsertLineString("", False)

            Input(nFileNum, fAInter)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False) : .InsertString("[f] = " & _
             Format(fAInter, "###0.00") & "N/mm", False) : WriteUpNote("2", False) : .InsertString("；", False) : .InsertLineString("", False)

            .InsertString("      l", False) : WriteDownNote("0", False) : .InsertString(" —— 计算长度 (m)；", False) : .InsertLineString("", False)

            .InsertString("参照《盘扣式规范》2010，由公式计算 ", False) : .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("立杆计算长度：l", False) : WriteDownNote("0", False)
            .InsertString(" = ηh                        (2) ", False) : .InsertLineString("", False)
            ' fCheck holds the length factor η here; it is read again below as the effective
            ' length l0.
            Input(nFileNum, fCheck)
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(fCheck, "###0.000") & "；", False) : .InsertLineString("", False)
            Input(nFileNum, fHight)

            .InsertString("     h —— 立杆步距；h = " & Format(fHight, "###0.00") & "m；", False) : .InsertLineString("", False)
            ' fK is read again; this second value is the axial force used in the no-wind stress
            ' line.
            Input(nFileNum, fK)


            Input(nFileNum, fCheck)
            Input(nFileNum, fAA)  '长细比'
            Input(nFileNum, fyInter)  '稳定系数
            Input(nFileNum, fAInter)
            WriteS_U_D("l&0&=" & Format(fCheck, "###0.000") & "m；", False, False)

            PowerBmp.InsertLaDing(strPath, 7, False)
            ' Units are converted in the text: l0 in metres × 1000 gives mm, and i in cm × 10
            ' gives mm. For example, l0 = 1.800 and i = 1.59 print as 1800/15.9. The ratio after
            ' "=" is the slenderness read from the file.
            WriteS_U_D("=" & Format(fCheck * 1000, "###0") & "/" & Format(fMyI * 10, "###0.0") & "=" & _
                Format(fAA, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(fyInter, "###0.000"), False)
            .InsertLineString("", False)

            .InsertLineString("立杆稳定性验算:", False)
            ' N in kN × 1000 gives N, and A in cm² × 100 gives mm². For example,
            ' 1.00×8500/(0.563×424) ≈ 35.6 N/mm². The area goes through CStr rather than a fixed
            ' pattern, so its digits follow CStr's own output.
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fK * 1000, "###0") & "/(" & Format(fyInter, "###0.000") & "×" & CStr(fSectArea * 100) & _
                  ")=" & Format(fAInter, "###0.000") & "N/mm#2#,", False, False)

            ' Excpres = 1 passes; any other value prints the advice to adjust spacing or step and
            ' clears gblnOpt.
            Input(nFileNum, Excpres)
            If Excpres = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            '考虑风荷载时，立杆的稳定性计算
            '*************************************************************************
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False) : SetDefault(False)
            .InsertString("风荷载设计值产生的立杆段弯矩 M", False) : WriteDownNote("W", False) : .InsertString("计算公式", False)
            .InsertLineString("", False)
            .InsertString("                 M", False) : WriteDownNote("W", False)
            .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6W", False) : WriteDownNote("k", False)
            .InsertString("l", False) : WriteDownNote("a", False) : .InsertString("h", False) : WriteUpNote("2", False)
            .InsertString("/10", False)


            .InsertLineString("", False)
            .InsertString("其中  W", False)
            WriteDownNote("k", False)
            .InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            ' W_k is read before its three factors, so the result can be printed at the end of the
            ' line.
            Input(nFileNum, xXiu) '风荷载标准值
            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgKuan)
            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(PKuan, "###0.000") & "×", False, False)
            .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
            .InsertString(Format(jfgKuan, "###0.000"), False)
            .InsertString("=" & Format(xXiu, "###0.000") & "kN/m", False)

            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' Step, longitudinal spacing and transverse spacing are read only for these legend
            ' lines.
            Input(nFileNum, PKuan)  '步距
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgKuan)

            .InsertString("      h —— 立杆的步距，" & Format(PKuan, "###0.00") & "m；", False) : .InsertLineString("", False)
            .InsertString("      l", False) : WriteDownNote("a", False) : .InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(fPressZheJian, "###0.00") & "m；", False) : .InsertLineString("", False)
            .InsertString("      l", False) : WriteDownNote("b", False) : .InsertString(" —— 立杆横向间距，" & Format(jfgKuan, "###0.00") & "m；", False) : .InsertLineString("", False)

            .InsertString("      N", False) : WriteDownNote("w", False) : .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False) : .InsertLineString("", False)
            ' The wind moment result comes first. The four values after it are the factors the
            ' line shows, with the step printed twice for h².
            Input(nFileNum, lOtherL)
            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgKuan)

            .InsertString("风荷载产生的弯矩 M", False) : WriteDownNote("w", False) : .InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
            .InsertString(Format(jfgKuan, "###0.000") & "×", False)
            .InsertString(Format(jfgKuan, "###0.000") & "/10=", False)
            .InsertString(Format(lOtherL, "###0.000") & "kN.m；", False)


            .InsertLineString("", False)
            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, fSectArea)
            Input(nFileNum, lOtherL)
            Input(nFileNum, jfgKuan)
            Input(nFileNum, fAA)
            .InsertLineString("立杆稳定性验算:", False)
            ' Axial force in kN and moment in kN·m are scaled to N and N·mm, and W in cm³ to mm³.
            ' For example, 1.00×(8500/(0.563×424)+73000/4490) ≈ 1.00×(35.6+16.3) = 51.9 N/mm². The
            ' printed result is the last value read.
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(PKuan * 1000, "###0") & "/(" & _
            Format(fPressZheJian, "###0.000") & "×" & CStr(fSectArea * 100) & _
            ")+" & Format(lOtherL * 1000 * 1000, "###0") & "/" & _
            Format(jfgKuan * 1000, "###0") & ")=" & Format(fAA, "###0.000") & "N/mm#2#,", False, False)
            ' Pass flag for the wind case. A failure suggests a smaller step and clears gblnOpt.
            Input(nFileNum, Excpres)
            If Excpres = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)

            SetDefault(False)
        End With
    End Sub


    ''' <summary>
    ''' Upright stability for codes other than 0 and 2. It reads exactly the same sequence as
    ''' WritePoleStability_National, so the file layout does not depend on the code. The differences
    ''' are the CAL_POL2 and CAL_POL3 pictures, the no-wind stress without γ0, the wind moment
    ''' written with 0.9 instead of 0.6, the step value left out of the h legend, and different
    ''' legends for l_a and l_b.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        '立杆的计算
        '*************************************************************************
        Dim lOtherL As Single
        Dim PKuan As Single
        Dim fStress As Single
        Dim fSectArea As Single
        Dim fAA As Single
        Dim fMyI As Single
        Dim fWInter As Single
        Dim fyInter As Single
        Dim fAInter As Single
        Dim fPressZheJian As Single
        Dim jfgKuan As Single
        Dim yRes As Integer
        Dim aStr As String = ""
        Dim nStEnd As Integer
        Dim fCheck As Single  '确定修改系数'
        Dim fHight As Single
        Dim xXiu As Single
        Dim Excpres As Integer
        Dim fK As Single
        Input(nFileNum, aStr)     '读取版本信息
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL2.BMP", 100, 100, True, False)
            SetDefault(False)


            .InsertLineString("", False)
            Input(nFileNum, fK)
            .InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fK, "###0.00") & "kN", False)
            .InsertLineString("", False)

            .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 5, False) : .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False) : WriteDownNote("0", False)
            .InsertString("/i 查表得到；", False) : .InsertLineString("", False)

            Input(nFileNum, fMyI)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fMyI, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fSectArea)
            .InsertString("      A", False) : .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False) : .InsertString(")； A", False) : .InsertString(" = " & Format(fSectArea, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, fWInter)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False) : .InsertString(")；W = " & Format(fWInter, "###0.00"), False) : .InsertLineString("", False)

            .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False) : .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False) : .InsertString(")；", False) : .InsertLineString("", False)

            Input(nFileNum, fAInter)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False) : .InsertString("[f] = " & _
             Format(fAInter, "###0.00") & "N/mm", False) : WriteUpNote("2", False) : .InsertString("；", False) : .InsertLineString("", False)

            .InsertString("      l", False) : WriteDownNote("0", False) : .InsertString(" —— 计算长度 (m)；", False) : .InsertLineString("", False)

            .InsertString("参照《盘扣式规范》2010，由公式计算 ", False) : .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("立杆计算长度：l", False) : WriteDownNote("0", False)
            .InsertString(" = ηh                        (2) ", False) : .InsertLineString("", False)
            Input(nFileNum, fCheck)
            .InsertString("     η—— 计算长度修正系数，取值为" & Format(fCheck, "###0.000") & "；", False) : .InsertLineString("", False)
            ' The step is still read to keep the file position, even though this variant does not
            ' print it.
            Input(nFileNum, fHight)
            .InsertString("     h —— 立杆步距；", False) : .InsertLineString("", False)
            Input(nFileNum, fK)

            Input(nFileNum, fCheck)
            Input(nFileNum, fAA)  '长细比'
            Input(nFileNum, fyInter)  '稳定系数
            Input(nFileNum, fAInter)
            WriteS_U_D("l&0&=" & Format(fCheck, "###0.000") & "m；", False, False)

            PowerBmp.InsertLaDing(strPath, 7, False)
            WriteS_U_D("=" & Format(fCheck * 1000, "###0") & "/" & Format(fMyI * 10, "###0.0") & "=" & _
                Format(fAA, "###0.000") & ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(fyInter, "###0.000"), False)
            .InsertLineString("", False)

            .InsertString("     ", False) : PowerBmp.InsertLaDing(strPath, 6, False)
            ' Same unit scaling as the other variant, but without γ0: 8500/(0.563×424) ≈ 35.6
            ' N/mm².
            WriteS_U_D("=" & Format(fK * 1000, "###0") & "/(" & Format(fyInter, "###0.000") & "×" & CStr(fSectArea * 100) & _
                  ")=" & Format(fAInter, "###0.000") & "N/mm#2#,", False, False)

            Input(nFileNum, Excpres)
            If Excpres = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            '考虑风荷载时，立杆的稳定性计算
            '*************************************************************************
            .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_POL3.BMP", 100, 100, True, False) : SetDefault(False)
            .InsertString("风荷载设计值产生的立杆段弯矩 M", False) : WriteDownNote("W", False) : .InsertLineString("", False)
            .InsertString("                 M", False) : WriteDownNote("W", False)
            ' The load factor is formatted with "##0.0" here, so 1.40 prints as 1.4, while the
            ' worked line below shows two decimals.
            .InsertString("=0.9×" & Format(gfLiveL_XiShu, "##0.0") & "W", False) : WriteDownNote("k", False)
            .InsertString("l", False) : WriteDownNote("a", False) : .InsertString("h", False) : WriteUpNote("2", False)
            .InsertString("/10", False)


            .InsertLineString("", False)
            .InsertString("其中  W", False)
            WriteDownNote("k", False)
            .InsertString(" ——  风荷载标准值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            Input(nFileNum, xXiu) '风荷载标准值
            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgKuan)
            WriteSpace(16, False)
            WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(PKuan, "###0.000") & "×", False, False)
            .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
            .InsertString(Format(jfgKuan, "###0.000"), False)
            .InsertString("=" & Format(xXiu, "###0.000") & "kN/m", False)

            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, PKuan)  '步距
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgKuan)

            .InsertString("      h —— 立杆的步距，" & Format(PKuan, "###0.00") & "m；", False) : .InsertLineString("", False)
            .InsertString("      l", False) : WriteDownNote("a", False) : .InsertString(" —— 立杆迎风面的间距，" & Format(fPressZheJian, "###0.00") & "m；", False) : .InsertLineString("", False)
            .InsertString("      l", False) : WriteDownNote("b", False) : .InsertString(" —— 与迎风面垂直方向的立杆间距，" & Format(jfgKuan, "###0.00") & "m；", False) : .InsertLineString("", False)

            Input(nFileNum, lOtherL)
            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, jfgKuan)

            ' With 0.9×1.40×0.240×1.200×1.500×1.500/10 the moment comes to about 0.082 kN·m;
            ' lOtherL holds the file's result.
            .InsertString("风荷载产生的弯矩 M", False) : WriteDownNote("w", False) : .InsertString("=0.9×" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(PKuan, "###0.000") & "×", False)
            .InsertString(Format(fPressZheJian, "###0.000") & "×", False)
            .InsertString(Format(jfgKuan, "###0.000") & "×", False)
            .InsertString(Format(jfgKuan, "###0.000") & "/10=", False)
            .InsertString(Format(lOtherL, "###0.000") & "kN.m；", False)


            .InsertLineString("", False)
            Input(nFileNum, PKuan)
            Input(nFileNum, fPressZheJian)
            Input(nFileNum, fSectArea)
            Input(nFileNum, lOtherL)
            Input(nFileNum, jfgKuan)
            Input(nFileNum, fAA)
            .InsertLineString("立杆稳定性验算:", False)
            ' The wind-included stress line still carries gfImp_XiShu even in this variant, with
            ' the same unit scaling as the national one.
            WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(PKuan * 1000, "###0") & "/(" & _
            Format(fPressZheJian, "###0.000") & "×" & CStr(fSectArea * 100) & _
            ")+" & Format(lOtherL * 1000 * 1000, "###0") & "/" & _
            Format(jfgKuan * 1000, "###0") & ")=" & Format(fAA, "###0.000") & "N/mm#2#,", False, False)
            Input(nFileNum, Excpres)
            If Excpres = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)

            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Foundation bearing check. For codes 0 and 2 it prints p_k = N/A_g ≤ γu×f_a, using values
    ''' from the file. For other codes it computes p_k itself from NGk and NQk, so WriteLoad must
    ''' have run earlier in the same report. In both branches the verdict is decided here by
    ''' comparing xXiu with yyFind, and the flag read into yRes is not consulted.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim strCheck As String = ""
        Dim lOtherL As Single
        Dim bOtherL As Single
        Dim xXiu As Double
        Dim aReady As Double
        Dim yyFind As Double
        Dim fRes As Single
        Dim yRes As Integer
        ' The leading string and the next value are read to advance the file and are not used
        ' afterwards.
        Input(nFileNum, strCheck)
        Input(nFileNum, fRes)  '地基承载力的验算'
        With frmTestMyControl.MyRechTxt1
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
                .InsertLineString("", False)

                WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)

                ' p_k, N and A_g are taken directly from the file into xXiu, lOtherL and aReady.
                Input(nFileNum, xXiu)
                Input(nFileNum, lOtherL)

                Input(nFileNum, aReady)
                WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(xXiu, "###0.00") & " (kPa)", True, False)
                WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(lOtherL, "###0.00") & "kN", True, False)


                .InsertString("      Ag", False) : .InsertString(" —— 基础底面面积 (m", False) : WriteUpNote("2", False) : .InsertString(")；Ag", False) : .InsertString(" = " & Format(aReady, "###0.00"), False) : .InsertLineString("", False)
                WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，双排脚手架取1.254", True, False)

                Input(nFileNum, lOtherL)
                .InsertString("     f", False) : WriteDownNote("a", False)
                ' The file value is printed divided by 1.254, the γu stated above, so 250 prints
                ' as 199.36. yyFind keeps the undivided value as the limit for p_k.
                .InsertString(" —— 地基承载力设计值 (kN/m", False) : WriteUpNote("2", False) : .InsertString(")；f", False) : WriteDownNote("a", False) : .InsertString(" = " & Format(lOtherL / 1.254, "###0.00"), False) : .InsertLineString("", False)


                yyFind = lOtherL
                .InsertString("地基承载力设计值应按下式计算", False)
                .InsertLineString("", False)

                WriteZWL_U_D("                   f&a& = r&u& × m&f& × f&ak&", True, False)
                ' m_f and f_ak are read and printed only; the comparison does not use them.
                Input(nFileNum, lOtherL)
                .InsertString("其中  m", False)
                WriteDownNote("f", False)
                .InsertString(" —— 脚手架地基承载力调整系数；m", False)
                WriteDownNote("f", False) : .InsertString(" = " & Format(lOtherL, "###0.00"), False) : .InsertLineString("", False)
                .InsertString("     r", False)
                WriteDownNote("u", False)
                .InsertString(" —— 永久荷载和可变荷载分项系数加权平均值；r", False)
                WriteDownNote("u", False)
                .InsertString(" = 1.254", False)
                .InsertLineString("", False)

                Input(nFileNum, lOtherL)
                .InsertString("     f", False)
                WriteDownNote("ak", False)
                .InsertString(" —— 地基承载力特征值；f", False)
                WriteDownNote("ak", False)
                .InsertString(" = " & Format(lOtherL, "###0.00"), False)
                .InsertLineString("", False)

                ' yRes is read to keep the position. The outcome depends only on xXiu <= yyFind,
                ' so 120.00 against 250 passes.
                Input(nFileNum, yRes)
                If xXiu <= yyFind Then
                    WriteW("地基承载力的计算满足要求!", True, True, False)
                Else
                    gblnOpt = False
                    WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                End If
                SetDefault(False)

            Else
                .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
                .InsertLineString("", False)

                WriteZW_U_D("    p&k& ≤ f&g&", True, False)

                ' Two values are read into lOtherL and discarded, then the base area; this branch
                ' derives the pressure itself.
                Input(nFileNum, lOtherL)
                Input(nFileNum, lOtherL)

                Input(nFileNum, bOtherL)  '基础底面面积
                aReady = bOtherL
                ' p_k = (NQk + NGk)/A, e.g. (2.880 + 5.200)/0.25 = 32.32 kPa. A zero area makes
                ' this Double division produce infinity or NaN, and either one fails the <= test
                ' below.
                xXiu = (NQk + NGk) / aReady
                WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" & Format(xXiu, "###0.00") & " (kPa)", True, False)

                WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " & Format(NGk, "###0.00") & "+" & Format(NQk, "###0.00") & "=" & Format(NQk + NGk, "###0.00") & "kN", True, False)


                .InsertString("      A", False) : .InsertString(" —— 基础底面面积 (m", False) : WriteUpNote("2", False) : .InsertString(")；A", False) : .InsertString(" = " & Format(aReady, "###0.00"), False) : .InsertLineString("", False)

                ' f_g is taken from the file as it stands and becomes the limit in yyFind.
                Input(nFileNum, lOtherL)
                .InsertString("     f", False)
                WriteDownNote("g", False)
                .InsertString(" —— 地基承载力设计值 (kN/m", False) : WriteUpNote("2", False) : .InsertString(")；f", False) : WriteDownNote("g", False) : .InsertString(" = " & Format(lOtherL, "###0.00"), False) : .InsertLineString("", False)

                yyFind = lOtherL

                .InsertString("地基承载力设计值应按下式计算", False)
                .InsertLineString("", False)

                .InsertString("                   f", False)
                WriteDownNote("g", False)
                .InsertString(" = k", False)
                WriteDownNote("c", False)
                .InsertString(" × f", False)
                WriteDownNote("gk", False)
                .InsertLineString("", False)

                Input(nFileNum, lOtherL)
                .InsertString("其中  k", False)
                WriteDownNote("c", False)
                .InsertString(" —— 脚手架地基承载力调整系数；k", False)
                WriteDownNote("c", False) : .InsertString(" = " & Format(lOtherL, "###0.00"), False) : .InsertLineString("", False)

                Input(nFileNum, lOtherL)
                .InsertString("     f", False)
                WriteDownNote("gk", False)
                .InsertString(" —— 地基承载力特征值；f", False)
                WriteDownNote("gk", False) : .InsertString(" = " & Format(lOtherL, "###0.00"), False)
                .InsertLineString("", False)

                Input(nFileNum, yRes)
                ' Equality counts as passing, so a pressure exactly at the limit meets the
                ' requirement.
                If xXiu <= yyFind Then
                    WriteW("地基承载力的计算满足要求!", True, True, False)
                Else
                    WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                    gblnOpt = False
                End If
                SetDefault(False)

            End If

            SetDefault(False)



        End With
    End Sub


    ''' <summary>
    ''' Slab-strength section. It reads the span, reinforcement, section size, days per floor
    ''' IBeiShu and a floor count ceng, then one sub-block for each floor. For floor i the final sum
    ''' reads i moments, so the number of values grows with i and the file must hold exactly that
    ''' many. The moment part reads three or four values depending on the ratio it reads first.
    ''' </summary>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim ihiu As Single
        Dim ReBanLeave As Single

        Dim ReBanLong As Single

        Dim Rebar As Integer, ReBarStrength As Single, LFLongPl As Single
        Dim LenStripLoad As Single, WideStripLoad As Single, ThickStripLoad As Single
        Dim ChangX As Single, WWW As Single, Changy As Single, fLayerLoad As Single
        Dim lOtherL As Single
        Dim jfgChang As Single
        Dim IBeiShu As Integer
        Dim IShu As Integer
        Dim Idy As Integer
        Dim ceng As Integer
        Dim jfgNum As Integer
        Dim i As Integer, j As Integer
        Dim strOther As String = ""
        ' The version string is read to step over it.
        Input(nFileNum, strOther) '读取版本信息
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            SetBlackBold(False)
            .InsertString("1.计算楼板强度说明", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)
            Input(nFileNum, ihiu)
            .InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取", False)
            .InsertString(Format(ihiu, "###0.00") & "m，楼板承受的荷载按照线均布考虑。", False)
            .InsertLineString("", False)

            ' Bar grade, bar area and yield strength are read as a trio; LFLongPl is reused next
            ' for the slab depth.
            Input(nFileNum, Rebar)  '楼板上下一层的配筋级别
            Input(nFileNum, ReBarStrength)   '楼板上下一层的配筋面积
            Input(nFileNum, LFLongPl)           '楼板的强度设计值 抗拉
            .InsertString("宽度范围内配筋" & Format(Rebar, "###0") & "级钢筋，", False)

            .InsertString("配筋面积A", False) : WriteDownNote("s", False) : .InsertString("=" & Format(ReBarStrength, "###0.0") & "mm", False) : WriteUpNote("2", False)
            .InsertString("，f", False) : WriteDownNote("y", False) : .InsertString("=" & Format(LFLongPl, "###0.0") & "N/mm", False) : WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' Width, depth and effective depth are printed in mm with no decimals.
            Input(nFileNum, ReBanLeave)    '板的截面宽度
            Input(nFileNum, LFLongPl)         '板的截面高度
            Input(nFileNum, ReBanLong)    '板的有效高度
            .InsertString("板的截面尺寸为 b×h=", False)
            .InsertString(Format(ReBanLeave, "###0") & "mm×", False) : .InsertString(Format(LFLongPl, "###0") & "mm，截面有效高度 h", False) : WriteDownNote("0", False)
            .InsertString("=" & Format(ReBanLong, "###0") & "mm。", False) : .InsertLineString("", False)
            .InsertLineString("", False)

            ' IBeiShu is the number of days between floors, and the text lists its multiples: 7
            ' prints 7, 14, 21 and so on.
            Input(nFileNum, IBeiShu)
            .InsertString("按照楼板每" & Format(IBeiShu, "###0") & "天浇筑一层，所以需要验算", False)

            .InsertString(Format(IBeiShu, "###0") & "天、", False)

            .InsertString(Format(2 * IBeiShu, "###0") & "天、", False)
            .InsertString(Format(3 * IBeiShu, "###0") & "天...的", False) : .InsertLineString("", False)


            .InsertString("承载能力是否满足荷载要求，其计算简图如下：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_SLAB.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, ceng)
            ' Pass i checks concrete aged i×IBeiShu days and numbers its heading i+1. With IBeiShu
            ' = 7, the second pass is heading 3 at 14 days.
            For i = 1 To ceng
                SetBlackBold(False)
                .InsertString(Format(i + 1, "###0") & ".计算楼板混凝土", False)
                .InsertString(Format(i * IBeiShu, "###0") & "天的强度是否满足承载力要求", False)
                .InsertLineString("", False)
                SetDefault(False)
                .InsertLineString("", False)
                Input(nFileNum, LenStripLoad)
                Input(nFileNum, WideStripLoad)
                Input(nFileNum, ThickStripLoad)
                .InsertString("楼板计算长边" & Format(LenStripLoad, "###0.00") & "m，", False)
                .InsertString("短边" & Format(LenStripLoad, "###0.00"), False)
                .InsertString("×" & Format(WideStripLoad, "###0.00"), False)
                .InsertString("=" & Format(ThickStripLoad, "###0.00") & "m，", False) : .InsertLineString("", False)

                Input(nFileNum, IShu) '架子的数目
                Input(nFileNum, Idy) '架子的对应数
                .InsertString("楼板计算范围内摆放" & Format(IShu, "#0"), False)
                .InsertString("×" & Format(Idy, "#0") & "排脚手架，", False)
                .InsertString("将其荷载转换为计算宽度内均布荷载。", False)
                .InsertLineString("", False)

                .InsertString("第" & Format(i + 1, "###0") & "层楼板所需承受的荷载为", False)
                .InsertLineString("", False)
                Input(nFileNum, WWW)
                ChangX = 0
                Changy = 0
                Input(nFileNum, fLayerLoad)
                WriteSpace(12, False)
                .InsertString("q=" & Format(1, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(ChangX, "###0.00") & "+", False)
                .InsertString(Format(WWW, "###0.00") & "×", False)
                .InsertString(Format(Changy, "###0.00") & ")+", False)

                .InsertLineString("", False)
                ' From the second pass on, an extra line adds the loads of the i−1 floors above,
                ' using fLayerLoad.
                If i > 1 Then
                    WriteSpace(12, False)
                    .InsertString("  " & Format(i - 1, "###0") & "×", False)
                    .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                    .InsertString(Format(ChangX, "###0.00") & "+", False)
                    .InsertString(Format(WWW, "###0.00") & "×", False)
                    .InsertString(Format(fLayerLoad, "###0.00") & ")+", False)
                    .InsertLineString("", False)
                End If

                ' Scaffold load term: values multiplied by IShu×Idy and divided by the two widths
                ' read here.
                Input(nFileNum, ChangX)
                Input(nFileNum, WWW)
                Input(nFileNum, Changy)
                WriteSpace(12, False)
                .InsertString("  " & Format(i, "###0") & "×", False)
                .InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(", False)
                .InsertString(Format(ChangX, "###0.00") & "×", False)
                .InsertString(Format(IShu, "###0") & "×", False)

                .InsertString(Format(Idy, "###0") & "/", False)

                .InsertString(Format(WWW, "###0.00") & "/", False)
                .InsertString(Format(Changy, "###0.00") & ")+", False)


                .InsertLineString("", False)
                ChangX = 0
                Input(nFileNum, Changy)
                Input(nFileNum, lOtherL)
                WriteSpace(12, False)
                .InsertString("  ", False)
                .InsertString(Format(gfLiveL_XiShu, "###0.00") & "×", False)
                .InsertString(Format(Changy, "###0.00") & " = ", False)
                .InsertString(Format(lOtherL, "###0.00") & "kN/m", False) : WriteUpNote("2", False)
                .InsertString("", False)
                .InsertLineString("", False)


                ' The strip load is computed here from the two values, e.g. 1.20×10.50 = 12.60
                ' kN/m; it is one of the few results this class calculates itself.
                Input(nFileNum, ChangX)
                .InsertString("计算单元板带所承受均布荷载q=", False)
                .InsertString(Format(ChangX, "###0.00") & "×", False)
                .InsertString(Format(lOtherL, "###0.00") & "=", False)
                .InsertString(Format(lOtherL * ChangX, "###0.00") & "kN/m", False)
                .InsertLineString("", False)

                Input(nFileNum, jfgChang)
                ' A ratio below 0.5 selects the one-way slab moment ql²/12 and reads three values;
                ' otherwise the two-way form with a coefficient reads four. The branch must match
                ' the file, or every later read drifts.
                If jfgChang < 0.5 Then
                    .InsertString("板带所需承担的最大弯矩按照两边固接单向板计算", False)
                    .InsertLineString("", False)
                    Input(nFileNum, ChangX)
                    Input(nFileNum, WWW)
                    Input(nFileNum, lOtherL)
                    WriteSpace(12, False)
                    .InsertString("M", False) : WriteDownNote("max", False) : .InsertString("=ql", False) : WriteUpNote("2", False)
                    .InsertString("/12=" & Format(ChangX, "###0.00") & "×", False)
                    .InsertString(Format(WWW, "###0.00"), False) : WriteUpNote("2", False) : .InsertString("/12=" & Format(lOtherL, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                Else
                    .InsertString("板带所需承担的最大弯矩按照四边固接双向板计算", False)
                    .InsertLineString("", False)
                    Input(nFileNum, ChangX)
                    Input(nFileNum, WWW)
                    Input(nFileNum, Changy)
                    Input(nFileNum, lOtherL)

                    WriteSpace(12, False)
                    .InsertString("M", False) : WriteDownNote("max", False) : .InsertString("=" & Format(ChangX, "###0.0000") & "×ql", False) : WriteUpNote("2", False)
                    .InsertString("=" & Format(ChangX, "###0.0000") & "×", False)
                    .InsertString(Format(WWW, "###0.00") & "×", False)
                    .InsertString(Format(Changy, "###0.00"), False) : WriteUpNote("2", False)
                    .InsertString("=" & Format(lOtherL, "###0.00") & "kN.m", False)
                    .InsertLineString("", False)
                End If

                .InsertLineString("", False)

                ' WWW here is the percentage of strength reached at i×IBeiShu days. The next pair
                ' gives the nominal grade and the equivalent grade.
                Input(nFileNum, ChangX)
                Input(nFileNum, WWW)
                WriteSpace(12, False)
                .InsertString("按照混凝土的强度换算", False)
                .InsertLineString("", False)
                .InsertString("得到" & Format(i * IBeiShu, "###0"), False)
                .InsertString("天后混凝土强度达到", False)
                .InsertString(Format(WWW, "###0.00") & "%，C", False)
                Input(nFileNum, ChangX)
                Input(nFileNum, WWW)

                .InsertString(Format(ChangX, "###0.0") & "混凝土强度近似等效为C", False)
                .InsertString(Format(WWW, "###0.0") & "。", False)


                .InsertLineString("", False)

                Input(nFileNum, ChangX)

                .InsertString("混凝土轴心抗压强度设计值为f", False) : WriteDownNote("c", False)
                .InsertString("=" & Format(ChangX, "###0.00") & "N/mm", False) : WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                .InsertString("则可以得到矩形截面相对受压区高度：", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                ' Relative compression height ξ = A_s×f_y/(b×h0×f_c). For example,
                ' 279.00×210.00/(1000.00×100.00×7.00)=0.08, with the six values printed as read.
                PowerBmp.InsertLaDing(strPath, 10, False)
                .InsertString("= A", False) : WriteDownNote("s", False) : .InsertString("f", False) : WriteDownNote("y", False)
                .InsertString("/bh", False) : WriteDownNote("0", False) : .InsertString("f", False) : WriteDownNote("c", False)

                .InsertString(" = ", False)
                Input(nFileNum, ChangX)
                Input(nFileNum, WWW)
                .InsertString(Format(ChangX, "###0.00") & "×", False)
                .InsertString(Format(WWW, "###0.00") & "/(", False)
                Input(nFileNum, ChangX)
                Input(nFileNum, WWW)
                Input(nFileNum, Changy)
                Input(nFileNum, lOtherL)
                .InsertString(Format(ChangX, "###0.00") & "×", False)
                .InsertString(Format(WWW, "###0.00") & "×", False)
                .InsertString(Format(Changy, "###0.00") & ")=", False)
                .InsertString(Format(lOtherL, "###0.00"), False)
                .InsertLineString("", False)

                .InsertLineString("", False)
                Input(nFileNum, ChangX)
                ' α_s = ξ(1−0.5ξ): ξ = 0.084 gives 0.084×0.958 ≈ 0.080, and that result arrives
                ' from the file.
                WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("", False)
                PowerBmp.InsertLaDing(strPath, 1, False) : WriteDownNote("s", False) : .InsertString("=" & Format(ChangX, "###0.000"), False) : .InsertLineString("", False)
                Input(nFileNum, ChangX)
                Input(nFileNum, WWW)
                Input(nFileNum, Changy)
                .InsertLineString("", False)
                .InsertString("此层楼板所能承受的最大弯矩为：", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                ' Capacity M_i = α_s×b×h0²×f_c×10⁻⁶ in kN·m, e.g. 0.080×1000×100²×7.0×10⁻⁶ = 5.6
                ' kN·m.
                .InsertString("M", False) : WriteDownNote(Format(i, "###0"), False) : .InsertString("=", False)
                PowerBmp.InsertLaDing(strPath, 1, False) : WriteDownNote("s", False) : .InsertString("bh", False) : WriteDownNote("0", False) : WriteUpNote("2", False) : .InsertString("f", False) : WriteDownNote("c", False)

                .InsertString(" = " & Format(ChangX, "###0.000") & "×", False)
                .InsertString(Format(WWW, "###0.000") & "×", False)
                .InsertString(Format(Changy, "###0.000"), False) : WriteUpNote("2", False)
                Input(nFileNum, ChangX)
                Input(nFileNum, lOtherL)
                .InsertString("×" & Format(ChangX, "###0.0") & "×10", False) : WriteUpNote("-6", False) : .InsertString("=" & Format(lOtherL, "###0.0") & "kN.m", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                .InsertString("结论：由于", False) : PowerBmp.InsertLaDing(strPath, 9, False) : .InsertString("M", False) : WriteDownNote("i", False) : .InsertString(" = ", False)

                ' Reads i capacities, one for each floor checked so far, and joins them with "+".
                ' The sum printed after them comes from the file.
                For j = 1 To i
                    Input(nFileNum, ChangX)
                    If j <> 1 Then
                        .InsertString("+", False)
                    End If
                    .InsertString(Format(ChangX, "###0.00"), False)

                Next j
                Input(nFileNum, lOtherL)
                .InsertString("=" & Format(lOtherL, "###0.00"), False)

                Input(nFileNum, ChangX)
                Input(nFileNum, jfgNum)
                ' A jfgNum of 0 prints the sum as below M_max and states that the supports below
                ' floor i+1 must stay. Any other value prints it as above and states that they may
                ' be removed.
                If jfgNum = 0 Then
                    .InsertString(" < M", False) : WriteDownNote("max", False) : .InsertString("=" & Format(ChangX, "###0.00"), False)

                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(i * IBeiShu, "###0"), False)
                    .InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(i + 1, "###0"), False)
                    .InsertString("层以下的模板支撑必须保存。", False)
                    .InsertLineString("", False)
                Else
                    .InsertString(" > M", False) : WriteDownNote("max", False) : .InsertString("=" & Format(ChangX, "###0.00"), False)
                    .InsertLineString("", False)
                    .InsertString("所以第" & Format(i * IBeiShu, "###0"), False)
                    .InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。", False)
                    .InsertLineString("", False)
                    .InsertString("第" & Format(i + 1, "###0"), False)
                    .InsertString("层以下的模板支撑可以拆除。", False)
                    .InsertLineString("", False)
                End If
                .InsertLineString("", False)
            Next i
            .InsertLineString("", False)

        End With
    End Sub

End Class
