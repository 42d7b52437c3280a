' Builds the calculation report for a double-row ring-lock steel-tube scaffold in the rich text
' control frmTestMyControl.MyRechTxt1, taking every figure from a results file named CAL_XXXX.DAT
' in the working folder. Write_Jing_Book opens that file once and passes its file number to each
' section writer in turn. Each writer reads its values with sequential Input calls, so both the
' order of calls and the order of reads inside each writer must match the order in which the file
' was written. WriteBasicValue must run first because it loads the code choice, importance factor,
' steel strengths and load factors that later sections print and branch on. Each check prints a
' pass or fail line, from a flag read from the file or from a comparison made here. A failure
' clears gblnOpt, which WriteJiSuanShu consults for the closing verdict.
Imports JGJSJB.ClsPublic
Imports SmartBIMConnect
Partial Public Class Jsj_PanKou2021
    Inherits ClsBK
    ''' <summary>
    ''' Characteristic dead-load axial force N_G, kept from the total that WriteLoad prints. When
    ''' nMark_GuiFan is not 0, WriteBaseForce adds it to NQk to get the ground pressure, so
    ''' WriteLoad has to run first on the same instance or the pressure is built from the default
    ''' zero.
    ''' </summary>
    Private NGk As Double
    ''' <summary>
    ''' Characteristic live-load axial force N_Q. WriteLoad stores it and WriteBaseForce reads it,
    ''' under the same ordering rule as NGk.
    ''' </summary>
    Private NQk As Double

    ''' <summary>
    ''' Bitmap writer shared by every section that inserts a formula or sketch image. WriteJiSuanShu
    ''' sets it to Nothing when it finishes, so an instance can produce only one report through that
    ''' entry point.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim yFunc As New Jsj_Function
    Dim IndexLian As Integer
    Dim NumBigPole As Integer
    ''' <summary>
    ''' Entry point for one report: the title block, then every calculation section read from the
    ''' results file, then a closing pass line. The section writers only ever set gblnOpt to False
    ''' and nothing here sets it to True, so the caller has to set it before this call or the
    ''' closing line depends on an earlier value.
    ''' </summary>
    Public Sub WriteJiSuanShu(strPath As String, strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)

        ' gblnOpt is still True only if no check in any section reported a failure.
        If gblnOpt = True Then
            WriteW("双排盘扣钢管脚手架计算满足要求！", True, True, True)
        End If
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' Writes the report heading and then strTestVersionBookTitle in green, and restores the
    ''' default style so the body text that follows is not coloured.
    ''' </summary>
    Private Sub JSS_Title()
        With frmTestMyControl.MyRechTxt1

            WriteT1("双排盘扣钢管脚手架计算书", False)
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Returns True when either the cloud test account flag or the test account flag is set, after
    ''' first writing strTestVersionBookEnd in green and restoring the default style. With neither
    ''' flag set it writes nothing and returns False.
    ''' </summary>
    Private Function yyFuncTestAccount() As Boolean
        Dim yValue As Boolean = False
        If MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount Then
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookEnd, True, False)
            SetDefault(False)

            yValue = True
        End If
        Return yValue
    End Function
    ''' <summary>
    ''' Opens the results file and walks the report sections in the fixed order the file was
    ''' written: basic values, transverse bar, longitudinal bar, ring-lock joint, loads, pole
    ''' stability, wall ties, ground bearing and the combined factor index. Every section writer
    ''' gets the same file number and continues from wherever the previous one stopped. Inserting,
    ''' removing or reordering a call therefore shifts every later value into the wrong field.
    ''' </summary>
    Public Sub Write_Jing_Book(strPath As String, strWork As String)
        Dim nFileNum As Integer
        ' The results file is built by plain concatenation with strWork, so strWork must already
        ' end with a folder separator. In this file strPath only builds the BMP\ image paths and
        ' is passed on to the wall-tie and index writers.
        Dim StrFileName As String = strWork + "CAL_XXXX.DAT"
        ' FreeFile picks an unused file number. That number is the only handle the section writers
        ' share for the open input file.
        nFileNum = FreeFile()
        FileOpen(nFileNum, StrFileName, OpenMode.Input)
        With frmTestMyControl.MyRechTxt1
            ' WriteBasicValue must come first. Besides printing the parameters, it loads
            ' nMark_GuiFan, gfImp_XiShu, both steel strengths and the dead and live load factors
            ' that every later section prints and branches on.
            WriteBasicValue(nFileNum, strPath)

            SetHead_2(False)
            .InsertLineString("一、横向水平杆的计算:", False)
            SetDefault(False)
            ' The transverse bar block is read before the longitudinal one, matching the block
            ' order in the file.
            CalSmallPole2(nFileNum, strPath)


            SetHead_2(False)
            .InsertLineString("二、纵向水平杆的计算:", False)
            SetDefault(False)
            CalBigPole2(nFileNum, strPath)

            SetHead_2(False)
            .InsertLineString("三、盘扣节点连接盘抗剪承载力的计算:", False)
            SetDefault(False)
            WriteKouJian_FF(nFileNum, strPath)

            SetHead_2(False)
            .InsertLineString("四、脚手架荷载标准值:", False)
            SetDefault(False)
            WriteLoad(nFileNum, strPath)

            SetHead_2(False)
            .InsertLineString("五、立杆的稳定性计算:", False)
            SetDefault(False)
            ' When yFuncTestAccount returns True, the section body is skipped and its values stay
            ' unread. Each later section is gated by the same call with the same arguments, so
            ' once one section is skipped the later readers are meant to be skipped too, rather
            ' than read from a shifted position.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = False Then
                WritePoleStability(nFileNum, strPath)
            End If

            SetHead_2(False)
            .InsertLineString("六、连墙件的计算:", False)
            SetDefault(False)
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = False Then
                ' WriteLianWall_tmp prints nothing. It only consumes the wall-tie block so that
                ' the file position reaches the ground bearing data, while the wall-tie text comes
                ' from Jsj_LianQ_JSS.
                WriteLianWall_tmp(nFileNum, strPath)
            End If
            Dim Lqj_JSS As New Jsj_LianQ_JSS
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = False Then
                ' LqjWriteBookFunction receives strPath but not nFileNum.
                Lqj_JSS.LqjWriteBookFunction(strPath)
            End If

            Lqj_JSS = Nothing


            SetHead_2(False)
            .InsertLineString("七、地基承载力计算:", False)
            SetDefault(False)
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = False Then
                WriteBaseForce(nFileNum, strPath)
            End If

            SetHead_2(False)
            .InsertLineString("八、综合安全系数指标验算:", False)
            SetDefault(False)
            Dim AppSlabJH As New AppSlabJH
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = False Then
                ' y_WriteBetaTest receives the open file number, so its values are read from where
                ' WriteBaseForce stopped. It also gets the importance factor loaded by
                ' WriteBasicValue.
                AppSlabJH.y_WriteBetaTest(nFileNum, strPath, gfImp_XiShu, 0)
            End If

        End With

        ' FileClose takes an array of file numbers, hence the one-element array. The file stays
        ' open across all sections and is closed only here.
        Dim Nums(0) As Integer
        Nums(0) = nFileNum
        FileClose(Nums)
    End Sub
    ''' <summary>
    ''' Prints the cited standards and the input parameters while reading the first values of the
    ''' results file. Several values are read into locals that are never printed. They must still be
    ''' read in this exact order, because each Input moves the shared file position by one field and
    ''' every later section depends on that position.
    ''' </summary>
    Private Sub WriteBasicValue(nFileNum As Integer, strPath As String)
        Dim strNote As String = ""
        ' The first field is a section label, read only to move past it.
        Input(nFileNum, strNote)


        ' These four values go into shared globals rather than locals because later sections use
        ' them. nMark_GuiFan selects the code-specific formulas, gfImp_XiShu is printed as γ0 in
        ' the stress formulas, and the two strengths appear in the pass and fail lines.
        Input(nFileNum, nMark_GuiFan)   '选择规范
        Input(nFileNum, gfImp_XiShu)
        Input(nFileNum, fSteelT_Str300)
        Input(nFileNum, fSteelT_Strength)
        ' Code choice 2 uses dead and live factors 1.3 and 1.5; every other value, including 0, 1
        ' and 3, uses 1.2 and 1.4. These factors are only printed in later formulas, since the
        ' results were computed before the file was written, so they must match the factors the
        ' file producer used.
        If nMark_GuiFan = 2 Then
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else
            gfDeadL_XiShu = 1.2
            gfLiveL_XiShu = 1.4
        End If

        With frmTestMyControl.MyRechTxt1
            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            SetDefault(False)
            ' The cited standards depend on nMark_GuiFan. Values 0 and 2 each have their own list
            ' and any other value falls to the single-entry list; the common list below is always
            ' added.
            If nMark_GuiFan = 0 Then
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            ElseIf nMark_GuiFan = 2 Then
                WriteZWL(yGuifan("GB55023", False), True, False)
                WriteZWL(yGuifan("GB55006", False), True, False)
                WriteZWL(yGuifan("GB55005", False), True, False)

                .InsertLineString("《建筑施工承插型盘扣式钢管脚手架安全技术标准》JGJ/T231-2021", False)
                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            Else
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            End If

            .InsertLineString("《承插型盘扣式钢管支架构件》JG/T 503-2016", False)
            .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            Dim sValue As Single
            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)
            ' These material and size values are looked up by key from Data rather than read from
            ' the results file, so they do not move the file position.
            WriteZW_U_D("立杆钢管选择：φ" + Data.getdata(Data.FindValue("盘扣式立杆钢管直径", "")) + "×" + Data.getdata(Data.FindValue("盘扣式立杆钢管壁厚", "")) + "mm,", False, False)
            WriteZWL_U_D("立杆钢管材质选用" + Data.getdata(Data.FindValue("盘扣式立杆钢管材质数值", "")) + "，", True, False)

            WriteZW_U_D("水平杆钢管选择：φ" + Data.getdata(Data.FindValue("盘扣式水平杆钢管直径", "")) + "×" + Data.getdata(Data.FindValue("盘扣式水平杆钢管壁厚", "")) + "mm,", False, False)
            WriteZWL_U_D("水平杆钢管材质选用" + Data.getdata(Data.FindValue("盘扣式水平杆钢管材质数值", "")) + "。", True, False)
            ' sValue is consumed but not printed. Removing this read would shift every following
            ' field.
            Input(nFileNum, sValue)


            ' This strength sentence is fixed text, independent of any value read.
            WriteZWL_U_D("Q355钢管强度为300N/mm#2#，Q235钢管强度为205.0 N/mm#2#；", True, False)

            ' The importance and adjustment factors are shown only for code choices 2 and above.
            ' They come from Data, not from the file.
            If nMark_GuiFan >= 2 Then
                WriteZWL_U_D("结构重要性系数取" + Data.getdata(Data.FindValue("盘扣式结构重要性系数", "")) + "；", True, False)
                WriteZWL_U_D("承载力设计值调整系数取" + Data.getdata(Data.FindValue("盘扣式承载力设计值调整系数", "")) + "；", True, False)
            End If
            WriteZWL_U_D("考虑脚手架重复使用和折旧情况：", True, False)
            ' With the ###0.00 format, 300 prints as 300.00 and 0.5 as 0.50; the 0 placeholder
            ' keeps a leading digit for values under 1.
            WriteZW_U_D("立杆钢管强度设计值取" + Format(fSteelT_Str300, "###0.00") + "N/mm#2#，", False, False)
            WriteZWL_U_D("水平钢管强度设计值取" + Format(fSteelT_Strength, "###0.00") + "N/mm#2#。", True, False)

            Dim LS_HTall As Single
            ' The scaffold height is printed here and not used again.
            Input(nFileNum, LS_HTall)

            WriteZWL_U_D("双排脚手架搭设高度" + Format(LS_HTall, "###0.00") + "m；", True, False)



            Dim dLiP_Z As Single
            Dim dLiP_H As Single
            ' Of the three values read here, only the third is printed, as the longitudinal
            ' spacing; the first is overwritten and dLiP_H is never printed. dLiP_Z is then reused
            ' for the transverse spacing, the gap to the structure and the step, each read just
            ' before it is printed.
            Input(nFileNum, dLiP_Z)
            Input(nFileNum, dLiP_H)
            Input(nFileNum, dLiP_Z)

            WriteZW_U_D("立杆的纵距" + Format(dLiP_Z, "###0.00") + "m，", False, False)
            Input(nFileNum, dLiP_Z)
            WriteZW_U_D("立杆的横距" + Format(dLiP_Z, "###0.00") + "m，", False, False)
            Input(nFileNum, dLiP_Z)
            WriteZW_U_D("内排架距离结构" + Format(dLiP_Z, "###0.00") + "m，", False, False)
            Input(nFileNum, dLiP_Z)
            WriteZWL_U_D("脚手架步距" + Format(dLiP_Z, "###0.00") + "m。", True, False)
            Dim nXBuJu As Integer
            Dim Plate_Bu As Single
            Dim Plate_R As Single
            Dim Plate_Str As Integer
            Dim Plate_Cen As Single
            Dim Plate_Ceng As Integer
            ' nXBuJu, Plate_Bu and Plate_R are consumed but not printed. They stay here so that
            ' the live load and layer count that follow are read from the right fields.
            Input(nFileNum, nXBuJu)
            Input(nFileNum, Plate_Bu)
            Input(nFileNum, Plate_R)

            Input(nFileNum, Plate_Cen)

            Input(nFileNum, Plate_Ceng)
            ' The one-decimal format prints a live load of 2 as 2.0 and of 3 as 3.0.
            WriteZW_U_D("施工活荷载为" + Format(Plate_Cen, "###0.0") + "kN/m#2#", False, False)

            ' The # format prints nothing for zero, so a layer count of 0 leaves a gap in the
            ' sentence; a count of 2 prints as 2.
            WriteZWL_U_D("，同时考虑" + Format(Plate_Ceng, "#") + "层施工。", True, False)
            Dim LanFatiYa_S As Integer
            Dim Fence_Cen As Single
            Dim AnQuan_Cen As Single
            ' The board material code, board load and board layer count come next. LanFatiYa_S and
            ' Fence_Cen are reused below for the rail block and the wind and ground values, so
            ' each is printed before it is overwritten.
            Input(nFileNum, LanFatiYa_S)
            Input(nFileNum, Fence_Cen)
            Input(nFileNum, Plate_Str)

            ' Material codes 0, 1 and 2 name their own material; any other value, including a
            ' negative one, prints the fourth material.
            If LanFatiYa_S = 0 Then
                .InsertString("脚手板采用冲压钢板，", False)
            ElseIf LanFatiYa_S = 1 Then
                .InsertString("脚手板采用竹串片，", False)
            ElseIf LanFatiYa_S = 2 Then
                .InsertString("脚手板采用木板，", False)
            Else
                .InsertString("脚手板采用竹笆片，", False)
            End If

            .InsertString("荷载为" + Format(Fence_Cen, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("，按照铺设" & Format(Plate_Str, "#") & "层计算。", False)

            ' The rail uses the same three-field pattern: material code, rail load and net load.
            ' The material mapping is the same as for the board.
            Input(nFileNum, LanFatiYa_S)
            Input(nFileNum, Fence_Cen)
            Input(nFileNum, AnQuan_Cen)

            If LanFatiYa_S = 0 Then
                .InsertString("栏杆采用冲压钢板，", False)
            ElseIf LanFatiYa_S = 1 Then
                .InsertString("栏杆采用竹串片，", False)
            ElseIf LanFatiYa_S = 2 Then
                .InsertString("栏杆采用木板，", False)
            Else
                .InsertString("栏杆采用竹笆片，", False)
            End If

            .InsertString("荷载为" + Format(Fence_Cen, "###0.00") + "kN/m", False)
            .InsertString("，安全网荷载取" + Format(AnQuan_Cen, "###0.0000") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertLineString("。", False)

            Dim WindYali As Single
            ' The wind values reuse Fence_Cen and AnQuan_Cen and are read in this order: basic
            ' pressure, height factor, shape factor.
            Input(nFileNum, Fence_Cen)
            Input(nFileNum, AnQuan_Cen)
            Input(nFileNum, WindYali)
            .InsertString("基本风压" + Format(Fence_Cen, "###0.00") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，高度变化系数" + Format(AnQuan_Cen, "###0.0000"), False)
            .InsertLineString("，体型系数" + Format(WindYali, "###0.0000") + "。", False)

            ' Ground values come in this order: characteristic bearing capacity, base area and
            ' adjustment factor. They are only printed here; WriteBaseForce reads the values it
            ' needs again from its own block later in the file.
            Input(nFileNum, Fence_Cen)

            Input(nFileNum, AnQuan_Cen)
            Input(nFileNum, WindYali)
            .InsertString("地基承载力特征值" + Format(Fence_Cen, "###0") + "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，基础底面扩展面积" + Format(AnQuan_Cen, "###0.000") + "m", False)
            WriteUpNote("2", False)
            .InsertLineString("，地基承载力调整系数" + Format(WindYali, "###0.00") + "。", False)

            ' The section property formulas are fixed text and use no value from the file.
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With

    End Sub
    '计算下横杆时的输入 
    Private Sub CalBigPole2(nFileNum As Integer, strPath As String)
        ' Prints the longitudinal horizontal bar check as a simply supported beam: load build-up,
        ' bending stress and deflection. Every result and pass flag is read from the file, not
        ' computed here. Read order after the label: self weight; two groups of three (board load,
        ' live load); four for the design load; three for the moment; three for the stress; a
        ' flag; four for the service load; five for the deflection; then the limit span and a
        ' flag.
        Dim strNote As String = ""
        Input(nFileNum, strNote)

        If False And strNote <> "BigPole:" Then
            MsgBox("小横杆计算结果参数传输出错！")
            Return
        End If
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("纵向水平杆按照简支梁进行强度和挠度计算，", False)

            WriteT3("1.荷载值计算", False)
            Dim SelfP1 As Single
            Dim SelfP2 As Single
            Dim SelfP3 As Single
            Dim SelfLP1 As Single
            Dim LoadUsed As Single

            Input(nFileNum, SelfP3)
            WriteZW_U_D("纵向水平杆的自重标准值  ", False, False)
            WriteZWL_U_D("P&1&=" + Format(SelfP3, "###0.000") + "kN/m", True, False)

            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP1)

            .InsertString("脚手板的荷载标准值  ", False)
            WriteZWL_U_D("P&2&=" + Format(SelfP1, "###0.000") + "×" + Format(SelfP2, "###0.000") + "=" + Format(SelfLP1, "###0.000") + "kN/m", True, False)
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP1)
            WriteZWL_U_D("      活荷载标准值  Q=" + Format(SelfP1, "###0.000") + "×" + Format(SelfP2, "###0.000") + "=" + Format(SelfLP1, "###0.000") + "kN/m", True, False)

            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, LoadUsed)
            Input(nFileNum, SelfLP1)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            ' The text shows q = γG×P1 + (γG×P2 + γQ×Q)/2, but the result printed is the value
            ' read from the file. With factors 1.2 and 1.4, P1 0.040, P2 0.350 and Q 2.250, the
            ' formula gives 0.048 + (0.420 + 3.150)/2 = 1.833. If the factors from WriteBasicValue
            ' differ from the producer's, the printed equation will not add up.
            .InsertString("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(SelfP1, "###0.000") + "+(", False)

            .InsertString("" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(SelfP2, "###0.000") + "+", False)

            .InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(LoadUsed, "###0.000"), False)
            .InsertLineString(")/2=" + Format(SelfLP1, "###0.000") + "kN/m", False)

            WriteSpace(16, False)
            ' Image paths are strPath plus a BMP subfolder. Both horizontal bar sections use the
            ' same beam sketch and the same moment and deflection formula images.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_A.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(24, False)
            .InsertLineString("纵向水平杆计算简图", False)



            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_1.BMP", 100, 100, True, False)
            SetDefault(False)

            ' The moment is printed as q×l²/8, with WriteUpNote adding the exponent after the
            ' span. For q 1.833 kN/m and l 1.500 m this is 1.833×2.25/8 ≈ 0.516 kN·m, though the
            ' figure shown after the equals sign is the value read.
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP1)

            .InsertString("    M=" + Format(SelfP1, "###0.000") + "×", False)
            .InsertString(Format(SelfP2, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" + Format(SelfLP1, "###0.000") + "kN.m", False)

            ' Stress group: moment, section modulus and stress. The moment in kN·m is printed with
            ' a ×10⁶ factor so that, divided by the modulus printed next, the result reads in
            ' N/mm².
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP1)

            ' Code choices 0 and 2 print the importance factor γ0 in front of M; other codes print
            ' the bare M/W. Only the text changes; the stress value still comes from the file.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " + Format(gfImp_XiShu, "###0.000") + "×" + Format(SelfP1, "###0.000") + "×10#6#", False, False)
            Else
                WriteZW_U_D("    σ=M/W = " + Format(SelfP1, "###0.000") + "×10#6#", False, False)
            End If


            .InsertString("/" + Format(SelfP2, "###0.0"), False)
            .InsertString("=" + Format(SelfLP1, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Dim RsultW As Integer
            ' RsultW is the producer's pass flag. Exactly 1 passes; any other value, not only 0,
            ' prints the failure line and clears gblnOpt.
            Input(nFileNum, RsultW)


            If RsultW = 1 Then
                WriteW("纵向水平杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") + "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_2.BMP", 100, 100, True, False)
            SetDefault(False)

            ' Service-load group for deflection, printed as P1 + (P2 + Q)/2 with no load factors.
            ' The halving matches the design load of this bar.
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfP3)


            Input(nFileNum, SelfLP1)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            .InsertString("=" + Format(SelfP1, "###0.000") + "+(", False)

            .InsertString("" + Format(SelfP2, "###0.000") + "+", False)

            .InsertString("" + Format(SelfP3, "###0.000"), False)

            .InsertLineString(")/2=" + Format(SelfLP1, "###0.000") + "kN/m", False)


            ' Deflection group, read in this order: q, span, E, I, result. The printed denominator
            ' is 384×E×10⁵×I, where the 10⁵ is a literal followed by a superscript written by
            ' WriteUpNote. No arithmetic happens here.
            Dim LEAX As Single
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfP3)
            Input(nFileNum, LEAX)
            Input(nFileNum, SelfLP1)
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString("" + Format(SelfP1, "###0.000") + "×", False)
            .InsertString("" + Format(SelfP2, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" + Format(SelfP3, "###0.00") + "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" + Format(LEAX, "###0.0") + ")", False)
            .InsertLineString("=" + Format(SelfLP1, "###0.000") + "mm", False)


            ' The last pair is the span used in the limit text and the pass flag. The message
            ' names both span/150 and 10 mm, but only the flag is tested here.
            Input(nFileNum, SelfP1)
            Input(nFileNum, RsultW)
            If RsultW = 1 Then
                WriteW("纵向水平杆的最大挠度小于" + Format(SelfP1, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的最大挠度大于" + Format(SelfP1, "###0.0") + "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)

        End With
    End Sub
    ''' <summary>
    ''' Same structure and read counts as CalBigPole2, and it runs before it because the transverse
    ''' block comes first in the file. The printed design and service loads here are plain sums with
    ''' no halving term.
    ''' </summary>
    Private Sub CalSmallPole2(nFileNum As Integer, strPath As String)

        Dim strNote As String = ""
        Input(nFileNum, strNote)

        If False And strNote <> "SmallPole:" Then
            MsgBox("小横杆计算结果参数传输出错！")
            Return
        End If

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("横向水平杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("按照水平杆上面的脚手板和活荷载作为均布荷载计算水平杆的最大弯矩和变形。", False)

            WriteT3("1.均布荷载值计算", False)

            Dim SelfP1 As Single
            Dim SelfP2 As Single
            Dim SelfP3 As Single
            Dim SelfLP1 As Single
            Dim LoadUsed As Single

            Input(nFileNum, SelfP3)
            WriteZW_U_D("横向水平杆的自重标准值  ", False, False)
            WriteZWL_U_D("P&1&=" + Format(SelfP3, "###0.000") + "kN/m", True, False)

            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP1)
            WriteZW_U_D("脚手板的荷载标准值  ", False, False)
            WriteZWL_U_D("P&2&=" + Format(SelfP1, "###0.000") + "×" + Format(SelfP2, "###0.000") + "=" + Format(SelfLP1, "###0.000") + "kN/m", True, False)
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP1)
            WriteZWL_U_D("      活荷载标准值  Q=" + Format(SelfP1, "###0.000") + "×" + Format(SelfP2, "###0.000") + "=" + Format(SelfLP1, "###0.000") + "kN/m", True, False)

            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, LoadUsed)
            Input(nFileNum, SelfLP1)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            ' Here q = γG×P1 + γG×P2 + γQ×Q with no division. With 1.2, 1.4, P1 0.040, P2 0.350
            ' and Q 2.250, the printed sum is 0.048 + 0.420 + 3.150 = 3.618, again taken from the
            ' file rather than recalculated.
            .InsertString("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(SelfP1, "###0.000") + "+", False)

            .InsertString("" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(SelfP2, "###0.000") + "+", False)

            .InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(LoadUsed, "###0.000"), False)
            .InsertLineString("=" + Format(SelfLP1, "###0.000") + "kN/m", False)

            WriteSpace(16, False)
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

            ' The moment, stress, flag, service-load, deflection and limit groups follow with the
            ' same counts as in CalBigPole2 (three, three, one, four, five, two). The producer
            ' must write the transverse block with exactly these counts.
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP1)

            .InsertString("    M=" + Format(SelfP1, "###0.000") + "×", False)
            .InsertString(Format(SelfP2, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" + Format(SelfLP1, "###0.000") + "kN.m", False)

            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP1)

            ' Same code switch as for the longitudinal bar: γ0 is shown for codes 0 and 2.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " + Format(gfImp_XiShu, "###0.000") + "×" + Format(SelfP1, "###0.000") + "×10#6#", False, False)
            Else
                WriteZW_U_D("    σ=M/W = " + Format(SelfP1, "###0.000") + "×10#6#", False, False)
            End If

            .InsertString("/" + Format(SelfP2, "###0.0"), False)
            .InsertString("=" + Format(SelfLP1, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Dim RsultW As Integer
            Input(nFileNum, RsultW)


            If RsultW = 1 Then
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

            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfP3)
            Input(nFileNum, SelfLP1)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            .InsertString("=" + Format(SelfP1, "###0.000") + "+", False)

            .InsertString("" + Format(SelfP2, "###0.000") + "+", False)

            .InsertString("" + Format(SelfP3, "###0.000"), False)
            .InsertLineString("=" + Format(SelfLP1, "###0.000") + "kN/m", False)

            'v=5.0·q·l4/(384·E·I) 
            Dim LEAX As Single
            ' LEAX is the fourth value and is printed as the last factor of the denominator, after
            ' E and the 10⁵ term.
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfP3)
            Input(nFileNum, LEAX)
            Input(nFileNum, SelfLP1)
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString("" + Format(SelfP1, "###0.000") + "×", False)
            .InsertString("" + Format(SelfP2, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" + Format(SelfP3, "###0.00") + "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" + Format(LEAX, "###0.0") + ")", False)
            .InsertLineString("=" + Format(SelfLP1, "###0.000") + "mm", False)


            ' A flag other than 1 fails the deflection check and clears gblnOpt, the same rule as
            ' for the strength check.
            Input(nFileNum, SelfP1)
            Input(nFileNum, RsultW)
            If RsultW = 1 Then
                WriteW("横向水平杆的最大挠度小于" + Format(SelfP1, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("横向水平杆的最大挠度大于" + Format(SelfP1, "###0.0") + "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Prints the ring-lock joint shear check γ0·F_R ≤ Q_b. The text fixes Q_b at 40.0 kN, but the
    ''' verdict is the producer's flag read at the end, so changing the printed capacity here does
    ''' not change the result.
    ''' </summary>
    Private Sub WriteKouJian_FF(nFileNum As Integer, strPath As String)
        Dim strNote As String = ""
        Input(nFileNum, strNote)
        If False And strNote <> "PanKou_Result:" Then
            MsgBox("盘扣节点计算结果参数传输出错！")
            Return
        End If

        With frmTestMyControl.MyRechTxt1
            ' Codes 0 and 2 show γ0 in the inequality and its legend; the other branch prints the
            ' inequality without it.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZWL_U_D("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算:", True, False)
                WriteSpace(32, False)

                WriteZWL_U_D("γ&0&F&R& ≤ Q&b&", True, False)

                WriteZWL_U_D("其中  Q&b& —— 连接盘竖向抗压承载力设计值,取40.0kN；", True, False)
                WriteZWL_U_D("      F&R& —— 作用在盘扣节点处连接盘上的竖向力设计值；", True, False)
                WriteZWL_U_D("     γ&0& —— 结构重要性系数；", True, False)

            Else
                .InsertLineString("纵向或横向水平杆与立杆连接时，盘扣节点连接盘的抗剪承载力按照下式计算:", False)
                WriteSpace(32, False)

                WriteZWL_U_D("F&R& ≤ Q&b&", True, False)

                WriteZWL_U_D("其中  Q&b& —— 连接盘竖向抗压承载力设计值,取40.0kN；", True, False)
                WriteZWL_U_D("      F&R& —— 作用在盘扣节点处连接盘上的竖向力设计值；", True, False)

            End If

            WriteT3("荷载值计算", False)

            Dim SelfP1 As Single
            Dim SelfP2 As Single
            Dim SelfP3 As Single
            Dim SelfLP1 As Single

            ' Reads three values for the bar self weight (two factors and their product), then two
            ' groups of four for board and live load. Each of those groups is printed as a×b×c/2 =
            ' result.
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP1)
            WriteZW_U_D("横杆的自重标准值    P&1&=" + Format(SelfP1, "###0.000") + "×" + Format(SelfP2, "###0.000"), False, False)
            WriteZWL_U_D("=" + Format(SelfLP1, "###0.000") + "kN", True, False)


            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfP3)
            Input(nFileNum, SelfLP1)
            WriteZW_U_D("脚手板的荷载标准值  P&2&=" + Format(SelfP1, "###0.000") + "×" + Format(SelfP2, "###0.000") + "×", False, False)
            WriteZWL_U_D(Format(SelfP3, "###0.000") + "/2 = " + Format(SelfLP1, "###0.000") + "kN", True, False)
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfP3)
            Input(nFileNum, SelfLP1)
            WriteZW_U_D("      活荷载标准值  Q = " + Format(SelfP1, "###0.000") + "×" + Format(SelfP2, "###0.000") + "×", False, False)
            WriteZWL_U_D(Format(SelfP3, "###0.000") + "/2 = " + Format(SelfLP1, "###0.000") + "kN", True, False)

            ' Design force group: self weight, board load, live load and the result. For codes 0
            ' and 2 it prints γ0×(γG×P1 + γG×P2 + γQ×Q). With γ0 1.0, factors 1.3 and 1.5, P1
            ' 0.100, P2 0.500 and Q 2.000, the bracket is 0.130 + 0.650 + 3.000 = 3.780 kN. Other
            ' codes print the same sum without γ0.
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfP3)
            Input(nFileNum, SelfLP1)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("      荷载的计算值  γ&0&R = " + Format(gfImp_XiShu, "###0.000") + "×(" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(SelfP1, "###0.000"), False, False)
                WriteZW_U_D("+" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(SelfP2, "###0.000") + "+", False, False)
                WriteZW_U_D("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(SelfP3, "###0.000"), False, False)
                WriteZWL_U_D(") = " + Format(SelfLP1, "###0.000") + "kN", True, False)
            Else
                WriteZW_U_D("      荷载的计算值  R", False, False)
                WriteZW_U_D("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(SelfP1, "###0.000") + "+", False, False)
                WriteZW_U_D("" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(SelfP2, "###0.000") + "+", False, False)
                WriteZW_U_D("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(SelfP3, "###0.000"), False, False)
                WriteZWL_U_D("=" + Format(SelfLP1, "###0.000") + "kN", True, False)
            End If

            Dim RsultW As Integer

            ' The joint check passes only when the flag is exactly 1; any other value clears
            ' gblnOpt.
            Input(nFileNum, RsultW)
            If RsultW = 1 Then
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
    ''' Prints the load build-up: four dead-load parts and their total, the live load, and
    ''' optionally the wind pressure, combined axial forces and wind moment. It is the one section
    ''' that keeps values for later: the dead and live totals go into NGk and NQk for
    ''' WriteBaseForce. Two separate wind flags in the file switch the wind blocks. A wind block's
    ''' values are read only when its flag is 1, so the producer must leave them out otherwise.
    ''' </summary>
    Private Sub WriteLoad(nFileNum As Integer, strPath As String)
        Dim strNote As String = ""
        Input(nFileNum, strNote)
        If False And strNote <> "LOAD:" Then
            MsgBox("荷载计算结果参数传输出错！")
            Return
        End If

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)

            Dim SelfP1 As Single
            Dim SelfP2 As Single
            Dim SelfP3 As Single
            Dim SelfLP1 As Single

            Dim SelfNote As Integer
            Dim MChang As Single
            Dim HightLei As Single
            Dim HightLei2 As Single

            ' Structure self weight, read as per-metre weight, height, two factors of an optional
            ' second product, and the total.
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, HightLei)
            Input(nFileNum, HightLei2)
            Input(nFileNum, MChang)

            WriteZWL_U_D("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" + Format(SelfP1, "###0.0000"), True, False)


            WriteSpace(12, False)
            WriteZW_U_D("N&G1& = " + Format(SelfP1, "###0.000") + "×" + Format(SelfP2, "###0.000"), False, False)

            ' The second product is printed only when HightLei exceeds 0.01; a zero or near-zero
            ' value drops it from the text but it is read either way. Example: 0.120×24.000 +
            ' 0.050×2.000 prints with the extra term, and the total 2.980 appears if the producer
            ' included it.
            If HightLei > 0.01 Then
                WriteZW_U_D("+" + Format(HightLei, "###0.000") + "×" + Format(HightLei2, "###0.000"), False, False)
            End If
            WriteZWL_U_D("=" + Format(MChang, "###0.000") + "kN", True, False)

            ' Next come the board weight per square metre and the board material code.
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfNote)
            WriteZW_U_D("(2)脚手板的自重标准值(kN/m#2#)；", False, False)
            ' Only codes 0 to 3 print a material sentence. Any other code prints nothing, but the
            ' values are still read, so the file layout stays aligned.
            If SelfNote = 0 Then
                WriteZWL_U_D("本例采用冲压钢脚手板，标准值为" + Format(SelfP1, "###0.00"), True, False)
            ElseIf SelfNote = 1 Then
                WriteZWL_U_D("本例采用竹串片脚手板，标准值为" + Format(SelfP1, "###0.00"), True, False)
            ElseIf SelfNote = 2 Then
                WriteZWL_U_D("本例采用木脚手板，标准值为" + Format(SelfP1, "###0.00"), True, False)
            ElseIf SelfNote = 3 Then
                WriteZWL_U_D("本例采用竹笆片脚手板，标准值为" + Format(SelfP1, "###0.00"), True, False)
            End If

            ' Layer count, then three more factors and the result, printed as N_G2 = weight ×
            ' layers × b × (c + d)/2. For 0.350 × 2 × 1.500 × (0.900 + 0.300)/2 the total is 0.630
            ' kN.
            Dim BaBGCnum As Integer
            Input(nFileNum, BaBGCnum)

            Input(nFileNum, SelfP2)
            Input(nFileNum, HightLei)
            Input(nFileNum, HightLei2)

            Input(nFileNum, MChang)
            WriteSpace(12, False)
            WriteZW_U_D("N&G2& = " + Format(SelfP1, "###0.000") + "×" + Format(BaBGCnum, "###0") + "×", False, False)
            WriteZW_U_D(Format(SelfP2, "###0.000") + "×(" + Format(HightLei, "###0.000") + "+" + Format(HightLei2, "###0.000") + ")/2", False, False)
            WriteZWL_U_D(" = " + Format(MChang, "###0.000") + "kN", True, False)

            ' Rail and toe-board weight and its material code, with the same 0 to 3 mapping as the
            ' board.
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfNote)
            WriteZW_U_D("(3)栏杆与挡脚手板自重标准值(kN/m)；", False, False)
            If SelfNote = 0 Then
                WriteZWL_U_D("本例采用栏杆、冲压钢脚手板挡板，标准值为" + Format(SelfP1, "###0.00"), True, False)
            ElseIf SelfNote = 1 Then
                WriteZWL_U_D("本例采用栏杆、竹串片脚手板挡板，标准值为" + Format(SelfP1, "###0.00"), True, False)
            ElseIf SelfNote = 2 Then
                WriteZWL_U_D("本例采用栏杆、木脚手板挡板，标准值为" + Format(SelfP1, "###0.00"), True, False)
            ElseIf SelfNote = 3 Then
                WriteZWL_U_D("本例采用栏杆、竹笆片脚手板挡板，标准值为" + Format(SelfP1, "###0.00"), True, False)
            End If

            ' SelfNote is reused here as a count. The read order is count, length, result, but the
            ' text prints the count last: N_G3 = weight × length × count, e.g. 0.170 × 1.500 × 2 =
            ' 0.510 kN.
            Input(nFileNum, SelfNote)
            Input(nFileNum, SelfP2)
            Input(nFileNum, MChang)
            WriteSpace(12, False)
            WriteZW_U_D("N&G3& = " + Format(SelfP1, "###0.000") + "×" + Format(SelfP2, "###0.000") + "×", False, False)
            WriteZW_U_D(Format(SelfNote, "###0") + "", False, False)
            WriteZWL_U_D("=" + Format(MChang, "###0.000") + "kN", True, False)

            ' Hanging net: unit load, two dimensions and the result, printed as a triple product.
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, HightLei)
            Input(nFileNum, MChang)
            WriteZWL_U_D("(4)吊挂的安全设施荷载，包括安全网(kN/m#2#),取" + Format(SelfP1, "###0.000"), True, False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G4", False)
            .InsertString(" = " + Format(SelfP1, "###0.000") + "×", False)
            .InsertString(Format(SelfP2, "###0.000") + "×", False)
            .InsertString(Format(HightLei, "###0.000"), False)

            .InsertString("=" + Format(MChang, "###0.000") + "kN", False)
            .InsertLineString("", False)
            ' The next field is the dead-load total. It is kept in NGk as read, not as the sum of
            ' the four parts printed above.
            Input(nFileNum, MChang)
            WriteZWL_U_D("经计算得到，静荷载标准值 N&G& = N&G1&+N&G2&+N&G3&+N&G4& = " + Format(MChang, "###0.000") + "kN。", True, False)
            NGk = MChang
            .InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
            .InsertLineString("", False)
            Dim Ceng_addTf As Integer
            ' Live-load group: unit load, layer count, two dimensions and the total, printed as
            ' a×n×b×c/2 and kept in NQk. For 3.000 × 1 × 1.500 × 0.900/2 the total is 2.025 kN.
            Input(nFileNum, SelfP1)
            Input(nFileNum, Ceng_addTf)
            Input(nFileNum, SelfP2)
            Input(nFileNum, HightLei)
            Input(nFileNum, MChang)
            WriteZW_U_D("经计算得到，活荷载标准值 N&Q& = " + Format(SelfP1, "###0.000") + "×" + Format(Ceng_addTf, "###0") + "×", False, False)

            WriteZW_U_D("" + Format(SelfP2, "###0.000") + "×" + Format(HightLei, "###0.000") + "/2", False, False)

            WriteZWL_U_D("=" + Format(MChang, "###0.000") + "kN", True, False)
            NQk = MChang
            Dim Choose_Wind As Integer

            ' First wind flag. When it is 1, four wind values and then the three-value combined
            ' axial force are read; otherwise none of them are read here.
            Input(nFileNum, Choose_Wind)
            If Choose_Wind = 1 Then
                WriteZWL_U_D("考虑风荷载时:", True, False)
                WriteZWL_U_D("风荷载标准值应按照以下公式计算", True, False)
                WriteSpace(4, False)

                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)
                SetDefault(False)
                Dim WK_0 As Single
                Dim Wu_z As Single
                Dim Wu_s As Single
                Dim Lang As Single
                Input(nFileNum, WK_0)
                Input(nFileNum, Wu_z)
                Input(nFileNum, Wu_s)
                Input(nFileNum, Lang)
                WriteZWL_U_D("其中  W&0& —— 基本风压(kN/m#2#)，W&0& = " + Format(WK_0, "###0.000"), True, False)
                WriteZWL_U_D("      U&z& —— 风荷载高度变化系数，U&z& = " + Format(Wu_z, "###0.000"), True, False)
                WriteZWL_U_D("      U&s& —— 风荷载体型系数，U&s& = " + Format(Wu_s, "###0.000"), True, False)
                WriteZW_U_D("经计算得到：W&k& = " + Format(WK_0, "###0.000") + "×" + Format(Wu_z, "###0.000") + "×", False, False)
                WriteZWL_U_D(Format(Wu_s, "###0.000") + " = " + Format(Lang, "###0.000") + "kN/m#2#。", True, False)
                WriteZW_U_D("立杆的轴向压力设计值计算公式", False, False)
                Dim guiFanV As Double

                ' Code 0 prints the combination with a live-load multiplier of 1.0; any other code
                ' prints 0.9. Example: 1.2 × 5.000 + 0.9 × 1.4 × 2.000 = 6.000 + 2.520 = 8.520 kN.
                ' guiFanV is only printed; the result is the value read.
                If nMark_GuiFan = 0 Then
                    WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
                    guiFanV = 1.0
                Else
                    WriteZWL_U_D("    N = λ&G&N&G& + 0.9×λ&Q&N&Q&", True, False)
                    guiFanV = 0.9
                End If

                Input(nFileNum, SelfP1)
                Input(nFileNum, SelfP2)
                Input(nFileNum, MChang)
                WriteZWL_U_D("经过计算得到，底部立杆的最大轴向压力：", True, False)
                WriteZW_U_D("    N=" + Format(gfDeadL_XiShu, "###0.00") + "×", False, False)
                WriteZW_U_D(Format(SelfP1, "###0.000") + "+" + Format(guiFanV, "###0.0") + "×" + Format(gfLiveL_XiShu, "###0.00") + "×", False, False)
                WriteZW_U_D("" + Format(SelfP2, "###0.000") + "=", False, False)
                WriteZWL_U_D("" + Format(MChang, "###0.000") + "kN", True, False)

            End If
            ' The combination without wind is printed every time, and its three values have no
            ' flag in front of them.
            WriteZWL_U_D("不考虑风荷载时:", True, False)
            WriteZWL_U_D("立杆轴向压力设计值计算公式", True, False)

            WriteZWL_U_D("    N = λ&G&N&G& + λ&Q&N&Q&", True, False)
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, MChang)

            .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
            .InsertString("    N=" + Format(gfDeadL_XiShu, "###0.00") + "×", False)
            .InsertString("" + Format(SelfP1, "###0.000") + "+" + Format(gfLiveL_XiShu, "###0.00") + "×", False)
            .InsertString("" + Format(SelfP2, "###0.000") + "=", False)
            .InsertString("" + Format(MChang, "###0.000") + "kN", False)
            .InsertLineString("", False)

            ' Second wind flag, independent of the first. When it is 1, the wind moment block
            ' follows; both code branches read six values, so the block's size does not depend on
            ' nMark_GuiFan.
            Input(nFileNum, Choose_Wind)
            If Choose_Wind = 1 Then

                ' Code 0 prints M_W = γQ×0.6×0.05×ξ×W_k×l_a×H_c². By position in the printed
                ' product, the read order is M_W, W_k, l_a, a value that is overwritten at once,
                ' H_c, then ξ. H_c is printed twice to show the square.
                If nMark_GuiFan = 0 Then
                    .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                    WriteDownNote("W", False)
                    .InsertLineString("计算公式", False)
                    .InsertString("    M", False)
                    WriteDownNote("W", False)
                    .InsertString(" = " + Format(gfLiveL_XiShu, "###0.00") + "×0.6×0.05ξW", False)
                    WriteDownNote("k", False)
                    .InsertString("l", False)
                    WriteDownNote("a", False)
                    .InsertString("H", False)

                    WriteDownNote("c", False)
                    WriteUpNote("2", False)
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
                    .InsertString("      ξ —— 弯矩折减系数；", False)
                    .InsertLineString("", False)
                    .InsertString("      Hc —— 连墙件间竖向垂直距离 (m)。", False)
                    .InsertLineString("", False)

                    Dim LengFen As Single

                    Input(nFileNum, SelfLP1)
                    Input(nFileNum, SelfP1)
                    Input(nFileNum, SelfP2)
                    Input(nFileNum, LengFen)
                    Input(nFileNum, SelfP3)
                    Input(nFileNum, LengFen)

                    .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                    .InsertString("    M", False)
                    WriteDownNote("w", False)
                    ' With γQ 1.4, ξ 0.60, W_k 0.300, l_a 1.500 and H_c 3.600, the printed product
                    ' is 1.4×0.6×0.05×0.6×0.3×1.5×12.96 ≈ 0.147 kN·m. The figure after the equals
                    ' sign is still the value read.
                    .InsertString("=" + Format(gfLiveL_XiShu, "###0.00") + "×0.6×0.05×" + Format(LengFen, "###0.00") + "×" + Format(SelfP1, "###0.000") + "×", False)
                    .InsertString("" + Format(SelfP2, "###0.000") + "×", False)

                    .InsertString("" + Format(SelfP3, "###0.000") + "×", False)

                    .InsertString("" + Format(SelfP3, "###0.000") + "=", False)

                    .InsertString("" + Format(SelfLP1, "###0.000") + "kN.m", False)
                    .InsertLineString("", False)

                Else
                    ' Other codes print M_W = 0.9×γQ×W_k×l_a×h²/10. The read order is M_W, W_k,
                    ' l_a, h, then two values that are read but not printed.
                    .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                    WriteDownNote("W", False)
                    .InsertLineString("计算公式", False)

                    WriteZWL_U_D("    M&W& = 0.9×" + Format(gfLiveL_XiShu, "###0.0") + "W&k&l&a&h#2#/10", True, False)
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


                    Dim LengFen As Single

                    Input(nFileNum, SelfLP1)
                    Input(nFileNum, SelfP1)
                    Input(nFileNum, SelfP2)
                    Input(nFileNum, SelfP3)
                    Input(nFileNum, LengFen)
                    Input(nFileNum, LengFen)

                    .InsertLineString("经过计算得到风荷载产生的弯矩：", False)
                    .InsertString("    M", False)
                    WriteDownNote("w", False)
                    ' Example: 0.9 × 1.50 × 0.300 × 1.500 × 1.800 × 1.800/10 ≈ 0.197 kN·m. Again
                    ' the printed result is the value read, not this product.
                    .InsertString("=0.9" + "×" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(SelfP1, "###0.000") + "×", False)
                    .InsertString(Format(SelfP2, "###0.000") + "×", False)
                    .InsertString(Format(SelfP3, "###0.000") + "×", False)
                    .InsertString(Format(SelfP3, "###0.000") + "/10=", False)
                    .InsertString(Format(SelfLP1, "###0.000") + "kN.m", False)
                    .InsertLineString("", False)


                End If
            End If
        End With

    End Sub
    '计算立杆的稳定性计算
    Private Sub WritePoleStability(nFileNum As Integer, strPath As String)
        ' Prints the pole stability check without wind, then with wind if the file's flag says so.
        ' Both halves read the same list in the same order (N, i, μ, h, l0, A, W, λ, φ, stress,
        ' [f], flag); the wind half adds M_W between φ and the stress. A flag read between the
        ' halves decides whether the second half runs.
        Dim strNote As String = ""
        Input(nFileNum, strNote)
        If False And strNote <> "Pole_Result:" Then
            MsgBox("立杆计算结果参数传输出错！")
            Return
        End If

        With frmTestMyControl.MyRechTxt1
            WriteT3("1.不考虑风荷载时,立杆的稳定性计算", False)
            WriteSpace(4, False)
            ' Codes 0 and 2 use one formula image and other codes another. Only the picture
            ' changes, not the values read.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-1.bmp", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
            End If

            SetDefault(False)
            Dim SelfP1 As Single
            Dim SelfP2 As Single
            Dim SelfP3 As Single
            Dim SelfLP1 As Single
            Dim SelfSigma As Double

            Dim ValueHavy As Integer
            Input(nFileNum, SelfLP1)

            .InsertString("其中 N —— 立杆的轴心压力设计值，N=" + Format(SelfLP1, "###0.000") + "kN；", False)
            .InsertLineString("", False)

            Input(nFileNum, SelfP2)
            .InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(SelfP2, "###0.00") + "cm；", False)
            .InsertLineString("", False)

            Input(nFileNum, SelfP3)
            .InsertString("　　 u —— 立杆计算长度系数，参考规范5.4.1条，根据连墙件布置确定，u=" + Format(SelfP3, "###0.000") + "；", False)
            .InsertLineString("", False)

            Dim SelfP7 As Single
            Dim SelfP8 As Single

            ' SelfP7 and SelfP8 are the step and the effective length, printed as l0 = μ×h. For μ
            ' 1.500 and h 1.800 the text reads 1.500×1.800=2.700 m, with l0 taken from the file.
            Input(nFileNum, SelfP7)

            Input(nFileNum, SelfP8)
            WriteZWL_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = uh 确定，l&0&=" + Format(SelfP3, "###0.000") + "×" + Format(SelfP7, "###0.000") + "=" + Format(SelfP8, "###0.000") + "m；", True, False)


            Input(nFileNum, SelfP1)
            .InsertString("　　 A", False)
            .InsertString(" —— 立杆净截面面积，A", False)
            .InsertString("=" + Format(SelfP1, "###0.000") + "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Dim SelfP4 As Single

            Input(nFileNum, SelfP4)
            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)

            .InsertString("=" + Format(SelfP4, "###0.000") + "cm", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Dim SelfP5 As Single
            Input(nFileNum, SelfP5)
            .InsertString("     ", False)
            ' InsertLaDing inserts a symbol chosen by index from strPath. In this method, index 7
            ' sits before the slenderness label, 5 before the stability factor and 6 before the
            ' stress.
            PowerBmp.InsertLaDing(strPath, 7, False)

            .InsertString(" —— 长细比，为", False)
            ' l0 is scaled from metres and i from centimetres so both print in mm. For l0 2.700 m
            ' and i 1.59 cm the text is 2700/16 (Format rounds 15.9), followed by the slenderness
            ' read from the file rather than this quotient.
            .InsertString(Format((SelfP8 * 1000), "###0") + "/", False)
            .InsertString(Format((SelfP2 * 10), "###0") + "=", False)
            .InsertString("" + Format(SelfP5, "###0") + "", False)

            ' Unlike most checks, the slenderness limit of 210 is tested here on the value read.
            ' Exactly 210 passes; anything larger clears gblnOpt.
            If SelfP5 <= 210 Then
                .InsertString(" ≤ 210，", False)
                WriteW("长细比验算满足要求!", True, True, False)
            Else
                .InsertString(" ＞ 210，", False)
                WriteW("长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If
            Dim SelfP6 As Single
            Input(nFileNum, SelfP6)

            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)

            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            WriteDownNote("0", False)
            .InsertString("/i 的结果查表得到", False)
            .InsertString("" + Format(SelfP6, "###0.000") + "；", False)
            .InsertLineString("", False)
            Dim SelfLP2 As Single
            Input(nFileNum, SelfLP2)
            ' The stress is copied into SelfSigma because SelfLP2 is overwritten by [f] on the
            ' next read, and the stress is printed after that.
            SelfSigma = SelfLP2
            .InsertString("　　 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)

            .InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString(")；", False)

            SetDefault(False)
            Input(nFileNum, SelfLP2)
            .InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)

            .InsertString("[f]=" + Format(SelfLP2, "###0.00") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                .InsertLineString("经计算得到: ", False)
                ' The printed formula scales N from kN to N and A from cm² to mm²: N 12.500 kN and
                ' A 4.240 cm² print as 12500/(φ×424).
                .InsertString("    σ=" + Format(gfImp_XiShu, "###0.0") + "×" + Format(SelfLP1 * 1000, "###0"), False)
            Else
                .InsertLineString("经计算得到: ", False)
                .InsertString("    σ=" + Format(SelfLP1 * 1000, "###0"), False)
            End If

            .InsertString("/(" + Format(SelfP6, "###0.00"), False)
            .InsertString("×" + Format(SelfP1 * 100, "###0"), False)
            .InsertString(")=" + Format(SelfSigma, "###0.000") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Dim RsultW As Integer
            ' The stability verdict follows the same rule as the other checks: only a flag of
            ' exactly 1 passes.
            Input(nFileNum, RsultW)

            If RsultW = 1 Then
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
            SetDefault(False)
            ' ValueHavy decides whether the wind half follows. When it is not 1, nothing more of
            ' this section is read.
            Input(nFileNum, ValueHavy)
            If ValueHavy = 1 Then
                WriteT3("2.考虑风荷载时,立杆的稳定性计算", False)
                WriteSpace(16, False)
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-2.bmp", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL1.BMP", 100, 100, True, False)
                End If

                SetDefault(False)

                Input(nFileNum, SelfLP1)
                .InsertString("其中 N —— 立杆的轴心压力设计值，N=" + Format(SelfLP1, "###0.000") + "kN；", False)
                .InsertLineString("", False)

                Input(nFileNum, SelfP2)
                .InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(SelfP2, "###0.00") + "cm；", False)
                .InsertLineString("", False)

                Input(nFileNum, SelfP3)
                .InsertString("　　 u —— 立杆计算长度系数，参考规范5.4.1条，根据连墙件布置确定，u=" + Format(SelfP3, "###0.000") + "；", False)
                .InsertLineString("", False)

                Input(nFileNum, SelfP7)

                Input(nFileNum, SelfP8)
                WriteZWL_U_D("　　 l&0& —— 计算长度 (m),由公式 l&0& = uh 确定，l&0&=" + Format(SelfP3, "###0.000") + "×" + Format(SelfP7, "###0.000") + "=" + Format(SelfP8, "###0.000") + "m；", True, False)


                Input(nFileNum, SelfP1)
                .InsertString("　　 A", False)
                .InsertString(" —— 立杆净截面面积，A", False)
                .InsertString("=" + Format(SelfP1, "###0.000") + "cm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, SelfP4)
                .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)

                .InsertString("=" + Format(SelfP4, "###0.000") + "cm", False)
                WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                ' In the wind half the slenderness is only printed; the 210 limit is checked once,
                ' in the first half.
                Input(nFileNum, SelfP5)
                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 7, False)

                .InsertString(" —— 由长细比，为", False)
                .InsertString(Format((SelfP8 * 1000), "###0") + "/", False)
                .InsertString(Format((SelfP2 * 10), "###0") + "=", False)
                .InsertString("" + Format(SelfP5, "###0") + "；", False)
                .InsertLineString("", False)
                Input(nFileNum, SelfP6)

                .InsertString("     ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                WriteDownNote("0", False)
                .InsertString("/i 的结果查表得到", False)
                .InsertString("" + Format(SelfP6, "###0.000") + "；", False)
                .InsertLineString("", False)
                Dim SelfMw As Single
                ' M_W is read in kN·m and printed in the formula multiplied by 10⁶, against W in
                ' cm³ multiplied by 1000. So 0.147 kN·m and 4.490 cm³ print as 147000/4490.
                Input(nFileNum, SelfMw)
                .InsertString("　　 M", False)
                WriteDownNote("W", False)
                .InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False)
                WriteDownNote("W", False)
                .InsertString("=" + Format(SelfMw, "###0.000") + "kN.m；", False)
                .InsertLineString("", False)

                Input(nFileNum, SelfLP2)
                SelfSigma = SelfLP2
                .InsertString("　　 ", False)
                PowerBmp.InsertLaDing(strPath, 6, False)

                .InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString(")；", False)

                SetDefault(False)
                Input(nFileNum, SelfLP2)
                .InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)

                .InsertString("[f]=" + Format(SelfLP2, "###0.00") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                .InsertString("经计算得到 ", False)

                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                    .InsertString("    σ=" + Format(gfImp_XiShu, "###0.0") + "×" + Format(SelfLP1 * 1000, "###0"), False)
                    .InsertString("/(" + Format(SelfP6, "###0.00"), False)
                    .InsertString("×" + Format(SelfP1 * 100, "###0"), False)
                    ' For codes 0 and 2 both terms carry γ0; the other branch prints the same
                    ' terms without it.
                    .InsertString(")+" + Format(gfImp_XiShu, "###0.0") + "×" + Format(SelfMw * 1000 * 1000, "###0"), False)
                    .InsertString("/" + Format(SelfP4 * 1000, "###0"), False)
                    .InsertString("=" + Format(SelfSigma, "###0.000") + "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("；", False)
                Else
                    .InsertString("    σ=" + Format(SelfLP1 * 1000, "###0"), False)
                    .InsertString("/(" + Format(SelfP6, "###0.00"), False)
                    .InsertString("×" + Format(SelfP1 * 100, "###0"), False)
                    .InsertString(")+" + Format(SelfMw * 1000 * 1000, "###0"), False)
                    .InsertString("/" + Format(SelfP4 * 1000, "###0"), False)
                    .InsertString("=" + Format(SelfSigma, "###0.000") + "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("；", False)
                End If

                .InsertLineString("", False)
                Input(nFileNum, RsultW)

                If RsultW = 1 Then
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                SetDefault(False)
            End If
        End With

    End Sub
    ''' <summary>
    ''' Prints the wall-tie section from the file, building subscripts and superscripts piece by
    ''' piece with WriteDownNote and WriteUpNote. For connection flags 0, 1 and 2 it reads the same
    ''' fields as WriteLianWall. It has no branch for higher connection values, so with such a value
    ''' it reads nothing after the second flag.
    ''' </summary>
    Private Sub WriteLianWall_bak(nFileNum As Integer, strPath As String)
        '''需要根据杆件截面参数进行计算
        Dim strNote As String = ""
        Input(nFileNum, strNote)
        If False And strNote <> "Lian_Result:" Then
            MsgBox("连墙件计算结果参数传输出错！")
            Return
        End If
        With frmTestMyControl.MyRechTxt1
            Dim SelfP1 As Single
            Dim SelfP2 As Single
            Dim SelfP3 As Single
            Dim SelfP4 As Single
            Dim SelfP5 As Single
            Dim SelfP6 As Single
            Dim SelfLP2 As Single
            Dim IsSure As Integer

            Input(nFileNum, IsSure)
            ' With the first flag 0, the no-wind formula text and a closing note are printed and
            ' no further values are read from this block.
            If IsSure = 0 Then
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
                ' Wind-case read order: wind pressure; two area factors and the area; N_o; N_lw;
                ' N_l. Each value is printed right after it is read.
                Input(nFileNum, SelfLP2)
                .InsertString("      w", False)
                WriteDownNote("k", False)
                .InsertString(" —— 风荷载标准值，w", False)

                WriteDownNote("k", False)
                .InsertString(" = " + Format(SelfLP2, "###0.000") + "kN/m", False)

                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                Input(nFileNum, SelfP1)
                Input(nFileNum, SelfP2)
                Input(nFileNum, SelfLP2)
                .InsertString("      A", False)
                WriteDownNote("w", False)
                .InsertLineString(" —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", False)
                WriteSpace(21, False)
                .InsertString(" A", False)
                WriteDownNote("w", False)
                .InsertString(" = " + Format(SelfP1, "###0.00") + "×", False)
                .InsertString("" + Format(SelfP2, "###0.00"), False)
                .InsertString(" = " + Format(SelfLP2, "###0.000") + "m", False)

                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                Input(nFileNum, SelfLP2)
                .InsertString("      N", False)
                WriteDownNote("o", False)
                .InsertString(" —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N", False)
                WriteDownNote("o", False)
                .InsertString(" = " + Format(SelfLP2, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, SelfLP2)
                .InsertString("经计算得到 N", False)
                WriteDownNote("lw", False)
                .InsertString(" = " + Format(SelfLP2, "###0.000") + "kN，", False)
                Input(nFileNum, SelfLP2)
                .InsertString("连墙件轴向力计算值 N", False)
                WriteDownNote("l", False)
                .InsertString(" = " + Format(SelfLP2, "###0.000") + "kN", False)
                .InsertLineString("", False)
                ' The capacity formulas depend on the code: 0 and 2 show 0.85 and γ0, other codes
                ' the plain form.
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then

                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = 0.85A&n&[f]/γ&0&", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = 0.85φA[f]/γ&0&", True, False)
                Else
                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = A&c&[f]", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = φA[f]", True, False)

                End If

                Input(nFileNum, SelfP1)
                Input(nFileNum, SelfP2)
                Input(nFileNum, SelfLP2)
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)

                .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                .InsertString("/i=" + Format(SelfP1, "###0.00"), False)
                .InsertString("/" + Format(SelfP2, "###0.00"), False)
                .InsertString("的结果查表得到", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                .InsertString("=" + Format(SelfLP2, "###0.00") + "；", False)
                .InsertLineString("", False)
                Input(nFileNum, SelfP1)
                Input(nFileNum, SelfLP2)
                Input(nFileNum, SelfP2)

                .InsertString("     净截面面积 An = " + Format(SelfP1, "###0.00") + "cm", False)
                WriteUpNote("2", False)
                .InsertString("；毛截面面积 A = " + Format(SelfLP2, "###0.00") + "cm", False)
                WriteUpNote("2", False)

                .InsertString("；[f] = " + Format(SelfP2, "###0.00") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
                Input(nFileNum, SelfLP2)
                .InsertString("经过计算得到 N", False)
                WriteDownNote("f1", False)
                .InsertString(" = " + Format(SelfLP2, "###0.000") + "kN", False)
                .InsertLineString("", False)

                Dim RsultW As Integer
                Input(nFileNum, RsultW)

                If RsultW = 1 Then
                    WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)

                SetDefault(False)
                Input(nFileNum, SelfLP2)
                .InsertString("经过计算得到 N", False)
                WriteDownNote("f", False)
                .InsertString(" = " + Format(SelfLP2, "###0.000") + "kN", False)
                .InsertLineString("", False)

                Input(nFileNum, RsultW)

                If RsultW = 1 Then
                    WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                SetDefault(False)
                ' The second flag chooses the connection: 0 single clamp, 1 double clamp, 2 butt
                ' weld. The clamp cases read a flag and then the force; the weld case reads six
                ' values and then a flag.
                Input(nFileNum, IsSure)
                If IsSure = 0 Then
                    .InsertString("连墙件采用单扣件与墙体连接。", False)
                    .InsertLineString("", False)

                    Input(nFileNum, RsultW)
                    Input(nFileNum, SelfLP2)
                    If RsultW = 1 Then
                        WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN 小于扣件的抗滑力8.0kN，满足要求！", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN 大于扣件的抗滑力8.0kN，不满足要求", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertLineString("", False)

                    WriteSpace(16, False)

                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_PK_1.bmp", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("连墙件扣件连接示意图", False)
                    .InsertLineString("", False)
                ElseIf IsSure = 1 Then
                    .InsertString("连墙件采用双扣件与墙体连接。", False)
                    .InsertLineString("", False)

                    Input(nFileNum, RsultW)
                    Input(nFileNum, SelfLP2)
                    If RsultW = 1 Then
                        WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN 小于扣件的抗滑力12.0kN，满足要求！", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN 大于扣件的抗滑力12.0kN，不满足要求", False, True, True)
                        gblnOpt = False
                    End If
                    .InsertLineString("", False)

                    WriteSpace(16, False)

                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_PK_2.bmp", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    .InsertString("连墙件双扣件连接示意图", False)
                    .InsertLineString("", False)

                ElseIf IsSure = 2 Then
                    .InsertString("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", False)
                    .InsertLineString("", False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Han_00.BMP", 100, 100, True, False)
                    SetDefault(False)

                    Input(nFileNum, SelfP1)
                    Input(nFileNum, SelfP2)
                    Input(nFileNum, SelfP3)
                    Input(nFileNum, SelfP4)
                    Input(nFileNum, SelfP5)
                    Input(nFileNum, SelfP6)

                    ' The first weld value is the force in N, shown divided by 1000 as kN. The
                    ' stress line then prints N/(l_w×t) with the stress value read from the file.
                    .InsertString("其中 N为连墙件的轴向拉力，N=" + Format(SelfP1 / 1000, "###0.000") + "kN；", False)
                    .InsertLineString("", False)
                    .InsertString("     l", False)
                    WriteDownNote("w", False)
                    .InsertString("为连墙件的周长，取3.1416×" + Format(SelfP2, "###0.0"), False)
                    .InsertString("=" + Format(SelfP3, "###0.00") + "mm；", False)
                    .InsertLineString("", False)
                    .InsertString("     t为连墙件的厚度，t=" + Format(SelfP4, "###0.00") + "mm；", False)
                    .InsertLineString("", False)
                    .InsertString("     f", False)
                    WriteDownNote("t", False)
                    .InsertString("或f", False)
                    WriteDownNote("c", False)
                    .InsertString("为对接焊缝的抗拉或抗压强度，取" + Format(SelfP6, "###0.0") + "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    .InsertString("经过焊缝抗拉强度", False)
                    PowerBmp.InsertLaDing(strPath, 6, False)
                    .InsertString(" = " + Format(SelfP1, "###0.00"), False)
                    .InsertString("/(" + Format(SelfP3, "###0.00"), False)
                    .InsertString("×" + Format(SelfP4, "###0.00"), False)
                    .InsertString(") = " + Format(SelfP5, "###0.00") + "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("。", False)
                    .InsertLineString("", False)

                    Input(nFileNum, RsultW)
                    If RsultW = 1 Then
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
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints the wall-tie section using inline marker strings instead of piecewise note calls, and
    ''' adds connection types 3 to 7 to the branches in WriteLianWall_bak. WriteLianWall_tmp
    ''' consumes exactly the same fields in the same order, so a layout change in the producer has
    ''' to be mirrored in both.
    ''' </summary>
    Private Sub WriteLianWall(nFileNum As Integer, strPath As String)
        '''需要根据杆件截面参数进行计算
        Dim strNote As String = ""
        Input(nFileNum, strNote)

        With frmTestMyControl.MyRechTxt1
            Dim SelfP1 As Single
            Dim SelfP2 As Single
            Dim SelfP3 As Single
            Dim SelfP4 As Single
            Dim SelfP5 As Single
            Dim SelfP6 As Single
            Dim SelfLP2 As Single
            Dim IsSure As Integer

            ' First flag: 0 prints the no-wind text and reads nothing more. Any other value reads
            ' the wind, area, restraint and force values that follow.
            Input(nFileNum, IsSure)
            If IsSure = 0 Then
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
                Input(nFileNum, SelfLP2)
                WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " + Format(SelfLP2, "###0.000") + "kN/m#2#；", True, False)
                Input(nFileNum, SelfP1)
                Input(nFileNum, SelfP2)
                Input(nFileNum, SelfLP2)
                WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
                WriteSpace(21, False)

                WriteZWL_U_D(" A&w& = " + Format(SelfP1, "###0.00") + "×" + Format(SelfP2, "###0.00") + " = " + Format(SelfLP2, "###0.000") + "m#2#；", True, False)

                Input(nFileNum, SelfLP2)
                WriteZWL_U_D("      N&o& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&o& = " + Format(SelfLP2, "###0.000"), True, False)
                Input(nFileNum, SelfLP2)
                WriteZWL_U_D("经计算得到 N&lw& = " + Format(SelfLP2, "###0.000") + "kN，", True, False)
                Input(nFileNum, SelfLP2)
                WriteZWL_U_D("连墙件轴向力计算值 N&l& = " + Format(SelfLP2, "###0.000") + "kN", True, False)
                ' Codes 0, 2 and 3 show γ0 in the capacity formulas. This is the only place in the
                ' file where code 3 is grouped with them.
                If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = A&c&[f]/γ&0&", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = φA[f]/γ&0&", True, False)
                Else
                    WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值 N&f1& = A&c&[f]", True, False)
                    WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值 N&f2& = φA[f]", True, False)
                End If

                Input(nFileNum, SelfP1)
                Input(nFileNum, SelfP2)
                Input(nFileNum, SelfLP2)

                ' φ comes from the file together with the l and i it was looked up from; the text
                ' does not repeat the table lookup.
                WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数,由长细比 l/i=" + Format(SelfP1, "###0.00") + "/" + Format(SelfP2, "###0.00") + "的结果查表得到φ=" + Format(SelfLP2, "###0.00") + "；", True, False)

                Input(nFileNum, SelfP1)
                Input(nFileNum, SelfLP2)
                Input(nFileNum, SelfP2)

                WriteZWL_U_D("     净截面面积 Ac = " + Format(SelfP1, "###0.00") + "cm#2#；毛截面面积 A = " + Format(SelfLP2, "###0.00") + "cm#2#；[f] = " + Format(SelfP2, "###0.00") + "N/mm#2#。", True, False)
                Input(nFileNum, SelfLP2)

                WriteZWL_U_D("经过计算得到 N&f1& = " + Format(SelfLP2, "###0.000") + "kN", True, False)

                Dim RsultW As Integer
                Input(nFileNum, RsultW)

                If RsultW = 1 Then
                    WriteW("N&f1&>N&l&，连墙件的设计计算满足强度设计要求!", True, True, False)
                Else
                    WriteW("N&f1&<N&l&，连墙件的设计计算不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)


                SetDefault(False)
                Input(nFileNum, SelfLP2)

                WriteZWL_U_D("经过计算得到 N&f2& = " + Format(SelfLP2, "###0.000") + "kN", True, False)

                Input(nFileNum, RsultW)

                If RsultW = 1 Then
                    WriteW("N&f2&>N&l&，连墙件的设计计算满足稳定性设计要求!", True, True, False)
                Else
                    WriteW("N&f2&<N&l&，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("", True, False)
                SetDefault(False)
                ' The second flag selects the connection: 0 single clamp, 1 double clamp, 2 butt
                ' weld. Any other value runs the generic clamp check, followed by a sketch for
                ' values 3 to 7.
                Input(nFileNum, IsSure)
                If IsSure = 0 Then
                    WriteZWL_U_D("连墙件采用扣件与墙体连接。", True, False)

                    Input(nFileNum, RsultW)
                    Input(nFileNum, SelfLP2)
                    ' For the single clamp the flag has three outcomes. 1 passes at 8.0 kN; 0
                    ' exceeds 8.0 kN but stays under 12.0 kN and suggests a double clamp; any
                    ' other value exceeds both. Both failing outcomes clear gblnOpt.
                    If RsultW = 1 Then
                        WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN，小于扣件的抗滑力8.0kN，", True, False, False)
                        WriteW("连墙件单扣件满足要求!", True, True, False)
                    ElseIf RsultW = 0 Then
                        WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                        WriteW("连墙件单扣件不满足要求!可以考虑双扣件！", False, True, True)
                        gblnOpt = False
                    Else
                        WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                        WriteW("连墙件扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)

                        gblnOpt = False
                    End If
                    WriteZWL_U_D("", True, False)
                    WriteSpace(16, False)

                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_PK_1.bmp", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件扣件连接示意图", True, False)
                ElseIf IsSure = 1 Then
                    WriteZWL_U_D("连墙件采用双扣件与墙体连接。", True, False)

                    Input(nFileNum, RsultW)
                    Input(nFileNum, SelfLP2)
                    If RsultW = 1 Then
                        WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN，小于双扣件的抗滑力12.0kN，", True, False, False)

                        WriteW("连墙件双扣件满足要求!", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                        WriteW("连墙件双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If
                    WriteZWL_U_D("", True, False)
                    WriteSpace(16, False)

                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_PK_2.bmp", 100, 100, True, False)
                    SetDefault(False)
                    WriteSpace(16, False)
                    WriteZWL_U_D("连墙件双扣件连接示意图", True, False)
                ElseIf IsSure = 2 Then
                    WriteZWL_U_D("连墙件采用焊接方式与墙体连接，对接焊缝强度计算公式如下", True, False)
                    WriteSpace(16, False)
                    PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Han_00.BMP", 100, 100, True, False)
                    SetDefault(False)

                    ' Weld values are read as force in N, diameter, perimeter, thickness, stress
                    ' and design strength. The perimeter is printed as 3.1416 × diameter, e.g.
                    ' 3.1416 × 48.0 = 150.80 mm, but it is read from the file, not computed.
                    Input(nFileNum, SelfP1)
                    Input(nFileNum, SelfP2)
                    Input(nFileNum, SelfP3)
                    Input(nFileNum, SelfP4)
                    Input(nFileNum, SelfP5)
                    Input(nFileNum, SelfP6)

                    WriteZWL_U_D("其中 N为连墙件的轴向拉力，N=" + Format(SelfP1 / 1000, "###0.000") + "kN；", True, False)


                    WriteZWL_U_D("     l&w&为连墙件的周长，取3.1416×" + Format(SelfP2, "###0.0") + "=" + Format(SelfP3, "###0.00") + "mm；", True, False)

                    WriteZWL_U_D("     t为连墙件的厚度，t=" + Format(SelfP4, "###0.00") + "mm；", True, False)
                    WriteZWL_U_D("     f&t&或f&c&为对接焊缝的抗拉或抗压强度，取" + Format(SelfP6, "###0.0") + "N/mm#2#；", True, False)
                    WriteZWL_U_D("经过计算焊缝抗拉强度σ = " + Format(SelfP1, "###0.00") + "/(" + Format(SelfP3, "###0.00") + "×" + Format(SelfP4, "###0.00") + ") = " + Format(SelfP5, "###0.00") + "N/mm#2#。", True, False)

                    Input(nFileNum, RsultW)
                    If RsultW = 1 Then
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

                    ' For connection values 3 and above, the clamp check is printed first with the
                    ' same three-way flag. The 0 outcome still clears gblnOpt, even though its
                    ' message says a double clamp would pass.
                    Input(nFileNum, RsultW)
                    Input(nFileNum, SelfLP2)
                    If RsultW = 1 Then
                        WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN，小于扣件的抗滑力8.0kN，", True, False, False)

                        WriteW("扣件抗滑力验算满足要求!", True, True, False)
                    Else
                        If RsultW = 0 Then
                            WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN，大于扣件抗滑力8.0kN，但小于双扣件12.0kN，", False, False, True)
                            WriteW("单扣件抗滑不满足要求!设置双扣件，扣件抗滑力验算满足要求！", False, True, True)
                        Else
                            WriteW("经过计算得到 N&1&=" + Format(SelfLP2, "###0.000") + "kN，大于扣件抗滑力8.0kN，且大于双扣件12.0kN，", False, False, True)
                            WriteW("扣件抗滑不满足要求!可以考虑调整连墙件设置！", False, True, True)
                        End If
                        gblnOpt = False
                    End If

                    WriteZWL_U_D("", True, False)
                    ' Values 3 to 7 add a sketch; 5 to 7 print no explanatory sentence, and values
                    ' above 7 add no picture.
                    If IsSure = 3 Then
                        WriteZWL_U_D("连墙件采用普通螺栓连接，普通螺栓计算参见《施工计算手册》钢结构部分。", True, False)
                        WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_2.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16, False)
                        WriteZWL_U_D("连墙件普通螺栓连接示意图", True, False)
                    ElseIf IsSure = 4 Then
                        WriteZWL_U_D("连墙件采用膨胀螺栓连接，预埋铁的计算参见《施工计算手册》钢结构部分。", True, False)
                        WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_3.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16, False)
                        WriteZWL_U_D("连墙件膨胀螺栓连接示意图", True, False)
                    ElseIf IsSure = 5 Then
                        WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_4.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16, False)
                        .InsertString("连墙件连接示意图", False)
                        .InsertLineString("", False)
                    ElseIf IsSure = 6 Then
                        WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_5.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16, False)
                        .InsertString("连墙件拉结楼板预埋钢管示意图", False)
                        .InsertLineString("", False)
                    ElseIf IsSure = 7 Then
                        WriteSpace(16, False)
                        PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Lian_6.BMP", 100, 100, True, False)
                        SetDefault(False)
                        WriteSpace(16, False)
                        .InsertString("连墙件拉结楼板焊接钢管示意图", False)
                        .InsertLineString("", False)

                    End If


                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Reads the whole wall-tie block with the same order and counts as WriteLianWall but prints
    ''' nothing. This lets Write_Jing_Book have Jsj_LianQ_JSS produce the wall-tie text while the
    ''' file position still reaches the ground bearing block. Every Input here must stay in step
    ''' with WriteLianWall and with the producer.
    ''' </summary>
    Private Sub WriteLianWall_tmp(nFileNum As Integer, strPath As String)
        '''需要根据杆件截面参数进行计算

        Dim strNote As String = ""
        Input(nFileNum, strNote)
        With frmTestMyControl.MyRechTxt1

            Dim SelfP1 As Single
            Dim SelfP2 As Single
            Dim SelfP3 As Single
            Dim SelfP4 As Single
            Dim SelfP5 As Single
            Dim SelfP6 As Single
            Dim SelfLP2 As Single
            Dim IsSure As Integer

            Input(nFileNum, IsSure)
            ' WriteLianWall reads nothing more after a first flag of 0 either, so returning here
            ' keeps both readers at the same position.
            If IsSure = 0 Then
                Return
            End If

            ' Seven values, as in WriteLianWall: wind pressure, the two area factors and the area,
            ' N_o, N_lw and N_l.
            Input(nFileNum, SelfLP2)

            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP2)

            Input(nFileNum, SelfLP2)
            Input(nFileNum, SelfLP2)

            Input(nFileNum, SelfLP2)


            ' Seven more: l, i and φ; then net area, gross area and [f]; then N_f1. The strength
            ' flag, N_f2 and the stability flag follow.
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP2)
            Input(nFileNum, SelfP1)
            Input(nFileNum, SelfLP2)
            Input(nFileNum, SelfP2)
            Input(nFileNum, SelfLP2)

            Dim RsultW As Integer
            Input(nFileNum, RsultW)

            Input(nFileNum, SelfLP2)

            Input(nFileNum, RsultW)

            ' Connection flag, handled exactly as in WriteLianWall. Codes 0, 1 and any value above
            ' 2 read a flag and a force; code 2 reads six weld values and a flag.
            Input(nFileNum, IsSure)
            If IsSure = 0 Then
                Input(nFileNum, RsultW)
                Input(nFileNum, SelfLP2)
            ElseIf IsSure = 1 Then
                Input(nFileNum, RsultW)
                Input(nFileNum, SelfLP2)
            ElseIf IsSure = 2 Then
                Input(nFileNum, SelfP1)
                Input(nFileNum, SelfP2)
                Input(nFileNum, SelfP3)
                Input(nFileNum, SelfP4)
                Input(nFileNum, SelfP5)
                Input(nFileNum, SelfP6)
                Input(nFileNum, RsultW)
            Else
                Input(nFileNum, RsultW)
                Input(nFileNum, SelfLP2)
            End If
        End With
    End Sub
    '计算地基承载力
    Private Sub WriteBaseForce(nFileNum As Integer, strPath As String)

        ' Prints the ground bearing check. Code 0 compares the design pressure N/A_g read from the
        ' file with γu·f_a; every other code computes the characteristic pressure here from NGk
        ' and NQk and compares it with f_g. In both branches the verdict comes from a comparison
        ' made here; the flag read from the file only advances the position.
        Dim AREAs As Double
        Dim SelfP23 As Single
        Dim RsultW As Integer
        Dim Sf_avg As Double
        Dim strNote As String = ""
        ' Section label, read to move past it.
        Input(nFileNum, strNote)    '读取标号
        Dim GEF_Sf, ft_sf_1 As Double
        If False And strNote <> "Base_Result:" Then
            MsgBox("地基计算结果参数传输出错！")
            Return
        End If


        With frmTestMyControl.MyRechTxt1
            If nMark_GuiFan = 0 Then
                .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
                .InsertLineString("", False)
                WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)
                ' Code 0 read order: average pressure, axial force, area, then the bearing value
                ' as γu·f_a, the adjustment factor, the characteristic value and the flag.
                Input(nFileNum, Sf_avg)
                Input(nFileNum, SelfP23)
                Input(nFileNum, AREAs)
                WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" + Format(Sf_avg, "###0.00") + " (kPa)", True, False)
                WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " + Format(SelfP23, "###0.00") + "kN", True, False)
                .InsertString("      Ag", False)
                .InsertString(" —— 基础底面面积 (m", False)
                WriteUpNote("2", False)
                .InsertString(")；Ag", False)
                .InsertString(" = " + Format(AREAs, "###0.00"), False)
                .InsertLineString("", False)
                WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，双排脚手架取1.254", True, False)
                Input(nFileNum, SelfP23)
                .InsertString("     f", False)
                WriteDownNote("a", False)
                .InsertString(" —— 地基承载力设计值 (kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")；f", False)
                WriteDownNote("a", False)
                ' f_a is printed by dividing the value read by the 1.254 named in the line above,
                ' so 150.48 read prints as 120.00. The undivided 150.48 is kept in GEF_Sf for the
                ' comparison.
                .InsertString(" = " + Format(SelfP23 / 1.254, "###0.00"), False)
                .InsertLineString("", False)
                GEF_Sf = SelfP23
                .InsertString("地基承载力设计值应按下式计算", False)
                .InsertLineString("", False)
                .InsertString("                   f", False)
                WriteDownNote("a", False)
                .InsertString(" = m", False)
                WriteDownNote("f", False)
                .InsertString(" × f", False)
                WriteDownNote("ak", False)
                .InsertLineString("", False)
                Input(nFileNum, SelfP23)
                .InsertString("其中  m", False)
                WriteDownNote("f", False)
                .InsertString(" —— 脚手架地基承载力调整系数；m", False)
                WriteDownNote("f", False)
                .InsertString(" = " + Format(SelfP23, "###0.00"), False)
                .InsertLineString("", False)
                Input(nFileNum, SelfP23)
                .InsertString("     f", False)
                WriteDownNote("ak", False)
                .InsertString(" —— 地基承载力特征值；f", False)
                WriteDownNote("ak", False)
                .InsertString(" = " + Format(SelfP23, "###0.00"), False)
                .InsertLineString("", False)
                ' RsultW is read only to keep the file position; the verdict below uses Sf_avg <=
                ' GEF_Sf.
                Input(nFileNum, RsultW)

                ' The comparison is inclusive, so a pressure equal to the limit passes.
                If Sf_avg <= GEF_Sf Then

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
                ' Three values are read but only the third, the base area, is kept; in this branch
                ' the pressure is not taken from the file.
                Input(nFileNum, SelfP23)
                Input(nFileNum, SelfP23)
                Input(nFileNum, SelfP23)
                AREAs = SelfP23
                ' p_k = (N_Q + N_G)/A, using the totals WriteLoad stored. With N_G 4.200, N_Q
                ' 2.800 and A 0.25 m², the pressure is 28.00 kPa. A zero area gives Infinity from
                ' the Double division (NaN if both loads are also zero), so the check below
                ' reports a failure rather than throwing.
                Sf_avg = (NQk + NGk) / AREAs
                WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" + Format(Sf_avg, "###0.00") + " (kPa)", True, False)
                WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " + Format(NGk, "###0.00") + "+" + Format(NQk, "###0.00") + "=" + Format(NQk + NGk, "###0.00") + "kN", True, False)
                .InsertString("      A", False)
                .InsertString(" —— 基础底面面积 (m", False)
                WriteUpNote("2", False)
                .InsertString(")；A", False)

                .InsertString(" = " + Format(AREAs, "###0.00"), False)
                .InsertLineString("", False)

                Input(nFileNum, SelfP23)
                .InsertString("     f", False)
                WriteDownNote("g", False)
                .InsertString(" —— 地基承载力特征值 (kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")；f", False)
                WriteDownNote("g", False)
                .InsertString(" = " + Format(SelfP23, "###0.00"), False)
                .InsertLineString("", False)
                ' f_g is kept in ft_sf_1 before SelfP23 is reused for k_c and f_gk, which are only
                ' printed.
                ft_sf_1 = SelfP23
                .InsertString("地基承载力特征值应按下式计算", False)
                .InsertLineString("", False)
                .InsertString("                   f", False)
                WriteDownNote("g", False)
                .InsertString(" = k", False)
                WriteDownNote("c", False)
                .InsertString(" × f", False)
                WriteDownNote("gk", False)
                .InsertLineString("", False)
                Input(nFileNum, SelfP23)
                .InsertString("其中  k", False)
                WriteDownNote("c", False)
                .InsertString(" —— 脚手架地基承载力调整系数；k", False)
                WriteDownNote("c", False)
                .InsertString(" = " + Format(SelfP23, "###0.00"), False)
                .InsertLineString("", False)

                Input(nFileNum, SelfP23)
                .InsertString("     f", False)
                WriteDownNote("gk", False)
                .InsertString(" —— 地基承载力特征值；f", False)
                WriteDownNote("gk", False)
                .InsertString(" = " + Format(SelfP23, "###0.00"), False)
                .InsertLineString("", False)
                Input(nFileNum, RsultW)

                ' The comparison is local and inclusive: 28.00 against an f_g of 100.00 passes.
                ' The flag read just before is not consulted.
                If Sf_avg <= ft_sf_1 Then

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
End Class
