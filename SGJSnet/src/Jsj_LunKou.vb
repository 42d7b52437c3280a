''' <summary>
''' Writes the double-row wheel-coupler scaffold report into frmTestMyControl.MyRechTxt1. The
''' numbers are read in sequence from one data file, and the pass/fail results come from flags
''' stored there.
''' </summary>
Public Class Jsj_LunKou
    Inherits ClsBK

    ''' <summary>
    ''' NGk holds the standard permanent axial load set in WriteLoad, and WriteBaseForce reads it
    ''' afterwards.
    ''' </summary>
    Dim NGk As Double
    ''' <summary>
    ''' NQk holds the standard live axial load set in WriteLoad, and WriteBaseForce reads it
    ''' afterwards.
    ''' </summary>
    Dim NQk As Double
    ''' <summary>
    ''' Every section inserts its diagrams, formula pictures and symbols through this one instance,
    ''' always from the BMP folder under strPath, at the current position in MyRechTxt1.
    ''' </summary>
    Dim PowerBmp As New InsertBmp

    ''' <summary>
    ''' WriteBasicValue calls GetSteelTubeTypeLK on this helper to turn each tube-type code from the
    ''' data file into the text printed after its label.
    ''' </summary>
    Private yFunc As New Jsj_Function
    ''' <summary>
    ''' Both tie-wall writers read IndexLian to pick a clamp diagram: 0 selects the _1 picture, and
    ''' any other value passes the choice to NumBigPole. As an Integer field it starts at 0.
    ''' </summary>
    Dim IndexLian As Integer
    ''' <summary>
    ''' NumBigPole holds the extra-bar count from WriteBasicValue, and WriteLianWall uses it to
    ''' choose the tie diagram.
    ''' </summary>
    Dim NumBigPole As Integer

    ''' <summary>
    ''' strPath must end with a path separator because "BMP\…" is appended directly. strWork must
    ''' also end with one, since the data file name is appended the same way.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        '1、写题目
        JSS_Title()
        ' The title is written before the data file is opened. Every heading and value that
        ' follows is appended after it in MyRechTxt1, so the order of these two calls fixes the
        ' page order.
        Write_Jing_Book(strPath, strWork)
        ' This class only ever clears gblnOpt, on each failed check, and never sets it. The
        ' summary line is written only if no section cleared it.
        If gblnOpt = True Then
            WriteW("建筑施工轮扣式钢管脚手架计算满足要求！", True, True, True)
        End If

        ' PowerBmp is released here, so this instance cannot insert pictures on a second call. Use
        ' a new Jsj_LunKou for each report.
        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' Writes the report heading, then the version title from strTestVersionBookTitle in green. The
    ''' closing SetDefault returns the style, so the first parameter section does not inherit the
    ''' green colour.
    ''' </summary>
    Private Sub JSS_Title()
        Dim frmMytext As MyRechTxt2

        frmMytext = frmTestMyControl.MyRechTxt1

        WriteT1("建筑施工轮扣式钢管脚手架计算书", False)

        ' The colour is switched before WriteS_U_D, so only the version title line is green and
        ' not the main heading above it.
        SetGreen_Color(False)

        WriteS_U_D(strTestVersionBookTitle, True, False)


        SetDefault(False)

        frmMytext = Nothing

    End Sub

    ''' <summary>
    ''' The sections run in the same order their fields are stored. Reordering any call shifts every
    ''' value read after it.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)

        Dim strCalFile As String
        Dim nFileNum As Integer
        Dim frmMytext As MyRechTxt2

        ' The data file must hold fields in exactly the order the sections below read them with
        ' Input. Each section first consumes one label field. A missing or extra field anywhere
        ' shifts every later value into the wrong variable, and the report then prints those wrong
        ' numbers.
        strCalFile = strWork + "CAL_XXXX.DAT"

        ' FreeFile returns a file number that is not open at that moment, so this report cannot
        ' collide with another open file. The same number is passed to every section and released
        ' by the FileClose at the end.
        nFileNum = FreeFile()
        ' The file is opened for sequential input. Each Input call reads the next comma- or
        ' line-separated field and converts it to the type of the target variable. If the file
        ' does not exist, FileOpen throws and no section runs.
        FileOpen(nFileNum, strCalFile, OpenMode.Input)

        ' frmMytext is only a shortcut used to write the numbered section headings. The sections
        ' themselves write to frmTestMyControl.MyRechTxt1 directly.
        frmMytext = frmTestMyControl.MyRechTxt1

        ' WriteBasicValue must come first. It sets gfDeadL_XiShu, gfLiveL_XiShu, fSteelT_Strength
        ' and NumBigPole, which later sections print or use, and it consumes the parameter block
        ' at the head of the file.
        WriteBasicValue(nFileNum, strPath)

        ' Every heading takes the same three steps: switch to the heading style, write the
        ' numbered title as its own line, then restore the default style so the section body is
        ' not written in heading style.
        SetHead_2(False)
        frmMytext.InsertLineString("一、横向水平杆的计算:", False)
        SetDefault(False)

        ' The transverse bar comes first in both the file and the report, ahead of the
        ' intermediate and longitudinal bars. The longitudinal section later prints point loads
        ' taken from the intermediate bar ends.
        CalSmallPole2(nFileNum, strPath) '一、横向水平杆的计算

        SetHead_2(False)
        frmMytext.InsertLineString("二、跨间水平杆的计算:", False)
        SetDefault(False)
        ' CalSmallPoleKuan reads the same field pattern as CalSmallPole2, so the data file holds
        ' two back-to-back blocks of the same shape here.
        CalSmallPoleKuan(nFileNum, strPath)

        SetHead_2(False)
        frmMytext.InsertLineString("三、纵向水平杆的计算:", False)
        SetDefault(False)
        ' The longitudinal bar block is longer than the two before it. Besides the load and stress
        ' fields, it has a uniform-load and a point-load deflection, each with its own inputs.
        CalBigPole2(nFileNum, strPath)

        SetHead_2(False)
        frmMytext.InsertLineString("四、轮扣节点连接盘抗剪承载力的计算:", False)
        SetDefault(False)
        ' The disc shear check reads its own count and load fields from the file. It does not
        ' reuse any variable filled by the bar sections.
        WriteKouJian_FF(nFileNum, strPath)

        SetHead_2(False)
        frmMytext.InsertLineString("五、脚手架荷载标准值:", False)
        SetDefault(False)
        ' WriteLoad must run before WriteBaseForce in the same call. It stores the standard loads
        ' in NGk and NQk, which the foundation check adds and divides by the footing area.
        WriteLoad(nFileNum, strPath)

        SetHead_2(False)
        frmMytext.InsertLineString("六、立杆的稳定性计算:", False)
        SetDefault(False)
        ' When the account check returns True, pole stability, maximum height, wall ties and
        ' foundation bearing are neither read nor printed. The file is still closed below, and the
        ' closing summary depends only on the sections that did run.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
            '云试用算完第3张页面，就不往下算了
        Else
            ' Stability, height, ties and foundation run in this order only on this path. Their
            ' fields sit after the load block in the file and stay unread when the path is
            ' skipped.
            WritePoleStability(nFileNum, strPath)

            SetHead_2(False)
            frmMytext.InsertLineString("七、最大搭设高度的计算:", False)
            SetDefault(False)
            WriteMaxHigh(nFileNum, strPath)

            SetHead_2(False)
            frmMytext.InsertLineString("八、连墙件的计算:", False)
            SetDefault(False)
            ' WriteLianWall picks its clamp diagram from NumBigPole, which WriteBasicValue stored
            ' earlier in this same call.
            WriteLianWall(nFileNum, strPath)

            SetHead_2(False)
            frmMytext.InsertLineString("九、立杆的地基承载力计算:", False)
            SetDefault(False)
            WriteBaseForce(nFileNum, strPath)
            ' Only this local reference is cleared here. The text control it pointed to is left as
            ' it is.
            frmMytext = Nothing
        End If

        ' The file is closed on both paths of the account check. Any later section must be read
        ' before this line.
        FileClose(nFileNum)

    End Sub

    ''' <summary>
    ''' Prints the list of standards, two overview pictures and every input parameter, reading them
    ''' in file order. Besides writing text, it sets the two load factors used by later sections and
    ''' keeps the extra-bar count for the tie section.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim cFileStr As String
        Dim fZJK_Str As Single
        Dim fSteelT_Ea As Single, fZJK_Conc As Single, fcStr_WoodGQ As Single
        Dim fSteelT_Fangzheng As Single, fSteelAngle As Single
        Dim nMarkGBC As Integer
        Dim fLongTongLen As Single
        Dim fTemp1 As Single, fTemp2 As Single
        Dim nMark_GuanXiaoYar As Integer, nMark_jiplank As Integer, nMark_plank As Integer
        Dim fSteelbarArea As Single, fSteelbarArea_Sum As Single, nbiHuo As Integer

        cFileStr = ""
        ' The first field of the file is a label. It is read into cFileStr and discarded, and
        ' cFileStr is later reused to hold the tube-type text.
        Input(nFileNum, cFileStr)
        ' The bar verdict messages print fSteelT_Strength. WriteBasicValue must therefore run
        ' before the bar sections.
        Input(nFileNum, fSteelT_Str300)  '立杆钢管强度
        Input(nFileNum, fSteelT_Strength)  '钢管强度

        '新的规范
        nMark_GuiFan = 0
        ' nMark_GuiFan is set to 0 on the line above, so the Else branch is the one taken here.
        ' The dead and live factors become 1.2 and 1.4, and every later design-load line prints
        ' those two numbers.
        If nMark_GuiFan = 2 Then
            gfDeadL_XiShu = 1.3 '永久荷载系数 
            gfLiveL_XiShu = 1.5 '可变荷载系数
        Else
            gfDeadL_XiShu = 1.2 '永久荷载系数
            gfLiveL_XiShu = 1.4 '可变荷载系数
        End If

        With frmTestMyControl.MyRechTxt1


            SetHead_2(False)
            .InsertLineString("依据规范:", False)

            SetDefault(False)
            ' The list of standards is fixed text and depends on nothing in the data file, so it
            ' is printed before the first parameter is read.
            .InsertLineString("《建筑施工轮扣式钢管支架安全技术规程》", False)
            .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)

            SetHead_2(False)
            .InsertLineString("计算参数:", False)

            SetDefault(False)

            ' WriteSpace(32) is written before each overview picture, so both figures start at the
            ' same offset.
            WriteSpace(32, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\2016.12.lun.J.bmp", 100, 100, True, False)


            SetDefault(False)
            ' SetDefault after each picture puts the text style back before the caption line under
            ' it.
            .InsertLineString("                  图  轮扣式脚手架示意图", False)

            WriteSpace(32, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\2016.12.lun.J2.bmp", 100, 100, True, False)


            SetDefault(False)
            .InsertLineString("                  图  轮扣式脚手架正立面简图", False)

            ' The 205 N/mm² figures are fixed text. Only the reduction factor comes from the file.
            Input(nFileNum, fTemp1)  '钢管强度折减系数
            .InsertString("轮扣式脚手架立杆钢管强度为205N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，水平杆钢管强度为205.0 N/mm", False)
            WriteUpNote("2", False)
            ' The "###0.00" format always shows two decimals, so a factor of 1 prints as 1.00 and
            ' 0.9 prints as 0.90.
            .InsertString("，钢管强度折减系数取" + Format(fTemp1, "###0.00") + "。", False)
            .InsertLineString("", False)

            ' The scaffold type is fixed as double-row in this text. No field in the file selects
            ' it.
            .InsertString("双排脚手架", False)

            Input(nFileNum, fLongTongLen)  '轮扣式脚手架搭设高度
            ' The height is shown with one decimal place, so a height of 24 prints as 24.0.
            .InsertString("搭设高度" + Format(fLongTongLen, "###0.0") + "米，", False)

            ' These two values are read only to keep alignment and are not printed.
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            ' This line break ends the first parameter line after the height. The spacing values
            ' then start on a new line.
            .InsertLineString("", False)

            ' Four geometry values follow in this fixed file order: longitudinal spacing,
            ' transverse spacing, gap to the structure, step. They share fTemp1 because each is
            ' printed before the next is read.
            Input(nFileNum, fTemp1)  '立杆的纵距
            .InsertString("立杆的纵距" + Format(fTemp1, "###0.00") + "米，", False)

            Input(nFileNum, fTemp1)  '立杆的横距
            .InsertString("立杆的横距" + Format(fTemp1, "###0.00") + "米，", False)

            Input(nFileNum, fTemp1)  '内排架距离结构
            .InsertString("内排架距离结构" + Format(fTemp1, "###0.00") + "米，", False)

            Input(nFileNum, fTemp1)  '脚手架步距
            .InsertLineString("脚手架步距" + Format(fTemp1, "###0.00") + "米。", False)

            ' Four tube-type codes follow. GetSteelTubeTypeLK gets 0 as its second argument for
            ' the pole and 1 for each of the three horizontal bar kinds. Its returned text is
            ' printed between the label and the semicolon.
            Input(nFileNum, nMarkGBC)  '立杆钢管类型
            cFileStr = yFunc.GetSteelTubeTypeLK(nMarkGBC, 0)
            .InsertLineString("立杆钢管类型选择：" + cFileStr + ";", False)

            Input(nFileNum, nMarkGBC)  '横向水平杆钢管类型
            cFileStr = yFunc.GetSteelTubeTypeLK(nMarkGBC, 1)
            .InsertLineString("横向水平杆钢管类型选择：" + cFileStr + ";", False)

            Input(nFileNum, nMarkGBC)  '纵向水平杆钢管类型
            cFileStr = yFunc.GetSteelTubeTypeLK(nMarkGBC, 1)
            .InsertLineString("纵向水平杆钢管类型选择：" + cFileStr + ";", False)

            Input(nFileNum, nMarkGBC)  '横向跨间水平杆钢管类型
            cFileStr = yFunc.GetSteelTubeTypeLK(nMarkGBC, 1)
            .InsertLineString("横向跨间水平杆钢管类型选择：" + cFileStr + ";", False)

            ' nMarkGBC is reused here for the tie layout code, after all four tube codes above
            ' have been printed.
            Input(nFileNum, nMarkGBC)
            ' Only codes 0 to 3 print a tie layout. Any other value prints nothing and goes
            ' straight to the spacings.
            If nMarkGBC = 0 Then
                .InsertString("连墙件采用2步2跨，", False)
            ElseIf nMarkGBC = 1 Then
                .InsertString("连墙件采用2步3跨，", False)
            ElseIf nMarkGBC = 2 Then
                .InsertString("连墙件采用3步3跨，", False)
            ElseIf nMarkGBC = 3 Then
                .InsertString("连墙件采用4步3跨，", False)
            End If

            ' Both tie spacings are printed for every layout code, including codes that printed no
            ' layout text, so the two fields are always read.
            Input(nFileNum, fTemp1)  '连墙件竖向
            .InsertString("竖向间距" + Format(fTemp1, "###0.00") + "米，", False)

            Input(nFileNum, fTemp1)  '连墙件水平
            .InsertLineString("水平间距" + Format(fTemp1, "###0.00") + "米。", False)



            ' The live load and the number of working layers are read together before printing.
            ' nMark_plank holds the layer count only briefly; the plank material code overwrites
            ' it two reads later.
            Input(nFileNum, fTemp1)  ' 施工活荷载
            Input(nFileNum, nMark_plank)

            .InsertString("施工活荷载为" + Format(fTemp1, "###0.0") + "kN/m", False)
            WriteUpNote("2", False)
            ' The "#" format prints nothing for zero, so a zero layer count leaves the number
            ' blank. "###0" elsewhere prints 0.
            .InsertLineString("，同时考虑" + Format(nMark_plank, "#") + "层施工。", False)

            ' Three fields are read in this order: plank material code, plank load per square
            ' metre, plank layer count. nbiHuo holds the layer count here and is reused later for
            ' the extra-bar count.
            Input(nFileNum, nMark_plank)
            Input(nFileNum, fTemp1)
            Input(nFileNum, nbiHuo)
            ' Codes 0 to 2 name a material. Any other value is reported as the last material.
            If nMark_plank = 0 Then
                .InsertString("脚手板采用冲压钢板，", False)
            ElseIf nMark_plank = 1 Then
                .InsertString("脚手板采用竹串片，", False)
            ElseIf nMark_plank = 2 Then
                .InsertString("脚手板采用木板，", False)
            Else
                .InsertString("脚手板采用竹笆片，", False)
            End If

            .InsertString("荷载为" + Format(fTemp1, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)
            ' The plank layer count also uses the "#" format, so a zero layer count prints an
            ' empty number before "层计算".
            .InsertLineString("，按照铺设" + Format(nbiHuo, "#") + "层计算。", False)

            ' Railing block, read in order: material code, railing load, safety-net load. The
            ' material code maps to names in the same four ways as the plank code, with any value
            ' above 2 reported as the last material.
            Input(nFileNum, nMark_plank)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
            If nMark_plank = 0 Then
                .InsertString("栏杆采用冲压钢板，", False)
            ElseIf nMark_plank = 1 Then
                .InsertString("栏杆采用竹串片，", False)
            ElseIf nMark_plank = 2 Then
                .InsertString("栏杆采用木板，", False)
            Else
                .InsertString("栏杆采用竹笆片，", False)
            End If

            .InsertString("荷载为" + Format(fTemp1, "###0.00") + "kN/m", False)
            ' The safety-net load is shown with four decimals, finer than the other loads. The
            ' superscript 2 written after it belongs to its kN/m unit; the railing load before it
            ' prints kN/m with no superscript.
            .InsertString("，安全网荷载取" + Format(fTemp2, "###0.0000") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("。", False)

            Input(nFileNum, nbiHuo)
            ' NumBigPole keeps the extra-bar count for WriteLianWall. Count 0 means bars only at
            ' main nodes, and 3 or more prints as three extra bars.
            NumBigPole = nbiHuo
            If nbiHuo = 0 Then
                .InsertString("脚手板下横向水平杆全部在主结点。", False)
            ElseIf nbiHuo = 1 Then
                .InsertString("脚手板下主结点跨间增加一根横向水平杆。", False)
            ElseIf nbiHuo = 2 Then
                .InsertString("脚手板下主结点跨间增加两根横向水平杆。", False)
            Else
                .InsertString("脚手板下主结点跨间增加三根横向水平杆。", False)
            End If

            .InsertLineString("", False)

            ' fZJK_Str, fZJK_Conc and fcStr_WoodGQ hold the basic wind pressure, the height factor
            ' and the shape factor in that order, as the printed labels show. The factors are
            ' printed with four decimals.
            Input(nFileNum, fZJK_Str)  '基本风压
            Input(nFileNum, fZJK_Conc)  '风荷载变化系数
            Input(nFileNum, fcStr_WoodGQ)  '体型系数
            .InsertString("基本风压" + Format(fZJK_Str, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)

            .InsertString("，高度变化系数" + Format(fZJK_Conc, "###0.0000"), False)
            .InsertLineString("，体型系数" + Format(fcStr_WoodGQ, "###0.0000") + "。", False)

            ' Foundation values in file order: characteristic bearing value (no decimals), footing
            ' area (three decimals), adjustment factor (two decimals). They are only printed here;
            ' WriteBaseForce reads its own fields for the check.
            Input(nFileNum, fSteelT_Ea)  '地基承载力特征值
            Input(nFileNum, fSteelT_Fangzheng)  '基础底面扩展面积
            Input(nFileNum, fSteelAngle)  '地基承载力调整系数
            .InsertString("地基承载力特征值" + Format(fSteelT_Ea, "###0") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，基础底面扩展面积" + Format(fSteelT_Fangzheng, "###0.000") + "m", False)
            WriteUpNote("2", False)
            .InsertLineString("，地基承载力调整系数" + Format(fSteelAngle, "###0.00") + "。", False)

            ' nMarkGBC is reused once more, now for a code that decides whether five more fields
            ' follow before the end of the parameter block.
            Input(nFileNum, nMarkGBC)
            ' These five fields are present only for tie codes 2 and 3. They are read to stay
            ' aligned and are not printed.
            If nMarkGBC = 2 Or nMarkGBC = 3 Then
                Input(nFileNum, nMark_GuanXiaoYar)
                Input(nFileNum, nMark_jiplank)
                Input(nFileNum, fSteelbarArea)
                Input(nFileNum, fSteelbarArea_Sum)
                Input(nFileNum, fLongTongLen)
            End If

            ' Example for D 48 mm and d 42 mm: I ≈ 107831 mm⁴ (10.78 cm⁴) and W ≈ 4493 mm³ (4.49
            ' cm³).
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        End With


    End Sub


    ''' <summary>
    ''' The longitudinal bar is a three-span continuous beam. It carries its own weight as a uniform
    ''' load plus the end reactions of the intermediate bars as point loads.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim cFileStr As String
        Dim fl_1 As Single, fPole_Width_af As Single, nPole_Width_af_cm As Single
        Dim fPole_Width_af_F_cm As Single
        Dim fSteelF_DeadQua As Single
        Dim fSteelPole_I As Single
        Dim nMark_QiangDu As Integer
        Dim nZhanBan_Order_live_12_F_F As Integer

        cFileStr = ""
        ' The first field of the longitudinal bar block is a label and is discarded.
        Input(nFileNum, cFileStr)
        ' The count of intermediate bars selects the diagram, the moment coefficient and the
        ' deflection coefficient, and all three must stay paired. Plank and live loads are divided
        ' by the count plus one.
        Input(nFileNum, nZhanBan_Order_live_12_F_F)

        With frmTestMyControl.MyRechTxt1

            ' The text of the method is fixed. The three-span continuous-beam model cannot be
            ' selected from the file.
            .InsertLineString("纵向水平杆按照三跨连续梁进行强度和挠度计算，", False)
            .InsertString("用跨间水平杆承插盘处的最大反力计算值，", False)
            .InsertLineString("在最不利荷载布置下计算纵向水平杆的最大弯矩和变形。", False)

            WriteT3("1.荷载值计算", False)
            ' Each load line reads its factors and its result together. The value after "=" is
            ' printed as read and is never recomputed from the factors shown.
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("跨间水平杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            ' The self-weight line prints two values and their product in kN. For example, 0.040 ×
            ' 1.500 = 0.060 kN.
            .InsertString("=" + Format(fPole_Width_af, "###0.000") + "×", False)
            .InsertString(Format(nPole_Width_af_cm, "###0.000"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN", False)

            ' The plank line reads four fields, three printed factors and then the result. The bar
            ' count plus one is printed as the divisor between them.
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fPole_Width_af_F_cm)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" + Format(fPole_Width_af, "###0.000") + "×", False)
            .InsertString(Format(nPole_Width_af_cm, "###0.000") + "×", False)
            .InsertString(Format(fPole_Width_af_F_cm, "###0.000") + "/", False)
            ' Example: with 2 intermediate bars the divisor is 3.
            .InsertString(Format(nZhanBan_Order_live_12_F_F + 1, "###0"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN", False)

            ' The live-load line has the same four-field shape and the same count+1 divisor as the
            ' plank line.
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fPole_Width_af_F_cm)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" + Format(fPole_Width_af, "###0.000") + "×", False)
            .InsertString(Format(nPole_Width_af_cm, "###0.000") + "×", False)
            .InsertString(Format(fPole_Width_af_F_cm, "###0.000") + "/", False)
            .InsertString(Format(nZhanBan_Order_live_12_F_F + 1, "###0"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN", False)

            ' For the design point load, the three standard values just printed are read again as
            ' fields, each shown with its factor, followed by the design result.
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fPole_Width_af_F_cm)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("P", False)

            ' gfDeadL_XiShu multiplies both permanent terms and gfLiveL_XiShu the live term. Both
            ' values come from WriteBasicValue, which must have run first.
            .InsertString("=(" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fPole_Width_af, "###0.000") + "+", False)
            .InsertString("" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(nPole_Width_af_cm, "###0.000") + "+", False)
            .InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fPole_Width_af_F_cm, "###0.000"), False)
            ' Each intermediate bar spans simply between two longitudinal bars, so each end takes
            ' half. Example: (1.2 × 0.050 + 1.2 × 0.350 + 1.4 × 1.500) / 2 = 1.290 kN.
            .InsertLineString(")/2=" + Format(fSteelF_DeadQua, "###0.000") + "kN", False)

            ' The beam diagram follows the bar count: 1 uses CAL_7_A, 2 uses CAL_2_A, 3 uses
            ' CAL_2_B, and any other count, including 0, falls back to CAL_7_A.
            WriteSpace(16, False)
            If nZhanBan_Order_live_12_F_F = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_A.BMP", 100, 100, True, False)
            ElseIf nZhanBan_Order_live_12_F_F = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_A.BMP", 100, 100, True, False)
            ElseIf nZhanBan_Order_live_12_F_F = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_B.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_A.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("纵向水平杆计算简图", False)




            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
            .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
            WriteSpace(16, False)
            ' The uniform-load moment formula picture is the same for every bar count. Only the
            ' point-load picture below changes with the count.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_4_1.BMP", 100, 100, True, False)

            SetDefault(False)
            .InsertLineString("集中荷载最大弯矩计算公式如下:", False)
            WriteSpace(16, False)
            ' The point-load moment picture has no fallback. A count outside 1 to 3 inserts no
            ' picture here, unlike the beam diagram above.
            If nZhanBan_Order_live_12_F_F = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_5.BMP", 100, 100, True, False)
            ElseIf nZhanBan_Order_live_12_F_F = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_5.BMP", 100, 100, True, False)
            ElseIf nZhanBan_Order_live_12_F_F = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_7.BMP", 100, 100, True, False)
            End If
            SetDefault(False)

            ' Moment fields, in read order: uniform self-weight load, span, design point load,
            ' total moment.
            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fPole_Width_af_F_cm)
            Input(nFileNum, fSteelF_DeadQua)
            ' The printed moment is 0.08 × γG × q × l² plus a coefficient × P × l. Example with
            ' count 2: 0.08 × 1.2 × 0.040 × 1.500² + 0.267 × 1.290 × 1.500 ≈ 0.0086 + 0.5166 =
            ' 0.525 kN·m.
            .InsertString("    M=0.08×(" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fl_1, "###0.000") + ")×", False)
            .InsertString(Format(fPole_Width_af, "###0.000"), False)
            WriteUpNote("2", False)

            ' The coefficient is chosen by the same count as the pictures, so a change to 0.175,
            ' 0.267 or 0.417 must match its picture. A count outside 1 to 3 prints no point-load
            ' coefficient.
            If nZhanBan_Order_live_12_F_F = 1 Then
                .InsertString("+0.175×" + Format(fPole_Width_af_F_cm, "###0.000") + "×", False)
            ElseIf nZhanBan_Order_live_12_F_F = 2 Then
                .InsertString("+0.267×" + Format(fPole_Width_af_F_cm, "###0.000") + "×", False)
            ElseIf nZhanBan_Order_live_12_F_F = 3 Then
                .InsertString("+0.417×" + Format(fPole_Width_af_F_cm, "###0.000") + "×", False)
            End If

            .InsertString(Format(fPole_Width_af, "###0.000"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN.m", False)

            ' Stress fields, in read order: moment in kN·m, section modulus W in mm³, stress.
            ' Example: 0.525 × 10⁶ / 4493 ≈ 116.8 N/mm².
            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fSteelF_DeadQua)
            ' M is converted from kN·m to N·mm (× 10⁶) and divided by W in mm³.
            .InsertString("σ=" + Format(fl_1, "###0.000") + "×10", False)
            WriteUpNote("6", False)

            .InsertString("/" + Format(fPole_Width_af, "###0.0"), False)
            .InsertString("=" + Format(fSteelF_DeadQua, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' Flag 1 passes. Any other value, including an unexpected code, fails and clears
            ' gblnOpt. fSteelT_Strength only labels the message.
            Input(nFileNum, nMark_QiangDu) '横杆的强度大小
            If nMark_QiangDu = 1 Then
                ' Pass or fail, the message always names fSteelT_Strength as the limit, whatever
                ' stress was printed above it.
                WriteW("纵向水平杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            SetDefault(False) '如果不缺省话，后面生成的文字将是红色的

            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
            .InsertLineString("均布荷载最大挠度计算公式如下:", False)
            WriteSpace(4, False)
            ' The deflection pictures split the same way as the moment pictures: one shared
            ' uniform-load picture and one count-specific point-load picture.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_4_2.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("集中荷载最大挠度计算公式如下:", False)
            WriteSpace(4, False)

            ' As with the moment pictures, only counts 1 to 3 insert a point-load deflection
            ' picture.
            If nZhanBan_Order_live_12_F_F = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_6.BMP", 100, 100, True, False)
            ElseIf nZhanBan_Order_live_12_F_F = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_6.BMP", 100, 100, True, False)
            ElseIf nZhanBan_Order_live_12_F_F = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_8.BMP", 100, 100, True, False)
            End If
            SetDefault(False)

            ' Uniform-load deflection fields, in read order: load, span, E in units of 10⁵, moment
            ' of inertia I, deflection V1.
            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fPole_Width_af_F_cm)
            Input(nFileNum, fSteelPole_I)
            Input(nFileNum, fSteelF_DeadQua)

            .InsertLineString("纵向水平杆自重均布荷载引起的最大挠度", False)
            .InsertString("    V", False)
            WriteDownNote("1", False)
            ' V1 = 0.677 q l⁴ / (100 E I). Example with q 0.040 N/mm, l 1500 mm, E 2.06 × 10⁵ and
            ' I 107800 mm⁴: 0.677 × 0.040 × 1500⁴ / (100 × 2.06 × 10⁵ × 107800) ≈ 0.06 mm.
            .InsertString("=0.677×" + Format(fl_1, "###0.000") + "×", False)
            .InsertString(Format(fPole_Width_af, "###0.00"), False)
            WriteUpNote("4", False)

            .InsertString("/(100×" + Format(fPole_Width_af_F_cm, "###0.000") + "×10", False)
            WriteUpNote("5", False)

            .InsertString("×" + Format(fSteelPole_I, "###0.000") + ")", False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.00") + "mm", False)


            ' The standard point load is half the sum of the three standard loads, because each
            ' bar end takes half.
            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fPole_Width_af_F_cm)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("集中荷载标准值", False)
            .InsertString(" P", False)
            .InsertString("=(" + Format(fl_1, "###0.000") + "+", False)
            .InsertString(Format(fPole_Width_af, "###0.000") + "+", False)
            .InsertString(Format(fPole_Width_af_F_cm, "###0.000"), False)
            .InsertLineString(")/2=" + Format(fSteelF_DeadQua, "###0.000") + "kN", False)

            ' Point-load deflection fields, in read order: standard point load, span, E, I,
            ' deflection V2.
            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fPole_Width_af_F_cm)
            Input(nFileNum, fSteelPole_I)
            Input(nFileNum, fSteelF_DeadQua)

            .InsertString("集中荷载标准值最不利分配引起的最大挠度", False)
            .InsertLineString("", False)
            .InsertString("    V", False)
            WriteDownNote("2", False)

            ' The coefficients 1.146, 1.883 and 3.029 pair with counts 1, 2 and 3. Example for
            ' count 2 with P 1000 N and l 1500 mm: 1.883 × 1000 × 1500³ / (100 × 2.06 × 10⁵ ×
            ' 107800) ≈ 2.86 mm. Other counts print no coefficient.
            If nZhanBan_Order_live_12_F_F = 1 Then
                .InsertString("=1.146×" + Format(fl_1, "###0.000") + "×", False)
            ElseIf nZhanBan_Order_live_12_F_F = 2 Then
                .InsertString("=1.883×" + Format(fl_1, "###0.000") + "×", False)
            ElseIf nZhanBan_Order_live_12_F_F = 3 Then
                .InsertString("=3.029×" + Format(fl_1, "###0.000") + "×", False)
            End If

            .InsertString(Format(fPole_Width_af, "###0.00"), False)
            WriteUpNote("3", False)
            .InsertString("/(100×" + Format(fPole_Width_af_F_cm, "###0.000") + "×10", False)
            WriteUpNote("5", False)

            .InsertString("×" + Format(fSteelPole_I, "###0.000") + ")", False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.00") + "mm", False)

            ' Three fields are read, but only the third, the total deflection, is printed. The
            ' first two are consumed without being printed.
            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertLineString("最大挠度和", False)
            .InsertString("    V=V", False)
            WriteDownNote("1", False)
            .InsertString("+V", False)
            WriteDownNote("2", False)
            ' The sum printed here is the value read from the file, not V1 + V2 added here. For
            ' example, 0.06 + 2.86 gives 2.92 mm only if the file holds it.
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "mm", False)

            ' The limit is the smaller of span/150 and 10 mm. Example: a 1500 mm span gives 10.0
            ' mm, so 10 mm governs; the flag decides.
            Input(nFileNum, fl_1)
            Input(nFileNum, nMark_QiangDu)
            If nMark_QiangDu = 1 Then
                ' The limit text prints the span from the file followed by "/150". The division is
                ' not done here; the flag read just before decides.
                WriteW("纵向水平杆的最大挠度小于" + Format(fl_1, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的最大挠度大于" + Format(fl_1, "###0.0") + "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)

        End With

    End Sub

    ''' <summary>
    ''' The transverse bar is checked as a simple beam under uniform load. The bar count read first
    ''' divides plank and live loads by the count plus one.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim cFileStr As String
        Dim fl_1 As Single, fPole_Width_af As Single, nPole_Width_af_cm As Single
        Dim fPole_Width_af_F As Single
        Dim fSteelF_DeadQua1 As Single, fSteelF_DeadQua As Single
        Dim fSteelPole_I As Single
        Dim nMark_QiangDu As Integer
        Dim nZhanBan_Order_live_12_F_F As Integer

        cFileStr = ""
        ' The first field of the transverse bar block is a label and is discarded.
        Input(nFileNum, cFileStr)
        ' The extra-bar count only sets the count+1 divisor printed for the plank and live loads.
        ' Unlike in the longitudinal bar section, it chooses no picture here.
        Input(nFileNum, nZhanBan_Order_live_12_F_F)

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)

            WriteT3("1.均布荷载值计算", False)
            ' The self weight per metre is one field printed as it is. It is not divided by the
            ' bar count, unlike the plank and live loads.
            Input(nFileNum, fSteelF_DeadQua1)
            .InsertString("横向水平杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" + Format(fSteelF_DeadQua1, "###0.000") + "kN/m", False)

            ' The plank line reads two printed factors and then the result. Only the divisor
            ' between them comes from the count read at the top.
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" + Format(fPole_Width_af, "###0.000") + "×", False)
            .InsertString(Format(nPole_Width_af_cm, "###0.000") + "/", False)
            ' Example: 0.350 × 1.500 / (2 + 1) = 0.175 kN/m.
            .InsertString(Format(nZhanBan_Order_live_12_F_F + 1, "###0"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN/m", False)

            ' The live-load line has the same shape as the plank line: two factors, the count+1
            ' divisor, then the result read from the file.
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" + Format(fPole_Width_af, "###0.000") + "×", False)
            .InsertString(Format(nPole_Width_af_cm, "###0.000") + "/", False)
            .InsertString(Format(nZhanBan_Order_live_12_F_F + 1, "###0"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN/m", False)

            ' The design load reads the three standard loads again as fields, then the factored
            ' sum, all printed with the factors set in WriteBasicValue.
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fPole_Width_af_F)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)

            ' Example: 1.2 × 0.040 + 1.2 × 0.175 + 1.4 × 1.000 = 1.658 kN/m.
            .InsertString("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fPole_Width_af, "###0.000") + "+", False)
            .InsertString("" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(nPole_Width_af_cm, "###0.000") + "+", False)
            .InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fPole_Width_af_F, "###0.000"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN/m", False)
            WriteSpace(16, False)
            ' The simple-beam diagram CAL_1_A is fixed for this bar, whatever the count.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_A.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("横向水平杆计算简图", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Moment fields, in read order: span, design load, moment. The two inputs are printed
            ' in front of the "/8" divisor.
            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fSteelF_DeadQua)
            ' Example: 1.050 × 1.658² / 8 ≈ 0.361 kN·m, as printed with l first and q squared. The
            ' value after "=" comes from the file.
            .InsertString("    M=" + Format(fl_1, "###0.000") + "×", False)
            .InsertString(Format(fPole_Width_af, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN.m", False)

            ' Stress fields, in read order: moment, section modulus W in mm³, stress. The moment
            ' is printed with a literal ×10⁶.
            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fSteelF_DeadQua)

            ' Example: 0.228 kN·m gives 228000 / 4493 ≈ 50.9 N/mm².
            .InsertString("    σ=" + Format(fl_1, "###0.000") + "×10", False)
            WriteUpNote("6", False)

            .InsertString("/" + Format(fPole_Width_af, "###0.0"), False)
            .InsertString("=" + Format(fSteelF_DeadQua, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' Flag 1 passes. Anything else fails and clears gblnOpt.
            Input(nFileNum, nMark_QiangDu) '横杆的强度大小
            If nMark_QiangDu = 1 Then
                ' As in the longitudinal bar check, the message prints fSteelT_Strength as the
                ' limit and the flag alone decides the outcome.
                WriteW("横向水平杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("横向水平杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' The standard load for deflection is the self weight, plank and live values without
            ' factors, then their sum. Example: 0.040 + 0.175 + 1.000 = 1.215 kN/m.
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fPole_Width_af_F)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            .InsertString("=" + Format(fPole_Width_af, "###0.000") + "+", False)
            .InsertString(Format(nPole_Width_af_cm, "###0.000") + "+", False)
            .InsertString(Format(fPole_Width_af_F, "###0.000"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN/m", False)

            ' Deflection fields, in read order: span, standard load, E in units of 10⁵, I,
            ' deflection.
            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fPole_Width_af_F)
            Input(nFileNum, fSteelPole_I)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            ' Example: 5 × 2.0 N/mm × 1050⁴ / (384 × 2.06 × 10⁵ × 107800) ≈ 1.43 mm.
            .InsertString("    V=5.0×", False)
            .InsertString(Format(fl_1, "###0.000") + "×", False)
            .InsertString(Format(fPole_Width_af, "###0.0"), False)
            WriteUpNote("4", False)

            ' E is printed with two decimals, then a literal "×10" and a superscript 5, so 2.06
            ' stands for 2.06 × 10⁵ N/mm².
            .InsertString("/(384×" + Format(fPole_Width_af_F, "###0.00") + "×10", False)
            WriteUpNote("5", False)

            .InsertString("×" + Format(fSteelPole_I, "###0.0") + ")", False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "mm", False)

            ' Example limit: a 1050 mm span gives 7.0 mm, below 10 mm, so span/150 governs.
            Input(nFileNum, fl_1)
            Input(nFileNum, nMark_QiangDu)
            If nMark_QiangDu = 1 Then
                ' The message prints the span from the file and the fixed text "/150与10mm". The
                ' pass flag read just before decides.
                WriteW("横向水平杆的最大挠度小于" + Format(fl_1, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("横向水平杆的最大挠度大于" + Format(fl_1, "###0.0") + "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)

        End With
    End Sub

    ''' <summary>
    ''' This reads the same field sequence as CalSmallPole2. Any layout change must be made in both
    ''' methods and in the data file.
    ''' </summary>
    Private Sub CalSmallPoleKuan(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim cFileStr As String
        Dim fl_1 As Single, fPole_Width_af As Single, nPole_Width_af_cm As Single
        Dim fPole_Width_af_F As Single
        Dim fSteelF_DeadQua1 As Single, fSteelF_DeadQua As Single
        Dim fSteelPole_I As Single
        Dim nMark_QiangDu As Integer
        Dim nZhanBan_Order_live_12_F_F As Integer

        cFileStr = ""
        ' The first field of the intermediate bar block is a label and is discarded.
        Input(nFileNum, cFileStr)
        ' As in CalSmallPole2, this count only sets the count+1 divisor of the plank and live
        ' loads.
        Input(nFileNum, nZhanBan_Order_live_12_F_F)

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("跨间水平杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("按照脚手板和活荷载作为均布荷载计算跨间水平杆的最大弯矩和变形。", False)

            WriteT3("1.均布荷载值计算", False)
            ' The field shape from here matches CalSmallPole2, starting with the self weight per
            ' metre. Only the bar name in the printed text differs.
            Input(nFileNum, fSteelF_DeadQua1)
            .InsertString("跨间水平杆的自重标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertLineString("=" + Format(fSteelF_DeadQua1, "###0.000") + "kN/m", False)

            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" + Format(fPole_Width_af, "###0.000") + "×", False)
            .InsertString(Format(nPole_Width_af_cm, "###0.000") + "/", False)
            ' Example divisor: with one intermediate bar, the plank and live loads print "/2".
            .InsertString(Format(nZhanBan_Order_live_12_F_F + 1, "###0"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN/m", False)

            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" + Format(fPole_Width_af, "###0.000") + "×", False)
            .InsertString(Format(nPole_Width_af_cm, "###0.000") + "/", False)
            .InsertString(Format(nZhanBan_Order_live_12_F_F + 1, "###0"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN/m", False)

            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fPole_Width_af_F)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)

            ' The design load uses the same factors as the transverse bar, so any change to
            ' gfDeadL_XiShu or gfLiveL_XiShu shows in both sections at once.
            .InsertString("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fPole_Width_af, "###0.000") + "+", False)
            .InsertString("" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(nPole_Width_af_cm, "###0.000") + "+", False)
            .InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fPole_Width_af_F, "###0.000"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN/m", False)
            WriteSpace(16, False)
            ' This section uses the same diagram and formula pictures as the transverse bar
            ' section.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_A.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("跨间水平杆计算简图", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Moment fields, in read order: span, design load, moment, printed in the same ql²/8
            ' layout as the transverse bar.
            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("    M=" + Format(fl_1, "###0.000") + "×", False)
            .InsertString(Format(fPole_Width_af, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN.m", False)

            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fSteelF_DeadQua)

            .InsertString("    σ=" + Format(fl_1, "###0.000") + "×10", False)
            WriteUpNote("6", False)

            .InsertString("/" + Format(fPole_Width_af, "###0.0"), False)
            .InsertString("=" + Format(fSteelF_DeadQua, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' Flag 1 passes. Any other value fails and clears gblnOpt, with fSteelT_Strength only
            ' labelling the message.
            Input(nFileNum, nMark_QiangDu) '横杆的强度大小
            If nMark_QiangDu = 1 Then
                WriteW("跨间水平杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("跨间水平杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' The standard load is read as three parts and a sum, none of them factored, as in the
            ' transverse bar section.
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, nPole_Width_af_cm)
            Input(nFileNum, fPole_Width_af_F)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            .InsertString("=" + Format(fPole_Width_af, "###0.000") + "+", False)
            .InsertString(Format(nPole_Width_af_cm, "###0.000") + "+", False)
            .InsertString(Format(fPole_Width_af_F, "###0.000"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN/m", False)

            ' Deflection fields, in read order: span, standard load, E in units of 10⁵, I,
            ' deflection.
            Input(nFileNum, fl_1)
            Input(nFileNum, fPole_Width_af)
            Input(nFileNum, fPole_Width_af_F)
            Input(nFileNum, fSteelPole_I)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString(Format(fl_1, "###0.000") + "×", False)
            .InsertString(Format(fPole_Width_af, "###0.0"), False)
            WriteUpNote("4", False)

            .InsertString("/(384×" + Format(fPole_Width_af_F, "###0.00") + "×10", False)
            WriteUpNote("5", False)

            .InsertString("×" + Format(fSteelPole_I, "###0.0") + ")", False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "mm", False)

            ' The span and the pass flag are read last. The message prints span/150 and 10 mm as
            ' text only.
            Input(nFileNum, fl_1)
            Input(nFileNum, nMark_QiangDu)
            If nMark_QiangDu = 1 Then
                WriteW("跨间水平杆的最大挠度小于" + Format(fl_1, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("跨间水平杆的最大挠度大于" + Format(fl_1, "###0.0") + "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)

        End With
    End Sub

    ''' <summary>
    ''' The 40.0 kN disc capacity is fixed text. The verdict comes only from the flag read at the
    ''' end.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim cFileStr As String
        Dim fSteelPole_Width_af1 As Single, fSteelPole_Width_af As Single, fSteelF_QuanF As Single, fSteelF_DeadQua As Single
        Dim nZhanBan_Order_live_12_F_F As Integer, nMark_FF As Integer

        cFileStr = ""
        ' The first field of the disc shear block is a label and is discarded.
        Input(nFileNum, cFileStr)
        ' The bar count divides the plank and live loads by count+1, as in the bar sections.
        Input(nFileNum, nZhanBan_Order_live_12_F_F)

        With frmTestMyControl.MyRechTxt1

            ' The check F_R ≤ Q_b is fixed text. F_R and Q_b appear only as symbols and are never
            ' compared here.
            .InsertLineString("纵向或横向水平杆与立杆连接时，轮扣节点连接盘的抗剪承载力按照下式计算:", False)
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
            .InsertLineString(" —— 作用在轮扣节点处连接盘上的竖向力设计值；", False)

            WriteT3("荷载值计算", False)
            ' The bar self-weight line prints two factors and their product in kN. Example: 0.040
            ' × 1.500 = 0.060 kN.
            Input(nFileNum, fSteelPole_Width_af1)
            Input(nFileNum, fSteelPole_Width_af)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("横杆的自重标准值    ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertString("=" + Format(fSteelPole_Width_af1, "###0.000") + "×", False)
            .InsertString(Format(fSteelPole_Width_af, "###0.000"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN", False)

            ' The plank line prints three factors, the count+1 divisor and the result. Example:
            ' 0.350 × 1.500 × 1.000 / 3 = 0.175 kN.
            Input(nFileNum, fSteelPole_Width_af1)
            Input(nFileNum, fSteelPole_Width_af)
            Input(nFileNum, fSteelF_QuanF)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" + Format(fSteelPole_Width_af1, "###0.000") + "×", False)
            .InsertString(Format(fSteelPole_Width_af, "###0.000") + "×", False)
            .InsertString(Format(fSteelF_QuanF, "###0.000") + "/", False)
            .InsertString(Format(nZhanBan_Order_live_12_F_F + 1, "###0"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN", False)

            ' The live-load line has the same shape. Example: 3.000 × 1.500 × 1.050 / 3 = 1.575
            ' kN.
            Input(nFileNum, fSteelPole_Width_af1)
            Input(nFileNum, fSteelPole_Width_af)
            Input(nFileNum, fSteelF_QuanF)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" + Format(fSteelPole_Width_af1, "###0.000") + "×", False)
            .InsertString(Format(fSteelPole_Width_af, "###0.000") + "×", False)
            .InsertString(Format(fSteelF_QuanF, "###0.000") + "/", False)
            .InsertString(Format(nZhanBan_Order_live_12_F_F + 1, "###0"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN", False)


            ' Design fields, in read order: bar weight, plank load, live load, design result. The
            ' first two are shown with the dead factor and the third with the live factor.
            Input(nFileNum, fSteelPole_Width_af1)
            Input(nFileNum, fSteelPole_Width_af)
            Input(nFileNum, fSteelF_QuanF)
            Input(nFileNum, fSteelF_DeadQua)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("R", False)

            ' Example: 1.2 × 0.060 + 1.2 × 0.175 + 1.4 × 1.575 = 2.487 kN.
            .InsertString("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fSteelPole_Width_af1, "###0.000") + "+", False)
            .InsertString("" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fSteelPole_Width_af, "###0.000") + "+", False)
            .InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fSteelF_QuanF, "###0.000"), False)
            .InsertLineString("=" + Format(fSteelF_DeadQua, "###0.000") + "kN", False)

            ' Flag 1 passes. Any other value fails and clears gblnOpt.
            Input(nFileNum, nMark_FF)
            If nMark_FF = 1 Then
                WriteW("轮扣节点抗剪承载力的设计计算满足要求!", True, True, False)
            Else
                WriteW("轮扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False) '如果不缺省话，后面生成的文字将是红色的

        End With
    End Sub

    ''' <summary>
    ''' Prints the permanent load parts N_G1 to N_G4 and their sum, the live load, the wind load and
    ''' the design axial forces. It stores the standard totals in NGk and NQk for the foundation
    ''' check. Two separate wind flags in the file decide which blocks are read.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim cFileStr As String
        Dim fGKa As Single, fGKb As Single, fGKc As Single, fGKd As Single, fGK As Single
        Dim fQK As Single, fQKa As Single, fQKb As Single, fQKc As Single
        Dim fLoad_Works_C As Single, fLoad_W_all As Single
        Dim fLle_jsj_low_M As Single, fLle_jsj_low_W As Single, fLle_jsj_low As Single
        Dim fLle_jsj_MQ_M As Single, fLle_jsj_MQ_W As Single, fLle_jsj_MQ As Single
        Dim fSteelPole_Width_af As Single, fSteelPole_Width_af_F As Single, fQ2 As Single, fF As Single
        Dim fSteelF_DeadQua As Single
        Dim nZhanBan_Order_live_12_F_F As Integer, nJb_or_CaQu As Integer, nColumn As Integer
        Dim nFlag As Integer, nMark_FF As Integer

        cFileStr = ""
        ' The first field of the load block is a label and is discarded.
        Input(nFileNum, cFileStr)

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)
            ' N_G1 fields, in read order: per-metre structural weight, height, a second factor
            ' pair, and the total. Example: 0.1200 × 24.000 = 2.880 kN when the second pair is
            ' zero.
            Input(nFileNum, fGKa)
            Input(nFileNum, fGKb)
            Input(nFileNum, fGKc)
            Input(nFileNum, fGKd)
            Input(nFileNum, fGK)
            ' The per-metre weight is printed twice: with four decimals in the sentence and with
            ' three in the formula line below.
            .InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" + Format(fGKa, "###0.0000"), False)
            .InsertLineString("", False)
            WriteSpace(12, False)

            .InsertString("N", False)
            WriteDownNote("G1", False)
            .InsertString(" = " + Format(fGKa, "###0.000") + "×", False)
            .InsertString(Format(fGKb, "###0.000"), False)
            ' The second product is printed only above 0.01. This keeps a zero or rounding-level
            ' second component from appearing as "+0.000×…". fGK is still the total from the file.
            If fGKc > 0.01 Then
                .InsertString("+" + Format(fGKc, "###0.000") + "×", False)
                .InsertString(Format(fGKd, "###0.000"), False)
            End If
            .InsertString("=" + Format(fGK, "###0.000") + "kN", False)
            .InsertLineString("", False)

            ' fGKa is reused for the plank load, and nZhanBan_Order_live_12_F_F for the plank
            ' material code 0 to 3. A code above 3 prints only the heading, with no material
            ' sentence.
            Input(nFileNum, fGKa)
            Input(nFileNum, nZhanBan_Order_live_12_F_F)
            .InsertString("(2)脚手板的自重标准值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            If nZhanBan_Order_live_12_F_F = 0 Then
                .InsertString("本例采用冲压钢脚手板，标准值为" + Format(fGKa, "###0.00"), False)
            ElseIf nZhanBan_Order_live_12_F_F = 1 Then
                .InsertString("本例采用竹串片脚手板，标准值为" + Format(fGKa, "###0.00"), False)
            ElseIf nZhanBan_Order_live_12_F_F = 2 Then
                .InsertString("本例采用木脚手板，标准值为" + Format(fGKa, "###0.00"), False)
            ElseIf nZhanBan_Order_live_12_F_F = 3 Then
                .InsertString("本例采用竹笆片脚手板，标准值为" + Format(fGKa, "###0.00"), False)
            End If
            .InsertLineString("", False)

            ' N_G2 fields, in read order: layer count, a spacing, the two values added inside the
            ' brackets, and the total.
            Input(nFileNum, nJb_or_CaQu)
            Input(nFileNum, fGKb)
            Input(nFileNum, fGKc)
            Input(nFileNum, fGKd)
            Input(nFileNum, fGK)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G2", False)

            ' N_G2 = plank load × layers × spacing × (sum of the bracketed pair), halved only for
            ' code 1. Example with code 1: 0.35 × 2 × 1.500 × (1.050 + 0.300) / 2 ≈ 0.709 kN.
            .InsertString(" = " + Format(fGKa, "###0.000") + "×", False)
            .InsertString(Format(nJb_or_CaQu, "###0") + "×", False)
            .InsertString(Format(fGKb, "###0.000") + "×(", False)
            .InsertString(Format(fGKc, "###0.000") + "+", False)
            .InsertString(Format(fGKd, "###0.000") + ")", False)
            ' The "/2" depends on the plank material code read above, not on a separate field. The
            ' total printed after it is the one read from the file.
            If nZhanBan_Order_live_12_F_F = 1 Then
                .InsertString("/2", False)
            End If
            .InsertString("=" + Format(fGK, "###0.000") + "kN", False)

            .InsertLineString("", False)

            ' Railing block: load per metre and a material code with the same four names. The code
            ' picks the sentence, but the load line below does not depend on it.
            Input(nFileNum, fGKa)
            Input(nFileNum, nZhanBan_Order_live_12_F_F)
            .InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)
            If nZhanBan_Order_live_12_F_F = 0 Then
                .InsertString("本例采用栏杆、冲压钢脚手板挡板，标准值为" + Format(fGKa, "###0.00"), False)
            ElseIf nZhanBan_Order_live_12_F_F = 1 Then
                .InsertString("本例采用栏杆、竹串片脚手板挡板，标准值为" + Format(fGKa, "###0.00"), False)
            ElseIf nZhanBan_Order_live_12_F_F = 2 Then
                .InsertString("本例采用栏杆、木脚手板标挡板，准值为" + Format(fGKa, "###0.00"), False)
            ElseIf nZhanBan_Order_live_12_F_F = 3 Then
                .InsertString("本例采用栏杆、竹笆片脚手板挡板，标准值为" + Format(fGKa, "###0.00"), False)
            End If
            .InsertLineString("", False)

            ' nColumn is the final multiplier of the railing load line.
            Input(nFileNum, nColumn)  'column number
            ' The spacing and the total follow nColumn. Example: 0.170 × 1.500 × 1 = 0.255 kN.
            Input(nFileNum, fGKb)
            Input(nFileNum, fGK)
            WriteSpace(12, False)


            .InsertString("N", False)
            WriteDownNote("G3", False)
            .InsertString(" = " + Format(fGKa, "###0.000") + "×", False)
            .InsertString(Format(fGKb, "###0.000") + "×", False)
            .InsertString(Format(nColumn, "###0") + "", False)
            .InsertString("=" + Format(fGK, "###0.000") + "kN", False)
            .InsertLineString("", False)

            ' The safety-net load per square metre is printed alone after its heading, with three
            ' decimals.
            Input(nFileNum, fGKa)
            .InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertString(Format(fGKa, "###0.000"), False)
            .InsertLineString("", False)

            ' N_G4 = net load × the two lengths read here, with the total read from the file.
            ' Example: 0.010 × 1.500 × 24.000 = 0.360 kN.
            Input(nFileNum, fGKb)
            Input(nFileNum, fGKc)
            Input(nFileNum, fGK)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G4", False)


            .InsertString(" = " + Format(fGKa, "###0.000") + "×", False)
            .InsertString(Format(fGKb, "###0.000") + "×", False)
            .InsertString(Format(fGKc, "###0.000"), False)

            .InsertString("=" + Format(fGK, "###0.000") + "kN", False)
            .InsertLineString("", False)

            ' Only the permanent total is read. N_G1 to N_G4 are not added up here, so the printed
            ' sum is the file's own value.
            Input(nFileNum, fGK)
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

            .InsertString(" = " + Format(fGK, "###0.000") + "kN。", False)
            .InsertLineString("", False)
            ' NGk keeps the standard permanent load for the foundation check in WriteBaseForce.
            NGk = fGK

            .InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
            .InsertLineString("", False)

            ' Live-load fields, in read order: load per m², layers, two spacings, total.
            Input(nFileNum, fQKa)
            Input(nFileNum, nZhanBan_Order_live_12_F_F)
            Input(nFileNum, fQKb)
            Input(nFileNum, fQKc)
            Input(nFileNum, fQK)
            .InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            ' Live load = load × layers × first span × second span / 2, with half going to each of
            ' the inner and outer poles. Example: 3.0 × 2 × 1.500 × 1.050 / 2 = 4.725 kN.
            .InsertString(" = " + Format(fQKa, "###0.000") + "×", False)
            .InsertString(Format(nZhanBan_Order_live_12_F_F, "###0") + "×", False)
            .InsertString(Format(fQKb, "###0.000") + "×", False)
            .InsertString(Format(fQKc, "###0.000") + "/2", False)
            .InsertString("=" + Format(fQK, "###0.000") + "kN", False)
            .InsertLineString("", False)
            ' NQk keeps the standard live load for the foundation check in WriteBaseForce.
            NQk = fQK

            ' nFlag 0 skips both the wind-load block and the whole wind combination block, and
            ' none of their fields are read. Only 1 reads and prints them.
            Input(nFileNum, nFlag)  'nFlag =0:不考虑风荷载，nFlag=1考虑风荷载
            ' This block prints the formula picture, W0, μz, μs and their product W_k, each read
            ' just before it is printed.
            If nFlag = 1 Then
                .InsertString("风荷载标准值应按照以下公式计算", False)
                .InsertLineString("", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)
                SetDefault(False)

                ' fLoad_W_all holds the basic wind pressure here and is printed with three
                ' decimals.
                Input(nFileNum, fLoad_W_all)  '基本风压
                .InsertString("其中  W", False)
                WriteDownNote("0", False)
                .InsertString(" —— 基本风压(kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")，    W", False)
                WriteDownNote("0", False)
                .InsertString(" = " + Format(fLoad_W_all, "###0.000"), False)
                .InsertLineString("", False)

                Input(nFileNum, fQKb)  '风荷载高度变化系数
                .InsertString("      U", False)
                WriteDownNote("z", False)
                .InsertString(" —— 风荷载高度变化系数，U", False)
                WriteDownNote("z", False)
                .InsertString(" = " + Format(fQKb, "###0.000"), False)
                .InsertLineString("", False)


                Input(nFileNum, fQKc)  '风荷载体型系数
                .InsertString("     U", False)
                WriteDownNote("s", False)
                .InsertString(" —— 风荷载体型系数：    U", False)
                WriteDownNote("s", False)
                .InsertString(" = " + Format(fQKc, "###0.000"), False)
                .InsertLineString("", False)

                ' W_k = W0 × μz × μs, read as a result. Example: 0.300 × 1.250 × 0.800 = 0.300
                ' kN/m².
                Input(nFileNum, fLoad_Works_C)  '风荷载
                .InsertString("经计算得到：W", False)
                WriteDownNote("k", False)
                .InsertString(" = " + Format(fLoad_W_all, "###0.000") + "×", False)
                .InsertString(Format(fQKb, "###0.000") + "×", False)
                .InsertString(Format(fQKc, "###0.000"), False)
                .InsertString(" = " + Format(fLoad_Works_C, "###0.000") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
            End If

            ' This tests the same nFlag again, so the wind design-force block is in the file
            ' exactly when the wind-load block above is.
            If nFlag = 1 Then
                .InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
                .InsertLineString("", False)
                ' The formula line is fixed text. The marks around G and Q make their λ and N
                ' symbols print with subscripts.
                WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)

                ' nMark_FF and nZhanBan_Order_live_12_F_F are reused as two layout codes. The
                ' first picks which force block follows; the second decides whether three more
                ' values follow it.
                Input(nFileNum, nMark_FF)
                Input(nFileNum, nZhanBan_Order_live_12_F_F)

                ' Codes 0 and 1 print the bottom-pole force. Codes 2 and 3 consume five fields
                ' without printing. Any other code reads nothing, and the next field is then taken
                ' as the no-wind code.
                If nMark_FF = 0 Or nMark_FF = 1 Then
                    ' Bottom-pole fields, in read order: permanent load, live load, design force.
                    Input(nFileNum, fLle_jsj_low_M)
                    Input(nFileNum, fLle_jsj_low_W)
                    Input(nFileNum, fLle_jsj_low)
                    .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                    .InsertString("    N=" + Format(gfDeadL_XiShu, "###0.00") + "×", False)
                    ' In the wind case only the live term carries the 0.9 combination factor.
                    ' Example: 1.2 × 6.000 + 0.9 × 1.4 × 4.725 = 13.154 kN.
                    .InsertString(Format(fLle_jsj_low_M, "###0.000") + "+0.9×" + Format(gfLiveL_XiShu, "###0.00") + "×", False)
                    .InsertString(Format(fLle_jsj_low_W, "###0.000") + "=", False)
                    .InsertString(Format(fLle_jsj_low, "###0.000") + "kN", False)
                    .InsertLineString("", False)

                    ' For codes 1 and 2 three more values follow in the file. They are consumed to
                    ' keep alignment but are not printed.
                    If nZhanBan_Order_live_12_F_F = 1 Or nZhanBan_Order_live_12_F_F = 2 Then
                        Input(nFileNum, fLle_jsj_MQ_M)
                        Input(nFileNum, fLle_jsj_MQ_W)
                        Input(nFileNum, fLle_jsj_MQ)
                    End If

                Else

                    If nMark_FF = 2 Or nMark_FF = 3 Then
                        Input(nFileNum, fSteelPole_Width_af)
                        Input(nFileNum, fSteelPole_Width_af_F)
                        Input(nFileNum, nJb_or_CaQu)
                        Input(nFileNum, fQ2)
                        Input(nFileNum, fF)
                    End If
                End If

            End If

            '==========================================================
            .InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            ' The no-wind formula and its code pair are written and read whatever nFlag was.
            WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
            Input(nFileNum, nMark_FF)
            Input(nFileNum, nZhanBan_Order_live_12_F_F)

            ' The code pair has the same meaning and field shapes as in the wind case above. Only
            ' the missing 0.9 factor on the live term differs.
            If nMark_FF = 0 Or nMark_FF = 1 Then
                Input(nFileNum, fLle_jsj_low_M)
                Input(nFileNum, fLle_jsj_low_W)
                Input(nFileNum, fLle_jsj_low)
                .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                .InsertString("    N=" + Format(gfDeadL_XiShu, "###0.00") + "×", False)
                ' Without wind the live term carries no 0.9 factor. Example: 1.2 × 6.000 + 1.4 ×
                ' 4.725 = 13.815 kN.
                .InsertString(Format(fLle_jsj_low_M, "###0.000") + "+" + Format(gfLiveL_XiShu, "###0.00") + "×", False)
                .InsertString(Format(fLle_jsj_low_W, "###0.000") + "=", False)
                .InsertString(Format(fLle_jsj_low, "###0.000") + "kN", False)
                .InsertLineString("", False)

                If nZhanBan_Order_live_12_F_F = 1 Or nZhanBan_Order_live_12_F_F = 2 Then
                    Input(nFileNum, fLle_jsj_MQ_M)
                    Input(nFileNum, fLle_jsj_MQ_W)
                    Input(nFileNum, fLle_jsj_MQ)
                End If

            Else

                If nMark_FF = 2 Or nMark_FF = 3 Then
                    Input(nFileNum, fSteelPole_Width_af)
                    Input(nFileNum, fSteelPole_Width_af_F)
                    Input(nFileNum, nJb_or_CaQu)
                    Input(nFileNum, fQ2)
                    Input(nFileNum, fF)
                End If
            End If


            ' This second wind flag is read on its own and is independent of nFlag above, so the
            ' file must hold both.
            Input(nFileNum, nFlag)  '风荷载
            If nFlag = 1 Then
                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertLineString("计算公式", False)
                .InsertString("    M", False)
                WriteDownNote("W", False)
                .InsertString(" = 0.9×" + Format(gfLiveL_XiShu, "###0.00") + "W", False)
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
                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆的纵距 (m)；", False)
                .InsertLineString("", False)
                .InsertString("      h —— 立杆的步距 (m)。", False)
                .InsertLineString("", False)

                ' The moment result is read first, then W_k, the longitudinal spacing and the
                ' step, so the read order differs from the printed order.
                Input(nFileNum, fSteelF_DeadQua)
                Input(nFileNum, fLoad_Works_C)
                Input(nFileNum, fSteelPole_Width_af)
                Input(nFileNum, fSteelPole_Width_af_F)
                .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                .InsertString("    M", False)
                WriteDownNote("w", False)
                ' Example: 0.9 × 1.4 × 0.300 × 1.500 × 1.800 × 1.800 / 10 = 0.184 kN·m. The step h
                ' is printed twice to show h².
                .InsertString("=0.9×" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fLoad_Works_C, "###0.000") + "×", False)
                .InsertString(Format(fSteelPole_Width_af, "###0.000") + "×", False)
                .InsertString(Format(fSteelPole_Width_af_F, "###0.000") + "×", False)
                .InsertString(Format(fSteelPole_Width_af_F, "###0.000") + "/10=", False)
                .InsertString(Format(fSteelF_DeadQua, "###0.000") + "kN.m", False)
                .InsertLineString("", False)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Prints the optional unloading calculation, then the pole stability check without wind and,
    ''' when flagged, with wind. Every force, section value and stress shown is read from the file,
    ''' and the pass flags decide the verdicts. Several local variables are reused for unrelated
    ''' values along the way.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim result_ As String
        Dim fSteelF_DeadQua1 As Single, fSteelF_DeadQua2 As Single
        Dim fl_1 As Single, fF_real As Single
        Dim fPole_I As Single, fPole_Width_af As Single
        Dim fSteel_Pole_Up_W As Single, fSteel_Pole_Up_W1 As Single
        Dim fp0 As Single, fP As Single, fSteelPole_Width_af As Single, fSteelPole_Width_af_F As Single
        Dim fNMax As Single, fSteel_Pole_Up_u As Double, fNxMax As Single, fPole_W As Single, fNMax1 As Single
        Dim fF_Quan_af As Single, fF_Quan_af_F As Single, fF_Quan_af_F1 As Single, fF_Quan_af_F2 As Single
        Dim nMark_QiangDu As Integer, nZhanBan_Order_live_12_F_F As Integer, nMark_DingYa_real As Integer
        Dim nSingleLevelMark As Integer
        Dim nMark_XHGG As Integer, nGuaScare As Integer
        Dim i As Integer

        result_ = ""
        ' The label is kept in result_ and tested below. In the unloading branches, result_ is
        ' reused for a verdict text read from the file.
        Input(nFileNum, result_)

        ' The overview picture is inserted only when the label field differs from "Pole_Result:".
        ' When it matches, the section starts straight with the unloading text.
        If result_ <> "Pole_Result:" Then
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CalLiGan.BMP", 100, 100, True, False)
            SetDefault(False)
        End If


        ' Unloading mode: 1 is by detailing with no further reads, 2 is elastic supports, and 3 is
        ' full unloading. Any other value writes no unloading section and reads nothing more here.
        Input(nFileNum, nMark_XHGG)
        ' The hanging-point count is read for every unloading mode, even mode 1, which does not
        ' print it.
        Input(nFileNum, nGuaScare)
        If nMark_XHGG = 1 Then

            frmTestMyControl.MyRechTxt1.InsertString("卸荷吊点按照构造考虑，不进行计算。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Else

            If nMark_XHGG = 2 Then

                frmTestMyControl.MyRechTxt1.InsertString("0.卸荷计算[规范外内容，供参考]", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                frmTestMyControl.MyRechTxt1.InsertString("卸荷吊点按照处按照弹性支点计算，计算如下图所示。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                frmTestMyControl.MyRechTxt1.InsertString("在脚手架全高范围内增加" + Format(nGuaScare, "###0") + "吊点；", False)
                frmTestMyControl.MyRechTxt1.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XiH1.BMP", 100, 100, True, False)
                SetDefault(False)

                frmTestMyControl.MyRechTxt1.InsertString("经过计算得到", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' Angle 1 fields: a numerator, two denominator terms and the angle. They are
                ' printed as arctg[a/(b+c)] with two decimals inside and three for the result.
                Input(nFileNum, fl_1)
                Input(nFileNum, fF_real)
                Input(nFileNum, fSteel_Pole_Up_W)
                Input(nFileNum, fSteelF_DeadQua1)
                ' InsertLaDing is called with index 1, and the subscript written after it numbers
                ' this first angle.
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("1", False)
                frmTestMyControl.MyRechTxt1.InsertString("=arctg[" + Format(fl_1, "###0.00"), False)
                frmTestMyControl.MyRechTxt1.InsertString("/(" + Format(fF_real, "###0.00"), False)
                frmTestMyControl.MyRechTxt1.InsertString("+" + Format(fSteel_Pole_Up_W, "###0.00"), False)
                frmTestMyControl.MyRechTxt1.InsertString(")]=" + Format(fSteelF_DeadQua1, "###0.000"), False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' Angle 2 has a single denominator term, so only three fields are read and it
                ' prints as arctg[a/b].
                Input(nFileNum, fl_1)
                Input(nFileNum, fF_real)
                Input(nFileNum, fSteel_Pole_Up_W)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("=arctg[" + Format(fl_1, "###0.00"), False)
                frmTestMyControl.MyRechTxt1.InsertString("/" + Format(fF_real, "###0.00"), False)
                frmTestMyControl.MyRechTxt1.InsertString("]=" + Format(fSteel_Pole_Up_W, "###0.000"), False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                frmTestMyControl.MyRechTxt1.InsertString("考虑荷载组合，由上到下各吊点位置处内力计算为(kN)", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' Each hanging point takes eight fields in this fixed order. A count of zero or
                ' less prints no rows and reads nothing.
                For i = 1 To nGuaScare
                    Input(nFileNum, fp0)
                    Input(nFileNum, fP)
                    Input(nFileNum, fSteelPole_Width_af)
                    Input(nFileNum, fSteelPole_Width_af_F)
                    Input(nFileNum, fF_Quan_af)
                    Input(nFileNum, fF_Quan_af_F)
                    Input(nFileNum, fF_Quan_af_F1)
                    Input(nFileNum, fF_Quan_af_F2)

                    WriteSpace(4, False)
                    ' Each row is written on one line, with two spaces between values and two
                    ' decimals per value.
                    frmTestMyControl.MyRechTxt1.InsertString("P1=" + Format(fp0, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertString("P2=" + Format(fP, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertString("Z1=" + Format(fSteelPole_Width_af, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertString("Z2=" + Format(fSteelPole_Width_af_F, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertString("T1=" + Format(fF_Quan_af, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertString("T2=" + Format(fF_Quan_af_F, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertString("N1=" + Format(fF_Quan_af_F1, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertString("N2=" + Format(fF_Quan_af_F2, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                Next

                frmTestMyControl.MyRechTxt1.InsertString("其中P为集中荷载，Z弹性支点力，T钢丝绳拉力，N钢丝绳水平分力。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' Two bottom-pole forces with wind are printed, joined by 和. A second pair without
                ' wind follows in the same shape.
                Input(nFileNum, fp0) '底部轴向力 first
                Input(nFileNum, fNMax)
                frmTestMyControl.MyRechTxt1.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fp0, "###0.000") + "kN和", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fNMax, "###0.000") + "kN。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                Input(nFileNum, fp0) '底部轴向力 first
                Input(nFileNum, fNMax)
                frmTestMyControl.MyRechTxt1.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fp0, "###0.000") + "kN和", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fNMax, "###0.000") + "kN。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' Rope fields, in read order: maximum tension, required breaking force, first
                ' factor, divisor.
                Input(nFileNum, fl_1)
                Input(nFileNum, fF_real)
                Input(nFileNum, fSteel_Pole_Up_W)
                Input(nFileNum, fSteelF_DeadQua1)

                frmTestMyControl.MyRechTxt1.InsertString("所有卸荷钢丝绳的最大拉力为", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fl_1, "###0.000") + "kN。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                frmTestMyControl.MyRechTxt1.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
                ' Breaking force = first factor × maximum rope tension / last factor, and all
                ' three are read from the file. The product shown must equal the fourth field read
                ' above; it is not recomputed here.
                frmTestMyControl.MyRechTxt1.InsertString(Format(fSteel_Pole_Up_W, "###0.000") + "×", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fl_1, "###0.000") + "/", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelF_DeadQua1, "###0.000") + "=", False)
                frmTestMyControl.MyRechTxt1.InsertString(Format(fF_real, "###0.000") + "kN。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' A text field follows and is printed as it is in red. Its wording comes from the
                ' file, not from a flag.
                Input(nFileNum, result_)
                SetRed_Color(False)
                frmTestMyControl.MyRechTxt1.InsertString(result_, False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' SetDefault ends the red text before the ring formula. The formula text and the
                ' 65 N/mm² value are fixed.
                SetDefault(False)
                frmTestMyControl.MyRechTxt1.InsertString("吊环强度计算公式为    ", False)
                PowerBmp.InsertLaDing(strPath, 1, False)

                frmTestMyControl.MyRechTxt1.InsertString(" = N / A < [f]", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                frmTestMyControl.MyRechTxt1.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
                WriteUpNote("2", False)
                frmTestMyControl.MyRechTxt1.InsertString("；", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                frmTestMyControl.MyRechTxt1.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                ' Red stays on for the diameter line until the SetDefault at the end of this
                ' branch.
                SetRed_Color(False)
                Input(nFileNum, fF_real)  '每个吊环按照两个截面计算 second
                Input(nFileNum, nZhanBan_Order_live_12_F_F)

                frmTestMyControl.MyRechTxt1.InsertString("经过计算得到，选择吊环的直径要至少", False)
                ' Minimum ring diameter is sqrt(4N / π / 65 / 2): two sections per ring, 65 N/mm²
                ' allowed, force in N. Example: 20000 N gives sqrt(195.88), about 14 mm. The
                ' integer that follows in the file is the rounded result.
                frmTestMyControl.MyRechTxt1.InsertString("(" + Format(fF_real, "###0.000") + "×4/3.1416/65/2)", False)
                WriteUpNote("1/2", False)
                frmTestMyControl.MyRechTxt1.InsertString("=" + Format(nZhanBan_Order_live_12_F_F, "###0") + "mm。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                SetDefault(False)

            Else
                If nMark_XHGG = 3 Then

                    ' Mode 3 reads the two angles, then the bottom forces, then one fixed row of
                    ' four rope values. Mode 2 instead writes one row per hanging point.
                    frmTestMyControl.MyRechTxt1.InsertString("0.卸荷计算[规范外内容，供参考]", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    frmTestMyControl.MyRechTxt1.InsertString("卸荷吊点按照完全卸荷计算方法。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    frmTestMyControl.MyRechTxt1.InsertString("在脚手架全高范围内增加" + Format(nGuaScare, "###0") + "吊点；", False)
                    frmTestMyControl.MyRechTxt1.InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    frmTestMyControl.MyRechTxt1.InsertString("计算中脚手架的竖向荷载按照吊点数平均分配。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XiH2.BMP", 100, 100, True, False)
                    SetDefault(False)

                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                    frmTestMyControl.MyRechTxt1.InsertString("经过计算得到", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    Input(nFileNum, fl_1)
                    Input(nFileNum, fF_real)
                    Input(nFileNum, fSteel_Pole_Up_W)
                    Input(nFileNum, fSteelF_DeadQua1)

                    PowerBmp.InsertLaDing(strPath, 1, False)
                    WriteDownNote("1", False)
                    frmTestMyControl.MyRechTxt1.InsertString("=arctg[" + Format(fl_1, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertString("/(" + Format(fF_real, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertString("+" + Format(fSteel_Pole_Up_W, "###0.00"), False)

                    frmTestMyControl.MyRechTxt1.InsertString(")]=" + Format(fSteelF_DeadQua1, "###0.000"), False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    Input(nFileNum, fl_1)
                    Input(nFileNum, fF_real)
                    Input(nFileNum, fSteel_Pole_Up_W)
                    PowerBmp.InsertLaDing(strPath, 1, False)
                    WriteDownNote("2", False)
                    frmTestMyControl.MyRechTxt1.InsertString("=arctg[" + Format(fl_1, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertString("/" + Format(fF_real, "###0.00"), False)
                    frmTestMyControl.MyRechTxt1.InsertString("]=" + Format(fSteel_Pole_Up_W, "###0.000"), False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    Input(nFileNum, fp0) '底部轴向力 first
                    Input(nFileNum, fNMax)
                    frmTestMyControl.MyRechTxt1.InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
                    frmTestMyControl.MyRechTxt1.InsertString(Format(fp0, "###0.000") + "kN和", False)
                    frmTestMyControl.MyRechTxt1.InsertString(Format(fNMax, "###0.000") + "kN。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    Input(nFileNum, fp0) '底部轴向力 first
                    Input(nFileNum, fNMax)
                    frmTestMyControl.MyRechTxt1.InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
                    frmTestMyControl.MyRechTxt1.InsertString(Format(fp0, "###0.000") + "kN和", False)
                    frmTestMyControl.MyRechTxt1.InsertString(Format(fNMax, "###0.000") + "kN。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    frmTestMyControl.MyRechTxt1.InsertString("考虑荷载组合，各吊点位置处内力计算为(kN)", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    ' Exactly four values are read here, whatever nGuaScare holds.
                    Input(nFileNum, fF_Quan_af)
                    Input(nFileNum, fF_Quan_af_F)
                    Input(nFileNum, fF_Quan_af_F1)
                    Input(nFileNum, fF_Quan_af_F2)

                    frmTestMyControl.MyRechTxt1.InsertString("T1=" + Format(fF_Quan_af, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertString("T2=" + Format(fF_Quan_af_F, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertString("F1=" + Format(fF_Quan_af_F1, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertString("F2=" + Format(fF_Quan_af_F2, "###0.00") + "  ", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                    frmTestMyControl.MyRechTxt1.InsertString("其中T钢丝绳拉力，F钢丝绳水平分力。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    Input(nFileNum, fl_1)
                    Input(nFileNum, fF_real)
                    Input(nFileNum, fSteel_Pole_Up_W)
                    Input(nFileNum, fSteelF_DeadQua1)

                    frmTestMyControl.MyRechTxt1.InsertString("所有卸荷钢丝绳的最大拉力为", False)
                    frmTestMyControl.MyRechTxt1.InsertString(Format(fl_1, "###0.000") + "kN。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    frmTestMyControl.MyRechTxt1.InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
                    frmTestMyControl.MyRechTxt1.InsertString(Format(fSteel_Pole_Up_W, "###0.000") + "×", False)
                    frmTestMyControl.MyRechTxt1.InsertString(Format(fl_1, "###0.000") + "/", False)
                    frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelF_DeadQua1, "###0.000") + "=", False)
                    frmTestMyControl.MyRechTxt1.InsertString(Format(fF_real, "###0.000") + "kN。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    Input(nFileNum, result_)
                    SetRed_Color(False)
                    frmTestMyControl.MyRechTxt1.InsertString(result_, False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    SetDefault(False)
                    frmTestMyControl.MyRechTxt1.InsertString("吊环强度计算公式为     ", False)
                    PowerBmp.InsertLaDing(strPath, 1, False)
                    ' The mode 3 ring formula shows T where mode 2 shows N. The rest of the text
                    ' is the same.
                    frmTestMyControl.MyRechTxt1.InsertString(" = T / A < [f]", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                    frmTestMyControl.MyRechTxt1.InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
                    WriteUpNote("2", False)
                    frmTestMyControl.MyRechTxt1.InsertString("；", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)
                    frmTestMyControl.MyRechTxt1.InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    SetRed_Color(False)
                    Input(nFileNum, fF_real)  '每个吊环按照两个截面计算 second
                    Input(nFileNum, nZhanBan_Order_live_12_F_F)

                    frmTestMyControl.MyRechTxt1.InsertString("经过计算得到，选择吊环的直径要至少", False)
                    frmTestMyControl.MyRechTxt1.InsertString("(" + Format(fF_real, "###0.000") + "×4/3.1416/65/2)", False)
                    WriteUpNote("1/2", False)
                    frmTestMyControl.MyRechTxt1.InsertString("=" + Format(nZhanBan_Order_live_12_F_F, "###0") + "mm。", False)
                    frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                    SetDefault(False)

                End If
            End If
        End If

        ' 0 means a single pole. 1 is a double pole at twice the single-tube section, and 2 is a
        ' double pole at twice the section times 0.7. The code picks both these notes and the
        ' "双立杆" wording of the verdicts.
        Input(nFileNum, nSingleLevelMark)
        If nSingleLevelMark = 1 Then
            frmTestMyControl.MyRechTxt1.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            frmTestMyControl.MyRechTxt1.InsertString("双立杆底部的钢管截面面积和模量按照两倍的单钢管截面考虑。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Else

            If nSingleLevelMark = 2 Then
                frmTestMyControl.MyRechTxt1.InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)

                frmTestMyControl.MyRechTxt1.InsertString("参照施工手册计算方法，双立杆底部的钢管截面面积和模量按照两倍的单钢管截面的0.7折减考虑。", False)
                frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            End If
        End If

        WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)
        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
        SetDefault(False)

        ' The bottom force and the junction force are always read. The junction force is printed
        ' only for a double pole.
        Input(nFileNum, fNMax) '底部轴向力 first
        Input(nFileNum, fNxMax)  '单双立杆交界处
        If nSingleLevelMark = 0 Then
            frmTestMyControl.MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，N=" + Format(fNMax, "###0.000") + "kN；", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" + Format(fNMax, "###0.000") + "kN，", False)
            frmTestMyControl.MyRechTxt1.InsertString("单双立杆交接位置N=" + Format(fNxMax, "###0.000") + "kN；", False)
        End If

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' fPole_W holds the radius of gyration i in cm. It is printed ×10 as mm in the slenderness
        ' line.
        Input(nFileNum, fPole_W)
        frmTestMyControl.MyRechTxt1.InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(fPole_W, "###0.00") + "cm；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)


        ' Three length fields are read, but only the third, the effective length l0 in m, is
        ' printed. The first two are consumed without printing.
        Input(nFileNum, fF_real)
        Input(nFileNum, fl_1)
        Input(nFileNum, fSteelF_DeadQua2)
        frmTestMyControl.MyRechTxt1.InsertString("　　 l", False)
        WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 计算长度 (m),由公式 l", False)
        WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = h＋2a 确定，l", False)
        WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fSteelF_DeadQua2, "###0.000") + "m；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' The net area A, in cm², is kept for the stress line, where it is printed ×100 as mm².
        Input(nFileNum, fPole_Width_af)
        frmTestMyControl.MyRechTxt1.InsertString("　　 A", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 立杆净截面面积，A", False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fPole_Width_af, "###0.000") + "cm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' fPole_I holds the value printed as W in cm³. In the wind case it is printed ×1000 as
        ' mm³.
        Input(nFileNum, fPole_I)
        frmTestMyControl.MyRechTxt1.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
        frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fPole_I, "###0.000") + "cm", False)
        WriteUpNote("3", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' The slenderness is read from the file and printed with no decimals after the l0/i
        ' quotient.
        Input(nFileNum, fSteel_Pole_Up_W)
        frmTestMyControl.MyRechTxt1.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 7, False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 由长细比，为", False)
        ' Slenderness is printed as l0 in mm over i in mm, so m × 1000 and cm × 10. Example: 2.100
        ' m and 1.60 cm print as 2100/16 = 131.
        frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelF_DeadQua2 * 1000, "###0") + "/", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(fPole_W * 10, "###0") + "=", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(fSteel_Pole_Up_W, "###0") + "；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' The stability factor φ is kept for the stress line below, where it is printed with two
        ' decimals.
        Input(nFileNum, fSteel_Pole_Up_W1)
        frmTestMyControl.MyRechTxt1.InsertString("     ", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
        WriteDownNote("0", False)
        frmTestMyControl.MyRechTxt1.InsertString("/i 的结果查表得到", False)
        frmTestMyControl.MyRechTxt1.InsertString(Format(fSteel_Pole_Up_W1, "###0.000") + "；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' The computed stress is read first and copied into fSteel_Pole_Up_u, because fNMax1 is
        ' reused next for [f]. The symbol line itself shows no number.
        Input(nFileNum, fNMax1)
        fSteel_Pole_Up_u = fNMax1
        frmTestMyControl.MyRechTxt1.InsertString("　　 ", False)

        PowerBmp.InsertLaDing(strPath, 6, False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertLineString(")；", False)

        SetDefault(False)

        ' [f] is printed but never compared here. The flag read after the stress line decides.
        Input(nFileNum, fNMax1)
        frmTestMyControl.MyRechTxt1.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)

        frmTestMyControl.MyRechTxt1.InsertString("[f]=" + Format(fNMax1, "###0.00") + "N/mm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        frmTestMyControl.MyRechTxt1.InsertLineString("经计算得到: ", False)
        ' N is converted from kN to N (× 1000) and A from cm² to mm² (× 100). Example: 10500 /
        ' (0.386 × 424) = 64.2 N/mm². The value after "=" is the one from the file, not this
        ' product.
        frmTestMyControl.MyRechTxt1.InsertString("    σ=" + Format(fNMax * 1000, "###0"), False)
        frmTestMyControl.MyRechTxt1.InsertString("/(" + Format(fSteel_Pole_Up_W1, "###0.00"), False)
        frmTestMyControl.MyRechTxt1.InsertString("×" + Format(fPole_Width_af * 100, "###0"), False)
        frmTestMyControl.MyRechTxt1.InsertString(")=" + Format(fSteel_Pole_Up_u, "###0.000") + "N/mm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' nMark_XHGG is reused here. It no longer holds the unloading mode; it now holds the
        ' stability pass flag, and 1 means pass.
        Input(nFileNum, nMark_XHGG)  '立杆强度 second
        ' Only the wording changes between single and double poles. The verdict comes from the
        ' same flag field either way.
        If nSingleLevelMark = 0 Then
            If nMark_XHGG = 1 Then
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
        Else

            If nMark_XHGG = 1 Then
                WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
        End If
        SetDefault(False)

        ' This read overwrites the pole-arrangement code from the start of the method. From here
        ' on, the labels in the wind check use the new value.
        Input(nFileNum, nSingleLevelMark)
        ' fNxMax is reused for the junction force that controls the two extra reads just below.
        Input(nFileNum, fNxMax)

        ' Two more fields exist in the file only for a double pole whose junction force is above
        ' 1, and the reads must follow the same condition. Dividing by 2, or by 1.4 (which is 2 ×
        ' 0.7), turns the doubled or reduced double-pole section back into a single tube.
        If (nSingleLevelMark = 1 Or nSingleLevelMark = 2) And fNxMax > 1 Then

            If nSingleLevelMark = 1 Then
                fPole_Width_af = fPole_Width_af / 2
                fPole_I = fPole_I / 2
            Else

                If nSingleLevelMark = 2 Then
                    fPole_Width_af = fPole_Width_af / 1.4
                    fPole_I = fPole_I / 1.4
                End If
            End If

            Input(nFileNum, fNxMax) '底部轴向力 first
            Input(nFileNum, nMark_XHGG)  '立杆强度 last
        End If

        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        SetDefault(False)

        ' The wind-case stability block is written, and its fields read, only when this flag is 1.
        Input(nFileNum, nMark_DingYa_real)
        If nMark_DingYa_real = 1 Then
            ' The wind-case heading and picture appear only when the flag read just before is 1.
            WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL1.BMP", 100, 100, True, False)

            SetDefault(False)

            ' The wind block repeats the no-wind field sequence, adding M_W after φ.
            Input(nFileNum, fNMax)
            Input(nFileNum, fNxMax)  '单双立杆交接位置
            If nSingleLevelMark = 0 Then
                frmTestMyControl.MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，N=" + Format(fNMax, "###0.000") + "kN；", False)
            Else
                frmTestMyControl.MyRechTxt1.InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" + Format(fNMax, "###0.000") + "kN，", False)
                frmTestMyControl.MyRechTxt1.InsertString("单双立杆交接位置N=" + Format(fNxMax, "###0.000") + "kN；", False)
            End If
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, fPole_W)
            frmTestMyControl.MyRechTxt1.InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(fPole_W, "###0.00") + "cm；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, fF_real)
            Input(nFileNum, fl_1)
            Input(nFileNum, fSteelF_DeadQua2)
            frmTestMyControl.MyRechTxt1.InsertString("　　 l", False)
            WriteDownNote("0", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 计算长度 (m),由公式 l", False)
            WriteDownNote("0", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = h + 2a 确定，l", False)
            WriteDownNote("0", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelF_DeadQua2, "###0.000") + "m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, fPole_Width_af)
            frmTestMyControl.MyRechTxt1.InsertString("　　 A", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 立杆净截面面积，A", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fPole_Width_af, "###0.000") + "cm", False)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, fPole_I)
            frmTestMyControl.MyRechTxt1.InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fPole_I, "###0.000") + "cm", False)
            WriteUpNote("3", False)
            frmTestMyControl.MyRechTxt1.InsertString("；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, fSteel_Pole_Up_W)
            frmTestMyControl.MyRechTxt1.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 由长细比，为", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fSteelF_DeadQua2 * 1000, "###0") + "/", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fPole_W * 10, "###0") + "=", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fSteel_Pole_Up_W, "###0") + "；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, fSteel_Pole_Up_W1)
            frmTestMyControl.MyRechTxt1.InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            frmTestMyControl.MyRechTxt1.InsertString("/i 的结果查表得到", False)
            frmTestMyControl.MyRechTxt1.InsertString(Format(fSteel_Pole_Up_W1, "###0.000") + "；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            ' fSteelPole_Width_af holds M_W in kN·m. It is printed here and again in the stress
            ' line as ×10⁶ N·mm.
            Input(nFileNum, fSteelPole_Width_af)
            frmTestMyControl.MyRechTxt1.InsertString("　　 M", False)
            WriteDownNote("W", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False)
            WriteDownNote("W", False)
            frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fSteelPole_Width_af, "###0.000") + "kN.m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            ' As in the no-wind part, the stress is saved before fNMax1 is reused for [f].
            Input(nFileNum, fNMax1)
            fSteel_Pole_Up_u = fNMax1
            frmTestMyControl.MyRechTxt1.InsertString("　　 ", False)

            PowerBmp.InsertLaDing(strPath, 6, False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertLineString(")；", False)

            SetDefault(False)

            Input(nFileNum, fNMax1)
            frmTestMyControl.MyRechTxt1.InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
            frmTestMyControl.MyRechTxt1.InsertString("[f]=" + Format(fNMax1, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            frmTestMyControl.MyRechTxt1.InsertString("经计算得到 ", False)
            frmTestMyControl.MyRechTxt1.InsertString("    σ=" + Format(fNMax * 1000, "###0"), False)
            frmTestMyControl.MyRechTxt1.InsertString("/(" + Format(fSteel_Pole_Up_W1, "###0.00"), False)
            frmTestMyControl.MyRechTxt1.InsertString("×" + Format(fPole_Width_af * 100, "###0"), False)
            ' The moment goes from kN·m to N·mm (× 10⁶) and W from cm³ to mm³ (× 1000). Example:
            ' 184000 / 4493 ≈ 41.0 N/mm² is added to the axial term.
            frmTestMyControl.MyRechTxt1.InsertString(")+" + Format(fSteelPole_Width_af * 1000 * 1000, "###0"), False)
            frmTestMyControl.MyRechTxt1.InsertString("/" + Format(fPole_I * 1000, "###0"), False)
            frmTestMyControl.MyRechTxt1.InsertString("=" + Format(fSteel_Pole_Up_u, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            frmTestMyControl.MyRechTxt1.InsertString("；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            ' The wind-case pass flag is read into nMark_QiangDu. Any value other than 1 fails and
            ' clears gblnOpt.
            Input(nFileNum, nMark_QiangDu)
            If nSingleLevelMark = 0 Then
                If nMark_QiangDu = 1 Then
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Else
                If nMark_QiangDu = 1 Then
                    WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            End If
            SetDefault(False)

            ' These reads again replace the pole-arrangement code and the junction force, with the
            ' same two-extra-field condition as in the no-wind part.
            Input(nFileNum, nSingleLevelMark)
            Input(nFileNum, fNxMax)

            ' This mirrors the condition at the end of the no-wind check. The two extra fields are
            ' read only for a double pole whose junction force is above 1.
            If (nSingleLevelMark = 1 Or nSingleLevelMark = 2) And fNxMax > 1 Then

                If nSingleLevelMark = 1 Then
                    fPole_Width_af = fPole_Width_af / 2
                    fPole_I = fPole_I / 2
                Else

                    If nSingleLevelMark = 2 Then
                        fPole_Width_af = fPole_Width_af / 1.4
                        fPole_I = fPole_I / 1.4
                    End If

                End If

                Input(nFileNum, fNxMax) '底部轴向力 first
                Input(nFileNum, nMark_QiangDu)
            End If

            SetDefault(False)
        End If
    End Sub

    ''' <summary>
    ''' Prints the allowed height without wind and, when flagged, the height with wind and the
    ''' smaller of the two. Both heights are read from the file; only the minimum is worked out
    ''' here.
    ''' </summary>
    Private Sub WriteMaxHigh(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim result_ As String
        Dim fSteelPole_Width_af As Single
        Dim fNMax As Single, fHsEnd_dingya As Double, fHsEnd_nodingya As Double
        Dim nMark_DingYa_real As Integer, fMark_QiangDu As Integer


        result_ = ""
        ' The first field of the height block is a label and is discarded.
        Input(nFileNum, result_)

        frmTestMyControl.MyRechTxt1.InsertString("不考虑风荷载时，双排脚手架允许搭设高度[H]，按下列计算：", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        WriteSpace(4, False)
        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Hs1.BMP", 100, 100, True, False)
        SetDefault(False)

        ' Three inputs share one variable, each printed before the next read, in this order:
        ' N_G2K, N_Q, g_k.
        Input(nFileNum, fSteelPole_Width_af)
        frmTestMyControl.MyRechTxt1.InsertString("其中  N", False)
        WriteDownNote("G2K", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 构配件自重标准值产生的轴向力，N", False)
        WriteDownNote("G2K", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelPole_Width_af, "###0.000") + "kN；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Input(nFileNum, fSteelPole_Width_af)
        frmTestMyControl.MyRechTxt1.InsertString("　   　 N", False)
        WriteDownNote("Q", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 活荷载标准值，                N", False)
        WriteDownNote("Q", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelPole_Width_af, "###0.000") + "kN；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Input(nFileNum, fSteelPole_Width_af)
        frmTestMyControl.MyRechTxt1.InsertString("　   　 g", False)
        WriteDownNote("k", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 每米立杆承受的结构自重标准值，g", False)
        WriteDownNote("k", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelPole_Width_af, "###0.000") + "kN/m；", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)


        Input(nFileNum, fNMax)
        ' The no-wind height is kept before fNMax is reused, because the minimum below compares it
        ' with the wind-case height.
        fHsEnd_dingya = fNMax
        frmTestMyControl.MyRechTxt1.InsertString("经计算得到，不考虑风荷载时，按照稳定性计算的搭设高度 [H]", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fNMax, "###0.000") + "米。", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' When this flag is 1 one more value follows in the file. It is consumed and not printed.
        Input(nFileNum, nMark_DingYa_real)
        If nMark_DingYa_real = 1 Then
            Input(nFileNum, fNMax)
        End If

        ' The wind-case height and the governing minimum are printed only when this flag is 1.
        ' Otherwise the report shows the no-wind height alone, with no minimum line.
        Input(nFileNum, fMark_QiangDu)
        ' fMark_QiangDu is an Integer flag that controls the whole wind-case block.
        If fMark_QiangDu = 1 Then
            frmTestMyControl.MyRechTxt1.InsertString("考虑风荷载时，双排脚手架允许搭设高度[H]，按下列计算：", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_Hs2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' The wind case repeats the three inputs and adds M_wk before its height.
            Input(nFileNum, fSteelPole_Width_af)
            frmTestMyControl.MyRechTxt1.InsertString("其中  N", False)
            WriteDownNote("G2K", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 构配件自重标准值产生的轴向力，N", False)
            WriteDownNote("G2K", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelPole_Width_af, "###0.000") + "kN；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            Input(nFileNum, fSteelPole_Width_af)
            frmTestMyControl.MyRechTxt1.InsertString("　　    N", False)
            WriteDownNote("Q", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 活荷载标准值，               N", False)
            WriteDownNote("Q", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelPole_Width_af, "###0.000") + "kN；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)


            Input(nFileNum, fSteelPole_Width_af)

            frmTestMyControl.MyRechTxt1.InsertString("　   　 g", False)
            WriteDownNote("k", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 每米立杆承受的结构自重标准值，g", False)
            WriteDownNote("k", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelPole_Width_af, "###0.000") + "kN/m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)


            Input(nFileNum, fSteelPole_Width_af)
            frmTestMyControl.MyRechTxt1.InsertString("　　   M", False)
            WriteDownNote("wk", False)
            frmTestMyControl.MyRechTxt1.InsertString(" —— 计算立杆段由风荷载标准值产生的弯矩，M", False)
            WriteDownNote("wk", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelPole_Width_af, "###0.000") + "kN.m；", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            ' The wind-case height is kept in fHsEnd_nodingya, so both heights are still available
            ' for the minimum.
            Input(nFileNum, fNMax)
            fHsEnd_nodingya = fNMax
            frmTestMyControl.MyRechTxt1.InsertString("经计算得到，考虑风荷载时，按照稳定性计算的搭设高度 [H]", False)
            frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fNMax, "###0.000") + "米。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)

            ' As in the no-wind case, a flag of 1 is followed by one more field, which is consumed
            ' and not printed.
            Input(nFileNum, nMark_DingYa_real)
            If nMark_DingYa_real = 1 Then
                Input(nFileNum, fNMax)
            End If

            frmTestMyControl.MyRechTxt1.InsertString("取上面两式计算结果的最小值，", False)
            ' The smaller of the two heights governs. Example: 45.300 m and 38.700 m give 38.700
            ' m.
            frmTestMyControl.MyRechTxt1.InsertLineString("脚手架允许搭设高度 [H]=" + Format(Min(fHsEnd_dingya, fHsEnd_nodingya), "0.000") + "米。", False)

            ' The 24 m limit is fixed text and is not compared with the computed height.
            frmTestMyControl.MyRechTxt1.InsertLineString("根据规范构造要求，脚手架搭设高度不宜超过24米；当超过24米时，应另行专门设计。", False)

        End If

    End Sub

    ''' <summary>
    ''' Writes the tie section with a different connection-code mapping from WriteLianWall. Its
    ''' reads match WriteLianWall up to the connection code. After that, code 0 has a two-state
    ''' clamp check, 1 is the weld with six fields, and 2 to 7 print a picture without reading more.
    ''' </summary>
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim result_ As String
        Dim fSteelA_zhouxiang As Single, fSteelF_DeadQua As Single
        Dim fSteelh_yield As Single
        Dim fSteelWaveH_Han As Single, fSteelPolePianXin As Single, Hzl As Single
        Dim nSteel_QiangDuS As Integer
        Dim nMark_QiangDu As Integer, fMark_Lain_Style As Integer

        result_ = ""
        Input(nFileNum, result_)

        With frmTestMyControl.MyRechTxt1

            Input(nFileNum, fMark_Lain_Style)
            ' Style 0 builds the wind-free text piece by piece with InsertString and subscript
            ' calls, and reads nothing more from the file.
            If fMark_Lain_Style = 0 Then
                .InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                .InsertLineString("", False)
                .InsertString("     N", False)
                WriteDownNote("l", False)
                .InsertString(" = N", False)
                WriteDownNote("lw", False)
                .InsertString(" + N", False)
                WriteDownNote("o", False)
                .InsertLineString("", False)

                .InsertString("其中  N", False)
                WriteDownNote("lw", False)
                .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                .InsertLineString("", False)

                .InsertString("               N", False)
                WriteDownNote("lw", False)
                .InsertString(" = " + Format(gfLiveL_XiShu, "###0.00") + " × w", False)
                WriteDownNote("k", False)
                .InsertString(" × A", False)
                WriteDownNote("w", False)
                .InsertLineString("", False)

                .InsertString("      w", False)
                WriteDownNote("k", False)
                .InsertString(" —— 风荷载标准值，w", False)
                WriteDownNote("k", False)
                ' In the wind-free text, w_k is printed as a fixed 0.0.
                .InsertString(" = 0.0kN/m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                .InsertString("      A", False)
                WriteDownNote("w", False)
                .InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", False)
                .InsertLineString("", False)

                .InsertString("      N", False)
                WriteDownNote("o", False)
                .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", False)
                .InsertLineString("", False)

                .InsertString("连墙件轴向力设计值 N", False)
                WriteDownNote("f", False)
                .InsertString(" = 0.85", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("A[f]", False)
                .InsertLineString("", False)

                .InsertLineString("不考虑风荷载连墙件的轴向力计算无需计算!", False)

            Else

                .InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                .InsertLineString("", False)
                .InsertString("                 N", False)
                WriteDownNote("l", False)
                .InsertString(" = N", False)
                WriteDownNote("lw", False)
                .InsertString(" + N", False)
                WriteDownNote("o", False)
                .InsertLineString("", False)

                .InsertString("其中  N", False)
                WriteDownNote("lw", False)
                .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                .InsertLineString("", False)

                .InsertString("                 N", False)
                WriteDownNote("lw", False)

                .InsertString(" = " + Format(gfLiveL_XiShu, "###0.00") + " × w", False)
                WriteDownNote("k", False)

                .InsertString(" × A", False)
                WriteDownNote("w", False)
                .InsertLineString("", False)

                ' The fields follow the same order as in WriteLianWall: w_k, then the two spacings
                ' and the area, N_o, N_lw and N_l.
                Input(nFileNum, fSteelWaveH_Han)
                .InsertString("      w", False)
                WriteDownNote("k", False)

                .InsertString(" —— 风荷载标准值，w", False)
                WriteDownNote("k", False)
                .InsertString(" = " + Format(fSteelWaveH_Han, "###0.000") + "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)


                Input(nFileNum, fSteelA_zhouxiang)
                Input(nFileNum, Hzl)
                Input(nFileNum, fSteelWaveH_Han)
                .InsertString("      A", False)
                WriteDownNote("w", False)
                .InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False)
                WriteSpace(21, False)
                .InsertString(" A", False)
                WriteDownNote("w", False)
                .InsertString(" = " + Format(fSteelA_zhouxiang, "###0.00") + "×", False)
                .InsertString(Format(Hzl, "###0.00"), False)
                .InsertString(" = " + Format(fSteelWaveH_Han, "###0.000") + "m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)


                Input(nFileNum, fSteelWaveH_Han)

                .InsertString("      N", False)
                WriteDownNote("o", False)
                .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False)
                WriteDownNote("o", False)
                .InsertString(" = " + Format(fSteelWaveH_Han, "###0.000"), False)
                .InsertLineString("", False)

                Input(nFileNum, fSteelWaveH_Han)
                .InsertString("经计算得到 N", False)
                WriteDownNote("lw", False)

                .InsertString(" = " + Format(fSteelWaveH_Han, "###0.000") + "kN，", False)
                Input(nFileNum, fSteelWaveH_Han)

                .InsertString("连墙件轴向力计算值 N", False)
                WriteDownNote("l", False)

                .InsertString(" = " + Format(fSteelWaveH_Han, "###0.000") + "kN", False)
                .InsertLineString("", False)


                ' The capacity formulas here carry no γ0, and the strength line carries no 0.85,
                ' whatever nMark_GuiFan holds.
                .InsertString("根据连墙件杆件强度要求，轴向力设计值 N", False)
                WriteDownNote("f1", False)
                .InsertString(" = ", False)
                .InsertString("An[f]", False)
                .InsertLineString("", False)

                .InsertString("根据连墙件杆件稳定性要求，轴向力设计值 N", False)
                WriteDownNote("f2", False)
                .InsertString(" = ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("A[f]", False)
                .InsertLineString("", False)

                ' Slenderness fields, in read order: length, radius, φ. They are printed as l/i
                ' and then the value from the table.
                Input(nFileNum, fSteelA_zhouxiang)
                Input(nFileNum, Hzl)
                Input(nFileNum, fSteelWaveH_Han)
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                .InsertString("/i=" + Format(fSteelA_zhouxiang, "###0.00"), False)
                .InsertString("/" + Format(Hzl, "###0.00"), False)
                .InsertString("的结果查表得到", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + Format(fSteelWaveH_Han, "###0.00") + "；", False)
                .InsertLineString("", False)


                ' The read order is net area, gross area, [f], the same order as printed.
                Input(nFileNum, fSteelA_zhouxiang)
                Input(nFileNum, fSteelWaveH_Han)

                Input(nFileNum, Hzl)
                .InsertString("     净截面面积 An = " + Format(fSteelA_zhouxiang, "###0.00") + "cm", False)
                WriteUpNote("2", False)

                .InsertString("；毛截面面积 A = " + Format(fSteelWaveH_Han, "###0.00") + "cm", False)
                WriteUpNote("2", False)

                .InsertString("；[f] = " + Format(Hzl, "###0.00") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)

                Input(nFileNum, fSteelWaveH_Han)

                .InsertString("经过计算得到 N", False)
                WriteDownNote("f1", False)
                .InsertString(" = " + Format(fSteelWaveH_Han, "###0.000") + "kN", False)
                .InsertLineString("", False)

                ' The strength flag is read after N_f1. Any value other than 1 fails and clears
                ' gblnOpt.
                Input(nFileNum, nMark_QiangDu)
                If nMark_QiangDu = 1 Then
                    WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If

                .InsertLineString("", False)
                SetDefault(False)

                Input(nFileNum, fSteelWaveH_Han)

                .InsertString("经过计算得到 N", False)
                WriteDownNote("f", False)

                .InsertString(" = " + Format(fSteelWaveH_Han, "###0.000") + "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, nMark_QiangDu)

                If nMark_QiangDu = 1 Then
                    WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If

                .InsertLineString("", False)
                SetDefault(False)


                ' Connection codes here: 0 is a single clamp with a two-state flag, 1 is a weld
                ' with six fields and a flag, and 2 to 7 print a picture only. Any code above 7
                ' prints nothing.
                Input(nFileNum, fMark_Lain_Style)
                If fMark_Lain_Style = 0 Then

                    .InsertString("连墙件采用扣件与墙体连接。", False)
                    .InsertLineString("", False)

                    Input(nFileNum, nSteel_QiangDuS)
                    Input(nFileNum, fSteelWaveH_Han)
                    ' This check has two states only: 1 passes below 8.0 kN, and anything else
                    ' fails.
                    If nSteel_QiangDuS = 1 Then
                        WriteW("经过计算得到 N&1&=" + Format(fSteelWaveH_Han, "###0.000") + "kN 小于扣件的抗滑力8.0kN，满足要求！", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" + Format(fSteelWaveH_Han, "###0.000") + "kN 大于扣件的抗滑力8.0kN，不满足要求", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertLineString("", False)
                    WriteSpace(16, False)

                    ' The clamp diagram follows the same IndexLian and NumBigPole rule as in
                    ' WriteLianWall.
                    If IndexLian = 0 Then
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_1.BMP", 100, 100, True, False)
                    Else
                        If NumBigPole = 1 Then
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_3.BMP", 100, 100, True, False)
                        Else
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_2.BMP", 100, 100, True, False)
                        End If
                    End If

                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("连墙件扣件连接示意图", False)
                    .InsertLineString("", False)
                Else
                    If fMark_Lain_Style = 1 Then
                        .InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                        .InsertLineString("", False)
                        WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Han_00.BMP", 100, 100, True, False)
                        SetDefault(False)

                        Input(nFileNum, fSteelA_zhouxiang)
                        Input(nFileNum, Hzl)
                        Input(nFileNum, fSteelWaveH_Han)
                        Input(nFileNum, fSteelPolePianXin)
                        Input(nFileNum, fSteelF_DeadQua)
                        Input(nFileNum, fSteelh_yield)

                        ' The tie force is read in N and printed in kN by dividing by 1000.
                        .InsertString("其中 N为连墙件的轴向拉力，N=" + Format(fSteelA_zhouxiang / 1000, "###0.000") + "kN；", False)
                        .InsertLineString("", False)
                        .InsertString("     l", False)
                        WriteDownNote("w", False)
                        .InsertString("为连墙件的周长，取3.1416×" + Format(Hzl, "###0.0"), False)
                        .InsertString("=" + Format(fSteelWaveH_Han, "###0.00") + "mm；", False)
                        .InsertLineString("", False)

                        .InsertString("     t为连墙件的厚度，t=" + Format(fSteelPolePianXin, "###0.00") + "mm；", False)
                        .InsertLineString("", False)

                        .InsertString("     f", False)
                        WriteDownNote("t", False)
                        .InsertString("或f", False)
                        WriteDownNote("c", False)
                        .InsertString("为对接焊缝的抗拉或抗压强度，取" + Format(fSteelh_yield, "###0.0") + "N/mm", False)
                        WriteUpNote("2", False)
                        .InsertString("；", False)
                        .InsertLineString("", False)

                        .InsertString("经过焊缝抗拉强度", False)
                        PowerBmp.InsertLaDing(strPath, 6, False)
                        .InsertString(" = " + Format(fSteelA_zhouxiang, "###0.00"), False)
                        .InsertString("/(" + Format(fSteelWaveH_Han, "###0.00"), False)
                        .InsertString("×" + Format(fSteelPolePianXin, "###0.00"), False)
                        .InsertString(") = " + Format(fSteelF_DeadQua, "###0.00") + "N/mm", False)
                        WriteUpNote("2", False)
                        .InsertString("。", False)
                        .InsertLineString("", False)

                        Input(nFileNum, nSteel_QiangDuS)
                        If nSteel_QiangDuS = 1 Then
                            WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                        Else
                            WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                            gblnOpt = False
                        End If
                        .InsertLineString("", False)
                        SetDefault(False)
                        WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_1.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16, False)
                        .InsertString("连墙件对接焊缝连接示意图", False)
                        .InsertLineString("", False)

                    Else
                        If fMark_Lain_Style = 2 Then
                            .InsertString("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", False)
                            .InsertLineString("", False)
                            WriteSpace(16, False)
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_2.BMP", 100, 100, True, False)
                            SetDefault(False)
                            WriteSpace(16, False)
                            .InsertString("连墙件普通螺栓连接示意图", False)
                            .InsertLineString("", False)

                        Else
                            If fMark_Lain_Style = 3 Then

                                .InsertString("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", False)
                                .InsertLineString("", False)
                                WriteSpace(16, False)
                                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_3.BMP", 100, 100, True, False)
                                SetDefault(False)
                                WriteSpace(16, False)
                                .InsertString("连墙件膨胀螺栓连接示意图", False)
                                .InsertLineString("", False)

                            Else
                                ' Codes 4 to 7 print no explanatory sentence, only a picture and
                                ' its caption.
                                If fMark_Lain_Style = 4 Then
                                    WriteSpace(16, False)
                                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_4.BMP", 100, 100, True, False)
                                    SetDefault(False)
                                    WriteSpace(16, False)
                                    .InsertString("连墙件连接示意图", False)
                                    .InsertLineString("", False)

                                Else
                                    If fMark_Lain_Style = 5 Then
                                        WriteSpace(16, False)
                                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_5.BMP", 100, 100, True, False)
                                        SetDefault(False)

                                        WriteSpace(16, False)
                                        .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                                        .InsertLineString("", False)

                                    Else
                                        If fMark_Lain_Style = 6 Then
                                            WriteSpace(16, False)
                                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_6.BMP", 100, 100, True, False)
                                            SetDefault(False)
                                            WriteSpace(16, False)
                                            .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                                            .InsertLineString("", False)
                                        Else

                                            If fMark_Lain_Style = 7 Then
                                                WriteSpace(16, False)

                                                If IndexLian = 0 Then
                                                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_1.BMP", 100, 100, True, False)
                                                Else

                                                    If NumBigPole = 1 Then
                                                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_3.BMP", 100, 100, True, False)
                                                    Else
                                                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_2.BMP", 100, 100, True, False)
                                                    End If
                                                End If
                                                SetDefault(False)
                                                WriteSpace(16, False)
                                                .InsertString("连墙件双扣件连接示意图", False)
                                                .InsertLineString("", False)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Writes the wall-tie section. When the first code is 0 it prints only a wind-free
    ''' explanation. Any other value reads the wind force, the strength and stability capacities
    ''' with their flags, then a connection code that picks the clamp, weld or picture branch.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim result_ As String
        Dim fSteelA_zhouxiang As Single, fSteelF_DeadQua As Single
        Dim fSteelh_yield As Single
        Dim fSteelWaveH_Han As Single, fSteelPolePianXin As Single, Hzl As Single
        Dim nSteel_QiangDuS As Integer
        Dim nMark_QiangDu As Integer, fMark_Lain_Style As Integer

        result_ = ""
        ' The first field of the tie block is a label and is discarded.
        Input(nFileNum, result_)

        With frmTestMyControl.MyRechTxt1

            ' A style of 0 prints the wind-free text and reads nothing more from the file. Any
            ' other value reads the full wind, capacity and connection fields.
            Input(nFileNum, fMark_Lain_Style)
            If fMark_Lain_Style = 0 Then
                ' In WriteZWL_U_D text, "#…#" carries a superscript and "&…&" a subscript. These
                ' are the same marks the other sections produce with WriteUpNote and
                ' WriteDownNote.
                WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
                WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                WriteZWL_U_D("               N&lw& = " + Format(gfLiveL_XiShu, "###0.00") + " × w&k& × A&w&", True, False)
                WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True, False)
                WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
                WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)
                WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True, False)
                WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True, False)
            Else
                WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
                WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                WriteZWL_U_D("               N&lw& = " + Format(gfLiveL_XiShu, "###0.00") + " × w&k& × A&w&", True, False)
                ' fSteelWaveH_Han is reused for most single values read in this method, and each
                ' is printed before the next read.
                Input(nFileNum, fSteelWaveH_Han)
                WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " + Format(fSteelWaveH_Han, "###0.000") + "kN/m#2#；", True, False)

                ' Fields in read order: vertical spacing, horizontal spacing, windward area.
                Input(nFileNum, fSteelA_zhouxiang)
                Input(nFileNum, Hzl)
                Input(nFileNum, fSteelWaveH_Han)
                WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
                WriteSpace(21, False)
                ' The windward area covered by one tie is vertical spacing times horizontal
                ' spacing. Example: 3.60 × 3.00 = 10.800 m².
                WriteZWL_U_D(" A&w& = " + Format(fSteelA_zhouxiang, "###0.00") + "×" + Format(Hzl, "###0.00") + " = " + Format(fSteelWaveH_Han, "###0.000") + "m#2#；", True, False)

                Input(nFileNum, fSteelWaveH_Han)
                WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " + Format(fSteelWaveH_Han, "###0.000"), True, False)

                ' N_lw is read first, then N_l. Example: 1.4 × 0.300 × 10.800 = 4.536 kN, and with
                ' N_o 3.000 the total is 7.536 kN.
                Input(nFileNum, fSteelWaveH_Han)
                WriteZWL_U_D("经计算得到 N&lw& = " + Format(fSteelWaveH_Han, "###0.000") + "kN，", True, False)
                Input(nFileNum, fSteelWaveH_Han)
                WriteZWL_U_D("连墙件轴向力计算值 N&l& = " + Format(fSteelWaveH_Han, "###0.000") + "kN", True, False)

                ' With nMark_GuiFan 0, the capacity formulas divided by γ0 are the ones printed.
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
                Else
                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
                End If


                ' Slenderness fields, in read order: length l, radius i, and φ from the table.
                Input(nFileNum, fSteelA_zhouxiang)
                Input(nFileNum, Hzl)
                Input(nFileNum, fSteelWaveH_Han)
                WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" + Format(fSteelA_zhouxiang, "###0.00") + "/" + Format(Hzl, "###0.00") + "的结果查表得到φ=" + Format(fSteelWaveH_Han, "###0.00") + "；", True, False)

                ' The read order is net area, gross area, [f], the same order as printed.
                Input(nFileNum, fSteelA_zhouxiang)
                Input(nFileNum, fSteelWaveH_Han)
                Input(nFileNum, Hzl)
                WriteZWL_U_D("     净截面面积 Ac = " + Format(fSteelA_zhouxiang, "###0.00") + "cm#2#；毛截面面积 A = " + Format(fSteelWaveH_Han, "###0.00") + "cm#2#；[f] = " + Format(Hzl, "###0.00") + "N/mm#2#。", True, False)

                ' N_f1 is read as a result. For example, 0.85 × 424 mm² × 205 N/mm² ≈ 73.88 kN
                ' before any γ0 division.
                Input(nFileNum, fSteelWaveH_Han)
                WriteZWL_U_D("经过计算得到 N&f1& = " + Format(fSteelWaveH_Han, "###0.000") + "kN", True, False)
                Input(nFileNum, nMark_QiangDu) '连墙件的设计计算满足强度设计要求
                If nMark_QiangDu = 1 Then
                    WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If

                WriteZWL_U_D("", True, False)
                SetDefault(False)

                ' N_f2 also includes φ. With φ 0.50, the same section gives 0.85 × 0.50 × 424 ×
                ' 205 ≈ 36.94 kN before γ0.
                Input(nFileNum, fSteelWaveH_Han)
                WriteZWL_U_D("经过计算得到 N&f2& = " + Format(fSteelWaveH_Han, "###0.000") + "kN", True, False)
                Input(nFileNum, nMark_QiangDu) '连墙件的设计计算满足稳定性设计要求
                If nMark_QiangDu = 1 Then
                    WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If

                WriteZWL_U_D("", True, False)
                SetDefault(False)


                ' This second code selects the connection type. 0 is a single clamp, 1 a double
                ' clamp and 2 a weld. 3 to 7 print the clamp slip check followed by their own
                ' diagram.
                Input(nFileNum, fMark_Lain_Style)
                If fMark_Lain_Style = 0 Then

                    ' Single-clamp branch: the flag and the tie force are read next, and the force
                    ' is printed with three decimals in every verdict.
                    WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)

                    Input(nFileNum, nSteel_QiangDuS)
                    Input(nFileNum, fSteelWaveH_Han)
                    ' The clamp flag has three states. 1 is within the 8.0 kN single-clamp slip
                    ' limit. 0 is above 8.0 kN but within the 12.0 kN double-clamp limit. Any
                    ' other value is above both. Both limits are fixed text; the flag alone
                    ' decides.
                    If nSteel_QiangDuS = 1 Then
                        WriteW("经过计算得到 N&1&=" + Format(fSteelWaveH_Han, "###0.000") + "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        WriteW("连墙件单扣件满足要求!", True, True, False)
                    Else
                        If nSteel_QiangDuS = 0 Then
                            WriteW("经过计算得到 N&1&=" + Format(fSteelWaveH_Han, "###0.000") + "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                            WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                            gblnOpt = False
                        Else
                            WriteW("经过计算得到 N&1&=" + Format(fSteelWaveH_Han, "###0.000") + "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                            WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                            gblnOpt = False
                        End If
                    End If
                    WriteZWL_U_D("", True, False)
                    WriteSpace(16, False)

                    ' When IndexLian is nonzero, NumBigPole from WriteBasicValue picks the
                    ' diagram. One extra bar gives the _3 picture and any other count gives _2.
                    If IndexLian = 0 Then
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_1.BMP", 100, 100, True, False)
                    Else
                        If NumBigPole = 1 Then
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_3.BMP", 100, 100, True, False)
                        Else
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_2.BMP", 100, 100, True, False)
                        End If
                    End If

                    SetDefault(False)
                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件扣件连接示意图", True, False)
                Else
                    If fMark_Lain_Style = 1 Then
                        ' The double-clamp branch reads the same two fields as the single clamp,
                        ' but its flag has only two states.
                        WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)

                        Input(nFileNum, nSteel_QiangDuS)
                        Input(nFileNum, fSteelWaveH_Han)
                        If nSteel_QiangDuS = 1 Then
                            ' Only the double-clamp limit of 12.0 kN applies here. Any flag other
                            ' than 1 fails.
                            WriteW("经过计算得到 N&1&=" + Format(fSteelWaveH_Han, "###0.000") + "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                            WriteW("连墙件双扣件满足要求!", True, True, False)
                        Else
                            WriteW("经过计算得到 N&1&=" + Format(fSteelWaveH_Han, "###0.000") + "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                            WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                            gblnOpt = False
                        End If
                        WriteZWL_U_D("", True, False)
                        WriteSpace(16, False)

                        ' The double-clamp diagrams use the Lian_7 set, chosen by the same
                        ' IndexLian and NumBigPole rule as the single clamp.
                        If IndexLian = 0 Then
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_1.BMP", 100, 100, True, False)
                        Else

                            If NumBigPole = 1 Then
                                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_3.BMP", 100, 100, True, False)
                            Else
                                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_2.BMP", 100, 100, True, False)
                            End If
                        End If
                        SetDefault(False)
                        WriteSpace(16, False)
                        WriteZWL_U_D("连墙件双扣件连接示意图", True, False)

                    Else

                        If fMark_Lain_Style = 2 Then
                            WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                            WriteSpace(16, False)
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Han_00.BMP", 100, 100, True, False)
                            SetDefault(False)

                            ' Six fields are read: tie force in N, tube diameter, perimeter,
                            ' thickness, weld stress, weld design strength.
                            Input(nFileNum, fSteelA_zhouxiang)
                            Input(nFileNum, Hzl)
                            Input(nFileNum, fSteelWaveH_Han)
                            Input(nFileNum, fSteelPolePianXin)
                            Input(nFileNum, fSteelF_DeadQua)
                            Input(nFileNum, fSteelh_yield)

                            ' The tie force is read in N and printed in kN. The perimeter is
                            ' 3.1416 × D, so D 48 gives 150.80 mm. Weld stress is N / (perimeter ×
                            ' thickness), for example 6000 / (150.80 × 3.00) = 13.26 N/mm².
                            WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" + Format(fSteelA_zhouxiang / 1000, "###0.000") + "kN；", True, False)
                            WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" + Format(Hzl, "###0.0") + "=" + Format(fSteelWaveH_Han, "###0.00") + "mm；", True, False)
                            WriteZWL_U_D("     t为连墙件的厚度，t=" + Format(fSteelPolePianXin, "###0.00") + "mm；", True, False)
                            WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" + Format(fSteelh_yield, "###0.0") + "N/mm#2#；", True, False)
                            WriteZWL_U_D("经过计算焊缝抗拉强度σ = " + Format(fSteelA_zhouxiang, "###0.00") + "/(" + Format(fSteelWaveH_Han, "###0.00") + "×" + Format(fSteelPolePianXin, "###0.00") + ") = " + Format(fSteelF_DeadQua, "###0.00") + "N/mm#2#。", True, False)

                            ' The weld flag is read last. Any value other than 1 fails and clears
                            ' gblnOpt.
                            Input(nFileNum, nSteel_QiangDuS)
                            If nSteel_QiangDuS = 1 Then
                                WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                            Else
                                WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                                gblnOpt = False
                            End If
                            WriteZWL_U_D("", True, False)
                            SetDefault(False)
                            WriteSpace(16, False)
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_1.BMP", 100, 100, True, False)
                            SetDefault(False)
                            WriteSpace(16, False)
                            WriteZWL_U_D("连墙件对接焊缝连接示意图", True, False)
                        Else

                            ' Styles 3 to 7 read the clamp flag and force before their diagram.
                            ' Any code above 7 also reads them but inserts no diagram.
                            Input(nFileNum, nSteel_QiangDuS)
                            Input(nFileNum, fSteelWaveH_Han)
                            If nSteel_QiangDuS = 1 Then
                                ' Same three-state flag and limits as the single-clamp case above.
                                WriteW("经过计算得到 N&1&=" + Format(fSteelWaveH_Han, "###0.000") + "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                                WriteW("扣件抗滑力验算满足要求!", True, True, False)
                            Else
                                If nSteel_QiangDuS = 0 Then
                                    WriteW("经过计算得到 N&1&=" + Format(fSteelWaveH_Han, "###0.000") + "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                                    WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                                    gblnOpt = False
                                Else
                                    WriteW("经过计算得到 N&1&=" + Format(fSteelWaveH_Han, "###0.000") + "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                                    WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                                    gblnOpt = False
                                End If
                            End If

                            WriteZWL_U_D("", True, False)
                            ' Codes 3 and 4 print a bolt sentence before their picture. Codes 5 to
                            ' 7 print only a picture and caption. The picture index is one below
                            ' the code, for example code 3 uses Lian_2.
                            If fMark_Lain_Style = 3 Then
                                WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                                WriteSpace(16, False)
                                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_2.BMP", 100, 100, True, False)
                                SetDefault(False)
                                WriteSpace(16, False)
                                WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)
                            Else
                                If fMark_Lain_Style = 4 Then
                                    WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                                    WriteSpace(16, False)
                                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_3.BMP", 100, 100, True, False)
                                    SetDefault(False)
                                    WriteSpace(16, False)
                                    WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)
                                Else
                                    If fMark_Lain_Style = 5 Then
                                        WriteSpace(16, False)
                                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_4.BMP", 100, 100, True, False)
                                        SetDefault(False)

                                        WriteSpace(16, False)
                                        ' The captions for codes 5 to 7 are written with
                                        ' InsertString and InsertLineString. They contain no
                                        ' superscript or subscript marks.
                                        .InsertString("连墙件连接示意图", False)
                                        .InsertLineString("", False)

                                    Else
                                        If fMark_Lain_Style = 6 Then

                                            WriteSpace(16, False)
                                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_5.BMP", 100, 100, True, False)
                                            SetDefault(False)
                                            WriteSpace(16, False)
                                            .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                                            .InsertLineString("", False)

                                        Else
                                            If fMark_Lain_Style = 7 Then

                                                WriteSpace(16, False)
                                                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_6.BMP", 100, 100, True, False)
                                                SetDefault(False)
                                                WriteSpace(16, False)
                                                .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                                                .InsertLineString("", False)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Checks the average pressure under a pole base. Unlike the other sections, pass or fail here
    ''' comes from a comparison made in this method. It uses NGk and NQk from WriteLoad and the area
    ''' and design bearing value read from the file.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim result_ As String
        Dim fSteelPole_Width_af As Single
        Dim nSteel_QiangDuS As Integer
        Dim fSteelF_H_M_A As Double, fSteelF_Strength As Double, fSteelF_Order As Double

        result_ = ""
        ' The first field of the foundation block is a label and is discarded.
        Input(nFileNum, result_)

        frmTestMyControl.MyRechTxt1.InsertString("立杆基础底面的平均压力应满足下式的要求", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' The check p_k ≤ f_g is fixed text. The actual comparison is done further down on the two
        ' values.
        WriteZW_U_D("    p&k& ≤ f&g&", True, False)

        ' All three fields go into the same variable, so only the third one, the footing area in
        ' m², survives. The first two are read only to keep the read position on the data file's
        ' layout.
        Input(nFileNum, fSteelPole_Width_af)
        Input(nFileNum, fSteelPole_Width_af)
        Input(nFileNum, fSteelPole_Width_af)
        fSteelF_H_M_A = fSteelPole_Width_af

        ' Both loads are standard values that WriteLoad stores in NGk and NQk, so WriteLoad must
        ' run earlier in the same report. The pressure is kN over m², which gives kPa. Example:
        ' (5.20 + 3.00) / 0.25 = 32.80 kPa. This is Double division, so a zero area gives Infinity
        ' (or NaN when both loads are also zero). Either one fails the comparison further down.
        fSteelF_Order = (NQk + NGk) / fSteelF_H_M_A
        ' p_k is printed before N_k, although it is derived from it. Both are shown with two
        ' decimals.
        WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" + Format(fSteelF_Order, "###0.00") + " (kPa)", True, False)
        ' N_k is printed as NGk + NQk. The sum is computed here, not read from the file.
        WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " + Format(NGk, "###0.00") + "+" + Format(NQk, "###0.00") + "=" + Format(NQk + NGk, "###0.00") + "kN", True, False)
        frmTestMyControl.MyRechTxt1.InsertString("      A", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 基础底面面积 (m", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString(")；A", False)
        ' The area is printed with two decimals, so an area of 0.25 m² shows as 0.25 and 0.125 as
        ' 0.13.
        frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelF_H_M_A, "###0.00"), False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' This field is the design bearing value f_g used in the verdict. It is copied into
        ' fSteelF_Strength before the variable is reused.
        Input(nFileNum, fSteelPole_Width_af)
        frmTestMyControl.MyRechTxt1.InsertString("     f", False)
        WriteDownNote("g", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 地基承载力设计值 (kN/m", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString(")；f", False)
        WriteDownNote("g", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelPole_Width_af, "###0.00"), False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        fSteelF_Strength = fSteelPole_Width_af
        frmTestMyControl.MyRechTxt1.InsertString("地基承载力设计值应按下式计算", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertString("                   f", False)
        WriteDownNote("g", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = k", False)
        WriteDownNote("c", False)
        frmTestMyControl.MyRechTxt1.InsertString(" × f", False)
        WriteDownNote("gk", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' k_c and f_gk are only printed, and f_g is not recomputed as their product. For example,
        ' 1.00 × 170.00 matches an f_g of 170.00 only if the file holds it.
        Input(nFileNum, fSteelPole_Width_af)
        frmTestMyControl.MyRechTxt1.InsertString("其中  k", False)
        WriteDownNote("c", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 脚手架地基承载力调整系数；k", False)
        WriteDownNote("c", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelPole_Width_af, "###0.00"), False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        Input(nFileNum, fSteelPole_Width_af)
        frmTestMyControl.MyRechTxt1.InsertString("     f", False)
        WriteDownNote("gk", False)
        frmTestMyControl.MyRechTxt1.InsertString(" —— 地基承载力特征值；f", False)
        WriteDownNote("gk", False)
        frmTestMyControl.MyRechTxt1.InsertString(" = " + Format(fSteelPole_Width_af, "###0.00"), False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' This flag is consumed only to keep the file position aligned. It plays no part in the
        ' verdict.
        Input(nFileNum, nSteel_QiangDuS)
        ' The verdict comes from this local comparison of computed pressure against the design
        ' bearing value read above, not from the flag just read. A pressure exactly equal to the
        ' bearing value passes.
        If fSteelF_Order <= fSteelF_Strength Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            ' Here gblnOpt is cleared before the message, while other sections clear it after. The
            ' order does not change the output.
            gblnOpt = False
            WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
        End If

        SetDefault(False)

    End Sub


End Class
