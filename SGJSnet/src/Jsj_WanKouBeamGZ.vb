''' <summary>
''' Writes the report for a bowl-buckle beam formwork support whose beam and slab share poles. Every
''' section reads its numbers from the calculator's data file with sequential Input calls, so the
''' number, order and type of reads must match what the calculator wrote. A read skipped or added
''' shifts every later value. Pass or fail mostly comes from result flags stored in the file, and
''' each failure clears gblnOpt.
''' </summary>
Public Class Jsj_WanKouBeamGZ
    Inherits ClsBK

    '面板荷载计算
    Private NGk, NQk As Double
    ''' <summary>
    ''' Every picture in the report goes through this one instance: the formula bitmaps under
    ''' strPath, the diagram metafiles in the work folder and the symbols placed by InsertLaDing.
    ''' Each section that draws a formula therefore needs it to still be set when it runs.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Used only in WriteBasicValue. It turns the tube codes and the layout code read from the data
    ''' file into the descriptive text printed in the parameter list.
    ''' </summary>
    Dim yFunc As New Jsj_Function
    Private IndexLian As Integer
    Private NumBigPole As Integer

    ''' <summary>
    ''' Shared writer for blocks whose layout is common to several reports. Each WriteBookFunction
    ''' call receives the same open file number and reads its own block from the current position.
    ''' Its reads therefore interleave with this class's reads, and they must match the calculator's
    ''' output in number and order just as these do. The first argument picks which kind of block is
    ''' read and written.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' These are read in WriteBasicValue and used by later sections, so WriteBasicValue must run
    ''' first.
    ''' </summary>
    Private fDeadL_XiShu As Single, fLiveL_XiShu As Single
    ''' <summary>
    ''' nMark_wind is read at the start of the pole stability section. A value of 1 adds the wind
    ''' checks there and the overturning check in the frame stability section; any other value
    ''' leaves both out. WriteSlabLoad takes its formwork-and-slab path only when nMark_SB equals 1.
    ''' </summary>
    Private nMark_SB As Integer, nMark_wind As Integer '是否考虑风荷载
    Dim fShiGong As Single
    ''' <summary>
    ''' Taken from the project setting, not from the data file. Val turns a blank setting into 0, so
    ''' with no setting the whole live load from the file is shown as construction load and the
    ''' stacking load prints as 0.00.
    ''' </summary>
    Dim fDuifang As Single '堆放荷载
    ''' <summary>
    ''' Defaults to 1. Write_Jing_Book recomputes it from the spacing settings, and
    ''' WriteBeamSlabPoleCalculation then replaces it with the file's value.
    ''' </summary>
    Dim nnTimes As Integer = 1 '纵距

    ''' <summary>
    ''' Writes the heading, the full body and, if every check passed, a closing verdict.
    ''' </summary>
    Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' Every writer appends to the same rich-text control, so the order of calls is the order
        ' of the text in the report. The title must therefore come first.
        JSS_Title()
        ' Runs every section against the data file. Any failed check inside clears gblnOpt before
        ' control returns here.
        Write_Jing_Book(strPath, strWork)
        ' gblnOpt is only ever cleared in this class, by any failed check. The closing verdict is
        ' therefore printed only when no section failed.
        If gblnOpt = True Then
            WriteW("碗扣式梁模板钢管支撑架计算(梁板共用立杆)满足要求！", True, True, True)
        End If
        ' After this point the instance cannot write another report, because every image insert
        ' goes through PowerBmp.
        PowerBmp = Nothing
    End Sub

    '生成标题
    Private Sub JSS_Title()
        ' The heading is written as a level-one title followed by the version line in green.
        ' SetDefault then restores the normal style so that the body text does not inherit the
        ' colour.
        With frmTestMyControl.MyRechTxt1
            WriteT1("碗扣式梁模板钢管支架(梁板共用立杆)计算书", False)    '写一级标题
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)    '设置默认格式
        End With
    End Sub

    '写计算书
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        ' Val yields 0 for blank or non-numeric settings. A zero beam-direction spacing makes this
        ' quotient infinite or NaN; it is then taken as 0, so nnTimes starts at 1.
        Dim fZongJu As Single = Val(getdata(FindValue("碗扣式梁两侧楼板架体纵距", ""))) / Val(getdata(FindValue("碗扣式立杆梁跨度方向间距1", "")))
        If Single.IsInfinity(fZongJu) Or Single.IsNaN(fZongJu) Then fZongJu = 0
        ' Rounds the spacing ratio up once its fractional part reaches 0.2. For example, 0.9/0.6 =
        ' 1.5 gives Int(2.3) = 2, 1.2/0.6 = 2.0 gives Int(2.8) = 2, and 0.6/0.9 = 0.67 gives
        ' Int(1.47) = 1. This is only a starting value; WriteBeamSlabPoleCalculation overwrites it
        ' from the file before it is printed.
        nnTimes = Int(fZongJu + 0.8) '纵距
        Dim nFile As Integer
        Dim nTP_Zhi As Integer
        Dim strFile As String
        ' Zero and very small ratios both end up here. A failed spacing gives Int(0 + 0.8) = 0,
        ' and a ratio below 0.2, such as 0.1/0.6 = 0.17, gives Int(0.97) = 0; both are raised to
        ' 1. Negative results from negative settings are raised to 1 in the same way.
        If nnTimes < 1 Then nnTimes = 1

        ' strWork is joined directly to the file name, so it must end with a path separator. The
        ' same rule holds for strPath where "BMP\" is appended.
        strFile = strWork & "CAL_XXXX.DAT"

        ' FreeFile hands out a file number not in use. That same number is passed to every section
        ' writer and to ComMB_Fun, and each reads forward from wherever the previous one stopped.
        ' If the data file is missing, FileOpen raises an exception after the title has already
        ' been written but before any body text.
        nFile = FreeFile()
        FileOpen(nFile, strFile, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        With frmTestMyControl.MyRechTxt1
            ' Besides printing the standards and parameter list, this call consumes the whole
            ' header block. The panel section below therefore starts reading at its own first
            ' field.
            WriteBasicValue(nFile, strPath, strWork)

            ' Every section heading uses the same three steps: switch to the level-two heading
            ' style, insert the heading text, and return to the default style. Without the last
            ' step the section body would be written in heading format.
            SetHead_2(False)
            .InsertLineString("一、模板面板计算", False)
            SetDefault(False)    '设置默认格式
            ' The panel section reads its own code first and then a number of fields that depends
            ' on that code. A code that does not match the block the calculator wrote misaligns
            ' every section after it.
            WriteBeamPlate(nFile, strWork, strPath)  '写面板内容

            ' nTP_Zhi selects the joist layout, and the calculator writes the matching blocks.
            ' This read must therefore come right after the panel section's last field.
            Input(nFile, nTP_Zhi)
            SetHead_2(False)
            .InsertLineString("二、梁底支撑龙骨的计算", False)
            SetDefault(False)    '设置默认格式
            ' The layout code read just above is passed in. It stays in nTP_Zhi for the layout-8
            ' test below until nTP_Zhi is reused for the foundation selector.
            Cal_Beam_Down_WoodTuo(nFile, nTP_Zhi, strWork, strPath) '梁底木方计算

            ' Layout 8 adds a top support beam section after the secondary joists already written
            ' by Cal_Beam_Down_WoodTuo.
            If nTP_Zhi = 8 Then
                SetHead_2(False)
                .InsertLineString("托梁的计算", False)
                SetDefault(False)    '设置默认格式
                ' For layout 8, the top support beam block follows the secondary joist block that
                ' Cal_Beam_Down_WoodTuo has already read. Routine 1 reads it here with the
                ' importance factor set by WriteBasicValue.
                ComMB_Fun.WriteBookFunction(1, nFile, strWork, strPath, gfImp_XiShu, True)
            End If

            '梁板荷载力计算
            SetHead_2(False)
            .InsertLineString("三、梁板共用立杆受力计算", False)
            SetDefault(False)    '设置默认格式
            ' Besides writing the shared-pole loads and the clip slip check, this section replaces
            ' nnTimes with the value stored in the file, so the multiplier printed is the
            ' calculator's.
            WriteBeamSlabPoleCalculation(nFile, 2, strPath)

            '立杆的稳定性计算
            SetHead_2(False)
            .InsertLineString("四、立杆的稳定性计算", False)
            SetDefault(False)    '设置默认格式
            ' Reads the wind flag first, then the no-wind stability block and, when wind is on,
            ' the wind block. Each block ends in a pass flag taken from the file.
            WritePoleStability(nFile, 2, strPath)

            SetHead_2(False)
            .InsertLineString("五、梁模板支架整体稳定性计算", False)
            SetDefault(False)    '设置默认格式
            ' With wind off, this still reads the same ten values. The foundation selector read
            ' next is therefore found at the same place in either case.
            WriteFrameStability(nFile, 2, strPath)

            ' This is a second selector read from the file. A value of 1 means a foundation block
            ' follows; any other value means the file holds no foundation block.
            Input(nFile, nTP_Zhi)
            If nTP_Zhi = 1 Then
                SetHead_2(False)
                .InsertLineString("六、基础承载力计算", False)
                SetDefault(False)    '设置默认格式
                ' Unlike most sections, the foundation section decides pass or fail itself. It
                ' compares the pressure with the limit it keeps, rather than trusting the file's
                ' flag.
                WriteBaseForce(nFile, strPath)
            End If

            '写软件指标验算
            SetHead_2(False)
            .InsertLineString("综合安全系数指标验算", False)
            SetDefault(False)    '设置默认格式
            ' The composite safety index block is the last one read. Anything the calculator
            ' writes after it stays unread when the file is closed.
            ComMB_Fun.y_WriteBetaTest(nFile, strPath, gfImp_XiShu, 1)

        End With

        ' Closing releases the file number, so FreeFile can hand it out again for the next report.
        FileClose(nFile)

    End Sub

    '写计算基本值
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        ' Reads the file header and the input parameters, and writes the standards and parameter
        ' lists. It also sets nMark_GuiFan and gfImp_XiShu, which every later section relies on.
        Dim strDW As String = ""
        ' All three are Single. fSteelT_Str later holds the strength reduction factor, while
        ' fShuiD and fBeiZhu_H hold the shared-pole spacings taken from the project settings.
        Dim fSteelT_Str, fShuiD, fBeiZhu_H As Single

        ' These three values come from the project settings through FindValue and getdata, not
        ' from the data file, so they do not move the file position. Val returns 0 for a blank or
        ' non-numeric setting.
        fShuiD = Val(getdata(FindValue("碗扣式梁两侧楼板架体横距", "")))
        fBeiZhu_H = Val(getdata(FindValue("碗扣式立杆梁跨度方向间距1", "")))
        fDuifang = Val(getdata(FindValue("碗扣式堆放荷载", "")))

        ' The first field of the file is read into strDW and never printed. strDW is reused later
        ' for the bottom timber text and the secondary spacing text.
        Input(nFileNum, strDW)
        ' nMark_GuiFan picks the standards list and the load combination text here. In other
        ' sections it picks the 0.9 importance-factor wording, which appears only under code 3.
        Input(nFileNum, nMark_GuiFan)
        ' gfImp_XiShu is printed as the importance factor here and again as the leading factor of
        ' the stress formulas. It is also passed to the ComMB_Fun calls for the joist and
        ' support-beam blocks.
        Input(nFileNum, gfImp_XiShu)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            Input(nFileNum, fDeadL_XiShu)  '永久荷载分项系数
            Input(nFileNum, fLiveL_XiShu)  '可变荷载分项系数
            ' These two strengths are read before the reduction factor but printed after it, each
            ' divided by it. fSteelT_Strength is also the limit quoted in the longitudinal tube
            ' bending verdicts.
            Input(nFileNum, fSteelT_Str300)  '钢管强度设计值
            Input(nFileNum, fSteelT_Strength) '钢管受拉弯压强度设计值

            ' The factors are also copied to globals, because WriteLianLoad and WriteSlabGang1
            ' print the global copies.
            gfDeadL_XiShu = fDeadL_XiShu
            gfLiveL_XiShu = fLiveL_XiShu '可变荷载分项系数

            Dim strTmp As String
            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            SetDefault(False)

            ' Codes 0 and 2 list extra standards, and any other code lists only JGJ166. The lines
            ' after End If are written for every code.
            If nMark_GuiFan = 0 Then
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016", False)
            ElseIf nMark_GuiFan = 2 Then
                ' For code 2, WriteZWL prints whatever title yGuifan returns for each code name,
                ' rather than a fixed title like the other entries.
                WriteZWL(yGuifan("GB55023", False), True, False)
                WriteZWL(yGuifan("GB55006", False), True, False)
                WriteZWL(yGuifan("GB55005", False), True, False)
                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016", False)
            Else
                .InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016", False)
            End If
            ' Code 2 has already listed a GB55023 entry through yGuifan above, so this fixed line
            ' is written only for the other codes.
            If nMark_GuiFan <> 2 Then WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
            .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)

            SetHead_2(False)

            .InsertLineString("计算参数:", False)

            SetDefault(False)

            ' In the file the reduction factor comes after the two combination factors and the two
            ' strengths, even though it appears first in the printed sentence.
            Input(nFileNum, fSteelT_Str) '钢管强度折减系数
            ' The strength shown is the file value divided by the reduction factor. For example,
            ' 180.00 / 0.90 = 200.00. A zero factor prints an infinite value.
            .InsertString("碗扣式支架立杆钢管强度为" + Format(fSteelT_Str300 / fSteelT_Str, "###0.00") + "N/mm", False)
            ' WriteUpNote writes its text as a superscript, so the unit reads N/mm². The same
            ' pattern follows every stress and modulus below.
            WriteUpNote("2", False)
            .InsertString("，水平杆钢管强度为" + Format(fSteelT_Strength / fSteelT_Str, "###0.00") + " N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString(",", False)
            .InsertLineString("钢管强度折减系数取" + Format(fSteelT_Str, "###0.00") + "。", False)
            ' Printed with two decimals. The full-precision value is what later sections print in
            ' front of each stress formula.
            .InsertLineString("架体结构重要性系数取" + Format(gfImp_XiShu, "###0.00") + "。", False)

            Dim nGao, B, D, L_Temp As Single
            Dim JZ_Type As Integer

            ' Frame height in metres, shown to one decimal place.
            Input(nFileNum, nGao)
            .InsertString("模板支架搭设高度为" + Format(nGao, "###0.0") + "m，", False)

            .InsertLineString("", False)

            Input(nFileNum, B) '梁宽度
            Input(nFileNum, D) '梁高度
            ' The format ###0 rounds beam width and depth to whole millimetres in the text,
            ' whatever decimals the file carries.
            .InsertString("梁截面 B×D=" + Format(B, "###0") + "mm×", False)
            .InsertString(Format(D, "###0") + "mm，", False)
            ' L_Temp is reused: first for the pole spacing along the span, then for the step. Each
            ' value is printed straight after it is read, so the reuse loses nothing.
            Input(nFileNum, L_Temp) '梁跨度
            .InsertString("梁底立杆的纵距(跨度方向) l=" + Format(L_Temp, "###0.00") + "m，", False)
            Input(nFileNum, L_Temp) '梁跨立杆对应的步距
            .InsertString("脚手架步距 h=" + Format(L_Temp, "###0.00") + "m，", False)

            .InsertLineString("", False)
            ' Both spacings printed here are the project settings read at the top of this method,
            ' not values from the data file.
            .InsertString("梁板共用立杆的横距为" + Format(fShuiD, "###0.00") + "m，", False)
            .InsertString("纵距为" + Format(fBeiZhu_H, "###0.00") + "m", False)
            .InsertLineString("", False)

            ' JZ_Type is reused for four tube codes in a row. The second argument to
            ' GetSteelTubeTypeWK differs: 3 for the general tube, 0 for the pole tube and 1 for
            ' both horizontal bar tubes.
            Input(nFileNum, JZ_Type) '钢管规格选择
            strTmp = yFunc.GetSteelTubeTypeWK(JZ_Type, 3)
            .InsertLineString("钢管规格：" + strTmp + ";", False)

            Input(nFileNum, JZ_Type) '立杆钢管选择
            strTmp = yFunc.GetSteelTubeTypeWK(JZ_Type, 0)
            .InsertLineString("立杆钢管类型选择：" + strTmp + ";", False)

            Input(nFileNum, JZ_Type) '横向水平杆钢管选择
            strTmp = yFunc.GetSteelTubeTypeWK(JZ_Type, 1)
            .InsertLineString("横向水平杆钢管类型选择：" + strTmp + ";", False)

            Input(nFileNum, JZ_Type) '纵向水平杆钢管选择
            strTmp = yFunc.GetSteelTubeTypeWK(JZ_Type, 1)
            .InsertLineString("纵向水平杆钢管类型选择：" + strTmp + ";", False)

            ' The layout code is read and looked up, but nothing from it reaches the report. The
            ' read itself must stay so that the pole count and the layout type that follow land in
            ' the right variables.
            Input(nFileNum, JZ_Type) '梁底支架的布置方式
            strTmp = yFunc.GetSteelTubeTypeLK(JZ_Type, 1)

            Dim nNumLiDing, JZ_Type3 As Integer
            Input(nFileNum, nNumLiDing)  '梁下立杆道数 
            ' JZ_Type3 is the beam-bottom layout code. It is not printed, but it decides below
            ' whether the inner joist block and the secondary spacing line are present in the
            ' file.
            Input(nFileNum, JZ_Type3)

            ' The format #0 prints the pole count with no decimals.
            .InsertLineString("梁底增加" + Format(nNumLiDing, "#0") + "道承重立杆。", False)

            Dim fPlateH As Single, fTxStr0 As Single, fWStr0 As Single, fES As Single
            ' Panel thickness, shear strength, bending strength and modulus, in that order. The
            ' same four variables are reused several times further down for unrelated values.
            Input(nFileNum, fPlateH)  '面板厚度
            Input(nFileNum, fTxStr0) '面板剪应力
            Input(nFileNum, fWStr0) '面板抗拉，抗压弯强度设计值
            Input(nFileNum, fES) '面板弹性模量

            .InsertString("面板厚度" + Format(fPlateH, "###0.00") + "mm，剪切强度", False)
            .InsertString(Format(fTxStr0, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" + Format(fWStr0, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" + Format(fES, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            Dim strLaju As String
            Dim nNeiLongGu As Integer
            strLaju = ""
            ' Layout 5 writes no inner-joist block to the file; every other layout writes five
            ' fields here. The timber values reuse the panel variables: fPlateH holds shear
            ' strength, fTxStr0 bending strength and fWStr0 modulus.
            If JZ_Type3 <> 5 Then
                Input(nFileNum, strLaju) '内龙骨规格
                Input(nFileNum, nNeiLongGu)
                Input(nFileNum, fPlateH)
                Input(nFileNum, fTxStr0)
                Input(nFileNum, fWStr0)

                .InsertLineString("内龙骨采用" + strLaju + "。", False)
                ' The timber strengths are printed only for joist code 100, but all five fields
                ' are read regardless of the code.
                If nNeiLongGu = 100 Then
                    .InsertString("木方剪切强度", False)
                    .InsertString(Format(fPlateH, "###0.00") + "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("，抗弯强度" + Format(fTxStr0, "###0.00") + "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("，弹性模量" + Format(fWStr0, "###0.00") + "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("。", False)
                    .InsertLineString("", False)
                End If
            End If

            ' strDW now holds the bottom timber description. It is printed exactly as read, with
            ' no full stop added.
            Input(nFileNum, strDW) '梁底木方规格
            .InsertString(strDW, False)
            .InsertLineString("", False)

            ' Layouts 6 to 9 add one extra line to the file giving the secondary joist spacing.
            ' Other layouts have no such line.
            If JZ_Type3 = 6 Or JZ_Type3 = 7 Or JZ_Type3 = 8 Or JZ_Type3 = 9 Then
                Input(nFileNum, strDW) '梁底次龙骨间距
                .InsertString(strDW + "。", False)
                .InsertLineString("", False)
            End If

            '梁底支撑顶托梁类型
            strDW = LineInput(nFileNum)
            .InsertString(strDW, False)
            .InsertLineString("", False)

            ' Four load values. The formwork self-weight and the concrete and steel self-weight
            ' are printed, the third value is read but not shown, and fES holds the live load used
            ' in the split below.
            Input(nFileNum, fPlateH)
            Input(nFileNum, fTxStr0)
            Input(nFileNum, fWStr0)
            Input(nFileNum, fES)

            ' The superscripts give kN/m² for the formwork line and kN/m³ for the concrete line.
            .InsertString("模板自重" + Format(fPlateH, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，混凝土钢筋自重" + Format(fTxStr0, "###0.00") + "kN/m", False)
            WriteUpNote("3", False)
            .InsertLineString("。", False)
            ' The file's live load fES includes the stacking load. The construction load shown is
            ' fES minus fDuifang, which comes from the project setting read at 120, so both must
            ' describe the same stacking load. For example, fES 4.00 and fDuifang 1.00 print 3.00
            ' and 1.00.
            .InsertString("施工均布荷载标准值" + Format(fES - fDuifang, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，堆放荷载标准值" + Format(fDuifang, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("。", False)

            ' A flag and two values. The slab thickness is printed only when the flag is 1, and
            ' the second value is read but never shown.
            Input(nFileNum, JZ_Type)
            Input(nFileNum, fPlateH)
            Input(nFileNum, fTxStr0)
            If JZ_Type = 1 Then
                .InsertString("梁两侧的楼板厚度" + Format(fPlateH, "###0.00") + "m.", False)
                .InsertLineString("", False)
            End If

            ' A terrain flag followed by bearing capacity, expansion area and adjustment factor.
            ' All four are read on every path, so the file position does not depend on the flag;
            ' only the text does.
            Input(nFileNum, JZ_Type) '地形
            Input(nFileNum, fPlateH)
            Input(nFileNum, fTxStr0)
            Input(nFileNum, fWStr0)
            If JZ_Type = 1 Then
                .InsertString("地基承载力特征值" + Format(fPlateH, "###0") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("，基础底面扩展面积" + Format(fTxStr0, "###0.000") + "m", False)
                WriteUpNote("2", False)
                .InsertString("，地基承载力调整系数" + Format(fWStr0, "###0.00") + "。", False)
                .InsertLineString("", False)
            End If

            ' The clip reduction factor is the last item in the parameter list.
            Input(nFileNum, fPlateH)
            .InsertString("扣件计算折减系数取" + Format(fPlateH, "###0.00") + "。", False)
            .InsertLineString("", False)

            ' Indents by 32 spaces before the optional elevation view.
            WriteSpace(32, False)

            ' Dir returns an empty string when the file is missing, so the elevation view is
            ' optional and is simply left out.
            If Dir(strWork + "yCAL_BEAM_H.WMF", FileAttribute.Normal) <> "" Then  '不相等表示存在文件
                PowerBmp.Pow_InsertBmpFile(strWork + "yCAL_BEAM_H.WMF", 100, 100, True, False)
                .InsertString("         图  碗扣式梁模板支撑架立面示意图", False)
                .InsertLineString("", False)
                SetDefault(False)
            End If

            ' Eight values for the combination text, filling the four reused panel variables and
            ' four new ones. In the branch for codes other than 2 they appear as the factors and
            ' loads of the two combinations, and fCal_BottomQV and fBottomQV_Str are the two
            ' results compared.
            Dim fBeiZhu_L, fBeiZhu_D, fCal_BottomQV, fBottomQV_Str As Single
            Input(nFileNum, fPlateH)
            Input(nFileNum, fTxStr0)
            Input(nFileNum, fWStr0)
            Input(nFileNum, fES)

            Input(nFileNum, fBeiZhu_L)
            Input(nFileNum, fBeiZhu_D)
            Input(nFileNum, fCal_BottomQV)
            Input(nFileNum, fBottomQV_Str)


            ' Under standard code 2 the text quotes fixed factors of 1.3 and 1.5. The eight values
            ' read above are still consumed so that the following reads stay in step.
            If nMark_GuiFan = 2 Then
                .InsertLineString("依据《建筑结构可靠性设计统一标准》GB50068-2018规定：", False)
                .InsertLineString("永久荷载分项系数取1.3，可变荷载分项系数取1.5", False)
            Else
                .InsertString("按照碗扣新规范4.3条规定确定荷载组合分项系数如下：", False)
                .InsertLineString("", False)
                .InsertString("由可变荷载效应控制的组合S=", False)
                ' The variable-controlled combination is printed as 1.2 × (a × b + c) + d × e,
                ' where d is the value later quoted as the live-load factor. The total shown is
                ' the file's value; it is not recomputed here.
                .InsertString("1.2×(" + Format(fPlateH, "###0.00") + "×", False)
                .InsertString(Format(fTxStr0, "###0.00") + "+", False)
                .InsertString(Format(fWStr0, "###0.00") + ")+", False)
                .InsertString(Format(fES, "###0.00") + "×", False)
                .InsertString(Format(fBeiZhu_L, "###0.00") + "=", False)
                .InsertString(Format(fCal_BottomQV, "###0.000") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertString("由永久荷载效应控制的组合S=", False)
                ' The permanent-controlled combination reuses fTxStr0, fES and fBeiZhu_L from the
                ' line above. The 1.35 and 0.7 are fixed in the text.
                .InsertString("1.35×" + Format(fBeiZhu_D, "###0.00") + "×", False)
                .InsertString(Format(fTxStr0, "###0.00") + "+", False)
                .InsertString("0.7×" + Format(fES, "###0.00") + "×", False)
                .InsertString(Format(fBeiZhu_L + 0, "###0.00") + "=", False)
                .InsertString(Format(fBottomQV_Str, "###0.000") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                ' A tie between the two combinations falls to the permanent-load-controlled text.
                ' fES is printed as the live-load factor in both branches, the second time as 0.7
                ' times it; for example, 1.40 gives 0.98.
                If fCal_BottomQV > fBottomQV_Str Then
                    .InsertLineString("由于可变荷载效应控制的组合S最大，", False)
                    .InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" + Format(fES, "###0.00"), False)
                    .InsertLineString("", False)
                Else
                    .InsertLineString("由于永久荷载效应控制的组合S最大，", False)
                    .InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" + Format(fES, "###0.00"), False)
                    .InsertString("=" + Format(fES * 0.7, "###0.00"), False)
                    .InsertLineString("", False)
                End If
            End If

            '计算截面力学参数
            Input(nFileNum, JZ_Type)
            ' These six values and the one read at 386 are not printed, but they must still be
            ' consumed to keep the file position.
            Input(nFileNum, fPlateH)
            Input(nFileNum, fTxStr0)
            Input(nFileNum, fWStr0)
            Input(nFileNum, fES)
            Input(nFileNum, B)

            .InsertLineString("", False)

            ' One last code is read here and not used. It must still be consumed so that the panel
            ' section starts at its own code.
            Input(nFileNum, JZ_Type)
            ' In this writer's markup, #..# marks a superscript and &..& a subscript, as in N&0&
            ' and N/mm#2# elsewhere in the class.
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        End With

    End Sub

    '写板荷载计算
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' JZ_Type holds the section's leading note as a string. It is read and never printed.
        Dim JZ_Type As String
        Dim NQ1, NQ2, NQ3, NQ22, NQ4, NQjz As Single
        Dim NumCB As Integer

        JZ_Type = ""
        Input(nFileNum, JZ_Type)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)  '换行
            .InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)

            SetBlackBold(False)
            .InsertString("1.静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            SetDefault(False)

            ' Steel self-weight, printed as NQ1 × NQ2 = NQ4. The product is the file's value, not
            ' computed here.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ2)
            Input(nFileNum, NQ4)

            .InsertString("(1)脚手架钢管的自重(kN)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
            .InsertString(Format(NQ2, "###0.000"), False)
            .InsertString("=" + Format(NQ4, "###0.000") + "kN", False)
            .InsertLineString("", False)
            .InsertString("钢管的自重根据脚手架组成自动计算。", False)
            .InsertLineString("", False)

            ' The two paths read different amounts: fifteen values after the steel weight on this
            ' path, sixteen on the railing, plank and stacking path. nMark_SB must therefore agree
            ' with the layout the calculator wrote.
            If nMark_SB = 1 Then

                Input(nFileNum, NQ1)
                Input(nFileNum, NQ2)
                Input(nFileNum, NQ3)
                Input(nFileNum, NQ4)

                ' Formwork weight G2 is printed as the product of three values, followed by the
                ' file's result.
                .InsertString("(2)模板的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
                .InsertString(Format(NQ2, "###0.000") + "×", False)
                .InsertString(Format(NQ3, "###0.000"), False)
                .InsertString("=" + Format(NQ4, "###0.000") + "kN", False)
                .InsertLineString("", False)

                ' The equipment branch reads the same five fields but prints none of them. The
                ' slab self-weight term G3 is also left out of the sum at 491.
                If nMark_nTypeYG = 2 Then    '大型设备荷载计算
                    Input(nFileNum, NQ1)
                    Input(nFileNum, NQ2)
                    Input(nFileNum, NQ3)
                    Input(nFileNum, NQ22)
                    Input(nFileNum, NQ4)
                    ' NQjz keeps the equipment load from this block so that the live-load line at
                    ' 524 can add it to the other live loads.
                    NQjz = NQ1
                Else
                    Input(nFileNum, NQ1)
                    Input(nFileNum, NQ2)
                    Input(nFileNum, NQ3)
                    Input(nFileNum, NQ22)
                    Input(nFileNum, NQ4)

                    ' Slab self-weight G3 is printed as a product of four values. Only the
                    ' normal-load case shows it.
                    .InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
                    .InsertLineString("", False)
                    WriteSpace(12, False)
                    .InsertString("N", False)
                    WriteDownNote("G3", False)
                    .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
                    .InsertString(Format(NQ2, "###0.000") + "×", False)
                    .InsertString(Format(NQ3, "###0.000") + "×", False)
                    .InsertString(Format(NQ22, "###0.000"), False)
                    .InsertString("=" + Format(NQ4, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                End If

                .InsertLineString("", False)

                ' Total dead load. The terms listed after it follow the same equipment test as the
                ' blocks above, so the printed sum names only the weights that were shown.
                Input(nFileNum, NQ4)
                ' Standard code 3 adds the 0.9 importance factor. The bracket opened here is
                ' closed at 496 for both branches.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
                    WriteDownNote("G", False) '标签下标
                    .InsertString(" = 0.9×(N", False)
                Else
                    .InsertString("经计算得到，静荷载标准值 N", False)
                    WriteDownNote("G", False) '标签下标
                    .InsertString(" = (N", False)
                End If
                WriteDownNote("G1", False)
                .InsertString("+N", False)
                WriteDownNote("G2", False)

                If nMark_nTypeYG <> 2 Then  '普通荷载计算
                    .InsertString("+N", False)
                    WriteDownNote("G3", False)
                End If

                ' This closing bracket pairs with the "(N" written in either branch, so both
                ' openings must keep their bracket.
                .InsertString(") = " + Format(NQ4, "###0.000") + "kN。", False)
                .InsertLineString("", False)

                SetBlackBold(False)
                If nMark_nTypeYG = 2 Then    '大型设备荷载计算
                    .InsertString("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
                Else
                    .InsertString("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
                End If

                .InsertLineString("", False)
                SetDefault(False)

                ' Live load block: two loads summed, then multiplied by two further values. In the
                ' equipment case, the load kept from the equipment block is added inside the
                ' bracket.
                Input(nFileNum, NQ1)
                Input(nFileNum, NQ2)
                Input(nFileNum, NQ3)
                Input(nFileNum, NQ22)
                Input(nFileNum, NQ4)
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
                    WriteDownNote("Q", False) '标签下标
                    .InsertString(" = 0.9×(" + Format(NQ1, "###0.000") + "+", False)
                Else
                    .InsertString("经计算得到，活荷载标准值 N", False)
                    WriteDownNote("Q", False) '标签下标
                    .InsertString(" = (" + Format(NQ1, "###0.000") + "+", False)
                End If
                If nMark_nTypeYG = 2 Then    '大型设备荷载计算
                    .InsertString(Format(NQ2, "###0.000") + "+" + Format(NQjz, "###0.000") + ")×", False)
                Else
                    .InsertString(Format(NQ2, "###0.000") + ")×", False)
                End If
                .InsertString(Format(NQ3, "###0.000") + "×", False)
                .InsertString(Format(NQ22, "###0.000"), False)
                .InsertString("=" + Format(NQ4, "###0.000") + "kN", False)
                .InsertLineString("", False)
            Else

                ' Railing self-weight G2, printed as a two-factor product.
                Input(nFileNum, NQ1)
                Input(nFileNum, NQ2)
                Input(nFileNum, NQ4)

                .InsertString("(2)栏杆的自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G2", False)
                .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
                .InsertString(Format(NQ2, "###0.000"), False)
                .InsertString("=" + Format(NQ4, "###0.000") + "kN", False)
                .InsertLineString("", False)

                ' Plank self-weight G3, printed as a three-factor product.
                Input(nFileNum, NQ1)
                Input(nFileNum, NQ2)
                Input(nFileNum, NQ3)
                Input(nFileNum, NQ4)

                .InsertString("(3)脚手板自重(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G3", False)
                .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
                .InsertString(Format(NQ2, "###0.000") + "×", False)
                .InsertString(Format(NQ3, "###0.000"), False)
                .InsertString("=" + Format(NQ4, "###0.000") + "kN", False)
                .InsertLineString("", False)

                ' Stacking load G4, printed as a three-factor product.
                Input(nFileNum, NQ1)
                Input(nFileNum, NQ2)
                Input(nFileNum, NQ3)
                Input(nFileNum, NQ4)

                .InsertString("(4)堆放荷载(kN)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("N", False)
                WriteDownNote("G4", False)
                .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
                .InsertString(Format(NQ2, "###0.000") + "×", False)
                .InsertString(Format(NQ3, "###0.000"), False)
                .InsertString("=" + Format(NQ4, "###0.000") + "kN", False)
                .InsertLineString("", False)
                ' Total of the four dead-load terms, taken from the file rather than summed here.
                Input(nFileNum, NQ4)
                .InsertString("经计算得到，静荷载标准值 N", False)
                WriteDownNote("G", False) '标签下标
                .InsertString(" = N", False)
                WriteDownNote("G1", False)
                .InsertString("+N", False)
                WriteDownNote("G2", False)
                .InsertString("+N", False)
                WriteDownNote("G3", False)
                .InsertString("+N", False)
                WriteDownNote("G4", False)
                .InsertString(" = " + Format(NQ4, "###0.000") + "kN。", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
                SetBlackBold(False)
                .InsertString("2.活荷载为施工荷载标准值产生的荷载。", False)
                .InsertLineString("", False)
                SetDefault(False)

                ' Live load as a three-factor product. This path has no 0.9 importance-factor
                ' variant.
                Input(nFileNum, NQ1)
                Input(nFileNum, NQ2)
                Input(nFileNum, NQ3)
                Input(nFileNum, NQ4)
                .InsertString("经计算得到，活荷载标准值 N", False)
                WriteDownNote("Q", False)
                .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
                .InsertString(Format(NQ2, "###0.000") + "×", False)
                .InsertString(Format(NQ3, "###0.000"), False)
                .InsertString("=" + Format(NQ4, "###0.000") + "kN", False)
                .InsertLineString("", False)

            End If

            ' Two consecutive values are consumed into NumCB and neither is printed. Both reads
            ' are needed to keep the file position aligned with what the calculator wrote.
            Input(nFileNum, NumCB)
            Input(nFileNum, NumCB)
            SetBlackBold(False)
            .InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("                 N = ", False)
            ' The factors printed are the instance copies read in WriteBasicValue. This line only
            ' states the formula; it prints no loads from this section.
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "N", False)
            WriteDownNote("G", False)
            .InsertString(" + ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "N", False)
            WriteDownNote("Q", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertLineString("", False)

        End With
    End Sub

    '写梁底次龙骨与托梁计算
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, _
                                      ByVal strWork As String, ByVal strPath As String)
        ' Layout 7 writes secondary joists, including their own load block, and then the top
        ' support beam. Layouts up to 3 and layout 8 write secondary joists only. Layout 9 writes
        ' upper and lower timber. Layout 6 writes the top support beam only. Any other layout
        ' writes nothing after the note, so the file must hold no joist block for it.
        Dim Jian As String = ""

        ' The leading note field is read first and not printed. It must stay so that the joist
        ' blocks that follow align.
        Input(nFileNum, Jian)  '获取注释
        With frmTestMyControl.MyRechTxt1

            ' Layout 7 runs three readers in order: Write_MB_ProduceA reads the beam load block,
            ' routine 3 reads the secondary joist block, and routine 1 reads the top support beam
            ' block.
            If nTP_Zhi = 7 Then
                SetBlackBold(False)
                .InsertString("（一）梁底次龙骨计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, True)

                SetBlackBold(False)
                .InsertString("（二）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, True)

            ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
                SetBlackBold(False)
                .InsertString("（一）梁底次龙骨计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, True)

            ElseIf nTP_Zhi = 9 Then
                SetBlackBold(False)
                .InsertString("（一）上层木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                Write_MB_ProduceA(nFileNum, strWork)
                ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, True)
                SetBlackBold(False)
                .InsertString("（二）下层木方计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, True)
            ElseIf nTP_Zhi = 6 Then
                SetBlackBold(False)
                .InsertString("（一）梁底顶托梁计算", False)
                .InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, gfImp_XiShu, True)
            End If

        End With
    End Sub

    '槽钢托梁计算
    Private Sub WriteCaoGangTuoBeam(ByVal nFileNum As Integer, ByVal nType As Integer, ByVal strPath As String)
        ' Reads ten values and writes the double-channel support beam checks. Some values are read
        ' but not shown; they still keep the file aligned.
        Dim strT As String = ""
        ' Ten Single locals take the file values by position. dCG_DU, dCG_ZX and dCG_Str are read
        ' but never printed.
        Dim dCG_ZJ, dCG_ZX, dCG_DU, dCG_JD, dCG_T, dLR_DU, dCG_V, dCG_Str, dCG_Y, dCG_WL As Single
        Dim nFlag As Integer
        Dim mycontrol As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        ' The channel section name is the first field and is printed exactly as read.
        Input(nFileNum, strT)  '双槽钢型钢类型

        Input(nFileNum, dCG_DU)
        Input(nFileNum, dCG_T) '单根托梁承担的竖向荷载一半
        Input(nFileNum, dCG_Y) '木楞梁至托梁端部水平距离

        Input(nFileNum, dCG_ZJ) '弯矩
        Input(nFileNum, dCG_JD) '受弯应力
        Input(nFileNum, dLR_DU)

        Input(nFileNum, dCG_ZX)
        Input(nFileNum, dCG_WL)
        Input(nFileNum, dCG_Str)

        Input(nFileNum, dCG_V)  '最大挠度

        mycontrol.InsertLineString("盘扣式模板支架可采用双槽钢搁置在连接盘上作为支撑模板面板及楞木的托梁。", False)
        mycontrol.InsertLineString("双槽钢型钢类型选择为" + strT, False)

        WriteT3("1、双槽钢托梁受弯承载力计算", False)
        mycontrol.InsertLineString("双槽钢水平杆上的弯矩按下式计算：", False)
        mycontrol.InsertLineString("    M = F×c", False)
        mycontrol.InsertLineString("式中：M－双槽钢弯矩；", False)
        mycontrol.InsertLineString("　　：F－单根双槽钢托梁承担的竖向荷载一半；", False)
        mycontrol.InsertLineString("　　：c－模板木楞梁至双槽钢托梁端部水平距离。", False)
        mycontrol.InsertLineString("双槽钢托梁的受弯承载力应满足：", False)
        mycontrol.InsertLineString("    M / W < f", False)
        mycontrol.InsertLineString("式中：W－双槽钢的截面模量;", False)
        mycontrol.InsertLineString("     f－钢材强度取215N/mm2。", False)
        mycontrol.InsertLineString("", False)
        ' M = F × c is printed from three file values, and the product shown is the file's own.
        ' For example, 5.00 × 0.40 = 2.00 kN·m.
        mycontrol.InsertLineString("      M=" + Format(dCG_T, "###0.00") + "×" + Format(dCG_Y, "###0.00") + "=" + Format(dCG_ZJ, "###0.00") + " kN.m", False)
        ' With W in cm³, the ×1000 in the text turns kN·m per cm³ into N/mm². For example,
        ' 2.00/50.00 × 1000 = 40.00. The stress shown is still the file's dCG_JD.
        mycontrol.InsertLineString("      M / W = " + Format(dCG_ZJ, "###0.00") + "/" + Format(dCG_WL, "###0.00") + "×1000 = " + Format(dCG_JD, "###0.00") + "N/mm2", False)

        ' The pass result is the file's flag; this method compares nothing itself.
        Input(nFileNum, nFlag)
        If nFlag = 1 Then
            WriteW("双槽钢托梁受弯强度　M / W <  f，满足要求!", True, True, False)
        Else
            WriteW("双槽钢托梁受弯强度　M / W >  f，不满足要求!", False, True, True)
            gblnOpt = False
        End If

        WriteT3("2、双槽钢托梁挠度计算", False)
        mycontrol.InsertLineString("双槽钢托梁的挠度应符合下式规定：", False)
        ' The deflection formula is a bitmap taken from the BMP folder under strPath.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\pk_v.BMP", 100, 100, True, False)

        mycontrol.InsertLineString(" 经计算　Vmax = " + Format(dCG_V, "###0.00") + "mm", False)
        ' The second pass flag, which like the first is decided by the calculator.
        Input(nFileNum, nFlag)

        If nFlag = 1 Then
            ' dLR_DU is in metres and is shown in mm. For example, 0.90 prints 900/150.
            WriteW("双槽钢托梁挠度　Vmax <  [v]=" + Format(dLR_DU * 1000, "###0") + "/150和10mm，满足要求!", True, True, False)
        Else
            WriteW("双槽钢托梁挠度　Vmax >  [v]=" + Format(dLR_DU * 1000, "###0") + "/150和10mm，不满足要求!", False, True, True)
            gblnOpt = False
        End If

    End Sub

    '写梁板共用立杆承受力的计算
    Private Sub WriteBeamSlabPoleCalculation(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Writes the shared-pole loads and the beam-side clip slip check. The 22 values must be
        ' read in this order before anything is printed.
        Dim strBZ As String = ""
        Dim ALBQ, ALBQ_SB, NLBQ0, fN1, fN2, NMax, fNm As Single
        Dim fLRB_ZL, fLRB_ZZ, fLBB_ZZ1, fLBL_ZL1, kLRB, fLP_SJ, fLP_SJ1, fLP_L, fLBQ1, fLBQ2, fJL, fLP_L_Max As Single
        Dim JZ_TypeB1, JZ_Type2 As Integer

        ' Leading note field, read and not printed.
        Input(nFileNum, strBZ)

        With frmTestMyControl.MyRechTxt1

            Input(nFileNum, ALBQ) '左侧立杆梁端荷载
            Input(nFileNum, ALBQ_SB) '右侧立杆梁端荷载
            Input(nFileNum, NLBQ0) '共用立杆承受楼板荷载
            Input(nFileNum, fLRB_ZL)
            Input(nFileNum, fLRB_ZZ)
            Input(nFileNum, fLP_SJ)
            Input(nFileNum, fLBB_ZZ1)
            Input(nFileNum, fLBL_ZL1)
            Input(nFileNum, fLP_SJ1)
            Input(nFileNum, kLRB)
            Input(nFileNum, fLP_L)
            Input(nFileNum, fLBQ1)
            Input(nFileNum, fLBQ2)
            ' nnTimes is read back from the data file here. This replaces the value
            ' Write_Jing_Book derived from the two spacings, so the multiplier shown in the N_L
            ' and N_R lines below is always the calculator's own.
            Input(nFileNum, nnTimes)
            ' fLP_L is read twice. The second value overwrites the first and is the one shown in
            ' the N0 formula.
            Input(nFileNum, fLP_L)
            Input(nFileNum, fN1) '左侧立杆承受总荷载
            Input(nFileNum, fN2) '右侧立杆承受总荷载
            Input(nFileNum, fJL)
            Input(nFileNum, JZ_TypeB1)
            Input(nFileNum, JZ_Type2)  '梁底立杆道数
            Input(nFileNum, fNm) '梁底立杆受力最大值
            Input(nFileNum, fLP_L_Max)

            WriteZWL_U_D("(1)梁板共用立杆荷载计算 ", True, False)

            WriteZWL_U_D("梁两侧梁板共用立杆承受楼板荷载计算： ", True, False)

            ' Each {n:f} prints a fixed-point value with two decimals. N0 reads as a × (b × (c + d
            ' × e) + f × g) × (h + i/2) × j, and the result shown is the file's NLBQ0.
            WriteZWL_U_D(String.Format("N&0& = {0:f}×({1:f}×({2:f}+{3:f}×{4:f})+{5:f}×{6:f})×({7:f}+{8:f}/2)×{9:f} = {10:f} kN", fLRB_ZL, fLRB_ZZ, fLBB_ZZ1, fLBL_ZL1, kLRB, _
                    fLP_SJ, fLP_SJ1, fLP_L, fLBQ1, fLBQ2, NLBQ0), True, False)

            ' The product n×N_L0 is computed here, while fN1 comes from the file, so the printed
            ' sum only adds up if the calculator used the same nnTimes. For example, 2 × 3.250 =
            ' 6.50, and adding N0 = 4.10 should match fN1 = 10.60.
            WriteZWL_U_D("左侧立杆承受梁端荷载为 N&L& = n×N&L0& = " + Format(nnTimes, "###0") + "×" + Format(ALBQ, "###0.000") + "=" + Format(nnTimes * ALBQ, "###0.00") + "kN", True, False)
            WriteZWL_U_D("左侧立杆承受总荷载为 N&1& = N&L&+N&0& = " + Format(nnTimes * ALBQ, "###0.00") + "+" + Format(NLBQ0, "###0.00") + "=" + Format(fN1, "###0.00") + "kN", True, False)

            WriteZWL_U_D("", True, False)
            WriteZWL_U_D("右侧立杆承受梁端荷载为 N&R& = n×N&R0& = " + Format(nnTimes, "###0") + "×" + Format(ALBQ_SB, "###0.000") + "=" + Format(nnTimes * ALBQ_SB, "###0.00") + "kN", True, False)
            WriteZWL_U_D("右侧立杆承受总荷载为 N&2& = N&R&+N&0& = " + Format(nnTimes * ALBQ_SB, "###0.00") + "+" + Format(NLBQ0, "###0.00") + "=" + Format(fN2, "###0.00") + "kN", True, False)

            ' With more than two beam-bottom poles, the governing force also includes the
            ' beam-bottom maximum fNm. With two or fewer, only the two side poles are compared.
            If JZ_Type2 > 2 Then  '梁底立杆的道数大于2
                ' For example, N1 = 10.60, N2 = 9.80 and Nm = 11.20 give Nmax = 11.20, so the
                ' beam-bottom pole governs.
                NMax = Max(Max(fN1, fN2), fNm)  '梁立杆、梁两侧立杆荷载大值比较
                WriteZWL_U_D("梁底立杆受力最大值为 N&m& = " + Format(fNm, "###0.00") + "kN", True, False)
                WriteZWL_U_D("梁两侧及梁底立杆受力最大值为 N&max& = max(N&1&,N&m&,N&2&) = " + Format(NMax, "###0.00") + "kN", True, False)

            Else
                ' With two or fewer poles, fNm has still been read but is left out. For example,
                ' N1 = 10.60 and N2 = 9.80 give 10.60.
                NMax = Max(fN1, fN2)  '两边立杆荷载比较大的值
                WriteZWL_U_D("梁两侧立杆受力最大值为 N&max& = max(N&1&,N&2&) = " + Format(NMax, "###0.00") + "kN", True, False)
            End If


            WriteZWL_U_D("(2)扣件抗滑力计算 ", True, False)
            .InsertLineString("龙骨与梁两侧立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            WriteZWL_U_D("R ≤ R&c&", True, False)
            WriteZWL_U_D("其中  R&c& —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", True, False)
            WriteZWL_U_D("     R —— 龙骨传给两侧共用立杆的竖向作用力设计值。", True, False)
            ' NMax is reused here. The pole maximum printed above is replaced by the larger
            ' beam-end load, and that larger value is what the slip check uses.
            NMax = Max(nnTimes * ALBQ, nnTimes * ALBQ_SB)
            WriteZWL_U_D("荷载的计算值  R = max(N&L&,N&R&) = max(" + Format(nnTimes * ALBQ, "###0.00") + "," + Format(nnTimes * ALBQ_SB, "###0.00") + ") = " + Format(NMax, "###0.00") + "kN", True, False)
            ' The 8 and 12 kN limits must match the capacities stated in the text at 811, and
            ' values equal to a limit pass. For example, R = 6.50 passes with one clip, 10.20
            ' needs two, and 13.00 fails and clears gblnOpt.
            If NMax <= 8 Then
                WriteW("采用单扣件，抗滑承载力的设计计算满足要求!", True, True, False)
            ElseIf NMax <= 12 Then
                WriteW("单扣件抗滑承载力的设计计算不满足要求,采用双扣件满足抗滑承载力要求!", True, True, False)
            Else
                WriteW("双扣件抗滑承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            WriteZWL_U_D("", True, False)
            SetDefault(False)
            ' This note always follows the clip check, whatever its verdict.
            WriteZWL_U_D("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN.", True, False)
        End With
    End Sub

    '写立杆的稳定性计算
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Writes the pole stability check without wind and, when nMark_wind is 1, the check with
        ' wind. The locals are reused for unrelated values between reads, so each name only means
        ' what the nearest preceding read put in it.
        Dim NGL_ZZ, NQ2, fLP_S, NJL As Single
        Dim fLP_L, fLP_KJ, LP_D, LP_M, LP_TuoS, LP_Str As Single
        Dim fLP_T, fLP_QV, uu, MW_Z, MW_H1 As Single
        Dim NumKua, nFlag As Integer
        Dim strBZ As String = ""

        ' nMark_wind is set only here, and WriteFrameStability branches on it later. The pole
        ' stability section must therefore stay ahead of the frame stability section.
        Input(nFileNum, nMark_wind)  '是否考虑风荷载计算
        ' Note field, read and not printed.
        Input(nFileNum, strBZ)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("不考虑风荷载时，立杆的稳定性计算公式", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            ' The no-wind stability formula is a bitmap from the BMP folder under strPath.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-1.bmp", 100, 100, True, False)

            SetDefault(False)
            .InsertLineString("", False)

            .InsertString("其中 N —— 立杆的轴心压力设计值，它包括：", False)
            .InsertLineString("", False)

            ' Maximum bar reaction. The file value already includes the combination factors, as
            ' the text says.
            Input(nFileNum, NGL_ZZ)
            WriteSpace(16, False)
            .InsertString("横杆的最大支座反力 N", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(NGL_ZZ, "###0.00") + "kN (已经包括组合系数)", False)
            .InsertLineString("", False)

            ' NQ2 is the unfactored self-weight and NGL_ZZ the factored one. The factor printed is
            ' the instance copy from WriteBasicValue; for example, 1.30 × 2.500 = 3.250 kN.
            Input(nFileNum, NQ2)
            Input(nFileNum, NGL_ZZ)
            WriteSpace(16, False)
            .InsertString("脚手架钢管的自重 N", False)
            WriteDownNote("2", False)
            .InsertString(" = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(NQ2, "###0.000"), False)
            .InsertString("=" + Format(NGL_ZZ, "###0.000") + "kN", False)
            .InsertLineString("", False)

            ' The axial force is printed as reaction plus factored self-weight. NJL is read again
            ' before the stress line, so this total is only for display.
            Input(nFileNum, NQ2)
            Input(nFileNum, fLP_S)
            Input(nFileNum, NJL)
            WriteSpace(16, False)
            .InsertString(" N = " + Format(NQ2, "###0.000"), False)
            .InsertString("+" + Format(fLP_S, "###0.000"), False)
            .InsertString("=" + Format(NJL, "###0.000") + "kN", False)
            .InsertLineString("", False)


            .InsertString("     ", False)
            ' InsertLaDing places symbol number 5 through PowerBmp. The same number is used where
            ' the coefficient's value is printed, so the definition and the value show the same
            ' symbol.
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)  '标签下标
            .InsertString("/i 查表得到；", False)
            .InsertLineString("", False)

            ' fLP_L keeps the radius of gyration in cm until the slenderness line, where it is
            ' scaled to mm.
            Input(nFileNum, fLP_L)
            .InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " + Format(fLP_L, "###0.00"), False)
            .InsertLineString("", False)

            ' fLP_KJ keeps the area in cm² for both stress lines. CStr(fLP_KJ * 100) prints it in
            ' mm² with no fixed number of decimals.
            Input(nFileNum, fLP_KJ)
            .InsertString("      A", False)
            .InsertString(" —— 立杆净截面面积 (cm", False)
            WriteUpNote("2", False)
            .InsertString(")； A", False)
            .InsertString(" = " + Format(fLP_KJ, "###0.00"), False)
            .InsertLineString("", False)

            Input(nFileNum, LP_Str)
            .InsertString("      W —— 立杆净截面抵抗矩(cm", False)
            WriteUpNote("3", False)
            .InsertString(")；W = " + Format(LP_Str, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 6, False) '插入拉丁下标
            .InsertString(" —— 钢管立杆抗压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            ' NGL_ZZ briefly holds [f] and is overwritten with the stress further down.
            Input(nFileNum, NGL_ZZ)
            .InsertString("    [f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f] = " + Format(NGL_ZZ, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("      l", False)
            WriteDownNote("0", False) '设置标签下标
            .InsertString(" —— 计算长度 (m)；", False)
            .InsertLineString("", False)

            .InsertString("参照《碗扣式规范》，由公式计算 ", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("立杆计算长度：l", False)
            WriteDownNote("0", False) '写下标
            .InsertString(" = ku(h+2a)", False)
            .InsertLineString("", False)

            ' The height factor k and the length factor u, each printed to three decimals.
            Input(nFileNum, uu)
            Input(nFileNum, MW_Z)
            .InsertString("     k—— 立杆计算长度附加系数，依据规范根据架体高度取值为" + Format(uu, "###0.000") + "；", False)
            .InsertLineString("", False)
            .InsertString("     u —— 立杆计算长度系数，依据规范根据架体步距可取值为" + Format(MW_Z, "###0.000") + "；", False)
            .InsertLineString("", False)

            Input(nFileNum, fLP_T)
            .InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " + Format(fLP_T, "###0.00") + "m；", False)
            .InsertLineString("", False)

            ' fLP_QV is the interpolation factor k0. The no-wind stress is divided by it, and the
            ' wind stress later reuses it unchanged, so it must be read here before either stress
            ' line.
            Input(nFileNum, fLP_QV)

            .InsertLineString("根据规范规定：立杆计算长度计算时，a可按0.65m取值，再根据实际a值采用承载力线性插值得到。", False)
            ' k0 interpolates linearly from 1.2 at a = 0.2 m to 1.0 at a = 0.65 m. For example, a
            ' = 0.50 gives -0.444 × 0.30 + 1.2 = 1.07. The result shown is the file's value, not
            ' computed here.
            .InsertLineString("承载力线性插值系数 k0 = (1.0-1.2)/(0.65-0.2) × (" + Format(fLP_T, "###0.00") + "-0.2) + 1.2 =" + Format(fLP_QV, "###0.00"), False)

            ' Five values: axial force, effective length, slenderness, stability coefficient and
            ' stress. NJL replaces the total printed above.
            Input(nFileNum, NJL)
            Input(nFileNum, NQ2) '计算长度
            Input(nFileNum, fLP_S) '长细比
            Input(nFileNum, LP_D) '稳定系数
            Input(nFileNum, NGL_ZZ) '立杆的稳定性计算值

            WriteS_U_D("  l&0&=" + Format(NQ2, "###0.000") + "m；", False, False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            ' Slenderness is shown as l0 in mm over i in mm: l0 (m) × 1000 and i (cm) × 10. For
            ' example, 2.400 m and 1.59 cm give 2400/15.9 = 150.943.
            WriteS_U_D("=" + Format(NQ2 * 1000, "###0") + "/" + Format(fLP_L * 10, "###0.0") + "=" + Format(fLP_S, "###0.000") + ",    ", False, False)
            PowerBmp.InsertLaDing(strPath, 5, False) '插入拉丁
            .InsertString("=" + Format(LP_D, "###0.000"), False)

            .InsertLineString("", False)
            .InsertLineString("根据承载力线性插值得到:", False)
            ' The unit factors turn N from kN into newtons and A from cm² into mm². For example,
            ' 1.00 × 20000/(0.300 × 424)/1.07 = 146.95 N/mm².
            WriteS_U_D("     σ=(" + Format(gfImp_XiShu, "###0.00") + "×" + Format(NJL * 1000, "###0") + ")/(" + Format(LP_D, "###0.000") + "×" + CStr(fLP_KJ * 100) + ")/" _
                      + Format(fLP_QV, "###0.00") + "=" + Format(NGL_ZZ, "###0.000") + "N/mm#2#", True, False)

            ' Pass flag for the no-wind check, decided by the calculator.
            Input(nFileNum, nFlag)
            If nFlag = 1 Then
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
            .InsertLineString("", False)

            ' With wind on, the file holds 31 more values here; with wind off it holds none.
            ' nMark_wind must therefore match what the calculator wrote.
            If nMark_wind = 1 Then
                .InsertLineString("", False)
                .InsertString("考虑风荷载时,立杆的稳定性计算公式为：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-N-2.bmp", 100, 100, True, False)
                SetDefault(False)
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)  '标签下标
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                .InsertString("                 M", False)
                WriteDownNote("W", False)  '标签下标
                ' The formula prints gfLiveL_XiShu, the global copy that WriteBasicValue takes
                ' from fLiveL_XiShu.
                .InsertString("=" + Format(gfLiveL_XiShu, "###0.00") + "×0.6W", False)
                WriteDownNote("k", False)
                .InsertString("l", False)
                WriteDownNote("a", False)  '标签下标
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

                ' Wk is printed as three file values multiplied together, followed by the file's
                ' result.
                Input(nFileNum, NGL_ZZ) '风荷载标准值
                Input(nFileNum, NQ2)
                Input(nFileNum, fLP_S)
                Input(nFileNum, LP_D)

                WriteSpace(16, False)
                .InsertString("W", False)
                WriteDownNote("k", False)
                .InsertString("=" + Format(NQ2, "###0.000") + "×", False)
                .InsertString(Format(fLP_S, "###0.000") + "×", False)
                .InsertString(Format(LP_D, "###0.000"), False)
                .InsertString("=" + Format(NGL_ZZ, "###0.000") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                ' Step, span-direction spacing and transverse spacing, printed as the definitions
                ' of h, la and lb.
                Input(nFileNum, NQ2)  '立杆的步距
                Input(nFileNum, fLP_S)  '立杆纵向(跨度方向)间距
                Input(nFileNum, LP_D)  '立杆横向间距

                .InsertString("      h —— 立杆的步距，" + Format(NQ2, "###0.00") + "m；", False)
                .InsertLineString("", False)

                .InsertString("      l", False)
                WriteDownNote("a", False)  '标签下标
                .InsertString(" —— 立杆纵向(跨度方向)间距，" + Format(fLP_S, "###0.00") + "m；", False)
                .InsertLineString("", False)

                .InsertString("      l", False)
                WriteDownNote("b", False)  '标签下标
                .InsertString(" —— 立杆横向间距，" + Format(LP_D, "###0.00") + "m；", False)
                .InsertLineString("", False)

                .InsertString("      N", False)
                WriteDownNote("w", False)  '标签下标
                .InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；", False)
                .InsertLineString("", False)

                ' MW_H1 holds Mw for this line only. It is replaced by the Mw read again for the
                ' wind stress.
                Input(nFileNum, MW_H1) '风荷载产生的弯矩
                Input(nFileNum, NQ2)
                Input(nFileNum, fLP_S)
                Input(nFileNum, LP_D)
                .InsertString("风荷载产生的弯矩 M", False)
                WriteDownNote("w", False)  '标签下标

                .InsertString("=" + Format(gfLiveL_XiShu, "###0.00") + "×0.6×" + Format(NQ2, "###0.000") + "×", False)
                .InsertString(Format(fLP_S, "###0.000") + "×", False)
                .InsertString(Format(LP_D, "###0.000") + "×", False)
                ' LP_D is printed twice to show h squared. Here it holds the step length re-read
                ' at 1047, not the transverse spacing read at 1024.
                .InsertString(Format(LP_D, "###0.000") + "/10=", False)
                .InsertString(Format(MW_H1, "###0.000") + "kN.m；", False)
                .InsertLineString("", False)

                .InsertString("风荷载设计值产生的立杆段轴力 N", False)
                WriteDownNote("wk", False) '标签下标
                .InsertString("计算公式", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Nwk.bmp", 100, 100, True, False)
                SetDefault(False)
                .InsertString("其中  M", False)
                WriteDownNote("Tk", False) '标签下标
                .InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：", False)

                ' The overturning moment formula uses the writer's markup: &..& for subscripts and
                ' #..# for superscripts.
                WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)
                .InsertString("      B —— 模板支撑架横向宽度(m)；", False)
                .InsertLineString("", False)

                .InsertString("      n —— 模板支撑架计算单元立杆横向跨数；", False)
                .InsertLineString("", False)

                .InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。", False)
                .InsertLineString("", False)

                Input(nFileNum, NGL_ZZ) '倾覆力矩标准值
                Input(nFileNum, NQ2)
                Input(nFileNum, fLP_S)
                Input(nFileNum, LP_D)
                Input(nFileNum, LP_M)

                WriteSpace(16, False)
                ' fLP_S holds the frame height H and is printed twice. For example, 0.300 × 6.0 ×
                ' 1.20 × (0.5 × 6.0 + 0.90) = 8.424 kN·m.
                WriteZWL_U_D("M&Tk& = " + Format(NQ2, "###0.000") + "×" + Format(fLP_S, "###0.0") + "×" + Format(LP_D, "###0.00") + "×(0.5×" + Format(fLP_S, "###0.0") + "+" + Format(LP_M, "###0.00") + ")=" + Format(NGL_ZZ, "###0.000") + "kN.m", True, False)
                ' Nwk, frame width B, span count n and MTk, in that order. The formula is spelled
                ' out from n; only the result is the file's.
                Input(nFileNum, NGL_ZZ)
                Input(nFileNum, NQ2)
                Input(nFileNum, NumKua) '立杆横向跨数
                Input(nFileNum, fLP_S)

                WriteSpace(16, False)
                ' The factor 6n/((n+1)(n+2)) is written out from the span count. For example, n =
                ' 4 gives 24/30 = 0.8, so N_wk = 0.8 × M_Tk/B.
                WriteZWL_U_D("N&wk& = 6×" + Format(NumKua, "###0") + "/(" + Format(NumKua, "###0") + "+1)/(" + Format(NumKua, "###0") + "+2)×(" + Format(fLP_S, "###0.000") + "/" + Format(NQ2, "###0.00") + ")=" + Format(NGL_ZZ, "###0.000") + "kN", True, False)

                WriteSpace(16, False)
                ' Four values: the no-wind force, the unfactored self-weight, the wind axial force
                ' and the combined Nw.
                Input(nFileNum, NQ2)
                Input(nFileNum, fLP_S)
                Input(nFileNum, LP_D)
                Input(nFileNum, LP_TuoS)
                ' N_w adds three terms: the no-wind pole force, the factored steel self-weight,
                ' and 0.6 times the factored wind axial force.
                WriteZWL_U_D("立杆N&w& = " + Format(NQ2, "###0.000") + "+" + Format(fDeadL_XiShu, "###0.000") + "×" + Format(fLP_S, "###0.000") + "+" + Format(gfLiveL_XiShu, "###0.00") + "×0.6×" + Format(LP_D, "###0.000") + "=" + Format(LP_TuoS, "###0.000") + "kN", True, False)
                ' Six values for the wind stress: N, stability coefficient, A, Mw, W and σ. The
                ' interpolation factor is still the one read in the no-wind part.
                Input(nFileNum, NQ2)
                Input(nFileNum, fLP_S)
                Input(nFileNum, fLP_KJ)
                Input(nFileNum, MW_H1)
                Input(nFileNum, LP_D)
                Input(nFileNum, NGL_ZZ)

                .InsertLineString("根据承载力线性插值得到:", False)
                ' Mw in kN·m × 10^6 gives N·mm, and W in cm³ × 1000 gives mm³. Both stress terms
                ' are therefore in N/mm² before the sum is divided by k0.
                WriteS_U_D("     σ=" + Format(gfImp_XiShu, "###0.00") + "×(" + Format(NQ2 * 1000, "###0") + "/(" + Format(fLP_S, "###0.000") + "×" + CStr(fLP_KJ * 100) + ")+" + Format(MW_H1 * 1000 * 1000, "###0") + "/" + Format(LP_D * 1000, "###0") + ")/" + Format(fLP_QV, "###0.00") + "=" + Format(NGL_ZZ, "###0.000") + "N/mm#2#,", False, False)
                ' Pass flag for the wind check, decided by the calculator.
                Input(nFileNum, nFlag)
                If nFlag = 1 Then
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
                Else
                    WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                    gblnOpt = False
                End If

                SetDefault(False)
                .InsertLineString("", False)
            End If

        End With
    End Sub

    '扣件抗滑力(纵向或横向水平杆与立杆连接)
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the clip slip check for bars that bear on the pole. The number of values read
        ' depends on the first flag.
        Dim fKJ_Str As Single
        ' nMF_Flag plays two roles: first the layout flag that decides whether a reaction follows,
        ' then the result code read after the reaction.
        Dim nMF_Flag As Integer

        With frmTestMyControl.MyRechTxt1

            Input(nFileNum, nMF_Flag)  '扣件抗滑移的验算
            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            ' Flag 2 prints the check with the 1.05 multiplier on R. Any other flag shows plain R.
            If nMF_Flag = 2 Then
                .InsertString("1.05R ≤ R", False)
            Else
                .InsertString("R ≤ R", False)
            End If
            WriteDownNote("c", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' fKJ_Str first holds the single-clip capacity from the file.
            Input(nFileNum, fKJ_Str)
            .InsertString("其中 R", False)
            WriteDownNote("c", False)
            ' The double-clip capacity is printed as 12/8 times the single-clip value from the
            ' file. For example, 8.00 gives 12.00 and 6.40 gives 9.60.
            .InsertString(" —— 扣件抗滑承载力设计值,单扣件取" + _
                                Format(fKJ_Str, "###0.00") + "kN,双扣件取" + Format(fKJ_Str * 12.0 / 8.0, "###0.00") + "kN；", False)
            .InsertLineString("", False)
            .InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
            .InsertLineString("", False)

            ' Flag 0 means no bar load reaches the pole, and the file then holds no reaction and
            ' no result code. Any other flag is followed by R and a result code: 1 for a single
            ' clip, 2 for a double clip, anything else for a failure.
            If nMF_Flag = 0 Then  'R没有传力过来
                .InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)


            Else
                ' fKJ_Str is reused for the reaction R, so the capacity read above is no longer
                ' held after this line.
                Input(nFileNum, fKJ_Str)
                .InsertString("计算中R取最大支座反力，R=" + Format(fKJ_Str, "###0.00") + "kN", False)
                .InsertLineString("", False)
                ' nMF_Flag is now the result code, no longer the layout flag.
                Input(nFileNum, nMF_Flag)
                If nMF_Flag = 1 Then
                    WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
                ElseIf nMF_Flag = 2 Then
                    WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
                Else
                    WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
            End If
        End With
    End Sub

    '写碗扣式桥梁小横杆
    Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Reads nothing from the file, so calling it leaves the file position unchanged; it only
        ' adds a fixed sentence.
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

        End With
    End Sub

    '写模板木方计算
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes the joist load, strength, shear and deflection checks. The span case chosen by
        ' the support code drives every formula below.
        Dim NBom_fR, NBom_M, NBom_v, NEasy, NBom_Str As Single
        Dim NMK_Mark, ND_ZQ As Integer
        Dim strBZ As String = ""

        ' Leading note, read and not printed.
        Input(nFileNum, strBZ)

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)
            .InsertString("龙骨按照均布荷载计算。", False)
            .InsertLineString("", False)

            SetBlackBold(False)
            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianLoad consumes its whole load block first, so the point-load values below
            ' are read after it.
            WriteLianLoad(nFileNum, strPath)
            Input(nFileNum, NBom_fR)
            Input(nFileNum, NBom_M)
            Input(nFileNum, NBom_v)
            .InsertString("计算单元内的龙骨集中力为(" + Format(NBom_fR, "###0.000") + "+", False)
            .InsertString(Format(NBom_M, "###0.000") + ")×", False)
            .InsertString(Format(NBom_v, "###0.000"), False)
            ' The point load shown is computed here as (a + b) × c. For example, (2.000 + 1.500) ×
            ' 0.900 = 3.150 kN.
            .InsertString("=" + Format((NBom_fR + NBom_M) * NBom_v, "###0.000") + "kN", False)
            .InsertLineString("", False)

            SetBlackBold(False)
            WriteT3("2.龙骨的计算", False)
            .InsertLineString("", False)
            SetDefault(False)

            ' ND_ZQ keeps the support code for every coefficient choice later in this method.
            Input(nFileNum, ND_ZQ) '支承条件
            .InsertLineString("", False)
            ' Support code 1 is three-span continuous, 2 is simply supported, and any other value
            ' is two-span continuous. The moment, shear, support-force and deflection coefficients
            ' below follow the same code.
            If ND_ZQ = 1 Then
                .InsertString("按照三跨连续梁计算，", False)
            ElseIf ND_ZQ = 2 Then
                .InsertString("按照简支梁计算，", False)
            Else
                .InsertString("按照两跨连续梁计算，", False)
            End If

            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            ' q = P/l is printed with the file's quotient. For example, 4.500/0.900 = 5.000 kN/m.
            Input(nFileNum, NBom_fR)
            Input(nFileNum, NBom_M)
            Input(nFileNum, NBom_v)
            .InsertString("均布荷载 q = P/l = ", False)
            .InsertString(Format(NBom_fR, "###0.000") + "/", False)
            .InsertString(Format(NBom_M, "###0.000") + "=", False)
            .InsertString(Format(NBom_v, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            ' Span, q and moment, with the span in NBom_fR printed twice for l². For example, 0.1
            ' × 5.00 × 0.90 × 0.90 = 0.405 kN·m for code 1. Code 2 and the two-span default both
            ' show 0.125.
            Input(nFileNum, NBom_fR)
            Input(nFileNum, NBom_M)
            Input(nFileNum, NBom_v)
            If ND_ZQ = 1 Then
                .InsertString("最大弯矩 M = 0.1ql", False)
            ElseIf ND_ZQ = 2 Then
                .InsertString("最大弯矩 M = 0.125ql", False)
            Else
                .InsertString("最大弯矩 M = 0.125ql", False)
            End If
            WriteUpNote("2", False)
            If ND_ZQ = 1 Then
                .InsertString("=0.1×" + Format(NBom_M, "###0.00"), False)
            ElseIf ND_ZQ = 2 Then
                .InsertString("=0.125×" + Format(NBom_M, "###0.00"), False)
            Else
                .InsertString("=0.125×" + Format(NBom_M, "###0.00"), False)
            End If

            .InsertString("×" + Format(NBom_fR, "###0.00"), False)
            .InsertString("×" + Format(NBom_fR, "###0.00"), False)
            .InsertString("=" + Format(NBom_v, "###0.000") + "kN.m", False)
            .InsertLineString("", False)
            ' Shear is printed as coefficient × first value × second value. For example, 0.6 ×
            ' 5.000 × 0.900 = 2.700 kN for code 1.
            Input(nFileNum, NBom_fR)
            Input(nFileNum, NBom_M)
            Input(nFileNum, NBom_v)
            If ND_ZQ = 1 Then
                .InsertString("最大剪力 Q=0.6ql = 0.6×", False)
            ElseIf ND_ZQ = 2 Then
                .InsertString("最大剪力 Q=0.5ql = 0.5×", False)
            Else
                .InsertString("最大剪力 Q=0.625ql = 0.625×", False)
            End If
            .InsertString(Format(NBom_fR, "###0.000") + "×", False)
            .InsertString(Format(NBom_M, "###0.000") + "=", False)
            .InsertString(Format(NBom_v, "###0.000") + "kN", False)
            .InsertLineString("", False)
            ' Support force follows the same layout. For example, 1.1 × 5.000 × 0.900 = 4.950 kN
            ' for code 1.
            Input(nFileNum, NBom_fR)
            Input(nFileNum, NBom_M)
            Input(nFileNum, NBom_v)
            If ND_ZQ = 1 Then
                .InsertString("最大支座力 N=1.1ql = 1.1×", False)
            ElseIf ND_ZQ = 2 Then
                .InsertString("最大支座力 N=1.0ql = 1.0×", False)
            Else
                .InsertString("最大支座力 N=1.25ql = 1.25×", False)
            End If
            .InsertString(Format(NBom_fR, "###0.000") + "×", False)
            .InsertString(Format(NBom_M, "###0.000") + "=", False)
            .InsertString(Format(NBom_v, "###0.000") + "kN", False)
            .InsertLineString("", False)
            .InsertString("龙骨的截面力学参数为", False)
            .InsertLineString("", False)

            Input(nFileNum, NMK_Mark) '截面信息
            ' Same section layout as WritePlateSect: flag 0 gives W and I; otherwise two extra
            ' leading fields are read first.
            If NMK_Mark = 0 Then
                Input(nFileNum, NBom_Str) '截面抵抗矩W(cm)
                WriteZW_U_D("截面抵抗矩 W = " + Format(NBom_Str, "###0.00") + "cm", False, False)
                WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                Input(nFileNum, NBom_Str) '截面惯性矩I
                WriteZW_U_D("截面惯性矩 I = " + Format(NBom_Str, "###0.00") + "cm", False, False)
                WriteUpNote("4", False)
                .InsertString("；", False)
                .InsertLineString("", False)
            Else
                .InsertString("本算例中，截面惯性矩I和截面抵抗矩W分别为:", False)
                .InsertLineString("", False)
                ' The two leading values in this layout are read but not printed.
                Input(nFileNum, NBom_fR)
                Input(nFileNum, NBom_M)
                Input(nFileNum, NBom_Str) '截面抵抗矩W
                WriteZW_U_D("截面抵抗矩 W = " + Format(NBom_Str, "###0.00") + "cm", False, False)
                WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, NBom_Str) '截面惯性矩I
                WriteZW_U_D("截面惯性矩 I = " + Format(NBom_Str, "###0.00") + "cm", False, False)
                WriteUpNote("4", False)
                .InsertString("；", False)
                .InsertLineString("", False)
            End If
            .InsertLineString("", False)
            WriteT3("(1)龙骨抗弯强度计算", False)
            .InsertLineString("", False)
            ' f = γ0 × M × 10⁶ / W. The 10⁶ turns kN·m into N·mm, so W must be in mm³ for the
            ' result to be in N/mm². For example, 1.0 × 0.405 × 10⁶ / 54000.0 = 7.50.
            Input(nFileNum, NBom_fR) '组合内力M(kN.m)
            Input(nFileNum, NBom_M)  '截面抵抗矩W
            Input(nFileNum, NBom_Str) '抗弯计算强度
            Input(nFileNum, NBom_v)  '允许应力
            WriteZW_U_D("抗弯计算强度 f = γ&0&M/W =" + Format(gfImp_XiShu, "###0.0"), False, False)
            .InsertString("×" + Format(NBom_fR, "###0.000") + "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" + Format(NBom_M, "###0.0"), False)
            .InsertString("=" + Format(NBom_Str, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' NMK_Mark is reused here as the bending pass flag. Its section-layout meaning no
            ' longer applies.
            Input(nFileNum, NMK_Mark)
            If NMK_Mark = 1 Then
                WriteW("龙骨的抗弯计算强度小于" + Format(NBom_v, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("龙骨的抗弯计算强度大于" + Format(NBom_v, "###0.0") + "N/mm#2#,不满足要求!建议增加龙骨根数或减小立杆纵距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

            WriteT3("(2)龙骨抗剪计算", False)
            .InsertLineString("", False)
            .InsertString("最大剪力的计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(32, False)
            If ND_ZQ = 1 Then
                .InsertString("Q = 0.6ql", False)
            ElseIf ND_ZQ = 2 Then
                .InsertString("Q = 0.5ql", False)
            Else
                .InsertString("Q = 0.625ql", False)
            End If
            .InsertLineString("", False)
            .InsertString("截面抗剪强度必须满足:", False)
            .InsertLineString("", False)
            WriteSpace(32, False)
            WriteZW_U_D("T = 3γ&0&Q/2bh < [T]", False, False)
            .InsertLineString("", False)
            ' Shear stress line: Q, b, h and T, with the importance factor from WriteBasicValue
            ' printed in front.
            Input(nFileNum, NBom_fR)
            Input(nFileNum, NBom_M)
            Input(nFileNum, NBom_v)
            Input(nFileNum, NEasy)
            .InsertString("截面抗剪强度计算值 T=3×" + Format(gfImp_XiShu, "###0.00") + "×", False)
            .InsertString(Format(NBom_fR, "###0.00") + "/(2×", False)
            .InsertString(Format(NBom_M, "###0.00") + "×", False)
            .InsertString(Format(NBom_v, "###0.00") + ")=", False)
            .InsertString(Format(NEasy, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, NBom_fR)
            .InsertString("截面抗剪强度设计值 [T]=", False)
            .InsertString(Format(NBom_fR, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' NMK_Mark is reused again, now as the shear pass flag.
            Input(nFileNum, NMK_Mark)
            If NMK_Mark = 1 Then
                WriteW("龙骨的抗剪强度计算满足要求!", True, True, False)
            Else
                WriteW("龙骨的抗剪强度计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)
            WriteT3("(3)龙骨挠度计算", False)
            .InsertLineString("", False)
            Input(nFileNum, NBom_fR)
            Input(nFileNum, NBom_M)
            Input(nFileNum, NBom_v)
            Input(nFileNum, NEasy)
            Input(nFileNum, NBom_Str)
            .InsertString("挠度计算按照规范要求采用静荷载标准值，", False)
            .InsertLineString("", False)

            .InsertLineString("均布荷载通过变形受力计算的最大支座力除以龙骨计算跨度(即龙骨下小横杆间距)", False)
            .InsertString("得到q=", False)
            .InsertString(Format(NBom_fR, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            If ND_ZQ = 1 Then
                WriteZW_U_D("最大变形v=0.677ql#4#/100EI=0.677×", False, False)
            ElseIf ND_ZQ = 2 Then
                ' Writing 5/3.84 followed by /(100×...) gives the simply supported 5/384
                ' coefficient in the same 100EI layout used by the other two branches.
                WriteZW_U_D("最大变形v=5ql#4#/384EI=5/3.84×", False, False)
            Else
                WriteZW_U_D("最大变形v=0.521ql#4#/100EI=0.521×", False, False)
            End If
            .InsertString(Format(NBom_fR, "###0.000") + "×", False)
            .InsertString(Format(NBom_M, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" + Format(NBom_v, "###0.00"), False)
            .InsertString("×" + Format(NEasy, "###0.0") + ")", False)
            .InsertString("=" + Format(NBom_Str, "###0.000") + "mm", False)
            .InsertLineString("", False)
            ' NBom_fR is reused for the span shown in the limit message. The pass itself is the
            ' calculator's flag.
            Input(nFileNum, NBom_fR)
            Input(nFileNum, NMK_Mark)
            If NMK_Mark = 1 Then
                WriteW("龙骨的最大挠度小于" + Format(NBom_fR, "###0.0") + "/400(木方时取250),满足要求!", True, True, False)
            Else
                WriteW("龙骨的最大挠度大于" + Format(NBom_fR, "###0.0") + "/400(木方时取250),不满足要求!建议增加龙骨根数或减小立杆纵距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

        End With
    End Sub

    '写板内容钢管3根1跨计算
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the longitudinal tube check as a three-span continuous beam, with its moment and
        ' deflection coefficients fixed in the text.
        Dim NQ1, NQ1_1, NQ2, NQ22, NQ3, NGo_mm As Single
        Dim ND_ZQ As Integer
        Dim strBZ As String = ""

        ' Leading note, read and not printed.
        Input(nFileNum, strBZ)

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            '截面力学参数
            ComMB_Fun.WritePlateSect(nFileNum)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(28, False)
            .InsertString("纵向钢管计算简图", False)
            .InsertLineString("", False)
            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' q1 is printed as a + b × c. For example, 0.350 + 0.150 × 1.000 = 0.500 kN/m.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            Input(nFileNum, NGo_mm)
            .InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False) '标签下标
            .InsertString(" =" + Format(NQ1, "###0.000") + "+", False)
            .InsertString(Format(NQ1_1, "###0.000") + "×", False)
            .InsertString(Format(NQ2, "###0.000") + "", False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NGo_mm)
            .InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("21", False) '标签下标
            .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
            .InsertString(Format(NQ1_1, "###0.000"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)施工荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NGo_mm)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("22", False) '标签下标
            .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
            .InsertString(Format(NQ1_1, "###0.000"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NGo_mm)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False) '标签下标
            .InsertString(" = " + Format(NQ1, "###0.000") + "+", False)
            .InsertString(Format(NQ1_1, "###0.000"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("最大弯矩计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("最大支座力计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100, 100, True, False)
            SetDefault(False)
            ' Factored static load: the instance dead-load factor times the standard value, with
            ' the result from the file.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(NQ1, "###0.000") + "=", False)
            .InsertString(Format(NQ1_1, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            ' Factored live load: each of the two loads times the live-load factor, followed by
            ' the file's sum.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(NQ1, "###0.000") + "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(NQ1_1, "###0.000") + "=", False)
            .InsertString(Format(NQ2, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' NQ1 and NQ2 hold the factored loads and NQ1_1 the span. For example, (0.10 × 2.000 +
            ' 0.117 × 1.500) × 0.900² = 0.304 kN·m.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ2)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NGo_mm)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False) '标签下标
            .InsertString("=(0.10×" + Format(NQ1, "###0.000") + "+", False)
            .InsertString("0.117×" + Format(NQ2, "###0.000") + ")×", False)
            .InsertString(Format(NQ1_1, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN.m", False)
            .InsertLineString("", False)
            ' The support force reuses the same q1, q2 and span. For example, (1.1 × 2.000 + 1.2 ×
            ' 1.50) × 0.90 = 3.600 kN.
            Input(nFileNum, NGo_mm)
            .InsertString("最大支座力 N = (1.1×" + Format(NQ1, "###0.000"), False)
            .InsertString("+1.2×" + Format(NQ2, "###0.00"), False)
            .InsertString(")×" + Format(NQ1_1, "###0.00"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN", False)
            .InsertLineString("", False)
            ' Bending stress as M × 10⁶ / W, with M, W and f all from the file.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NGo_mm)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" + Format(NQ1, "###0.000") + "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" + Format(NQ1_1, "###0.0"), False)
            .InsertString("=" + Format(NGo_mm, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' The limit quoted is fSteelT_Strength from WriteBasicValue, while the pass flag comes
            ' from the file.
            Input(nFileNum, ND_ZQ)
            If ND_ZQ = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)
            SetBlackBold(False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            .InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("计算公式如下:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, NQ1)
            .InsertString("静荷载 q1 = ", False)
            .InsertString(Format(NQ1, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            .InsertString("活荷载 q2 = ", False)
            .InsertString(Format(NQ1, "###0.000") + "+", False)
            .InsertString(Format(NQ1_1, "###0.000") + "=", False)
            .InsertString(Format(NQ2, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ22)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            Input(nFileNum, NQ3)
            Input(nFileNum, NGo_mm)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(NQ1, "###0.000") + "+0.990×", False)
            .InsertString(Format(NQ22, "###0.000") + ")×", False)
            .InsertString(Format(NQ1_1, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" + Format(NQ2, "###0.00") + "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" + Format(NQ3, "###0.0") + ")", False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "mm", False)
            .InsertLineString("", False)
            ' Span for the limit message, then the pass flag.
            Input(nFileNum, NQ1)
            Input(nFileNum, ND_ZQ)
            If ND_ZQ = 1 Then
                WriteW("纵向钢管的最大挠度小于" + Format(NQ1, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" + Format(NQ1, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

        End With
    End Sub

    '写板内容钢管2根1跨计算
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Same check as WriteSlabGang1, but the loads come from WriteLianLoad and the moment,
        ' shear and support forces from WriteLianMQ.
        Dim NQ1, NQ1_1, NQ2, NQ22, NQ3, NGo_mm As Single
        Dim ND_ZQ As Integer
        Dim strBZ As String = ""

        ' Leading note, read and not printed.
        Input(nFileNum, strBZ)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
            .InsertLineString("", False)
            '截面力学参数

            ComMB_Fun.WritePlateSect(nFileNum)

            WriteT3("1.荷载的计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianLoad reads the load block and prints the q1 and q2 that the moment lines
            ' rely on.
            WriteLianLoad(nFileNum, strPath)

        End With

        With frmTestMyControl.MyRechTxt1
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' WriteLianMQ reads three groups of three values, for moment, shear and support force.
            WriteLianMQ(nFileNum, strPath)

            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NGo_mm)
            .InsertString("抗弯计算强度 f", False)
            .InsertString("=" + Format(NQ1, "###0.000") + "×10", False)
            WriteUpNote("6", False)
            .InsertString("/" + Format(NQ1_1, "###0.0"), False)
            .InsertString("=" + Format(NGo_mm, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, ND_ZQ)
            If ND_ZQ = 1 Then
                WriteW("纵向钢管的抗弯计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的抗弯计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' The same six deflection values as WriteSlabGang1, without the separate static and
            ' live load lines before them.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ22)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            Input(nFileNum, NQ3)
            Input(nFileNum, NGo_mm)
            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("V=(0.677×", False)
            .InsertString(Format(NQ1, "###0.000") + "+0.990×", False)
            .InsertString(Format(NQ22, "###0.000") + ")×", False)
            .InsertString(Format(NQ1_1, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" + Format(NQ2, "###0.00") + "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" + Format(NQ3, "###0.0") + ")", False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "mm", False)
            .InsertLineString("", False)
            Input(nFileNum, NQ1)
            Input(nFileNum, ND_ZQ)
            If ND_ZQ = 1 Then
                WriteW("纵向钢管的最大挠度小于" + Format(NQ1, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向钢管的最大挠度大于" + Format(NQ1, "###0.0") + "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            .InsertLineString("", False)

        End With
    End Sub

    '面板计算
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes the slab panel loads and then delegates the checks to the shared routines. The
        ' equipment branch reads nine values, while the normal branch reads five and then four.
        Dim NGo_mm, NQ2, NGL_ZZ, JZ_Type2, NQ3, NQ1, NQ_X, JZ_N1, JZ_N2 As Single
        Dim JZ_Type_L As Long

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            ' Span code: 0 means three-span and any other value means simple span. The same code
            ' picks the routine at the end.
            Input(nFileNum, JZ_Type_L)
            If JZ_Type_L = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If

            .InsertLineString("", False)

            If nMark_nTypeYG = 2 Then    '大型设备计算书   回转窑计算
                ' Equipment case: nine values. q1 is printed as a two-factor product, and q2 as
                ' three loads added and then multiplied.
                Input(nFileNum, NGo_mm)
                Input(nFileNum, NQ2)
                Input(nFileNum, NGL_ZZ)
                Input(nFileNum, JZ_Type2)
                Input(nFileNum, NQ3)
                Input(nFileNum, NQ1)
                Input(nFileNum, NQ_X)
                Input(nFileNum, JZ_N1)
                Input(nFileNum, JZ_N2)
                .InsertString("静荷载标准值 q1 = " + Format(JZ_Type2, "###0.000"), False)
                .InsertString("×" + Format(NGo_mm, "###0.000"), False)
                .InsertString("=" + Format(NQ3, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
                .InsertString("活荷载标准值 q2 = (" + Format(NQ2, "###0.000") + "+" + Format(NQ_X, "###0.000"), False)
                .InsertString("+" + Format(JZ_N1, "###0.000"), False)
                .InsertString(")×" + Format(NQ1, "###0.000"), False)
                .InsertString("=" + Format(JZ_N2, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
            Else
                ' Normal case: five values for q1, then four for q2.
                Input(nFileNum, NGo_mm)
                Input(nFileNum, NQ2)
                Input(nFileNum, NGL_ZZ)
                Input(nFileNum, JZ_Type2)
                Input(nFileNum, NQ3)

                ' The bracket opened under code 3 is closed by the ")=" below, so the two tests
                ' must stay paired.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" + Format(NQ2, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " + Format(NQ2, "###0.000"), False)
                End If

                .InsertString("×" + Format(NGL_ZZ, "###0.000"), False)
                .InsertString("×" + Format(NGo_mm, "###0.000"), False)
                .InsertString("+" + Format(JZ_Type2, "###0.000"), False)
                .InsertString("×" + Format(NGo_mm, "###0.000"), False)

                If nMark_GuiFan = 3 Then
                    .InsertString(")=" + Format(NQ3, "###0.000") + "kN/m", False)
                Else
                    .InsertString("=" + Format(NQ3, "###0.000") + "kN/m", False)
                End If

                .InsertLineString("", False)

                Input(nFileNum, NGo_mm)
                Input(nFileNum, NQ2)
                Input(nFileNum, NGL_ZZ)
                Input(nFileNum, NQ3)

                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" + Format(NQ2, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" + Format(NQ2, "###0.000"), False)
                End If

                .InsertString("+" + Format(NGL_ZZ, "###0.000"), False)
                .InsertString(")×" + Format(NGo_mm, "###0.000"), False)
                .InsertString("=" + Format(NQ3, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
            End If

            If JZ_Type_L = 0 Then
                ' Code 0 uses routine 7 for the three-span case and any other code uses routine 18
                ' for the simple span. The file must hold the block for whichever routine runs.
                ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
            Else
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)

            End If

            ' Only under standard code 3 does the file carry a further block, routine 24 or 25
            ' matching the span type. Under other codes nothing more is read here.
            If nMark_GuiFan = 3 Then
                If JZ_Type_L = 0 Then
                    ComMB_Fun.WriteBookFunction(24, nFileNum, strWork, strPath, 1, False)
                Else
                    ComMB_Fun.WriteBookFunction(25, nFileNum, strWork, strPath, 1, False)
                End If
            End If
        End With

    End Sub

    '写梁模板
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes the beam panel section. The panel code read first decides both the span model and
        ' how many values follow.
        Dim NGo_mm, NQ2, NGL_ZZ, JZ_Type2, NQ3 As Single
        Dim JZ_Type_L As Long
        Dim strBZ As String = ""

        ' The panel code is the first field of the panel block. It is read before the With block
        ' opens.
        Input(nFileNum, JZ_Type_L)
        With frmTestMyControl.MyRechTxt1

            .InsertLineString("", False)
            ' Panel codes up to 3, 6 and 8 are treated as multi-span, with a load block and
            ' diagrams. Code 5 is simply supported, and any other code is three-span. Each path
            ' reads a different number of fields.
            If JZ_Type_L <= 3 Or JZ_Type_L = 6 Or JZ_Type_L = 8 Then '多跨
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。", False)
                .InsertLineString("", False)
                ' On the multi-span path, Write_MB_ProduceA reads the beam load block, then
                ' WriteMian_DuoKua reads the section and result block and inserts the diagrams.
                Write_MB_ProduceA(nFileNum, strWork)

                WriteMian_DuoKua(1, nFileNum, strWork, strPath)

            Else
                If JZ_Type_L = 5 Then
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                Else
                    .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
                End If
                .InsertLineString("", False)
                ' q1 = b × c × a + d × a. For example, 24.000 × 0.800 × 0.300 + 0.500 × 0.300 =
                ' 5.910 kN/m; the total shown is the file's NQ3.
                Input(nFileNum, NGo_mm)
                Input(nFileNum, NQ2)
                Input(nFileNum, NGL_ZZ)
                Input(nFileNum, JZ_Type2)
                Input(nFileNum, NQ3)

                ' Under standard code 3, the 0.9 prefix opens a bracket that the line at 1864
                ' closes. The two must change together.
                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" + Format(NQ2, "###0.000"), False)
                Else
                    .InsertString("静荷载标准值 q1 = " + Format(NQ2, "###0.000"), False)
                End If

                .InsertString("×" + Format(NGL_ZZ, "###0.000"), False)
                .InsertString("×" + Format(NGo_mm, "###0.000"), False)
                .InsertString("+" + Format(JZ_Type2, "###0.000"), False)
                .InsertString("×" + Format(NGo_mm, "###0.000"), False)

                If nMark_GuiFan = 3 Then
                    .InsertString(")=" + Format(NQ3, "###0.000") + "kN/m", False)
                Else
                    .InsertString("=" + Format(NQ3, "###0.000") + "kN/m", False)
                End If

                .InsertLineString("", False)
                ' q2 = (b + c) × a. For example, (2.000 + 2.000) × 0.300 = 1.200 kN/m.
                Input(nFileNum, NGo_mm)
                Input(nFileNum, NQ2)
                Input(nFileNum, NGL_ZZ)
                Input(nFileNum, NQ3)

                If nMark_GuiFan = 3 Then
                    .InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" + Format(NQ2, "###0.000"), False)
                Else
                    .InsertString("活荷载标准值 q2 = (" + Format(NQ2, "###0.000"), False)
                End If

                .InsertString("+" + Format(NGL_ZZ, "###0.000"), False)
                .InsertString(")×" + Format(NGo_mm, "###0.000"), False)
                .InsertString("=" + Format(NQ3, "###0.000") + "kN/m", False)
                .InsertLineString("", False)

                ' Code 5 hands the checks to routine 18; every other code on this path goes to
                ' WriteMian_SanKua with layout 1.
                If JZ_Type_L = 5 Then
                    ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
                Else
                    WriteMian_SanKua(1, nFileNum, strWork, strPath)
                End If
            End If

        End With
    End Sub

    '梁模板作用荷载
    Private Sub Write_MB_ProduceA_Bak(ByVal nFileNum As Integer, ByVal strWork As String)
        ' Like Write_MB_ProduceA, but the live load is shown as a concentrated load P, and its
        ' values are read in a different order.
        Dim XC_B, NQ1, NQ1_1, NQ2, NGo_mm As Single

        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)

            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)

            ' The first two blocks match Write_MB_ProduceA. The live-load block reads five values
            ' and shows (a + b) × c × d as a point load.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            Input(nFileNum, NGo_mm)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False) '标签下标
            .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
            .InsertString(Format(NQ1_1, "###0.000") + "×", False)
            .InsertString(Format(NQ2, "###0.000"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            Input(nFileNum, XC_B)
            Input(nFileNum, NGo_mm)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("2", False) '标签下标
            .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
            .InsertString(Format(NQ1_1, "###0.000") + "×(2×", False)
            .InsertString(Format(NQ2, "###0.000") + "+", False)
            .InsertString(Format(XC_B, "###0.000") + ")/", False)
            .InsertString(Format(XC_B, "###0.000"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)活荷载为施工荷载标准值与堆放产生的荷载(kN)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            Input(nFileNum, XC_B)
            Input(nFileNum, NGo_mm)
            .InsertString("经计算得到，活荷载标准值 P", False)
            WriteDownNote("1", False) '标签下标
            .InsertString(" = (" + Format(NQ1, "###0.000") + "+", False)
            .InsertString(Format(NQ1_1, "###0.000") + ")×", False)
            .InsertString(Format(NQ2, "###0.000") + "×", False)
            .InsertString(Format(XC_B, "###0.000"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' q = γG × a + γG × b, using the instance dead-load factor. Under code 3 the 0.9
            ' bracket closes with ")=".
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False)
            Else
                .InsertString("均布荷载 q = ", False)
            End If
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(NQ1, "###0.000") + "+", False)
            .InsertString(Format(fDeadL_XiShu, "###0.00") + "×", False)
            If nMark_GuiFan = 3 Then
                .InsertString(Format(NQ1_1, "###0.000") + ")=", False)
            Else
                .InsertString(Format(NQ1_1, "###0.000") + "=", False)
            End If
            .InsertString(Format(NQ2, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            ' P = γQ × value, with both the value and the result from the file.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×", False)
            Else
                .InsertString("集中荷载 P = ", False)
            End If
            .InsertString(Format(fLiveL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(NQ1, "###0.000") + "=", False)
            .InsertString(Format(NQ1_1, "###0.000") + "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With

    End Sub

    '梁模板作用荷载
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)
        ' Writes the beam formwork loads, namely concrete, formwork and live load, and the design
        ' line load.
        Dim XC_B, NQ1, NQ1_1, NQ2, NGo_mm As Single

        ' Nineteen values are read in all, in five groups; the last two are consumed without
        ' printing.
        With frmTestMyControl.MyRechTxt1
            .InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。", False)
            .InsertLineString("", False)

            WriteT3("1.荷载的计算：", False)
            .InsertLineString("", False)

            ' q1 = a × b × c. For example, 25.500 × 0.300 × 0.800 = 6.120 kN/m.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            Input(nFileNum, NGo_mm)
            .InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("1", False) '标签下标
            .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
            .InsertString(Format(NQ1_1, "###0.000") + "×", False)
            .InsertString(Format(NQ2, "###0.000"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            Input(nFileNum, XC_B)
            Input(nFileNum, NGo_mm)
            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("2", False) '标签下标
            .InsertString(" = " + Format(NQ1, "###0.000") + "×", False)
            ' For example, 0.500 × 1.000 × (2 × 0.600 + 0.300)/0.300 = 2.500 kN/m.
            .InsertString(Format(NQ1_1, "###0.000") + "×(2×", False)
            .InsertString(Format(NQ2, "###0.000") + "+", False)
            .InsertString(Format(XC_B, "###0.000") + ")/", False)
            .InsertString(Format(XC_B, "###0.000"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' q3 = (a + b) × c × d / c, with the same value divided back out. For example, (2.500
            ' + 2.000) × 0.600 × 0.300 / 0.600 = 1.350 kN/m.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            Input(nFileNum, XC_B)
            Input(nFileNum, NGo_mm)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("3", False) '标签下标
            .InsertString(" = (" + Format(NQ1, "###0.000") + "+", False)
            .InsertString(Format(NQ1_1, "###0.000") + ")×", False)
            .InsertString(Format(NQ2, "###0.000") + "×", False)
            .InsertString(Format(XC_B, "###0.000") + "/", False)
            .InsertString(Format(NQ2, "###0.000"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Only three values are read here, and NGo_mm is not among them, so the live term
            ' printed is the q3 result kept from the block above. For example, 1.30 × (6.120 +
            ' 2.500) + 1.50 × 1.350 = 13.231 kN/m.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)
            Input(nFileNum, NQ2)
            If nMark_GuiFan = 3 Then
                WriteZW_U_D("考虑0.9的结构重要系数，均布荷载 q = 0.9×(", False, False)
                WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") + "×(" + Format(NQ1, "###0.000") + "+" + Format(NQ1_1, "###0.00") + ")+", False, False)
                WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") + "×" + Format(NGo_mm, "###0.000") + ")=", False, False)
            Else
                WriteZW_U_D("均布荷载设计值 q = ", False, False)
                WriteZW_U_D(Format(fDeadL_XiShu, "###0.00") + "×(" + Format(NQ1, "###0.000") + "+" + Format(NQ1_1, "###0.00") + ")+", False, False)
                WriteZW_U_D(Format(fLiveL_XiShu, "###0.00") + "×" + Format(NGo_mm, "###0.000") + "=", False, False)
            End If

            WriteZWL_U_D(Format(NQ2, "###0.000") + "kN/m", True, False)
            ' These two values are read and not printed. The reads keep the next section aligned.
            Input(nFileNum, NQ1)
            Input(nFileNum, NQ1_1)

            WriteZWL_U_D("", True, False)
        End With

    End Sub

    '梁两侧作用共用立杆的力
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the line loads acting on the shared poles. In the equipment case the equipment
        ' load replaces the slab self-weight and is carried into the live load.
        Dim CBQ_B, CBQ_H1, NQ1, NQ2, NGo_mm, NQ3 As Single

        With frmTestMyControl.MyRechTxt1

            ' Four values are read in both cases. The equipment case ignores CBQ_H1 and the file's
            ' NGo_mm and prints its own product instead.
            Input(nFileNum, CBQ_B)
            Input(nFileNum, CBQ_H1)
            Input(nFileNum, NQ1)
            Input(nFileNum, NGo_mm)
            If nMark_nTypeYG = 2 Then    '大型设备计算书   回转窑计算
                .InsertString("(1)大型设备、结构构件可变均布荷载(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("q", False)
                WriteDownNote("11", False) '标签下标
                .InsertString(" = " + Format(CBQ_B, "###0.000") + "×", False)
                .InsertString(Format(NQ1, "###0.000"), False)
                .InsertString("=" + Format(CBQ_B * NQ1, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
                ' NQ3 keeps the equipment load so that the live-load line at 2145 can add it. It
                ' is set only in this branch, and the product printed above is also computed here
                ' rather than read.
                NQ3 = CBQ_B * NQ1
            Else
                .InsertString("(1)钢筋混凝土板自重(kN/m)：", False)
                .InsertLineString("", False)
                WriteSpace(12, False)
                .InsertString("q", False)
                WriteDownNote("11", False) '标签下标
                .InsertString(" = " + Format(CBQ_B, "###0.000") + "×", False)
                .InsertString(Format(CBQ_H1, "###0.000") + "×", False)
                .InsertString(Format(NQ1, "###0.000"), False)
                .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
                .InsertLineString("", False)
            End If

            .InsertLineString("", False)
            ' Formwork line load, printed as a two-factor product.
            Input(nFileNum, CBQ_B)
            Input(nFileNum, CBQ_H1)
            Input(nFileNum, NGo_mm)

            .InsertString("(2)模板的自重线荷载(kN/m)：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("q", False)
            WriteDownNote("12", False) '标签下标
            .InsertString(" = " + Format(CBQ_B, "###0.000") + "×", False)
            .InsertString(Format(CBQ_H1, "###0.000"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            If nMark_nTypeYG = 2 Then    '大型设备荷载计算
                .InsertString("(3)活荷载为大型设备结构构件可变荷载、施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            Else
                .InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN/m)：", False)
            End If
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' Live load: (a + b) × c, plus the equipment load in the equipment case.
            Input(nFileNum, CBQ_B)
            Input(nFileNum, CBQ_H1)
            Input(nFileNum, NQ2)
            Input(nFileNum, NGo_mm)
            .InsertString("经计算得到，活荷载标准值 q", False)
            WriteDownNote("2", False) '标签下标
            .InsertString(" = (" + Format(CBQ_B, "###0.000") + "+", False)
            .InsertString(Format(CBQ_H1, "###0.000") + ")×", False)
            .InsertString(Format(NQ2, "###0.000"), False)
            If nMark_nTypeYG = 2 Then    '大型设备荷载计算
                .InsertString("+" + Format(NQ3, "###0.000"), False)
            End If
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
            ' Factored static load q1 = γG × a + γG × b, using the global dead-load factor copied
            ' in WriteBasicValue.
            Input(nFileNum, CBQ_B)
            Input(nFileNum, CBQ_H1)
            Input(nFileNum, NQ1)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，静荷载 q1 = 0.9×(", False)
            Else
                .InsertString("静荷载 q1 = ", False)
            End If
            .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(CBQ_B, "###0.000") + "+", False)
            .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×", False)
            If nMark_GuiFan = 3 Then
                .InsertString(Format(CBQ_H1, "###0.000") + ")=", False)
            Else
                .InsertString(Format(CBQ_H1, "###0.000") + "=", False)
            End If
            .InsertString(Format(NQ1, "###0.000") + "kN/m", False)
            .InsertLineString("", False)

            ' Factored live load q2 = γQ × value, using the global live-load factor.
            Input(nFileNum, CBQ_B)
            Input(nFileNum, CBQ_H1)
            If nMark_GuiFan = 3 Then
                .InsertString("考虑0.9的结构重要系数，活荷载 q2 = 0.9×", False)
            Else
                .InsertString("活荷载 q2 = ", False)
            End If
            .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×", False)
            .InsertString(Format(CBQ_B, "###0.000") + "=", False)
            .InsertString(Format(CBQ_H1, "###0.000") + "kN/m", False)
            .InsertLineString("", False)
        End With

    End Sub

    '梁两侧作用共用立杆的力
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the three-span continuous results using the 0.1, 0.6 and 1.1 coefficients for
        ' moment, shear and support force.
        Dim NGL_ZZ, NQ2, NGo_mm As Single

        With frmTestMyControl.MyRechTxt1

            ' Span, q and M, with the span printed twice for l². For example, 0.1 × 4.00 × 0.90 ×
            ' 0.90 = 0.324 kN·m.
            Input(nFileNum, NGL_ZZ)
            Input(nFileNum, NQ2)
            Input(nFileNum, NGo_mm)
            .InsertString("最大弯矩 M = 0.1ql", False)
            WriteUpNote("2", False)
            .InsertString("=0.1×" + Format(NQ2, "###0.00"), False)
            .InsertString("×" + Format(NGL_ZZ, "###0.00"), False)
            .InsertString("×" + Format(NGL_ZZ, "###0.00"), False)
            .InsertString("=" + Format(NGo_mm, "###0.000") + "kN.m", False)
            .InsertLineString("", False)
            ' Shear prints the first value before the second. For example, 0.6 × 0.900 × 4.000 =
            ' 2.160 kN.
            Input(nFileNum, NGL_ZZ)
            Input(nFileNum, NQ2)
            Input(nFileNum, NGo_mm)
            .InsertString("最大剪力 Q=0.6×", False)
            .InsertString(Format(NGL_ZZ, "###0.000") + "×", False)
            .InsertString(Format(NQ2, "###0.000") + "=", False)
            .InsertString(Format(NGo_mm, "###0.000") + "kN", False)
            .InsertLineString("", False)
            ' Support force in the same layout. For example, 1.1 × 0.900 × 4.000 = 3.960 kN.
            Input(nFileNum, NGL_ZZ)
            Input(nFileNum, NQ2)
            Input(nFileNum, NGo_mm)
            .InsertString("最大支座力 N=1.1×", False)
            .InsertString(Format(NGL_ZZ, "###0.000") + "×", False)
            .InsertString(Format(NQ2, "###0.000") + "=", False)
            .InsertString(Format(NGo_mm, "###0.000") + "kN", False)
            .InsertLineString("", False)
        End With
    End Sub

    '框架整体稳定计算
    Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        ' Writes the overturning check only when wind is considered. The verdict comes from the
        ' file's flag.
        Dim fNG1, fL_H, fLP_S, fMW_M, fMW_V, fMW_Qr, fMW_H As Single
        Dim nYz_V As Integer
        Dim strBZ As String = ""

        ' Leading note, read and not printed.
        Input(nFileNum, strBZ)
        With frmTestMyControl.MyRechTxt1
            ' Both branches consume the same ten values from the file. With wind off they are read
            ' and dropped, so the reads in the sections that follow stay aligned.
            If nMark_wind = 1 Then  '考虑风荷载计算
                .InsertLineString("依据规范JGJ166-2016,碗扣式模板支架应进行整体抗倾覆验算。", False)

                .InsertLineString("支架的抗倾覆验算应满足下式要求：", False)
                WriteS_U_D("        M&T&<M&R&", True, False)
                WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
                WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WK-Stability.bmp", 100, 100, True, False)
                SetDefault(False)
                .InsertLineString("", False)
                ' Seven values for MR; the last is the file's result.
                Input(nFileNum, fNG1)
                Input(nFileNum, fL_H)
                Input(nFileNum, fLP_S)
                Input(nFileNum, fMW_M)
                Input(nFileNum, fMW_V)
                Input(nFileNum, fMW_Qr)
                Input(nFileNum, fMW_H)

                WriteZWL_U_D("抗倾覆力矩:", True, False)

                ' The ratio in the first bracket is computed here rather than read from the file.
                ' A zero fL_H or fMW_M prints an infinite or NaN value instead of raising.
                WriteZWL_U_D("M&R&=" + Format(fNG1, "###0.000") + "#2#×" + Format(fL_H, "###0.000") + "×(" + Format(fLP_S / fL_H / fMW_M, "###0.000") + "+" + Format(fMW_V, "###0.000") + ")+2×(" + Format(fMW_Qr, "###0.000") + "×" + Format(fNG1, "###0.000") + "×" + Format(fL_H, "###0.000") + ")×" + Format(fNG1, "###0.000") + "/2=" + Format(fMW_H, "###0.000") + "kN.m", True, False)

                ' Two values for MT: the moment printed after 3 × γ0 ×, and the result.
                Input(nFileNum, fNG1)
                Input(nFileNum, fL_H)
                WriteZWL_U_D("倾覆力矩:", True, False)
                WriteZWL_U_D("M&T&=3×" + Format(gfImp_XiShu, "###0.000") + "×" + Format(fNG1, "###0.000") + " = " + Format(fL_H, "###0.000") + "kN.m", True, False)
                ' Pass or fail comes from this file flag, not from comparing MT and MR here.
                ' SetDefault below resets the verdict colour for both outcomes.
                Input(nFileNum, nYz_V)
                If nYz_V = 1 Then    '抗倾覆力矩
                    SetRed_Color(False)
                    WriteS_U_D(" 碗扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
                Else
                    SetGreen_Color(False)
                    WriteS_U_D(" 碗扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                    WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                    gblnOpt = False
                End If
                SetDefault(False)
            Else
                ' Without wind, the same ten values are read and discarded.
                Input(nFileNum, fNG1)
                Input(nFileNum, fL_H)
                Input(nFileNum, fLP_S)
                Input(nFileNum, fMW_M)
                Input(nFileNum, fMW_V)
                Input(nFileNum, fMW_Qr)
                Input(nFileNum, fMW_H)
                Input(nFileNum, fNG1)
                Input(nFileNum, fL_H)
                Input(nFileNum, nYz_V)
                WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
                SetDefault(False)
            End If
        End With
    End Sub

    '写地基承载力
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes the foundation bearing check. pk, N, Ag, γu and the γu·fa value are read in that
        ' order before the verdict is printed.
        Dim NFou_Z, NFou_S, NFou_Y1 As Double
        Dim Nfay As Single
        Dim NYz_V As Integer
        Dim NFou_Z1 As Double
        Dim strBZ As String = ""

        Input(nFileNum, strBZ)

        With frmTestMyControl.MyRechTxt1

            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)
            ' The read order is γu, pk, N and then Ag, which differs from the print order.
            Input(nFileNum, NFou_Z1) '分项系数加权平均值
            Input(nFileNum, NFou_S) '基础底面处的平均压力
            Input(nFileNum, Nfay) '轴向力设计值
            Input(nFileNum, NFou_Z) '基础底面面积
            WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" + Format(NFou_S, "###0.00") + " (kPa)", True, False)
            WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " + Format(Nfay, "###0.00") + "kN", True, False)
            .InsertString("      Ag", False)
            .InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            .InsertString(")；Ag", False)
            .InsertString(" = " + Format(NFou_Z, "###0.00"), False)
            .InsertLineString("", False)
            WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " + Format(NFou_Z1, "###0.000"), True, False)
            ' Nfay now holds γu × fa.
            Input(nFileNum, Nfay)
            .InsertString("     f", False)
            WriteDownNote("a", False)  '标签下标
            .InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；f", False)
            WriteDownNote("a", False)  '标签下标
            ' fa is recovered by dividing the stored γu·fa value by γu. A zero γu prints an
            ' infinite value instead of raising, because floating-point division by zero does not
            ' throw.
            .InsertString(" = " + Format(Nfay / NFou_Z1, "###0.00"), False)
            .InsertLineString("", False)
            ' NFou_Y1 keeps the γu·fa value before Nfay is reused below for mf and fak. The pass
            ' test compares against this kept value, not against the later reads.
            NFou_Y1 = Nfay
            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            WriteDownNote("a", False)  '标签下标
            .InsertString(" = m", False)
            WriteDownNote("f", False)  '标签下标
            .InsertString(" × f", False)
            WriteDownNote("ak", False)  '标签下标
            .InsertLineString("", False)
            ' Nfay is reused for the adjustment factor mf.
            Input(nFileNum, Nfay)
            .InsertString("其中  m", False)
            WriteDownNote("f", False)  '标签下标
            .InsertString(" —— 脚手架地基承载力调整系数；m", False)
            WriteDownNote("f", False)  '标签下标
            .InsertString(" = " + Format(Nfay, "###0.00"), False)
            .InsertLineString("", False)
            ' Nfay is reused for fak.
            Input(nFileNum, Nfay)
            .InsertString("     f", False)
            WriteDownNote("ak", False)  '标签下标
            .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("ak", False)  '标签下标
            .InsertString(" = " + Format(Nfay, "###0.00"), False)
            .InsertLineString("", False)
            ' The flag is read only to keep the file position.
            Input(nFileNum, NYz_V)
            ' Unlike most checks in this class, this verdict is decided here from pk and the kept
            ' limit, not from the NYz_V flag read just above. A pk equal to the limit passes. For
            ' example, γu = 1.254 with a limit of 175.56 prints fa = 140.00, and pk = 120.00
            ' passes.
            If NFou_S <= NFou_Y1 Then
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                gblnOpt = False
                WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If

            SetDefault(False)
        End With
    End Sub

    '面板荷载计算多跨板
    Private Sub WriteMian_DuoKua(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' Writes the multi-span panel section using diagram files from strWork. The file supplies
        ' the reactions, the extremes and the three check results.
        Dim NRetain_L, NRetain_W, Nretain_Q, Nretain_V, NRetain_VB, NJiZai As Single
        ' Integers here are Long, so the reaction count read from the file is held as a Long.
        Dim nYz_V, N_JZs, I As Long

        With frmTestMyControl.MyRechTxt1
            .InsertString("面板的截面惯性矩I和截面抵抗矩W分别为:", False)
            .InsertLineString("", False)
            ' Codes 1 and 2 take the section block that WritePlateSect reads. Code 3 reads five
            ' fields and prints only the third and fourth, as W and I. Any other code reads
            ' nothing here.
            If nMM_WMF = 1 Or nMM_WMF = 2 Then

                WritePlateSect(nFileNum)
            ElseIf nMM_WMF = 3 Then
                ' Code 3 reads a flag and four values into locals that the checks below read again
                ' before use.
                Input(nFileNum, nYz_V)
                Input(nFileNum, NRetain_L)
                Input(nFileNum, NRetain_W)
                Input(nFileNum, Nretain_Q)
                Input(nFileNum, Nretain_V)
                .InsertString("W=" + Format(Nretain_Q, "###0.000") + "cm", False)
                WriteUpNote("3", False)
                .InsertString("     I=" + Format(Nretain_V, "###0.000") + "cm", False)
                WriteUpNote("4", False)
                .InsertString("", False)
                .InsertLineString("", False)
            End If

            WriteSpace(16, False)
            ' Five metafiles from the work folder, in fixed order: layout, moment, shear,
            ' deflection load and deflection. They come from strWork, not strPath.
            PowerBmp.Pow_InsertBmpFile(strWork & "CA_CBEAM.WMF", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(32, False)
            .InsertString("计算简图", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "MM_CBEAM.WMF", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(32, False)
            .InsertString("弯矩图(kN.m)", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "QQ_CBEAM.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(32, False)
            .InsertString("剪力图(kN)", False)
            .InsertLineString("", False)
            .InsertString("变形的计算按照规范要求采用静荷载标准值，受力图与计算结果如下：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "CV_CBEAM.WMF", 100, 100, True, False)
            SetDefault(False)

            WriteSpace(32, False)
            .InsertString("变形计算受力图", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "VV_CBEAM.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(32, False)
            .InsertString("变形图(mm)", False)
            .InsertLineString("", False)

            .InsertString("经过计算得到从左到右各支座力分别为", False)
            .InsertLineString("", False)

            nYz_V = 0
            Input(nFileNum, N_JZs) '支座个数
            ' The support count comes from the file, and the loop must read exactly that many
            ' reactions. A count of zero or less prints no reaction lines.
            For I = 1 To N_JZs
                Input(nFileNum, NJiZai)
                WriteSpace(16, False)
                .InsertString("N", False)
                ' WriteDownNote prints the loop index as a subscript, giving N1, N2 and so on.
                WriteDownNote(Format(I, "###0"), False) '标签下标
                .InsertString("=" + Format(NJiZai, "###0.000") + "kN", False)
                .InsertLineString("", False)

                If NJiZai < 0 Then
                    nYz_V = 1
                End If
            Next

            ' The maximum moment and the maximum deflection follow straight after the reactions.
            Input(nFileNum, NJiZai)
            .InsertString("最大弯矩 M = ", False)
            .InsertString(Format(NJiZai, "###0.000") + "kN.m", False)
            .InsertLineString("", False)

            Input(nFileNum, NJiZai)
            .InsertString("最大变形 V = ", False)
            .InsertString(Format(NJiZai, "###0.000") + "mm", False)
            .InsertLineString("", False)

            .InsertString("(1)抗弯强度计算", False)
            .InsertLineString("", False)
            Input(nFileNum, NRetain_L)
            Input(nFileNum, NRetain_W)
            Input(nFileNum, Nretain_Q)

            WriteZW_U_D("经计算得到面板抗弯强度计算值 f = γ&0&M/W = " + Format(gfImp_XiShu, "###0.000") + "×", False, False)
            ' The factor ×1000×1000 converts M from kN·m to N·mm, so with W in mm³ the stress
            ' comes out in N/mm².
            .InsertString(Format(NRetain_L, "###0.000") + "×1000×1000/", False)
            .InsertString(Format(NRetain_W, "###0") + "=", False)
            .InsertString(Format(Nretain_Q, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("", False)
            .InsertLineString("", False)

            ' Bending design strength, printed with two decimals.
            Input(nFileNum, NRetain_VB)
            .InsertString("面板的抗弯强度设计值 [f]，取", False)
            .InsertString(Format(NRetain_VB, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, nYz_V)
            If nYz_V = 1 Then
                WriteW("面板的抗弯强度验算 f < [f],满足要求!", True, True, False)
            Else
                WriteW("面板的抗弯强度验算 f > [f],不满足要求!建议增加面板下龙骨（次龙骨）根数！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False)

            .InsertString("(2)抗剪计算", False)
            .InsertLineString("", False)
            ' Q, b, h and T, in that order.
            Input(nFileNum, NRetain_L)
            Input(nFileNum, NRetain_W)
            Input(nFileNum, Nretain_Q)
            Input(nFileNum, Nretain_V)

            .InsertString("截面抗剪强度计算值 T=3Q/2bh=3×", False)
            ' Q in kN is multiplied by 1000 to give newtons before dividing by 2bh.
            .InsertString(Format(NRetain_L * 1000, "###0.0") + "/(2×", False)
            .InsertString(Format(NRetain_W, "###0.000") + "×", False)
            .InsertString(Format(Nretain_Q, "###0.000") + ")=", False)
            .InsertString(Format(Nretain_V, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, NRetain_VB)
            .InsertString("截面抗剪强度设计值 [T]=", False)
            .InsertString(Format(NRetain_VB, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            Input(nFileNum, nYz_V)
            If nYz_V = 1 Then
                WriteW("面板抗剪强度验算 T < [T]，满足要求!", True, True, False)
            Else
                WriteW("面板抗剪强度验算 T > [T]，不满足要求!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
            .InsertLineString("", False)

            .InsertString("(3)挠度计算", False)
            .InsertLineString("", False)

            Input(nFileNum, NJiZai)
            .InsertString("面板最大挠度计算值 v = ", False)
            .InsertString(Format(NJiZai, "###0.000") + "mm", False)
            .InsertLineString("", False)
            ' The second value is the span for the limit message; the pass flag follows.
            Input(nFileNum, NJiZai)
            Input(nFileNum, nYz_V)
            If nYz_V = 1 Then
                WriteW("面板的最大挠度小于" + Format(NJiZai, "###0.0") + "/250,满足要求!", True, True, False)
            Else
                WriteW("面板的最大挠度大于" + Format(NJiZai, "###0.0") + "/250,不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                gblnOpt = False

            End If

            .InsertLineString("", False)
            SetDefault(False)
        End With

    End Sub

    '写面板截面信息
    Sub WritePlateSect(ByVal nFileNum As Integer)
        ' Reads a flag, then W and I, printed in cm³ and cm⁴. Any non-zero flag first reads two
        ' extra values and prints an extra heading.
        Dim NWK_ZBLeft, NBZ_ZBLeft As Single
        Dim NMK_Mark As Long
        Dim NRetain_W As Single

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, NMK_Mark)
            If NMK_Mark = 0 Then
                Input(nFileNum, NRetain_W) '截面抵抗矩W(cm)
                WriteZW_U_D("截面抵抗矩 W = " + Format(NRetain_W, "###0.00") + "cm", False, False)
                WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                Input(nFileNum, NRetain_W) '截面惯性矩I
                WriteZW_U_D("截面惯性矩 I = " + Format(NRetain_W, "###0.00") + "cm", False, False)
                WriteUpNote("4", False)
                .InsertString("；", False)
                .InsertLineString("", False)
            Else
                .InsertString("本算例中，截面惯性矩I和截面抵抗矩W分别为:", False)
                .InsertLineString("", False)
                Input(nFileNum, NWK_ZBLeft)
                Input(nFileNum, NBZ_ZBLeft)
                Input(nFileNum, NRetain_W) '截面抵抗矩W
                WriteZW_U_D("截面抵抗矩 W = " + Format(NRetain_W, "###0.00") + "cm", False, False)
                WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, NRetain_W) '截面惯性矩I
                WriteZW_U_D("截面惯性矩 I = " + Format(NRetain_W, "###0.00") + "cm", False, False)
                WriteUpNote("4", False)
                .InsertString("；", False)
                .InsertLineString("", False)
            End If

        End With
    End Sub

    '面板计算(三跨连续梁)
    Private Sub WriteMian_SanKua(ByVal nMM_WMF As Integer, ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        ' The three coefficients for moment, shear and deflection are read from the file, not
        ' fixed in the text. Nretain_V is reused in turn for [f], M, [T] and the deflection.
        Dim NQ_SBM, NRetain_L, NRetain_W, Nretain_Q, Nretain_V, NRetain_VB As Single
        Dim NWQV, NWQQ, NWQT, NPQS As Single
        Dim ND_ZQ As Long

        With frmTestMyControl.MyRechTxt1
            .InsertString("面板的截面惯性矩I和截面抵抗矩W分别为:", False)
            .InsertLineString("", False)
            WritePlateSect(nFileNum)
            .InsertLineString("", False)

            WriteT3("(1)抗弯强度计算", False)
            .InsertLineString("", False)
            WriteZW_U_D("             f = γ&0&M / W < [f]", False, False)
            .InsertLineString("", False)
            .InsertString("其中 f —— 面板的抗弯强度计算值(N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            .InsertString("　　 M —— 面板的最大弯矩(N.mm)；", False)
            .InsertLineString("", False)
            .InsertString("　　 W —— 面板的净截面抵抗矩；", False)
            .InsertLineString("", False)
            ' Nretain_V first holds [f].
            Input(nFileNum, Nretain_V)

            .InsertString("   [f] —— 面板的抗弯强度设计值，取", False)
            .InsertString(Format(Nretain_V, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' The three coefficients are kept separately, because the moment, shear and deflection
            ' lines each print one.
            Input(nFileNum, NRetain_L) '弯矩系数
            Input(nFileNum, NQ_SBM) '剪力系数
            Input(nFileNum, NRetain_VB) '挠度系数

            .InsertString("            M = " + Format(NRetain_L, "###0.000") + "ql", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            ' The two load factors, kept for the moment and shear lines.
            Input(nFileNum, NRetain_W)
            Input(nFileNum, Nretain_Q)
            .InsertString("其中 q —— 荷载设计值(kN/m)；", False)
            .InsertLineString("", False)

            ' Dead load, live load, span and M. For example, 0.100 × (1.30 × 5.910 + 1.50 × 1.200)
            ' × 0.300 × 0.300 = 0.085 kN·m.
            Input(nFileNum, NWQV)
            Input(nFileNum, NWQQ)
            Input(nFileNum, NWQT)
            Input(nFileNum, Nretain_V)
            ' M is shown as coefficient × (factor × load + factor × load) × l × l, with the span
            ' printed twice.
            .InsertString("经计算得到 M = " + Format(NRetain_L, "###0.000"), False)
            .InsertString("×(" + Format(NRetain_W, "###0.00"), False)
            .InsertString("×" + Format(NWQV, "###0.000"), False)
            .InsertString("+" + Format(Nretain_Q, "###0.00"), False)
            .InsertString("×" + Format(NWQQ, "###0.000"), False)
            .InsertString(")×" + Format(NWQT, "###0.000"), False)
            .InsertString("×" + Format(NWQT, "###0.000"), False)
            .InsertString("=" + Format(Nretain_V, "###0.000") + "kN.m", False)
            .InsertLineString("", False)
            ' M, W and f. The text multiplies M by 1000 × 1000 to turn kN·m into N·mm.
            Input(nFileNum, NWQV)
            Input(nFileNum, NWQQ)
            Input(nFileNum, NWQT)

            .InsertString("经计算得到面板抗弯强度计算值 f = " + Format(gfImp_XiShu, "###0.000") + "×", False)
            .InsertString(Format(NWQV, "###0.000") + "×1000×1000/", False)
            .InsertString(Format(NWQQ, "###0") + "=", False)
            .InsertString(Format(NWQT, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("", False)
            .InsertLineString("", False)
            Input(nFileNum, ND_ZQ)
            If ND_ZQ = 1 Then
                WriteW("面板的抗弯强度验算 f < [f],满足要求!", True, True, False)
            Else
                WriteW("面板的抗弯强度验算 f > [f],不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
            WriteT3("(2)抗剪计算 ", False)
            .InsertLineString("", False)
            WriteSpace(32, False)
            WriteZW_U_D("T = 3γ&0&Q/2bh < [T]", False, False)
            .InsertLineString("", False)
            ' Q = shear coefficient × (factored loads) × span, using the coefficient and factors
            ' read above. For example, 0.600 × (1.30 × 5.910 + 1.50 × 1.200) × 0.300 = 1.707 kN.
            Input(nFileNum, NWQV)
            Input(nFileNum, NWQQ)
            Input(nFileNum, NWQT)
            Input(nFileNum, NPQS)
            .InsertString("其中最大剪力 Q=" + Format(NQ_SBM, "###0.000"), False)
            .InsertString("×(" + Format(NRetain_W, "###0.00"), False)
            .InsertString("×" + Format(NWQV, "###0.000"), False)
            .InsertString("+" + Format(Nretain_Q, "###0.00"), False)
            .InsertString("×" + Format(NWQQ, "###0.000"), False)
            .InsertString(")×" + Format(NWQT, "###0.000") + "=", False)
            .InsertString(Format(NPQS, "###0.000") + "kN", False)
            .InsertLineString("", False)
            ' [T], Q, b, h and T; Nretain_V now holds [T].
            Input(nFileNum, Nretain_V)
            Input(nFileNum, NWQV)
            Input(nFileNum, NWQQ)
            Input(nFileNum, NWQT)
            Input(nFileNum, NPQS)
            .InsertString("　　截面抗剪强度计算值 T=3×" + Format(gfImp_XiShu, "###0.000") + "×", False)
            .InsertString(Format(NWQV * 1000, "###0.0") + "/(2×", False)
            .InsertString(Format(NWQQ, "###0.000") + "×", False)
            .InsertString(Format(NWQT, "###0.000") + ")=", False)
            .InsertString(Format(NPQS, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)
            .InsertString("　　截面抗剪强度设计值 [T]=", False)
            .InsertString(Format(Nretain_V, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, ND_ZQ)
            If ND_ZQ = 1 Then
                WriteW("面板抗剪强度验算 T < [T]，满足要求!", True, True, False)
            Else
                WriteW("面板抗剪强度验算 T > [T]，不满足要求!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
            WriteT3("(3)挠度计算", False)
            .InsertLineString("", False)
            ' The deflection limit is shown as l/250, and the pass flag read from the file must
            ' use the same limit.
            .InsertString("             v = " + Format(NRetain_VB, "###0.000") + "ql", False)
            WriteUpNote("4", False)
            .InsertString(" / 100EI", False)
            .InsertString(" < [v] = l / 250", False)
            .InsertLineString("", False)
            Input(nFileNum, NWQV)
            Input(nFileNum, NWQQ)
            Input(nFileNum, NWQT)
            Input(nFileNum, NPQS)
            Input(nFileNum, Nretain_V)
            .InsertString("面板最大挠度计算值 v = " + Format(NRetain_VB, "###0.000"), False)
            .InsertString("×" + Format(NWQV, "###0.000"), False)
            .InsertString("×" + Format(NWQQ, "###0"), False)
            WriteUpNote("4", False)
            .InsertString("/(100×" + Format(NWQT, "###0"), False)
            .InsertString("×" + Format(NPQS, "###0"), False)
            .InsertString(")=" + Format(Nretain_V, "###0.000") + "mm", False)
            .InsertLineString("", False)
            ' Span for the limit message, then the pass flag.
            Input(nFileNum, NWQV)
            Input(nFileNum, ND_ZQ)
            If ND_ZQ = 1 Then
                WriteW("面板的最大挠度小于" + Format(NWQV, "###0.0") + "/250,满足要求!", True, True, False)
            Else
                WriteW("面板的最大挠度大于" + Format(NWQV, "###0.0") + "/250,不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
        End With

    End Sub

End Class
