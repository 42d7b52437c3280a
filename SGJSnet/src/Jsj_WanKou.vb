' Builds the printed calculation report for a double-row cup-lock steel tube scaffold by replaying
' precomputed values from a sequential text data file into the rich-text control
' frmTestMyControl.MyRechTxt1. WriteJiSuanShu prints the title and calls Write_Jing_Book, which
' opens the file and runs the section writers in a fixed order. Each writer consumes its own block
' of values with Input, so the calls must follow the order the file was written or every later
' section reads shifted values. WriteBasicValue sets the shared coefficients that later sections
' print, and any failed check clears the global gblnOpt.
Imports SGJSnet.Data

''' <summary>
''' Each instance writes one report. The private fields carry values from one section writer to
''' another within the same pass over the data file.
''' </summary>
Public Class Jsj_WanKou
    Inherits ClsBK
    ''' <summary>
    ''' Total dead-load standard axial force, copied from the summed value that WriteLoad prints.
    ''' </summary>
    Private NGk As Double
    ''' <summary>
    ''' Live-load standard axial force, copied from the value WriteLoad prints after the dead-load
    ''' total.
    ''' </summary>
    Private NQk As Double
    ''' <summary>
    ''' Inserts the bitmap diagrams and symbol glyphs used throughout the report. WriteJiSuanShu
    ''' sets it to Nothing once the report is finished.
    ''' </summary>
    Private PowerBmp As InsertBmp = New InsertBmp
    ''' <summary>
    ''' Turns the integer tube-type codes read in WriteBasicValue into descriptive text. The second
    ''' argument of GetSteelTubeTypeWK selects which list of tube types the code refers to.
    ''' </summary>
    Private yFunc As Jsj_Function = New Jsj_Function
    ''' <summary>
    ''' Used only by WriteLianWall_bak, together with NumBigPole, to choose which wall-tie fastener
    ''' diagram is inserted. Zero picks the first image variant.
    ''' </summary>
    Private IndexLian As Integer
    ''' <summary>
    ''' Set in WriteBasicValue from the code for extra transverse bars between main nodes.
    ''' WriteLianWall_bak reads it when choosing its diagrams.
    ''' </summary>
    Private NumBigPole As Integer
    ''' <summary>
    ''' Entry point for the whole report. The title must be written before the body so that it
    ''' appears first in the rich-text control. strPath is the folder that holds the BMP subfolder,
    ''' and strWork is the folder that holds the data file.
    ''' </summary>
    Public Sub WriteJiSuanShu(strPath As String, strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        ' gblnOpt is only ever cleared in this class, never set to True. The caller must therefore
        ' reset it before the run, or a failure left over from an earlier report would suppress
        ' this closing success line.
        If gblnOpt Then
            WriteW("建筑施工碗扣式钢管脚手架计算满足要求！", True, True, True)

        End If
        ' Releases the image helper at the end of the report run.
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' Writes the report heading, then a version title line in green. SetDefault restores the
    ''' normal text style so the body does not inherit the colour.
    ''' </summary>
    Private Sub JSS_Title()
        With frmTestMyControl.MyRechTxt1
            WriteT1("建筑施工碗扣式钢管脚手架计算书", False)
            Call SetGreen_Color(False)
            Call WriteS_U_D(strTestVersionBookTitle, True, False)
            Call SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Opens the data file and walks through the eight report sections. Each section heading is
    ''' written in the heading style, then reset to default before its writer runs. The writers
    ''' share nFileNum and read the file strictly in sequence, so they must be called in exactly
    ''' this order.
    ''' </summary>
    Public Sub Write_Jing_Book(strPath As String, strWork As String)
        Dim nFileNum As Integer
        Dim strFileName As String
        Dim aSlabJH As AppSlabJH
        ' strWork is joined directly to the file name, so it must already end with a path
        ' separator.
        strFileName = strWork + "CAL_XXXX.DAT"
        ' FreeFile supplies an unused file number. That number is the only handle every section
        ' writer below uses to keep reading the same stream.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strFileName, OpenMode.Input)
        With frmTestMyControl.MyRechTxt1
            ' Must run first. It reads the code selection and importance factor, sets
            ' gfDeadL_XiShu and gfLiveL_XiShu, and fills NumBigPole, all of which later sections
            ' print or use.
            Call WriteBasicValue(nFileNum, strPath)
            Call SetHead_2(False)
            .InsertLineString("一、横向水平杆的计算:", False)
            Call SetDefault(False)
            ' The transverse bar section comes before the longitudinal bar section because its
            ' values come first in the data file.
            Call CalSmallPole2(nFileNum, strPath)
            Call SetHead_2(False)
            .InsertLineString("二、纵向水平杆的计算:", False)
            Call SetDefault(False)
            Call CalBigPole2(nFileNum, strPath)
            Call SetHead_2(False)
            .InsertLineString("三、碗扣节点抗剪承载力的计算:", False)
            Call SetDefault(False)
            Call WriteKouJian_FF(nFileNum, strPath)
            Call SetHead_2(False)
            .InsertLineString("四、脚手架荷载标准值:", False)
            Call SetDefault(False)
            Call WriteLoad(nFileNum, strPath)
            Call SetHead_2(False)
            .InsertLineString("五、立杆的稳定性计算:", False)
            Call SetDefault(False)
            ' When the test-account check returns True, sections five to eight are skipped and
            ' their values are never read. This is harmless only because the file is closed
            ' straight after this block.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
            Else
                Call WritePoleStability(nFileNum, strPath)
                Call SetHead_2(False)
                .InsertLineString("六、连墙件的计算:", False)
                Call SetDefault(False)
                Call WriteLianWall(nFileNum, strPath)
                Call SetHead_2(False)
                .InsertLineString("七、立杆的地基承载力计算:", False)
                Call SetDefault(False)
                Call WriteBaseForce(nFileNum, strPath)
                Call SetHead_2(False)
                .InsertLineString("八、综合安全系数指标验算", False)
                Call SetDefault(False)
                ' The safety-factor section is written by AppSlabJH.y_WriteBetaTest. It receives
                ' the same open file number and the importance factor, so it continues reading
                ' from where WriteBaseForce stopped.
                aSlabJH = New AppSlabJH
                Call aSlabJH.y_WriteBetaTest(nFileNum, strPath, gfImp_XiShu, 0)
            End If
        End With
        ' Closes the stream on the normal path once every section has consumed its values.
        FileClose(nFileNum)
    End Sub
    ''' <summary>
    ''' Prints the design-code list and the scaffold's input parameters. It also sets the global
    ''' state that later sections depend on: the code selector nMark_GuiFan, the importance factor
    ''' gfImp_XiShu, the two steel strengths and the dead and live load partial factors. Every value
    ''' is read in a fixed order, and several locals are reused for unrelated consecutive fields.
    ''' </summary>
    Private Sub WriteBasicValue(nFileNum As Integer, strPath As String)
        Dim fSafeNet As Single
        Dim strTitle As String
        Dim nValue, nJiaoBan As Integer
        Dim fValue, fWind, bb, SFQz As Single
        strTitle = ""
        ' The first field of this block is a title string. It is read only to advance past it.
        Input(nFileNum, strTitle)
        ' nMark_GuiFan and gfImp_XiShu are globals. Other sections, including WriteLianWall and
        ' the safety-factor writer, read them later.
        Input(nFileNum, nMark_GuiFan)
        Input(nFileNum, gfImp_XiShu)

        Input(nFileNum, fSteelT_Str300)            '立杆钢材抗压强度设计值（N/mm2）
        Input(nFileNum, fSteelT_Strength)          '水平杆钢材抗压强度设计值（N/mm2）
        ' Code selector 2 gives dead and live partial factors of 1.3 and 1.5. Every other value
        ' gives 1.2 and 1.4. Every "γG × … + γQ × …" line in the report prints these two globals,
        ' so they must be set before any other section runs.
        If nMark_GuiFan = 2 Then
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else

            gfDeadL_XiShu = 1.2
            gfLiveL_XiShu = 1.4

        End If
        With frmTestMyControl.MyRechTxt1
            Call SetHead_2(False)
            Call .InsertLineString("依据规范:", False)
            Call SetDefault(False)
            ' The list of cited codes depends on the selector. For 0, 2 and every other value,
            ' different headline references are printed, followed by a common tail of references
            ' printed for every selector.
            If nMark_GuiFan = 0 Then
                Call .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                Call .InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016", False)
            ElseIf nMark_GuiFan = 2 Then
                Call WriteZWL(yGuifan("GB55023", False), True, False)
                Call WriteZWL(yGuifan("GB55006", False), True, False)
                Call WriteZWL(yGuifan("GB55005", False), True, False)
                Call .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                Call .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            Else
                Call .InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016", False)
            End If
            ' For every selector except 2, one extra reference is added here. For selector 2, the
            ' same reference is produced earlier through yGuifan.
            If nMark_GuiFan <> 2 Then Call WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            Call .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            Call .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            Call .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            Call .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            Call .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            Call .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)

            Call SetHead_2(False)
            Call .InsertLineString("计算参数:", False)
            Call SetDefault(False)
            Call WriteSpace(20, False)
            ' Image paths are built by plain concatenation, so strPath must end with a path
            ' separator for the "BMP\" subfolder to resolve.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-JSJ-1.bmp", 100.0#, 100.0#, True, False)
            Call SetDefault(False)
            Call .InsertLineString("                  图  碗扣式脚手架示意图", False)
            Call WriteSpace(20, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-JSJ-2.bmp", 100.0#, 100.0#, True, False)
            Call SetDefault(False)
            Call .InsertLineString("                  图  碗扣式脚手架正立面简图", False)
            ' The value read here is a strength reduction factor. Both printed tube strengths are
            ' the stored strengths divided by it. For example, a stored strength of 205 with a
            ' factor of 1.00 prints 205.00.
            Input(nFileNum, fValue)
            Call .InsertString("碗扣式脚手架立杆钢管强度为" + Format(fSteelT_Str300 / fValue, "###0.00") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("，水平杆钢管强度为" + Format(fSteelT_Strength / fValue, "###0.00") + " N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("，", False)
            Call .InsertLineString("钢管强度折减系数取" + Format(fValue, "###0.00") & "。", False)
            Call .InsertLineString("架体结构重要性系数取" + Format(gfImp_XiShu, "###0.00") & "。", False)
            Call .InsertString("双排脚手架", False)
            ' The scaffold erection height, printed with one decimal place. It is not kept after
            ' this method.
            Input(nFileNum, SFQz)
            .InsertString("搭设高度" + Format(SFQz, "###0.0") + "米，", False)
            .InsertLineString("", False)
            Input(nFileNum, fValue)
            Call .InsertString("立杆的纵距" + Format(fValue, "###0.00") + "米，", False)
            Input(nFileNum, fValue)
            Call .InsertString("立杆的横距" + Format(fValue, "###0.00") + "米，", False)
            Input(nFileNum, fValue)
            Call .InsertString("内排架距离结构" + Format(fValue, "###0.00") + "米，", False)
            Input(nFileNum, fValue)
            Call .InsertLineString("脚手架步距" + Format(fValue, "###0.00") + "米。", False)
            ' Five consecutive tube-type codes follow, one each for the general tube spec, the
            ' upright, the transverse bar, the longitudinal bar and the span bar. The second
            ' argument of GetSteelTubeTypeWK selects 3, 0, 1, 1 and 2 in that order.
            Input(nFileNum, nValue)
            strTitle = yFunc.GetSteelTubeTypeWK(nValue, 3)
            Call .InsertLineString("钢管规格：" + strTitle + ";", False)
            Input(nFileNum, nValue)
            strTitle = yFunc.GetSteelTubeTypeWK(nValue, 0)
            Call .InsertLineString("立杆钢管类型选择：" + strTitle + ";", False)
            Input(nFileNum, nValue)
            strTitle = yFunc.GetSteelTubeTypeWK(nValue, 1)
            Call .InsertLineString("横向水平杆钢管类型选择：" + strTitle + ";", False)
            Input(nFileNum, nValue)
            strTitle = yFunc.GetSteelTubeTypeWK(nValue, 1)
            Call .InsertLineString("纵向水平杆钢管类型选择：" + strTitle + ";", False)
            Input(nFileNum, nValue)
            strTitle = yFunc.GetSteelTubeTypeWK(nValue, 2)
            Call .InsertLineString("横向跨间水平杆钢管类型选择：" + strTitle + ";", False)
            ' The wall-tie arrangement code read here is consumed but not printed. The arrangement
            ' text in the report comes from the Data lookup instead.
            Input(nFileNum, nValue)
            Call WriteZW_U_D("连墙件采用" & Data.getdata(Data.FindValue("碗扣式连墙件布置s", "")) + ",", False, False)

            Input(nFileNum, fValue)
            Call .InsertString("竖向间距" + Format(fValue, "###0.00") + "米，", False)
            Input(nFileNum, fValue)
            Call .InsertLineString("水平间距" + Format(fValue, "###0.00") + "米。", False)

            ' The construction live load comes before its number of working levels in the file.
            ' Both values are read before either is printed.
            Input(nFileNum, fValue)
            Input(nFileNum, nValue)

            Call .InsertString("施工活荷载为" + Format(fValue, "###0.0") + "kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("，同时考虑" + Format(nValue, "#") + "层施工。", False)

            ' The board type code is followed by the board load and the number of board layers.
            ' Codes 0, 1 and 2 name specific board materials, and any other value falls through to
            ' the last material.
            Input(nFileNum, nValue)
            Input(nFileNum, fValue)
            Input(nFileNum, nJiaoBan)
            If nValue = 0 Then
                Call .InsertString("脚手板采用冲压钢板，", False)
            ElseIf nValue = 1 Then
                Call .InsertString("脚手板采用竹串片，", False)
            ElseIf nValue = 2 Then
                Call .InsertString("脚手板采用木板，", False)
            Else
                Call .InsertString("脚手板采用竹笆片，", False)
            End If
            Call .InsertString("荷载为" + Format(fValue, "###0.00") + "kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("，按照铺设" + Format(nJiaoBan, "#") + "层计算。", False)

            ' The railing block has the same layout as the board block, with a type code, a load
            ' and then the safety-net load. The same four-way material mapping is used.
            Input(nFileNum, nValue)
            Input(nFileNum, fValue)
            Input(nFileNum, fSafeNet)
            If nValue = 0 Then
                Call .InsertString("栏杆采用冲压钢板，", False)
            ElseIf nValue = 1 Then
                Call .InsertString("栏杆采用竹串片，", False)
            ElseIf nValue = 2 Then
                Call .InsertString("栏杆采用木板，", False)
            Else
                Call .InsertString("栏杆采用竹笆片，", False)
            End If
            Call .InsertString("荷载为" + Format(fValue, "###0.00") + "kN/m", False)
            Call .InsertString("，安全网荷载取" + Format(fSafeNet, "###0.0000") + "kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("。", False)
            ' The last basic field is the number of extra transverse bars under the boards. It is
            ' kept in NumBigPole. Values 0 to 3 each get their own sentence, and anything larger
            ' is described as several bars.
            Input(nFileNum, nJiaoBan)
            NumBigPole = nJiaoBan
            If nJiaoBan = 0 Then
                Call .InsertString("脚手板下横向水平杆全部在主结点。", False)
            ElseIf nJiaoBan = 1 Then
                Call .InsertString("脚手板下主结点跨间增加一根横向水平杆。", False)
            ElseIf nJiaoBan = 2 Then
                Call .InsertString("脚手板下主结点跨间增加两根横向水平杆。", False)
            ElseIf nJiaoBan = 3 Then
                Call .InsertString("脚手板下主结点跨间增加三根横向水平杆。", False)
            Else
                Call .InsertString("脚手板下主结点跨间增加多根横向水平杆。", False)

            End If
            Call .InsertLineString("", False)


            ' Wind inputs are read in the order basic pressure, height factor and shape factor.
            ' They are only printed here, and WriteLoad reads its own copies later.
            Input(nFileNum, fValue)
            Input(nFileNum, fWind)
            Input(nFileNum, bb)
            Call .InsertString("基本风压" + Format(fValue, "###0.00") + "kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertString("，高度变化系数" + Format(fWind, "###0.0000"), False)
            Call .InsertLineString("，体型系数" + Format(bb, "###0.0000") + "。", False)


            ' Foundation inputs are read in the order bearing capacity characteristic value, base
            ' area and adjustment factor. They reuse the wind locals.
            Input(nFileNum, fValue)
            Input(nFileNum, fWind)
            Input(nFileNum, bb)
            Call .InsertString("地基承载力特征值" + Format(fValue, "###0") + "kN/m", False)
            Call WriteUpNote("2", False)
            Call .InsertString("，基础底面扩展面积" + Format(fWind, "###0.000") + "m", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("，地基承载力调整系数" + Format(bb, "###0.00") + "。", False)

            ' In strings passed to the WriteZW… and WriteW helpers, text between "&" marks and
            ' between "#" marks stands in for the separate WriteDownNote and WriteUpNote calls
            ' used elsewhere. Here, D#4# renders as D to the fourth power.
            Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        End With

    End Sub

    ''' <summary>
    ''' Prints the check of the longitudinal bar as a simply supported beam: load values, bending
    ''' strength and deflection. nWinterZDK selects the diagram and the concentrated-load
    ''' coefficients. Every printed result is read from the file, not computed here, so the
    ''' right-hand sides agree with their formulas only if the file producer used the same
    ''' coefficients.
    ''' </summary>
    Private Sub CalBigPole2(nFileNum As Integer, strPath As String)
        Dim strTitle As String
        Dim nWinterZDK, nResult As Integer
        Dim fPP1, fPP2, fHight, fValue, Pc As Single
        strTitle = ""
        Input(nFileNum, strTitle)
        ' nWinterZDK is read from this section's own header. It drives the "/n" divisors, printed
        ' as nWinterZDK + 1. For example, 2 prints "/3".
        Input(nFileNum, nWinterZDK)
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("纵向水平杆按照简支梁进行强度和挠度计算。", False)
            WriteT3("1.荷载值计算", False)
            ' The three span-bar self-weight values are always read, but they are printed only
            ' when nWinterZDK is nonzero. This keeps the stream aligned in both cases.
            Input(nFileNum, fPP1)
            Input(nFileNum, fPP2)
            Input(nFileNum, Pc)
            If nWinterZDK <> 0 Then
                WriteZWL_U_D("跨间水平杆的自重标准值  P&1&=" + Format(fPP1, "###0.000") _
                         + "×" + Format(fPP2, "###0.000") + "=" + Format(Pc, "###0.000") + "kN", True, False)
            End If
            Input(nFileNum, fPP1)
            Input(nFileNum, fPP2)
            Input(nFileNum, fHight)
            Input(nFileNum, Pc)
            ' The board load line prints three factors divided by nWinterZDK + 1, then the result
            ' read from the file.
            Call .InsertString("脚手板的荷载标准值  ", False)
            Call .InsertString("P", False)
            WriteDownNote("2", False)
            Call .InsertString("=" + Format(fPP1, "###0.000") + "×", False)
            Call .InsertString(Format(fPP2, "###0.000") + "×", False)
            Call .InsertString(Format(fHight, "###0.000") + "/", False)
            Call .InsertString(Format(nWinterZDK + 1, "###0"), False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN", False)


            Input(nFileNum, fPP1)
            Input(nFileNum, fPP2)
            Input(nFileNum, fHight)
            Input(nFileNum, Pc)
            Call .InsertString("      活荷载标准值  ", False)
            Call .InsertString("Q", False)
            Call .InsertString("=" + Format(fPP1, "###0.000") + "×", False)
            Call .InsertString(Format(fPP2, "###0.000") + "×", False)
            Call .InsertString(Format(fHight, "###0.000") + "/", False)
            Call .InsertString(Format(nWinterZDK + 1, "###0"), False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN", False)


            ' The design load line prints (γG·a + γG·b + γQ·c)/2. For example, with 1.2 and 1.4
            ' and values 0.1, 0.3 and 0.9, the result is (0.12 + 0.36 + 1.26)/2 = 0.87 kN. The
            ' printed figure is still the one read from the file.
            Input(nFileNum, fPP1)
            Input(nFileNum, fPP2)
            Input(nFileNum, fHight)
            Input(nFileNum, Pc)
            Call .InsertString("      荷载的计算值  ", False)
            Call .InsertString("P", False)
            Call .InsertString("=(" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fPP1, "###0.000") + "+", False)
            Call .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fPP2, "###0.000") + "+", False)
            Call .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fHight, "###0.000"), False)
            Call .InsertLineString(")/2=" + Format(Pc, "###0.000") + "kN", False)

            Call WriteSpace(16, False)
            ' Diagram choice follows nWinterZDK. Codes 3 and above share the same image.
            If nWinterZDK = 0 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_A.BMP", 100.0#, 100.0#, True, False)
            ElseIf nWinterZDK = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_0.BMP", 100.0#, 100.0#, True, False)
            ElseIf nWinterZDK = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_0.BMP", 100.0#, 100.0#, True, False)
            ElseIf nWinterZDK = 3 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_3_0.BMP", 100.0#, 100.0#, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_3_0.BMP", 100.0#, 100.0#, True, False)
            End If
            Call SetDefault(False)
            Call WriteSpace(24, False)
            Call .InsertLineString("纵向水平杆计算简图", False)

            Call WriteT3("2.抗弯强度计算", False)

            Call .InsertLineString("最大弯矩考虑为纵向水平杆自重均布荷载与集中荷载计算值的弯矩和", False)
            Call .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
            Call WriteSpace(16, False)
            Call WriteZWL_U_D("M&max& = 0.125ql#2#", True, False)
            Call .InsertLineString("集中荷载最大弯矩计算公式如下:", False)
            Call WriteSpace(16, False)
            ' The concentrated-moment coefficient is 0.25 for codes 0 and 1, 0.333 for code 2, and
            ' 0.5 for code 3 and above.
            If nWinterZDK = 0 Then
                Call WriteZWL_U_D("M&pmax& = 0.25Pl", True, False)
            ElseIf nWinterZDK = 1 Then
                Call WriteZWL_U_D("M&pmax& = 0.25Pl", True, False)
            ElseIf nWinterZDK = 2 Then
                Call WriteZWL_U_D("M&pmax& = 0.333Pl", True, False)
            ElseIf nWinterZDK = 3 Then
                Call WriteZWL_U_D("M&pmax& = 0.5Pl", True, False)
            Else
                Call WriteZWL_U_D("M&pmax& = 0.5Pl", True, False)
            End If

            ' The moment line prints 0.125 × (γG × q) × l² plus a concentrated term chosen by
            ' nWinterZDK. For code 0 the concentrated term is empty, and only the uniform part and
            ' the read total appear.
            Input(nFileNum, fPP1)
            Input(nFileNum, fPP2)
            Input(nFileNum, fHight)
            Input(nFileNum, Pc)
            Call .InsertString("    M=0.125×(" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fPP1, "###0.000") + ")×", False)
            Call .InsertString(Format(fPP2, "###0.000"), False)
            Call WriteUpNote("2", False)
            If nWinterZDK = 0 Then
                Call .InsertString("", False)
            ElseIf nWinterZDK = 1 Then
                Call .InsertString("+0.25×" + Format(fHight, "###0.000") + "×" + Format(fPP2, "###0.000"), False)
            ElseIf nWinterZDK = 2 Then
                Call .InsertString("+0.333×" + Format(fHight, "###0.000") + "×" + Format(fPP2, "###0.000"), False)
            ElseIf nWinterZDK = 3 Then
                Call .InsertString("+0.5×" + Format(fHight, "###0.000") + "×" + Format(fPP2, "###0.000"), False)
            Else
                Call .InsertString("+0.5×" + Format(fHight, "###0.000") + "×" + Format(fPP2, "###0.000"), False)
            End If
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN.m", False)

            ' The stress line prints γ0 × M × 10⁶ / W. The factor 10⁶ converts kN·m to N·mm, so W
            ' read from the file is expected in mm³.
            Input(nFileNum, fPP1)
            Input(nFileNum, fPP2)
            Input(nFileNum, Pc)
            Call WriteZW_U_D("    σ=γ&0&M/W = " + Format(gfImp_XiShu, "###0.000") + "×" + Format(fPP1, "###0.000") + "×10#6#", False, False)
            Call .InsertString("/" + Format(fPP2, "###0.0"), False)
            Call .InsertString("=" + Format(Pc, "###0.000") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("", False)

            ' The pass flag in the file is 1 for pass. Any other value prints the failure in the
            ' failure style and clears gblnOpt.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                Call WriteW("纵向水平杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("纵向水平杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call .InsertLineString("", False)
            Call SetDefault(False)

            ' The uniform-load deflection formula is inserted as an image. The concentrated-load
            ' formula is printed as text, with the coefficient chosen by nWinterZDK: 2.083 for
            ' codes 0 and 1, 3.549 for code 2, and 4.948 for code 3 and above.
            Call WriteT3("3.挠度计算", False)
            Call .InsertLineString("最大挠度考虑为纵向水平杆自重均布荷载与集中荷载计算值的挠度和", False)
            Call .InsertLineString("均布荷载最大挠度计算公式如下:", False)
            Call WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_2.bmp", 100.0#, 100.0#, True, False)
            Call SetDefault(False)
            Call .InsertLineString("集中荷载最大挠度计算公式如下:", False)
            Call WriteSpace(4, False)
            If nWinterZDK = 0 Then
                Call WriteZWL_U_D("V&pmax& = 2.083Pl#3#/100EI", True, False)
            ElseIf nWinterZDK = 1 Then
                Call WriteZWL_U_D("V&pmax& = 2.083Pl#3#/100EI", True, False)
            ElseIf nWinterZDK = 2 Then
                Call WriteZWL_U_D("V&pmax& = 3.549Pl#3#/100EI", True, False)
            ElseIf nWinterZDK = 3 Then
                Call WriteZWL_U_D("V&pmax& = 4.948Pl#3#/100EI", True, False)
            Else
                Call WriteZWL_U_D("V&pmax& = 4.948Pl#3#/100EI", True, False)
            End If
            Call SetDefault(False)
            ' Five values for the self-weight deflection line are read: load, span, modulus
            ' (printed × 10⁵), inertia and result.
            Input(nFileNum, fPP1)
            Input(nFileNum, fPP2)
            Input(nFileNum, fHight)
            Input(nFileNum, fValue)
            Input(nFileNum, Pc)

            Call .InsertLineString("纵向水平杆自重均布荷载引起的最大挠度", False)
            Call .InsertString("    V", False)
            WriteDownNote("1", False)
            Call .InsertString("=5×" + Format(fPP1, "###0.000") + "×", False)
            Call .InsertString(Format(fPP2, "###0.00"), False)
            Call WriteUpNote("4", False)
            Call .InsertString("/(384×" + Format(fHight, "###0.000") + "×10", False)
            Call WriteUpNote("5", False)
            Call .InsertString("×" + Format(fValue, "###0.000") + ")", False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "mm", False)

            ' The standard concentrated load is printed as the sum of three parts halved. Only the
            ' result is read back, not recomputed.
            Input(nFileNum, fPP1)
            Input(nFileNum, fPP2)
            Input(nFileNum, fHight)
            Input(nFileNum, Pc)
            Call .InsertString("集中荷载标准值", False)
            Call .InsertString(" P", False)
            Call .InsertString("=(" + Format(fPP1, "###0.000") + "+", False)
            Call .InsertString(Format(fPP2, "###0.000") + "+", False)
            Call .InsertString(Format(fHight, "###0.000"), False)
            Call .InsertLineString(")/2=" + Format(Pc, "###0.000") + "kN", False)

            ' These five values are read even when nWinterZDK is 0 and the branch below prints
            ' only "=0". This keeps the next block aligned.
            Input(nFileNum, fPP1)
            Input(nFileNum, fPP2)
            Input(nFileNum, fHight)
            Input(nFileNum, fValue)
            Input(nFileNum, Pc)
            Call .InsertString("集中荷载标准值最不利分配引起的最大挠度", False)
            Call .InsertLineString("", False)
            Call .InsertString("    V", False)
            WriteDownNote("2", False)
            If nWinterZDK = 0 Then
                Call .InsertString("=0", False)
            ElseIf nWinterZDK = 1 Then
                Call .InsertString("=2.083×" + Format(fPP1, "###0.000") + "×", False)
                Call .InsertString(Format(fPP2, "###0.00"), False)
                Call WriteUpNote("3", False)
                Call .InsertString("/(100×" + Format(fHight, "###0.000") + "×10", False)
                Call WriteUpNote("5", False)
                Call .InsertString("×" + Format(fValue, "###0.000") + ")", False)
                Call .InsertLineString("=" + Format(Pc, "###0.000") + "mm", False)
            ElseIf nWinterZDK = 2 Then
                Call .InsertString("=3.549×" + Format(fPP1, "###0.000") + "×", False)
                Call .InsertString(Format(fPP2, "###0.00"), False)
                Call WriteUpNote("3", False)
                Call .InsertString("/(100×" + Format(fHight, "###0.000") + "×10", False)
                Call WriteUpNote("5", False)
                Call .InsertString("×" + Format(fValue, "###0.000") + ")", False)
                Call .InsertLineString("=" + Format(Pc, "###0.000") + "mm", False)
            ElseIf nWinterZDK = 3 Then
                Call .InsertString("=4.948×" + Format(fPP1, "###0.000") + "×", False)
                Call .InsertString(Format(fPP2, "###0.00"), False)
                Call WriteUpNote("3", False)
                Call .InsertString("/(100×" + Format(fHight, "###0.000") + "×10", False)
                Call WriteUpNote("5", False)
                Call .InsertString("×" + Format(fValue, "###0.000") + ")", False)
                Call .InsertLineString("=" + Format(Pc, "###0.000") + "mm", False)
            Else
                Call .InsertString("=4.948×" + Format(fPP1, "###0.000") + "×", False)
                Call .InsertString(Format(fPP2, "###0.00"), False)
                Call WriteUpNote("3", False)
                Call .InsertString("/(100×" + Format(fHight, "###0.000") + "×10", False)
                Call WriteUpNote("5", False)
                Call .InsertString("×" + Format(fValue, "###0.000") + ")", False)
                Call .InsertLineString("=" + Format(Pc, "###0.000") + "mm", False)
            End If

            ' Two values are consumed before the deflection total. Only the total is printed, with
            ' two decimals.
            Input(nFileNum, fPP1)
            Input(nFileNum, fPP2)
            Input(nFileNum, Pc)
            Call .InsertLineString("最大挠度和", False)
            Call .InsertString("    V=V", False)
            WriteDownNote("1", False)
            Call .InsertString("+V", False)
            WriteDownNote("2", False)
            Call .InsertLineString("=" + Format(Pc, "###0.00") + "mm", False)

            ' The first value is the span, printed in front of "/150 and 10 mm" as the deflection
            ' limit. The verdict itself comes from the flag that follows.
            Input(nFileNum, fPP1)
            Input(nFileNum, nResult)            '计算挠度值是否满足要求
            If nResult = 1 Then
                Call WriteW("纵向水平杆的最大挠度小于" + Format(fPP1, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("纵向水平杆的最大挠度大于" + Format(fPP1, "###0.0") + "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
        End With


    End Sub
    ''' <summary>
    ''' Prints the transverse bar check as a simply supported beam under uniform load: load values,
    ''' bending strength, then deflection. The layout matches CalSmallPoleKuan, except that here the
    ''' stress line includes the importance factor γ0.
    ''' </summary>
    Private Sub CalSmallPole2(nFileNum As Integer, strPath As String)
        Dim nWinterZDK, nResult As Integer
        Dim fP1, fP2, fHight, fValue, Pc As Single
        Dim strTitle As String
        strTitle = ""
        Input(nFileNum, strTitle)
        Input(nFileNum, nWinterZDK)
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)
            Call .InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)
            WriteT3("1.均布荷载值计算", False)
            ' The self-weight is a single value, printed in kN/m without a formula.
            Input(nFileNum, Pc)
            Call .InsertString("横向水平杆的自重标准值  ", False)
            Call .InsertString("P", False)
            WriteDownNote("1", False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN/m", False)
            ' Board and live loads are spread over nWinterZDK + 1 bays. For example, nWinterZDK =
            ' 1 prints "/2".
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, Pc)
            Call .InsertString("脚手板的荷载标准值  ", False)
            Call .InsertString("P", False)
            WriteDownNote("2", False)
            Call .InsertString("=" + Format(fP1, "###0.000") + "×", False)
            Call .InsertString(Format(fP2, "###0.000") + "/", False)
            Call .InsertString(Format(nWinterZDK + 1, "###0"), False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN/m", False)


            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, Pc)
            Call .InsertString("      活荷载标准值  ", False)
            Call .InsertString("Q", False)
            Call .InsertString("=" + Format(fP1, "###0.000") + "×", False)
            Call .InsertString(Format(fP2, "###0.000") + "/", False)
            Call .InsertString(Format(nWinterZDK + 1, "###0"), False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN/m", False)

            ' The design line is γG·a + γG·b + γQ·c without halving, unlike the concentrated load
            ' on the longitudinal bar.
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fHight)
            Input(nFileNum, Pc)

            Call .InsertString("      荷载的计算值  ", False)
            Call .InsertString("q", False)
            Call .InsertString("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fP1, "###0.000") + "+", False)
            Call .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fP2, "###0.000") + "+", False)
            Call .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fHight, "###0.000"), False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN/m", False)
            Call WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_A.BMP", 100.0#, 100.0#, True, False)
            Call SetDefault(False)
            Call WriteSpace(24, False)
            Call .InsertLineString("横向水平杆计算简图", False)

            Call WriteT3("2.抗弯强度计算", False)
            Call .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            Call .InsertLineString("计算公式如下:", False)
            Call WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_1.BMP", 100.0#, 100.0#, True, False)
            Call SetDefault(False)
            ' Three values are read: q, l and M, so that M = q·l²/8. For example, q = 1.5 kN/m and
            ' l = 1.05 m give 1.5 × 1.1025 / 8 = 0.207 kN·m when formatted.
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, Pc)
            Call .InsertString("    M=" + Format(fP1, "###0.000") + "×", False)
            Call .InsertString(Format(fP2, "###0.000"), False)
            Call WriteUpNote("2", False)
            Call .InsertString("/8", False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN.m", False)

            ' Three values are read: M, W and the resulting stress. The stress is printed as γ0 ×
            ' M × 10⁶ / W in N/mm².
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, Pc)
            Call WriteZW_U_D("    σ=γ&0&M/W = " + Format(gfImp_XiShu, "###0.000") + "×" + Format(fP1, "###0.000") + "×10#6#", False, False)
            Call .InsertString("/" + Format(fP2, "###0.0"), False)
            Call .InsertString("=" + Format(Pc, "###0.000") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("", False)

            ' Pass flag 1 prints the success line. Any other value fails and clears gblnOpt.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                Call WriteW("横向水平杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("横向水平杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call .InsertLineString("", False)
            Call WriteT3("3.挠度计算", False)
            Call .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            Call .InsertLineString("计算公式如下:", False)
            Call WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_2.BMP", 100.0#, 100.0#, True, False)
            Call SetDefault(False)
            ' The deflection uses the unfactored standard load, the plain sum of the three parts,
            ' rather than the design q above.
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fHight)
            Input(nFileNum, Pc)
            Call .InsertString("荷载标准值", False)
            Call .InsertString(" q", False)
            Call .InsertString("=" + Format(fP1, "###0.000") + "+", False)
            Call .InsertString(Format(fP2, "###0.000") + "+", False)
            Call .InsertString(Format(fHight, "###0.000"), False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN/m", False)
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fHight)
            Input(nFileNum, fValue)
            Input(nFileNum, Pc)
            Call .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            Call .InsertString("    V=5.0×", False)
            Call .InsertString(Format(fP1, "###0.000") + "×", False)
            Call .InsertString(Format(fP2, "###0.0"), False)
            Call WriteUpNote("4", False)
            Call .InsertString("/(384×" + Format(fHight, "###0.00") + "×10", False)
            Call WriteUpNote("5", False)
            Call .InsertString("×" + Format(fValue, "###0.0") + ")", False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "mm", False)

            ' The span is followed by the pass flag, mirroring the longitudinal bar check.
            Input(nFileNum, fP1)
            Input(nFileNum, nResult)            '计算挠度值是否满足要求
            If nResult = 1 Then
                Call WriteW("横向水平杆的最大挠度小于" + Format(fP1, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("横向水平杆的最大挠度大于" + Format(fP1, "###0.0") + "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
        End With

    End Sub
    ''' <summary>
    ''' Prints the span bar check with the same read order and layout as CalSmallPole2. The only
    ''' difference is that its stress line omits the importance factor γ0.
    ''' </summary>
    Private Sub CalSmallPoleKuan(nFileNum As Integer, strPath As String)
        Dim nWinterZDK, nResult As Integer
        Dim fP1, fP2, fHight, fValue, Pc As Single
        Dim strTitle As String
        strTitle = ""
        Input(nFileNum, strTitle)
        Input(nFileNum, nWinterZDK)
        With frmTestMyControl.MyRechTxt1

            Call .InsertLineString("跨间水平杆按照简支梁进行强度和挠度计算，", False)
            Call .InsertLineString("按照脚手板和活荷载作为均布荷载计算跨间水平杆的最大弯矩和变形。", False)

            WriteT3("1.均布荷载值计算", False)

            ' The single self-weight value for the span bar comes first, as in the transverse bar
            ' block.
            Input(nFileNum, Pc)
            Call .InsertString("跨间水平杆的自重标准值  ", False)
            Call .InsertString("P", False)
            WriteDownNote("1", False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN/m", False)
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, Pc)
            Call .InsertString("脚手板的荷载标准值  ", False)
            Call .InsertString("P", False)
            WriteDownNote("2", False)
            Call .InsertString("=" + Format(fP1, "###0.000") + "×", False)
            Call .InsertString(Format(fP2, "###0.000") + "/", False)
            Call .InsertString(Format(nWinterZDK + 1, "###0"), False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN/m", False)

            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, Pc)
            Call .InsertString("      活荷载标准值  ", False)
            Call .InsertString("Q", False)
            Call .InsertString("=" + Format(fP1, "###0.000") + "×", False)
            Call .InsertString(Format(fP2, "###0.000") + "/", False)
            Call .InsertString(Format(nWinterZDK + 1, "###0"), False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN/m", False)

            ' The design load line applies the dead and live partial factors set by
            ' WriteBasicValue.
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fHight)
            Input(nFileNum, Pc)

            Call .InsertString("      荷载的计算值  ", False)
            Call .InsertString("q", False)
            Call .InsertString("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fP1, "###0.000") + "+", False)
            Call .InsertString(Format(gfDeadL_XiShu, "###0.00") + "×" + Format(fP2, "###0.000") + "+", False)
            Call .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×" + Format(fHight, "###0.000"), False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN/m", False)
            Call WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_A.BMP", 100.0#, 100.0#, True, False)

            Call SetDefault(False)
            Call WriteSpace(24, False)
            Call .InsertLineString("跨间水平杆计算简图", False)
            Call WriteT3("2.抗弯强度计算", False)
            Call .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            Call .InsertLineString("计算公式如下:", False)
            Call WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_1.BMP", 100.0#, 100.0#, True, False)
            Call SetDefault(False)

            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, Pc)
            Call .InsertString("    M=" + Format(fP1, "###0.000") + "×", False)
            Call .InsertString(Format(fP2, "###0.000"), False)
            Call WriteUpNote("2", False)
            Call .InsertString("/8", False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN.m", False)

            ' The stress here is printed as M × 10⁶ / W, with no γ0 term.
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, Pc)
            Call .InsertString("    σ=" + Format(fP1, "###0.000") + "×10", False)
            Call WriteUpNote("6", False)
            Call .InsertString("/" + Format(fP2, "###0.0"), False)
            Call .InsertString("=" + Format(Pc, "###0.000") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString("", False)


            ' Pass flag 1 prints success. Any other value clears gblnOpt.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                Call WriteW("跨间水平杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("跨间水平杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call .InsertLineString("", False)
            Call WriteT3("3.挠度计算", False)
            Call .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            Call .InsertLineString("计算公式如下:", False)
            Call WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_2.BMP", 100.0#, 100.0#, True, False)
            Call SetDefault(False)

            ' The unfactored standard load for deflection is printed as the sum of three read
            ' parts.
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fHight)
            Input(nFileNum, Pc)
            Call .InsertString("荷载标准值", False)
            Call .InsertString(" q", False)
            Call .InsertString("=" + Format(fP1, "###0.000") + "+", False)
            Call .InsertString(Format(fP2, "###0.000") + "+", False)
            Call .InsertString(Format(fHight, "###0.000"), False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "kN/m", False)
            Input(nFileNum, fP1)
            Input(nFileNum, fP2)
            Input(nFileNum, fHight)
            Input(nFileNum, fValue)
            Input(nFileNum, Pc)
            Call .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            Call .InsertString("    V=5.0×", False)
            Call .InsertString(Format(fP1, "###0.000") + "×", False)
            Call .InsertString(Format(fP2, "###0.0"), False)
            Call WriteUpNote("4", False)
            Call .InsertString("/(384×" + Format(fHight, "###0.00") + "×10", False)
            Call WriteUpNote("5", False)
            Call .InsertString("×" + Format(fValue, "###0.0") + ")", False)
            Call .InsertLineString("=" + Format(Pc, "###0.000") + "mm", False)

            ' The span printed in the limit text comes before the pass flag, as in the other
            ' deflection checks.
            Input(nFileNum, fP1)         '计算挠度值是否满足要求
            Input(nFileNum, nResult)
            If nResult = 1 Then
                Call WriteW("跨间水平杆的最大挠度小于" + Format(fP1, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("跨间水平杆的最大挠度大于" + Format(fP1, "###0.0") + "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
        End With


    End Sub
    ''' <summary>
    ''' Prints the shear check of the cup-lock joint's connecting plate. It shows the formula γ0·FJ
    ''' ≤ FJR with a fixed capacity of 25.0 kN stated in the text, then the load build-up and the
    ''' verdict read from the file.
    ''' </summary>
    Private Sub WriteKouJian_FF(nFileNum As Integer, strPath As String)
        Dim Pg, pg1, pg2, P3 As Single
        Dim nWinterZDK, nResult As Integer
        Dim strTitle As String
        strTitle = ""
        Input(nFileNum, strTitle)
        ' nWinterZDK again supplies the "/n" divisor as nWinterZDK + 1 for the board and live load
        ' lines.
        Input(nFileNum, nWinterZDK)
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("纵向或横向水平杆与立杆连接时，碗扣节点连接盘的抗剪承载力按照下式计算:", False)
            Call WriteSpace(32, False)
            Call .InsertString("γ", False)
            WriteDownNote("0", False)
            Call .InsertString("F", False)
            WriteDownNote("J", False)
            Call .InsertString(" ≤ F", False)
            WriteDownNote("JR", False)
            Call .InsertLineString("", False)
            Call .InsertString("其中  F", False)
            WriteDownNote("JR", False)
            Call .InsertLineString(" —— 连接盘抗剪承载力设计值,取25.0kN；", False)
            Call .InsertString("      F", False)
            WriteDownNote("J", False)
            Call .InsertLineString(" —— 作用在碗扣节点处连接盘上的竖向力设计值；", False)
            Call .InsertString("      γ", False)
            WriteDownNote("0", False)
            Call .InsertLineString(" —— 结构重要性系数；", False)
            WriteT3("荷载值计算", False)
            ' The bar self-weight is printed as two factors and their product.
            Input(nFileNum, pg1)
            Input(nFileNum, pg2)
            Input(nFileNum, P3)
            Call .InsertString("横杆的自重标准值    ", False)
            Call .InsertString("P", False)
            WriteDownNote("1", False)
            Call .InsertString("=" + Format(pg1, "###0.000") + "×", False)
            Call .InsertString(Format(pg2, "###0.000"), False)
            Call .InsertLineString("=" + Format(P3, "###0.000") + "kN", False)
            ' Board and live loads are each read as three factors and a result. The third factor
            ' is printed before the divisor.
            Input(nFileNum, pg1)
            Input(nFileNum, pg2)
            Input(nFileNum, Pg)
            Input(nFileNum, P3)
            Call .InsertString("脚手板的荷载标准值  ", False)
            Call .InsertString("P", False)
            WriteDownNote("2", False)
            Call .InsertString("=" + Format(pg1, "###0.000") + "×", False)
            Call .InsertString(Format(pg2, "###0.000") + "×", False)
            Call .InsertString(Format(Pg, "###0.000") + "/", False)
            Call .InsertString(Format(nWinterZDK + 1, "###0"), False)
            Call .InsertLineString("=" + Format(P3, "###0.000") + "kN", False)
            Input(nFileNum, pg1)
            Input(nFileNum, pg2)
            Input(nFileNum, Pg)
            Input(nFileNum, P3)
            Call .InsertString("      活荷载标准值  ", False)
            Call .InsertString("Q", False)
            Call .InsertString("=" + Format(pg1, "###0.000") + "×", False)
            Call .InsertString(Format(pg2, "###0.000") + "×", False)
            Call .InsertString(Format(Pg, "###0.000") + "/", False)
            Call .InsertString(Format(nWinterZDK + 1, "###0"), False)
            Call .InsertLineString("=" + Format(P3, "###0.000") + "kN", False)

            ' The design force is printed as γ0 × (γG·a + γG·b + γQ·c). For example, γ0 = 1.0 with
            ' 1.2 × 0.2 + 1.2 × 0.5 + 1.4 × 2.0 gives 3.64 kN. The printed total is still the one
            ' read from the file.
            Input(nFileNum, pg1)
            Input(nFileNum, pg2)
            Input(nFileNum, Pg)
            Input(nFileNum, P3)
            Call WriteZW_U_D("      荷载的计算值  γ&0&F&J& = " + Format(gfImp_XiShu, "###0.000") _
                         + "×(" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(pg1, "###0.000"), False, False)
            Call .InsertString("+" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(pg2, "###0.000") + "+", False)
            Call .InsertString(Format(gfLiveL_XiShu, "###0.00") + "×" + Format(Pg, "###0.000"), False)
            Call .InsertLineString(") = " + Format(P3, "###0.000") + "kN", False)

            ' The comparison symbol and verdict both follow the file flag. Flag 1 shows "<" and
            ' pass, and anything else shows ">", fail, and clears gblnOpt.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                Call WriteZWL_U_D("      γ&0&F&J& < F&JR&", True, False)
                Call WriteW("碗扣节点抗剪承载力的设计计算满足要求!", True, True, False)
            Else
                Call WriteZWL_U_D("      γ&0&F&J& > F&JR&", True, False)
                Call WriteW("碗扣节点抗剪承载力的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            Call .InsertLineString("", False)
            Call SetDefault(False)
        End With


    End Sub
    ''' <summary>
    ''' Prints the load build-up for one upright: four dead-load parts NG1 to NG4, their total, the
    ''' live load, and optionally wind pressure, axial design force and wind moment. It stores the
    ''' dead and live totals in NGk and NQk. Locals are reused heavily, so each block's meaning
    ''' comes only from its position in the read order.
    ''' </summary>
    Private Sub WriteLoad(nFileNum As Integer, strPath As String)
        Dim fStruct_So, fWeight, fSafeNet, pvz, fGH As Single
        Dim strTitle As String
        Dim nSteelC, nResult, nKKK As Integer
        Dim fW0, fUz, fUs As Single

        strTitle = ""
        Input(nFileNum, strTitle)
        With frmTestMyControl.MyRechTxt1
            Call .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)
            ' NG1 is structural self-weight per metre times height. A second product is appended
            ' only when its first factor exceeds 0.01. For example, 0.005 drops that term from the
            ' printed equation while the total is still printed.
            Input(nFileNum, fStruct_So)
            Input(nFileNum, fWeight)
            Input(nFileNum, fGH)
            Input(nFileNum, fSafeNet)
            Input(nFileNum, pvz)
            Call .InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" + Format(fStruct_So, "###0.0000"), False)
            Call .InsertLineString("", False)
            Call WriteSpace(12, False)
            Call .InsertString("N", False)
            WriteDownNote("G1", False)
            Call .InsertString(" = " + Format(fStruct_So, "###0.000") + "×", False)
            Call .InsertString(Format(fWeight, "###0.000"), False)
            If fGH > 0.01 Then
                Call .InsertString("+" + Format(fGH, "###0.000") + "×", False)
                Call .InsertString(Format(fSafeNet, "###0.000"), False)
            End If
            Call .InsertString("=" + Format(pvz, "###0.000") + "kN", False)
            Call .InsertLineString("", False)

            ' Board self-weight comes with a type code. Codes 0, 1 and 2 name specific materials,
            ' and any other value prints the last material.
            Input(nFileNum, fStruct_So)
            Input(nFileNum, nSteelC)
            Call .InsertString("(2)脚手板的自重标准值(kN/m", False)
            WriteUpNote("2", False)
            Call .InsertString(")；", False)
            If nSteelC = 0 Then
                Call .InsertString("本例采用冲压钢脚手板，标准值为" + Format(fStruct_So, "###0.00"), False)
            ElseIf nSteelC = 1 Then
                Call .InsertString("本例采用竹串片脚手板，标准值为" + Format(fStruct_So, "###0.00"), False)
            ElseIf nSteelC = 2 Then
                Call .InsertString("本例采用木脚手板，标准值为" + Format(fStruct_So, "###0.00"), False)
            Else
                Call .InsertString("本例采用竹笆片脚手板，标准值为" + Format(fStruct_So, "###0.00"), False)
            End If
            Call .InsertLineString("", False)

            ' NG2 is printed as board weight × layers × spacing × (width + offset). For board code
            ' 1 only, "/2" is appended. The board code must therefore still hold the value from
            ' the previous block.
            Input(nFileNum, nKKK)
            Input(nFileNum, fWeight)
            Input(nFileNum, fGH)
            Input(nFileNum, fSafeNet)
            Input(nFileNum, pvz)
            Call WriteSpace(12, False)
            Call .InsertString("N", False)
            WriteDownNote("G2", False)
            Call .InsertString(" = " + Format(fStruct_So, "###0.000") + "×", False)
            Call .InsertString(Format(nKKK, "###0") + "×", False)
            Call .InsertString(Format(fWeight, "###0.000") + "×(", False)
            Call .InsertString(Format(fGH, "###0.000") + "+", False)
            Call .InsertString(Format(fSafeNet, "###0.000") + ")", False)
            If nSteelC = 1 Then
                Call .InsertString("/2", False)
            End If
            Call .InsertString("=" + Format(pvz, "###0.000") + "kN", False)
            Call .InsertLineString("", False)

            ' Railing codes 0 to 3 each print a description. A code outside that range prints
            ' nothing, but the value is still consumed.
            Input(nFileNum, fStruct_So)
            Input(nFileNum, nSteelC)
            Call .InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)
            If nSteelC = 0 Then
                Call .InsertString("本例采用栏杆、冲压钢脚手板挡板，标准值为" + Format(fStruct_So, "###0.00"), False)
            ElseIf nSteelC = 1 Then
                Call .InsertString("本例采用栏杆、竹串片脚手板挡板，标准值为" + Format(fStruct_So, "###0.00"), False)
            ElseIf nSteelC = 2 Then
                Call .InsertString("本例采用栏杆、木脚手板挡板，标准值为" + Format(fStruct_So, "###0.00"), False)
            ElseIf nSteelC = 3 Then
                Call .InsertString("本例采用栏杆、竹笆片脚手板挡板，标准值为" + Format(fStruct_So, "###0.00"), False)
            End If
            Call .InsertLineString("", False)

            ' nSteelC is reused here as an integer multiplier in NG3. It no longer holds the
            ' railing code.
            Input(nFileNum, nSteelC)
            Input(nFileNum, fWeight)
            Input(nFileNum, pvz)
            Call WriteSpace(12, False)
            Call .InsertString("N", False)
            WriteDownNote("G3", False)
            Call .InsertString(" = " + Format(fStruct_So, "###0.000") + "×", False)
            Call .InsertString(Format(fWeight, "###0.000") + "×", False)
            Call .InsertString(Format(nSteelC, "###0") + "", False)
            Call .InsertString("=" + Format(pvz, "###0.000") + "kN", False)
            Call .InsertLineString("", False)

            Input(nFileNum, fStruct_So)
            Input(nFileNum, fWeight)
            Input(nFileNum, fGH)
            Input(nFileNum, pvz)
            Call .InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False)
            WriteUpNote("2", False)
            Call .InsertString(")；", False)
            Call .InsertString(Format(fStruct_So, "###0.000"), False)
            Call .InsertLineString("", False)
            Call WriteSpace(12, False)
            Call .InsertString("N", False)
            WriteDownNote("G4", False)
            Call .InsertString(" = " + Format(fStruct_So, "###0.000") + "×", False)
            Call .InsertString(Format(fWeight, "###0.000") + "×", False)
            Call .InsertString(Format(fGH, "###0.000"), False)
            Call .InsertString("=" + Format(pvz, "###0.000") + "kN", False)
            Call .InsertLineString("", False)

            ' The summed dead-load standard value is the last number of the dead-load block. It is
            ' kept in NGk.
            Input(nFileNum, pvz)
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
            Call .InsertString(" = " + Format(pvz, "###0.000") + "kN。", False)
            Call .InsertLineString("", False)

            NGk = pvz
            Call .InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
            Call .InsertLineString("", False)

            ' The live load is printed as load × levels × spacing × width / 2. This follows the
            ' rule, stated just above, that inner and outer uprights each take half. The result is
            ' kept in NQk.
            Input(nFileNum, fStruct_So)
            Input(nFileNum, nSteelC)
            Input(nFileNum, fWeight)
            Input(nFileNum, fGH)
            Input(nFileNum, pvz)
            Call .InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            Call .InsertString(" = " + Format(fStruct_So, "###0.000") + "×", False)
            Call .InsertString(Format(nSteelC, "###0") + "×", False)
            Call .InsertString(Format(fWeight, "###0.000") + "×", False)
            Call .InsertString(Format(fGH, "###0.000") + "/2", False)
            Call .InsertString("=" + Format(pvz, "###0.000") + "kN", False)
            Call .InsertLineString("", False)
            NQk = pvz
            ' Wind flag: 1 means wind is considered. The same value controls both of the following
            ' If blocks, so the wind pressure and the wind-case axial force are printed together
            ' or not at all.
            Input(nFileNum, nResult) '0,不考虑风荷载;1,考虑风荷载
            If nResult = 1 Then
                Call .InsertString("风荷载标准值应按照以下公式计算", False)
                Call .InsertLineString("", False)
                Call WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_WIND_JSJ.BMP", 100.0#, 100.0#, True, False)
                Call SetDefault(False)
                ' The three wind factors are read in turn and printed. The product Wk is read
                ' after them, not computed.
                Input(nFileNum, fW0)
                Call .InsertString("其中  W", False)
                WriteDownNote("0", False)
                Call .InsertString(" —— 基本风压(kN/m", False)
                WriteUpNote("2", False)
                Call .InsertString(")，    W", False)
                WriteDownNote("0", False)
                Call .InsertString(" = " + Format(fW0, "###0.000"), False)
                Call .InsertLineString("", False)

                Input(nFileNum, fUz)
                Call .InsertString("      U", False)
                WriteDownNote("z", False)
                Call .InsertString(" —— 风荷载高度变化系数，U", False)
                WriteDownNote("z", False)
                Call .InsertString(" = " + Format(fUz, "###0.000"), False)
                Call .InsertLineString("", False)

                Input(nFileNum, fUs)
                Call .InsertString("     U", False)
                WriteDownNote("s", False)
                Call .InsertString(" —— 风荷载体型系数：    U", False)
                WriteDownNote("s", False)
                Call .InsertString(" = " + Format(fUs, "###0.000"), False)
                Call .InsertLineString("", False)

                Input(nFileNum, pvz)
                Call .InsertString("经计算得到：W", False)
                WriteDownNote("k", False)
                Call .InsertString(" = " + Format(fW0, "###0.000") + "×", False)
                Call .InsertString(Format(fUz, "###0.000") + "×", False)
                Call .InsertString(Format(fUs, "###0.000"), False)
                Call .InsertString(" = " + Format(pvz, "###0.000") + "kN/m", False)
                Call WriteUpNote("2", False)
                Call .InsertString("。", False)
                Call .InsertLineString("", False)
            End If

            If nResult = 1 Then
                Call .InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
                Call .InsertLineString("", False)
                Call WriteZWL_U_D("    N = " + Format(gfDeadL_XiShu, "###0.00") + "N&G& + " + Format(gfLiveL_XiShu, "###0.00") + "N&Q&", True, False)
                ' In the wind case, the dead total, live total and axial force are read again in
                ' that order. They are printed as γG × NG + γQ × NQ.
                Input(nFileNum, fW0)
                Input(nFileNum, fUz)
                Input(nFileNum, pvz)
                Call .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                Call .InsertString("    N=" + Format(gfDeadL_XiShu, "###0.00") + "×", False)
                Call .InsertString(Format(fW0, "###0.000") + "+" + Format(gfLiveL_XiShu, "###0.00") + "×", False)
                Call .InsertString(Format(fUz, "###0.000") + "=", False)
                Call .InsertString(Format(pvz, "###0.000") + "kN", False)
                Call .InsertLineString("", False)
            End If
            Call .InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            Call .InsertString("    N = " + Format(gfDeadL_XiShu, "###0.00") + "N", False)
            WriteDownNote("G", False)
            Call .InsertString(" + " + Format(gfLiveL_XiShu, "###0.00") + "N", False)
            WriteDownNote("Q", False)
            Call .InsertLineString("", False)
            ' The no-wind axial force block is always printed and always read. It therefore
            ' appears after the wind block in the file regardless of the flag.
            Input(nFileNum, fW0)
            Input(nFileNum, fUz)
            Input(nFileNum, pvz)
            Call .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
            Call .InsertString("    N=" + Format(gfDeadL_XiShu, "###0.00") + "×", False)
            Call .InsertString(Format(fW0, "###0.000") + "+" + Format(gfLiveL_XiShu, "###0.00") + "×", False)
            Call .InsertString(Format(fUz, "###0.000") + "=", False)
            Call .InsertString(Format(pvz, "###0.000") + "kN", False)
            Call .InsertLineString("", False)
            ' A second, independent wind flag controls only the wind moment lines. It is read from
            ' the file again rather than reusing the first flag.
            Input(nFileNum, nResult) '0,不考虑风荷载;1,考虑风荷载
            If nResult = 1 Then
                Call .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                Call .InsertLineString("计算公式", False)
                Call .InsertString("    M", False)
                WriteDownNote("W", False)
                Call .InsertString(" = " + Format(gfLiveL_XiShu, "###0.00") + "×0.6×0.05ξW", False)
                WriteDownNote("k", False)
                Call .InsertString("l", False)
                WriteDownNote("a", False)
                Call .InsertString("H", False)
                WriteDownNote("c", False)
                WriteUpNote("2", False)

                Call .InsertLineString("", False)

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

                Call .InsertString("      ξ —— 弯矩折减系数；", False)
                Call .InsertLineString("", False)

                Call .InsertString("      Hc —— 连墙件间竖向垂直距离 (m)。", False)
                Call .InsertLineString("", False)

                ' Five values are read for the wind moment line, and the result comes first in the
                ' read order. The locals reused from the axial block now hold this line's factors,
                ' which are printed in the order fGH, fW0, fUz and fUs.
                Input(nFileNum, pvz)
                Input(nFileNum, fW0)
                Input(nFileNum, fUz)
                Input(nFileNum, fUs)
                Input(nFileNum, fGH)
                Call .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                Call .InsertString("    M", False)
                WriteDownNote("w", False)
                Call .InsertString("=" + Format(gfLiveL_XiShu, "###0.00") + "×0.6×0.05×" + Format(fGH, "###0.00") + "×" + Format(fW0, "###0.000") + "×", False)
                Call .InsertString(Format(fUz, "###0.000") + "×", False)
                Call .InsertString(Format(fUs, "###0.000") + "×", False)
                Call .InsertString(Format(fUs, "###0.000") + "=", False)
                Call .InsertString(Format(pvz, "###0.000") + "kN.m", False)
                Call .InsertLineString("", False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints the upright stability check, first without wind and then, if a second flag allows,
    ''' with wind. Each case reads its own full set of section properties. The printed stress lines
    ''' convert units inline: kN to N, cm² to mm², kN·m to N·mm and cm³ to mm³.
    ''' </summary>
    Private Sub WritePoleStability(nFileNum As Integer, strPath As String)
        Dim fH, rg, u, Head, Aa, OO, OO2, OO3, pl, pf2 As Single
        Dim pf1 As Double
        Dim nResult, nResult2 As Integer
        Dim strTitle As String
        strTitle = ""
        Input(nFileNum, strTitle)
        With frmTestMyControl.MyRechTxt1
            Call WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)

            Call WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-1.bmp", 100.0#, 100.0#, True, False)
            Call SetDefault(False)
            ' Head is the upright axial design force in kN. It is multiplied by 1000 in the stress
            ' line to print newtons.
            Input(nFileNum, Head)
            Call .InsertString("其中 N —— 立杆的轴心压力设计值，N=" + Format(Head, "###0.000") + "kN；", False)
            Call .InsertLineString("", False)
            Input(nFileNum, rg)
            Call .InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(rg, "###0.00") + "cm；", False)
            Call .InsertLineString("", False)
            Call .InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
            Call .InsertLineString("", False)
            Input(nFileNum, u)
            Call .InsertString("　　 u —— 计算长度系数，由连墙件设置确定，u=" + Format(u, "###0.000") + "；", False)
            Call .InsertLineString("", False)
            ' OO2 is read once here and then read again as the stability factor before it is
            ' printed. This first value only advances the stream ahead of the effective length fH.
            Input(nFileNum, OO2)
            Input(nFileNum, fH)
            Call .InsertString("　　 l", False)
            WriteDownNote("0", False)
            Call .InsertString(" —— 计算长度 (m),由公式 l", False)
            WriteDownNote("0", False)
            Call .InsertString(" = kuh 确定，l", False)
            WriteDownNote("0", False)
            Call .InsertString("=" + Format(fH, "###0.000") + "m；", False)
            Call .InsertLineString("", False)
            Input(nFileNum, Aa)
            Call .InsertString("　　 A", False)
            Call .InsertString(" —— 立杆净截面面积，A", False)
            Call .InsertString("=" + Format(Aa, "###0.000") + "cm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)

            Input(nFileNum, OO)
            Call .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            Call .InsertString("=" + Format(OO, "###0.000") + "cm", False)
            Call WriteUpNote("3", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)
            ' The slenderness is printed as fH × 1000 / (rg × 10), which converts metres and
            ' centimetres to millimetres. For example, 2.5 m and 1.58 cm print as 2500/16.
            Input(nFileNum, pl)
            Call .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 7, False)
            Call .InsertString(" —— 由长细比，为", False)
            Call .InsertString(Format(fH * 1000, "###0") + "/", False)
            Call .InsertString(Format(rg * 10, "###0") + "=", False)
            Call .InsertString(Format(pl, "###0") + "；", False)
            Call .InsertLineString("", False)
            Input(nFileNum, OO2)
            Call .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            Call .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            Call .InsertString("/i 的结果查表得到", False)
            Call .InsertString(Format(OO2, "###0.000") + "；", False)
            Call .InsertLineString("", False)
            ' pf1 keeps the computed stress, because OO3 is reused immediately for the design
            ' strength [f].
            Input(nFileNum, OO3)
            pf1 = OO3
            Call .InsertString("　　 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            Call .InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertLineString(")；", False)
            Call SetDefault(False)
            Input(nFileNum, OO3)
            Call .InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
            Call .InsertString("[f]=" + Format(OO3, "###0.00") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)
            ' The stress line prints γ0 × N / (φ × A). For example, A = 4.89 cm² prints as 489 and
            ' N = 12.5 kN prints as 12500, followed by the stress read from the file.
            .InsertLineString("经计算得到: ", False)
            Call .InsertString("    σ=" + Format(gfImp_XiShu, "###0.0") + "×" + Format(Head * 1000, "###0"), False)
            Call .InsertString("/(" + Format(OO2, "###0.00"), False)
            Call .InsertString("×" + Format(Aa * 100, "###0"), False)
            Call .InsertString(")=" + Format(pf1, "###0.000") + "N/mm", False)
            Call WriteUpNote("2", False)
            Call .InsertString("；", False)
            Call .InsertLineString("", False)
            ' Flag 1 prints σ < [f] as a pass. Any other value prints a failure and clears
            ' gblnOpt.
            Input(nFileNum, nResult)
            If nResult = 1 Then
                Call WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                Call WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
            ' This second flag decides whether the wind case is written. When it is not 1, none of
            ' the wind-case values are read.
            Input(nFileNum, nResult2)
            If nResult2 = 1 Then

                Call WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
                Call WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-2.bmp", 100.0#, 100.0#, True, False)
                Call SetDefault(False)
                Input(nFileNum, Head)
                Call .InsertString("其中 N —— 立杆的轴心压力设计值，N=" + Format(Head, "###0.000") + "kN；", False)
                Call .InsertLineString("", False)
                Input(nFileNum, rg)
                Call .InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(rg, "###0.00") + "cm；", False)
                Call .InsertLineString("", False)
                Call .InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
                Call .InsertLineString("", False)
                Input(nFileNum, u)
                Call .InsertString("　　 u —— 计算长度系数，由连墙件设置确定，u=" + Format(u, "###0.000") + "；", False)
                Call .InsertLineString("", False)
                Input(nFileNum, OO2)
                Input(nFileNum, fH)
                Call .InsertString("　　 l", False)
                WriteDownNote("0", False)
                Call .InsertString(" —— 计算长度 (m),由公式 l", False)
                WriteDownNote("0", False)
                Call .InsertString(" = kuh 确定，l", False)
                WriteDownNote("0", False)
                Call .InsertString(" = " + Format(fH, "###0.000") + "m；", False)
                Call .InsertLineString("", False)
                Input(nFileNum, Aa)
                Call .InsertString("　　 A", False)
                Call .InsertString(" —— 立杆净截面面积，A", False)
                Call .InsertString("=" + Format(Aa, "###0.000") + "cm", False)
                Call WriteUpNote("2", False)
                Call .InsertString("；", False)
                Call .InsertLineString("", False)

                Input(nFileNum, OO)
                Call .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
                Call .InsertString("=" + Format(OO, "###0.000") + "cm", False)
                Call WriteUpNote("3", False)
                Call .InsertString("；", False)
                Call .InsertLineString("", False)

                Input(nFileNum, pl)
                Call .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)
                Call .InsertString(" —— 由长细比，为", False)
                Call .InsertString(Format(fH * 1000, "###0") + "/", False)
                Call .InsertString(Format(rg * 10, "###0") + "=", False)
                Call .InsertString(Format(pl, "###0") + "；", False)
                Call .InsertLineString("", False)
                Input(nFileNum, OO2)
                Call .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                Call .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                WriteDownNote("0", False)
                Call .InsertString("/i 的结果查表得到", False)
                Call .InsertString(Format(OO2, "###0.000") + "；", False)
                Call .InsertLineString("", False)
                ' pf2 is the wind moment in kN·m. It is read between the stability factor and the
                ' stress.
                Input(nFileNum, pf2)
                Call .InsertString("　　 M", False)
                WriteDownNote("W", False)
                Call .InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False)
                WriteDownNote("W", False)
                Call .InsertString("=" + Format(pf2, "###0.000") + "kN.m；", False)
                Call .InsertLineString("", False)
                Input(nFileNum, OO3)
                pf1 = OO3
                Call .InsertString("　　 ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                Call .InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
                Call WriteUpNote("2", False)
                Call .InsertLineString(")；", False)
                Call SetDefault(False)
                Input(nFileNum, OO3)
                Call .InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
                Call .InsertString("[f]=" + Format(OO3, "###0.00") + "N/mm", False)
                Call WriteUpNote("2", False)
                Call .InsertString("；", False)
                Call .InsertLineString("", False)
                Call .InsertString("经计算得到 ", False)
                Call .InsertString("    σ=" + Format(gfImp_XiShu, "###0.0") + "×" + Format(Head * 1000, "###0"), False)
                Call .InsertString("/(" + Format(OO2, "###0.00"), False)
                Call .InsertString("×" + Format(Aa * 100, "###0"), False)
                ' The bending term is printed as γ0 × M × 10⁶ / (W × 1000). For example, M = 0.12
                ' kN·m prints 120000 and W = 5.08 cm³ prints 5080.
                Call .InsertString(")+" + Format(gfImp_XiShu, "###0.0") + "×" + Format(pf2 * 1000 * 1000, "###0"), False)
                Call .InsertString("/" + Format(OO * 1000, "###0"), False)
                Call .InsertString("=" + Format(pf1, "###0.000") + "N/mm", False)
                Call WriteUpNote("2", False)
                Call .InsertString("；", False)
                Call .InsertLineString("", False)
                Input(nFileNum, nResult)
                If nResult = 1 Then
                    Call WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    Call WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                Call SetDefault(False)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Prints the wall-tie check using separate subscript calls instead of the markup strings. Its
    ''' connection codes differ from WriteLianWall: 0 is a fastener, 1 is a weld, 2 is an ordinary
    ''' bolt, 3 is an expansion bolt, and 4 to 7 insert diagrams. It has no separate double-fastener
    ''' branch.
    ''' </summary>
    Private Sub WriteLianWall_bak(nFileNum As Integer, strPath As String)
        Dim kgl, Lzh, Nxw2, fM1, Pi, u, OO2, fGH, Pc As Single
        Dim strTitle As String
        Dim nJ, nResult, nFFC As Integer
        strTitle = ""
        Input(nFileNum, strTitle)
        With frmTestMyControl.MyRechTxt1
            ' Flag 0 means wind is not considered. The formula is printed with wk = 0.0, and no
            ' further values of this section are read.
            Input(nFileNum, nResult)
            If nResult = 0 Then
                Call .InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                Call .InsertLineString("", False)
                Call .InsertString("     N", False)
                WriteDownNote("l", False)
                Call .InsertString(" = N", False)
                WriteDownNote("lw", False)
                Call .InsertString(" + N", False)
                WriteDownNote("o", False)
                Call .InsertLineString("", False)
                Call .InsertString("其中  N", False)
                WriteDownNote("lw", False)
                Call .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                Call .InsertLineString("", False)
                Call .InsertString("               N", False)
                WriteDownNote("lw", False)
                Call .InsertString(" = " + Format(gfLiveL_XiShu, "###0.00") + " × w", False)
                WriteDownNote("k", False)
                Call .InsertString(" × A", False)
                WriteDownNote("w", False)
                Call .InsertLineString("", False)
                Call .InsertString("      w", False)
                WriteDownNote("k", False)
                Call .InsertString(" —— 风荷载标准值，w", False)
                WriteDownNote("k", False)
                Call .InsertString(" = 0.0kN/m", False)
                Call WriteUpNote("2", False)
                Call .InsertString("；", False)
                Call .InsertLineString("", False)
                Call .InsertString("      A", False)
                WriteDownNote("w", False)
                Call .InsertString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", False)
                Call .InsertLineString("", False)
                Call .InsertString("      N", False)
                WriteDownNote("o", False)
                Call .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", False)
                Call .InsertLineString("", False)


                Call .InsertString("连墙件轴向力设计值 N", False)
                WriteDownNote("f", False)
                Call .InsertString(" = 0.85", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                Call .InsertString("A[f]", False)
                Call .InsertLineString("", False)
                Call .InsertLineString("不考虑风荷载连墙件的轴向力计算无需计算!", False)
            Else
                Call .InsertString("连墙件的轴向力计算值应按照下式计算：", False)
                Call .InsertLineString("", False)
                Call .InsertString("                 N", False)
                WriteDownNote("l", False)
                Call .InsertString(" = N", False)
                WriteDownNote("lw", False)
                Call .InsertString(" + N", False)
                WriteDownNote("o", False)
                Call .InsertLineString("", False)
                Call .InsertString("其中  N", False)
                WriteDownNote("lw", False)
                Call .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
                Call .InsertLineString("", False)
                Call .InsertString("                 N", False)
                WriteDownNote("lw", False)
                Call .InsertString(" = " + Format(gfLiveL_XiShu, "###0.00") + " × w", False)
                WriteDownNote("k", False)
                Call .InsertString(" × A", False)
                WriteDownNote("w", False)
                Call .InsertLineString("", False)

                Input(nFileNum, Nxw2)
                Call .InsertString("      w", False)
                WriteDownNote("k", False)
                Call .InsertString(" —— 风荷载标准值，w", False)
                WriteDownNote("k", False)
                Call .InsertString(" = " + Format(Nxw2, "###0.000") + "kN/m", False)
                Call WriteUpNote("2", False)
                Call .InsertString("；", False)
                Call .InsertLineString("", False)
                ' The windward area is printed as the vertical spacing times the horizontal
                ' spacing, followed by the product read from the file.
                Input(nFileNum, kgl)
                Input(nFileNum, Lzh)
                Input(nFileNum, Nxw2)
                Call .InsertString("      A", False)
                WriteDownNote("w", False)
                Call .InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False)
                Call WriteSpace(21, False)
                Call .InsertString(" A", False)
                WriteDownNote("w", False)
                Call .InsertString(" = " + Format(kgl, "###0.00") + "×", False)
                Call .InsertString(Format(Lzh, "###0.00"), False)
                Call .InsertString(" = " + Format(Nxw2, "###0.000") + "m", False)
                WriteUpNote("2", False)
                Call .InsertString("；", False)
                Call .InsertLineString("", False)
                Input(nFileNum, Nxw2)
                Call .InsertString("      N", False)
                WriteDownNote("o", False)
                Call .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False)
                WriteDownNote("o", False)
                Call .InsertString(" = " + Format(Nxw2, "###0.000"), False)
                Call .InsertLineString("", False)
                Input(nFileNum, Nxw2)

                Call .InsertString("经计算得到 N", False)
                WriteDownNote("lw", False)
                Call .InsertString(" = " + Format(Nxw2, "###0.000") + "kN，", False)
                Input(nFileNum, Nxw2)


                Call .InsertString("连墙件轴向力计算值 N", False)
                WriteDownNote("l", False)
                Call .InsertString(" = " + Format(Nxw2, "###0.000") + "kN", False)
                Call .InsertLineString("", False)
                Call WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&n&[f]/γ&0&", True, False)
                Call WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)

                Input(nFileNum, kgl)
                Input(nFileNum, Lzh)
                Input(nFileNum, Nxw2)
                Call .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                Call .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                Call .InsertString("/i=" + Format(kgl, "###0.00"), False)
                Call .InsertString("/" + Format(Lzh, "###0.00"), False)
                Call .InsertString("的结果查表得到", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                Call .InsertString("=" + Format(Nxw2, "###0.00") + "；", False)
                Call .InsertLineString("", False)
                Input(nFileNum, kgl)
                Input(nFileNum, Nxw2)
                Input(nFileNum, Lzh)
                Call .InsertString("     净截面面积 An = " + Format(kgl, "###0.00") + "cm", False)
                Call WriteUpNote("2", False)
                Call .InsertString("；毛截面面积 A = " + Format(Nxw2, "###0.00") + "cm", False)
                Call WriteUpNote("2", False)
                Call .InsertString("；[f] = " + Format(Lzh, "###0.00") + "N/mm", False)
                Call WriteUpNote("2", False)
                Call .InsertString("。", False)
                Call .InsertLineString("", False)
                Input(nFileNum, Nxw2)
                Call .InsertString("经过计算得到 N", False)
                WriteDownNote("f1", False)
                Call .InsertString(" = " + Format(Nxw2, "###0.000") + "kN", False)
                Call .InsertLineString("", False)
                ' Each of the strength and stability checks reads its own pass flag. Either one
                ' failing clears gblnOpt on its own.
                Input(nFileNum, nFFC)
                If nFFC = 1 Then
                    Call WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    Call WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If

                Call .InsertLineString("", False)
                Call SetDefault(False)
                Input(nFileNum, Nxw2)
                Call .InsertString("经过计算得到 N", False)
                WriteDownNote("f2", False)
                Call .InsertString(" = " + Format(Nxw2, "###0.000") + "kN", False)
                Call .InsertLineString("", False)
                Input(nFileNum, nFFC)
                If nFFC = 1 Then
                    Call WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    Call WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If

                Call .InsertLineString("", False)
                Call SetDefault(False)
                Input(nFileNum, nFFC)
                If nFFC = 0 Then
                    Call .InsertString("连墙件采用扣件与墙体连接。", False)
                    Call .InsertLineString("", False)
                    ' For the fastener connection, the flag is followed by the tie force. Flag 1
                    ' means the force is below the 8.0 kN slip resistance printed in the text.
                    Input(nFileNum, nJ)
                    Input(nFileNum, Nxw2)
                    If nJ = 1 Then
                        Call WriteW("经过计算得到 N&1&=" + Format(Nxw2, "###0.000") + "kN 小于扣件的抗滑力8.0kN，满足要求！", True, True, False)
                    Else
                        Call WriteW("经过计算得到 N&1&=" + Format(Nxw2, "###0.000") + "kN 大于扣件的抗滑力8.0kN，不满足要求", False, True, True)
                        gblnOpt = False
                    End If

                    Call .InsertLineString("", False)
                    Call WriteSpace(16, False)


                    ' The fastener diagram depends on IndexLian, and when IndexLian is nonzero it
                    ' also depends on NumBigPole. NumBigPole = 1 selects the third variant.
                    If IndexLian = 0 Then
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_1.BMP", 100.0#, 100.0#, True, False)
                    Else
                        If NumBigPole = 1 Then
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_3.BMP", 100.0#, 100.0#, True, False)
                        Else
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_0_2.BMP", 100.0#, 100.0#, True, False)
                        End If

                    End If
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    Call .InsertString("连墙件扣件连接示意图", False)
                    Call .InsertLineString("", False)
                ElseIf nFFC = 1 Then
                    Call .InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                    Call .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Han_00.BMP", 100.0#, 100.0#, True, False)
                    Call SetDefault(False)
                    ' The weld block reads force in N, diameter, perimeter, thickness, stress and
                    ' weld strength. The force is printed divided by 1000, so 4500 reads as 4.500
                    ' kN.
                    Input(nFileNum, fM1)
                    Input(nFileNum, Pi)
                    Input(nFileNum, u)
                    Input(nFileNum, OO2)
                    Input(nFileNum, fGH)
                    Input(nFileNum, Pc)
                    Call .InsertString("其中 N为连墙件的轴向拉力，N=" + Format(fM1 / 1000, "###0.000") + "kN；", False)
                    Call .InsertLineString("", False)
                    Call .InsertString("     l", False)
                    WriteDownNote("w", False)
                    Call .InsertString("为连墙件的周长，取3.1416×" + Format(Pi, "###0.0"), False)
                    Call .InsertString("=" + Format(u, "###0.00") + "mm；", False)
                    Call .InsertLineString("", False)
                    Call .InsertString("     t为连墙件的厚度，t=" + Format(OO2, "###0.00") + "mm；", False)
                    Call .InsertLineString("", False)
                    Call .InsertString("     f", False)
                    WriteDownNote("t", False)
                    Call .InsertString("或f", False)
                    WriteDownNote("c", False)
                    Call .InsertString("为对接焊缝的抗拉或抗压强度，取" + Format(Pc, "###0.0") + "N/mm", False)
                    Call WriteUpNote("2", False)
                    Call .InsertString("；", False)
                    Call .InsertLineString("", False)
                    Call .InsertString("经过焊缝抗拉强度", False)
                    PowerBmp.InsertLaDing(strPath, 6, False)
                    Call .InsertString(" = " + Format(fM1, "###0.00"), False)
                    Call .InsertString("/(" + Format(u, "###0.00"), False)
                    Call .InsertString("×" + Format(OO2, "###0.00"), False)
                    Call .InsertString(") = " + Format(fGH, "###0.00") + "N/mm", False)
                    Call WriteUpNote("2", False)
                    Call .InsertString("。", False)
                    Call .InsertLineString("", False)
                    Input(nFileNum, nJ)
                    If nJ = 1 Then
                        Call WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                    Else
                        Call WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If

                    Call .InsertLineString("", False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_1.BMP", 100.0#, 100.0#, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    Call .InsertString("连墙件对接焊缝连接示意图", False)
                    Call .InsertLineString("", False)
                ElseIf nFFC = 2 Then
                    Call .InsertString("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", False)
                    Call .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_2.BMP", 100.0#, 100.0#, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    Call .InsertString("连墙件普通螺栓连接示意图", False)
                    Call .InsertLineString("", False)
                ElseIf nFFC = 3 Then
                    Call .InsertString("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", False)
                    Call .InsertLineString("", False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_3.BMP", 100.0#, 100.0#, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    Call .InsertString("连墙件膨胀螺栓连接示意图", False)
                    Call .InsertLineString("", False)
                ElseIf nFFC = 4 Then
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_4.BMP", 100.0#, 100.0#, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    Call .InsertString("连墙件连接示意图", False)
                    Call .InsertLineString("", False)
                ElseIf nFFC = 5 Then
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_5.BMP", 100.0#, 100.0#, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    Call .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                    Call .InsertLineString("", False)
                ElseIf nFFC = 6 Then
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_6.BMP", 100.0#, 100.0#, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    Call .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                    Call .InsertLineString("", False)
                ElseIf nFFC = 7 Then
                    Call WriteSpace(16, False)
                    If IndexLian = 0 Then
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_1.BMP", 100.0#, 100.0#, True, False)
                    Else
                        If NumBigPole = 1 Then
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_3.BMP", 100.0#, 100.0#, True, False)
                        Else
                            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_7_2.BMP", 100.0#, 100.0#, True, False)
                        End If
                    End If
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    Call .InsertString("连墙件双扣件连接示意图", False)
                    Call .InsertLineString("", False)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Prints the wall-tie check used by the report: axial force from wind plus the out-of-plane
    ''' term, strength and stability capacities, then the check for the chosen connection type.
    ''' Codes 0 and 1 are single and double fasteners, 2 is a weld, and 3 to 7 first print a
    ''' fastener slip check and then a connection diagram.
    ''' </summary>
    Private Sub WriteLianWall(nFileNum As Integer, strPath As String)
        Dim kgl, Lzh, Nxw2, fM1, Pi, u, OO2, fGH, Pc As Single
        Dim strTitle As String
        Dim nJ, nResult, nFFC As Integer
        strTitle = ""
        Input(nFileNum, strTitle)
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nResult)
            ' With wind not considered, only the formulas are printed, with wk shown as 0.0. No
            ' further values of this section are read.
            If nResult = 0 Then
                Call WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                Call WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
                Call WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                Call WriteZWL_U_D("               N&lw& = " + Format(gfLiveL_XiShu, "###0.00") + " × w&k& × A&w&", True, False)
                Call WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = 0.0kN/m#2#；", True, False)
                Call WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积；", True, False)
                Call WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；", True, False)

                Call WriteZWL_U_D("连墙件轴向力设计值 N&f& = 0.85φA[f]", True, False)
                Call WriteZWL_U_D("不考虑风荷载连墙件的轴向力计算无需计算!", True, False)
            Else
                Call WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
                Call WriteZWL_U_D("     N&l& = N&lw& + N&o&", True, False)
                Call WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
                Call WriteZWL_U_D("               N&lw& = " + Format(gfLiveL_XiShu, "###0.00") + " × w&k& × A&w&", True, False)
                ' The values are read in the order wk, the two spacings, the area, No, Nlw and Nl.
                Input(nFileNum, Nxw2)
                Call WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " + Format(Nxw2, "###0.000") + "kN/m#2#；", True, False)
                Input(nFileNum, kgl)
                Input(nFileNum, Lzh)
                Input(nFileNum, Nxw2)
                Call WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
                Call WriteSpace(21, False)
                Call WriteZWL_U_D(" A&w& = " + Format(kgl, "###0.00") + "×" + Format(Lzh, "###0.00") + " = " + Format(Nxw2, "###0.000") + "m#2#；", True, False)
                Input(nFileNum, Nxw2)
                Call WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " + Format(Nxw2, "###0.000"), True, False)
                Input(nFileNum, Nxw2)
                Call WriteZWL_U_D("经计算得到 N&lw& = " + Format(Nxw2, "###0.000") + "kN，", True, False)
                Input(nFileNum, Nxw2)
                Call WriteZWL_U_D("连墙件轴向力计算值 N&l& = " + Format(Nxw2, "###0.000") + "kN", True, False)

                ' For code selectors 0, 2 and 3, the capacity formulas are divided by γ0. Any
                ' other selector prints them without it. Only the formula text changes, and the
                ' numbers below are still read from the file.
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                    Call WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]/γ&0&", True, False)
                    Call WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
                Else
                    Call WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&c&[f]", True, False)
                    Call WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]", True, False)
                End If

                Input(nFileNum, kgl)
                Input(nFileNum, Lzh)
                Input(nFileNum, Nxw2)
                Call WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" + Format(kgl, "###0.00") + "/" + Format(Lzh, "###0.00") + "的结果查表得到φ=" + Format(Nxw2, "###0.00") + "；", True, False)
                ' The read order here is net area, gross area and then [f]. This differs from the
                ' printed order of the labels only in name.
                Input(nFileNum, kgl)
                Input(nFileNum, Nxw2)
                Input(nFileNum, Lzh)
                Call WriteZWL_U_D("     净截面面积 Ac = " + Format(kgl, "###0.00") + "cm#2#；毛截面面积 A = " + Format(Nxw2, "###0.00") + "cm#2#；[f] = " + Format(Lzh, "###0.00") + "N/mm#2#。", True, False)

                Input(nFileNum, Nxw2)
                Call WriteZWL_U_D("经过计算得到 N&f1& = " + Format(Nxw2, "###0.000") + "kN", True, False)
                ' The strength and stability checks each read a flag. 1 prints the capacity as
                ' exceeding the tie force, and any other value fails and clears gblnOpt.
                Input(nFileNum, nFFC)
                If nFFC = 1 Then
                    Call WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    Call WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
                Input(nFileNum, Nxw2)
                Call WriteZWL_U_D("经过计算得到 N&f2& = " + Format(Nxw2, "###0.000") + "kN", True, False)

                Input(nFileNum, nFFC)
                If nFFC = 1 Then
                    Call WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    Call WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If
                Call WriteZWL_U_D("", True, False)
                Call SetDefault(False)
                ' Connection codes are 0 for a single fastener, 1 for a double fastener and 2 for
                ' a butt weld. Every other value takes the Else branch, which always reads a
                ' fastener flag and force.
                Input(nFileNum, nFFC)
                If nFFC = 0 Then
                    Call WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)
                    ' The single-fastener flag is three-way. 1 means below 8.0 kN and passes. 0
                    ' means above 8.0 kN but below the 12.0 kN double-fastener value, which still
                    ' fails. Any other value means above both limits.
                    Input(nFileNum, nJ)
                    Input(nFileNum, Nxw2)
                    If nJ = 1 Then
                        Call WriteW("经过计算得到 N&1&=" + Format(Nxw2, "###0.000") + "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        Call WriteW("连墙件单扣件满足要求!", True, True, False)
                    ElseIf nJ = 0 Then
                        Call WriteW("经过计算得到 N&1&=" + Format(Nxw2, "###0.000") + "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                        Call WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                        gblnOpt = False
                    Else
                        Call WriteW("经过计算得到 N&1&=" + Format(Nxw2, "###0.000") + "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                        Call WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If

                    Call WriteZWL_U_D("", True, False)
                    Call WriteSpace(16, False)

                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_PK_1.bmp", 100.0#, 100.0#, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    Call WriteZWL_U_D("连墙件扣件连接示意图", True, False)
                ElseIf nFFC = 1 Then
                    Call WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)
                    ' The double-fastener flag is two-way. 1 means below 12.0 kN, and any other
                    ' value fails and clears gblnOpt.
                    Input(nFileNum, nJ)
                    Input(nFileNum, Nxw2)
                    If nJ = 1 Then
                        Call WriteW("经过计算得到 N&1&=" + Format(Nxw2, "###0.000") + "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                        Call WriteW("连墙件双扣件满足要求!", True, True, False)
                    Else
                        Call WriteW("经过计算得到 N&1&=" + Format(Nxw2, "###0.000") + "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                        Call WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If

                    Call WriteZWL_U_D("", True, False)
                    Call WriteSpace(16, False)

                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_PK_2.bmp", 100.0#, 100.0#, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    Call WriteZWL_U_D("连墙件双扣件连接示意图", True, False)
                ElseIf nFFC = 2 Then

                    Call WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Han_00.BMP", 100.0#, 100.0#, True, False)
                    Call SetDefault(False)
                    ' The same six weld values as in WriteLianWall_bak are read in the same order:
                    ' force in N, diameter, perimeter, thickness, stress and strength.
                    Input(nFileNum, fM1)
                    Input(nFileNum, Pi)
                    Input(nFileNum, u)
                    Input(nFileNum, OO2)
                    Input(nFileNum, fGH)
                    Input(nFileNum, Pc)
                    Call WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" + Format(fM1 / 1000, "###0.000") + "kN；", True, False)
                    Call WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" + Format(Pi, "###0.0") + "=" + Format(u, "###0.00") + "mm；", True, False)
                    Call WriteZWL_U_D("     t为连墙件的厚度，t=" + Format(OO2, "###0.00") + "mm；", True, False)
                    Call WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" + Format(Pc, "###0.0") + "N/mm#2#；", True, False)
                    Call WriteZWL_U_D("经过计算焊缝抗拉强度σ = " + Format(fM1, "###0.00") + "/(" + Format(u, "###0.00") + "×" + Format(OO2, "###0.00") + ") = " + Format(fGH, "###0.00") + "N/mm#2#。", True, False)
                    Input(nFileNum, nJ)
                    If nJ = 1 Then
                        Call WriteW("对接焊缝的抗拉或抗压强度计算满足要求!", True, True, False)
                    Else
                        Call WriteW("对接焊缝的抗拉或抗压强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If

                    Call WriteZWL_U_D("", True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_1.BMP", 100.0#, 100.0#, True, False)
                    Call SetDefault(False)
                    Call WriteSpace(16, False)
                    Call WriteZWL_U_D("连墙件对接焊缝连接示意图", True, False)
                Else
                    ' The slip check runs for every code above 2, including codes outside 3 to 7.
                    ' Those outside codes get the check but no diagram.
                    Input(nFileNum, nJ)
                    Input(nFileNum, Nxw2)
                    If nJ = 1 Then
                        Call WriteW("经过计算得到 N&1&=" + Format(Nxw2, "###0.000") + "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        Call WriteW("扣件抗滑力验算满足要求!", True, True, False)
                    ElseIf nJ = 0 Then
                        Call WriteW("经过计算得到 N&1&=" + Format(Nxw2, "###0.000") + "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                        Call WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                        gblnOpt = False
                    Else
                        Call WriteW("经过计算得到 N&1&=" + Format(Nxw2, "###0.000") + "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                        Call WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                        gblnOpt = False
                    End If
                    Call WriteZWL_U_D("", True, False)
                    ' Codes 3 and 4 print a bolt note and diagram. Codes 5 to 7 insert only a
                    ' diagram and a caption.
                    If nFFC = 3 Then
                        Call WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                        Call WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_2.BMP", 100.0#, 100.0#, True, False)
                        Call SetDefault(False)
                        Call WriteSpace(16, False)
                        Call WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)

                    ElseIf nFFC = 4 Then
                        Call WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                        Call WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_3.BMP", 100.0#, 100.0#, True, False)
                        Call SetDefault(False)
                        Call WriteSpace(16, False)
                        Call WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)
                    ElseIf nFFC = 5 Then
                        Call WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_4.BMP", 100.0#, 100.0#, True, False)
                        Call SetDefault(False)
                        Call WriteSpace(16, False)
                        Call .InsertString("连墙件连接示意图", False)
                        Call .InsertLineString("", False)
                    ElseIf nFFC = 6 Then
                        Call WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_5.BMP", 100.0#, 100.0#, True, False)
                        Call SetDefault(False)
                        Call WriteSpace(16, False)
                        Call .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                        Call .InsertLineString("", False)
                    ElseIf nFFC = 7 Then
                        Call WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_6.BMP", 100.0#, 100.0#, True, False)
                        Call SetDefault(False)
                        Call WriteSpace(16, False)
                        Call .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                        Call .InsertLineString("", False)
                    End If
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Prints the upright foundation bearing check pk = N/Ag ≤ γu·fa. The printed γu is fixed at
    ''' 1.254. Unlike the other sections, the verdict is decided here by comparing two read values,
    ''' not taken from a flag in the file.
    ''' </summary>
    Private Sub WriteBaseForce(nFileNum As Integer, strPath As String)
        Dim aa, f40, Bearing As Double
        Dim Pc As Single
        Dim strTitle As String
        Dim nCheck As Integer
        strTitle = ""
        Input(nFileNum, strTitle)
        With frmTestMyControl.MyRechTxt1
            Call .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            Call .InsertLineString("", False)
            Call WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)
            ' Values are read in the order pk in kPa, the axial force N in kN, and the base area
            ' Ag in m².
            Input(nFileNum, f40)
            Input(nFileNum, Pc)
            Input(nFileNum, aa)
            Call WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" + Format(f40, "###0.00") + " (kPa)", True, False)
            Call WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " + Format(Pc, "###0.00") + "kN", True, False)
            Call .InsertString("      Ag", False)
            Call .InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            Call .InsertString(")；Ag", False)
            Call .InsertString(" = " + Format(aa, "###0.00"), False)
            Call .InsertLineString("", False)
            Call WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，双排脚手架取1.254", True, False)
            ' This value is γu × fa. The report prints it divided by 1.254 as fa, and keeps the
            ' undivided value for the comparison. For example, 150.48 prints fa = 120.00.
            Input(nFileNum, Pc)
            Call .InsertString("     f", False)
            WriteDownNote("a", False)
            Call .InsertString(" —— 地基承载力设计值 (kN/m", False)
            WriteUpNote("2", False)
            Call .InsertString(")；f", False)
            WriteDownNote("a", False)
            Call .InsertString(" = " + Format(Pc / 1.254, "###0.00"), False)
            Call .InsertLineString("", False)
            Bearing = Pc
            Call .InsertString("地基承载力设计值应按下式计算", False)
            Call .InsertLineString("", False)
            Call .InsertString("                   f", False)
            WriteDownNote("a", False)
            Call .InsertString(" = m", False)
            WriteDownNote("f", False)
            Call .InsertString(" × f", False)
            WriteDownNote("ak", False)
            Call .InsertLineString("", False)
            ' The adjustment factor and then the characteristic bearing value are read and printed
            ' only. The comparison does not use them.
            Input(nFileNum, Pc)
            Call .InsertString("其中  m", False)
            WriteDownNote("f", False)
            Call .InsertString(" —— 脚手架地基承载力调整系数；m", False)
            WriteDownNote("f", False)
            Call .InsertString(" = " + Format(Pc, "###0.00"), False)
            Call .InsertLineString("", False)
            Input(nFileNum, Pc)
            Call .InsertString("     f", False)
            WriteDownNote("ak", False)
            Call .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("ak", False)
            Call .InsertString(" = " + Format(Pc, "###0.00"), False)
            Call .InsertLineString("", False)
            ' The file's check flag is read so the stream stays in step, but the verdict below is
            ' taken from the comparison.
            Input(nFileNum, nCheck)
            ' The check passes when pk does not exceed γu × fa. For example, pk = 100.00 against
            ' 150.48 passes, while 160.00 fails and clears gblnOpt.
            If f40 <= Bearing Then
                Call WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                gblnOpt = False
                Call WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If
            Call SetDefault(False)
        End With

    End Sub


End Class
