' Builds the calculation report for a ringlock (盘扣式) floor-slab formwork support frame. It reads
' precomputed results from the sequential text file CAL_XXXX.DAT and writes headings, text and
' images into the shared rich-text control frmTestMyControl.MyRechTxt1. WriteJiSuanShu writes the
' title and then Write_Jing_Book, which opens the file and passes the same file number to each
' section writer in a fixed order. Each writer consumes values with Input, so the order of
' sections, and the order of reads inside each writer, must match the file layout exactly.
' WriteBasicValue runs first and sets the code-selection flag and factors that the later branches
' and shared routines depend on.
Partial Public Class Jsj_PanKou_High2021
    Inherits ClsBK
    ''' <summary>
    ''' PowerBmp and ComMB_Fun are set to Nothing at the end of WriteJiSuanShu, so each instance
    ''' produces one report.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim yFunc As New Jsj_Function
    Dim ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Dead and live load factors read from the file in WriteBasicValue and copied to the globals
    ''' gfDeadL_XiShu and gfLiveL_XiShu.
    ''' </summary>
    Dim fDeadL_XiShu As Single, fLiveL_XiShu As Single
    Dim nMark_SB As Integer
    Dim n_fXishu As Single
    ''' <summary>
    ''' Set in WriteBasicValue to False when nMark_GuiFan is 1 and True otherwise, then passed to
    ''' every ComMB_Fun.WriteBookFunction call.
    ''' </summary>
    Dim bln As Boolean '设计增加是否采用板负弯距荷载标准值荷载组合进行计算
    ''' <summary>
    ''' Read with Val from the settings, so missing or non-numeric text gives 0.
    ''' </summary>
    Dim blnWind As Integer
    ''' <summary>
    ''' fDuifang is subtracted from the total live load read from the file, so the construction load
    ''' and the stacking load are reported separately.
    ''' </summary>
    Dim fShiGong As Single, fDuifang As Single
    ''' <summary>
    ''' Design strengths for the vertical pole and the horizontal bar, in N/mm², after the reduction
    ''' and adjustment factors in WriteBasicValue.
    ''' </summary>
    Dim fStrengthPole As Single, fStrengthPoleH As Single
    ''' <summary>
    ''' Passed to the diagonal-brace selection under the 2021 code; it starts at 0 in this class.
    ''' </summary>
    Dim fPoleForceMax As Single = 0
    ''' <summary>
    ''' The closing "calculation satisfies requirements" line is written only when the global
    ''' gblnOpt is True.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        If gblnOpt Then WriteW("盘扣式楼板模板支架计算满足要求！", True, True, True)
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub
    ''' <summary>
    ''' Writes the report heading, then the version title in green, and restores the default style
    ''' for the text that follows.
    ''' </summary>
    Private Sub JSS_Title()
        With frmTestMyControl.MyRechTxt1
            WriteT1("盘扣式楼板模板支架计算书", False)
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False) '3.2版修改
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Section headings are numbered from nBook, which starts at 1 and goes up by one after each
    ''' heading, so the numbers stay continuous whichever optional sections appear.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim fH_Bottom As Single, i As Integer, j As Integer, nTiWai As Integer
        Dim strMsg As String = ""
        Dim nBook As Integer
        nBook = 1
        '2020.6.14
        fDuifang = Val(getdata(FindValue("盘扣式堆放荷载", "")))
        fShiGong = Val(getdata(FindValue("盘扣式施工均布荷载标准值2", "")))
        fH_Bottom = Val(getdata(FindValue("盘扣式脚手架搭设高度2", "")))
        ' i holds the standard or heavy frame type and is used only for the diagonal-brace
        ' selection.
        i = getdata(FindValue("盘扣式标准型重型", ""))
        blnWind = Val(getdata(FindValue("是否计算风载2", "")))
        Dim AllFile As String
        ' strWork is joined directly to the file name, so it must end with a path separator.
        AllFile = strWork & "CAL_XXXX.DAT"
        Dim ff As Integer
        ff = FreeFile()
        ' The file is opened for sequential input, and every Input call in any writer moves the
        ' read position forward.
        FileOpen(ff, AllFile, OpenMode.Input)
        With frmTestMyControl.MyRechTxt1
            SetHead_2(False)
            .InsertLineString(Change2Num(nBook) & "、参数信息和规范依据", False)
            nBook += 1
            SetDefault(False)
            ' Must run before the other sections because it reads nMark_GuiFan, gfImp_XiShu and
            ' bln, which the later branches use.
            WriteBasicValue(ff, strPath, strWork)
            '模板面板计算
            SetHead_2(False)
            .InsertLineString(Change2Num(nBook) & "、模板面板计算", False)
            nBook += 1
            SetDefault(False)
            WriteSlabPlate(ff, strWork, strPath)
            Dim nTiAi As Integer
            ' nTiAi selects the support layout. With 0, secondary joists and transverse tubes are
            ' written, plus longitudinal tubes when the next flag is 1. With 1, longitudinal and
            ' then transverse tubes are written. With 2, joists and then the support beam are
            ' written. Any other value adds no section. Example: nTiAi 0 and j 1 give sections
            ' three to six, then the pole sections.
            Input(ff, nTiAi)
            If nTiAi = 0 Then
                '支撑次龙骨的计算
                SetHead_2(False)
                .InsertLineString(Change2Num(nBook) & "、支撑次龙骨的计算", False)
                nBook += 1
                SetDefault(False)
                WriteSlabWood(ff, strWork, strPath)
                '横向支撑钢管计算
                SetHead_2(False)
                .InsertLineString(Change2Num(nBook) & "、横向支撑钢管计算", False)
                nBook += 1
                SetDefault(False)
                ' The leading integer picks which member routine in AppSlabJH runs; that routine
                ' keeps reading from the same open file.
                ComMB_Fun.WriteBookFunction(10, ff, strWork, strPath, gfImp_XiShu, bln)

                ' This flag exists in the read sequence only on the nTiAi = 0 path.
                Input(ff, j)
                If j = 1 Then
                    SetHead_2(False)
                    .InsertLineString(Change2Num(nBook) & "、纵向支撑钢管计算", False)
                    nBook += 1
                    SetDefault(False)
                    ComMB_Fun.WriteBookFunction(11, ff, strWork, strPath, gfImp_XiShu, bln)
                End If
            ElseIf nTiAi = 1 Then
                SetHead_2(False)
                .InsertLineString(Change2Num(nBook) & "、纵向支撑钢管的计算", False)
                nBook += 1
                SetDefault(False)
                WriteSlabGang0(ff, strPath)
                '横向支撑钢管计算
                SetHead_2(False)
                .InsertLineString(Change2Num(nBook) & "、横向支撑钢管计算", False)
                nBook += 1
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(9, ff, strWork, strPath, gfImp_XiShu, bln)
            ElseIf nTiAi = 2 Then
                SetHead_2(False)
                .InsertLineString(Change2Num(nBook) & "、支撑次龙骨的计算", False)
                nBook += 1
                SetDefault(False)
                WriteSlabWood(ff, strWork, strPath)
                SetHead_2(False)
                .InsertLineString(Change2Num(nBook) & "、托梁的计算", False)
                nBook += 1
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(1, ff, strWork, strPath, gfImp_XiShu, bln)
            End If
            SetHead_2(False)
            .InsertLineString(Change2Num(nBook) & "、立杆的稳定性计算荷载标准值", False)
            nBook += 1
            SetDefault(False)
            WriteSlabLoad(ff, strPath)
            SetHead_2(False)
            '2021增加
            .InsertLineString(Change2Num(nBook) & "、立杆的稳定性计算", False)
            nBook += 1
            SetDefault(False)
            ' When yFuncTestAccount returns True, every section after the pole stability heading
            ' is skipped and the rest of the file stays unread.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then '3.2 测试版
            Else
                ' nMark_GuiFan 0 and 2 have dedicated writers; every other value, including 1,
                ' uses the default WritePoleStability.
                If nMark_GuiFan = 0 Then
                    WritePoleStability_National(ff, 1, strPath)
                ElseIf nMark_GuiFan = 2 Then '2021版新增
                    WritePoleStability_2021(ff, 1, strPath)
                Else
                    WritePoleStability(ff, 1, strPath)
                End If
                If nMark_GuiFan = 2 Then  '2021版
                    SetHead_2(False)
                    .InsertLineString(Change2Num(nBook) & "、支撑架斜杆设置选择", False)
                    nBook += 1
                    SetDefault(False)
                    ComMB_Fun.y_WriteDiagonalBraceSelect(fPoleForceMax, fH_Bottom, i)
                End If
                SetHead_2(False)
                .InsertLineString(Change2Num(nBook) & "、盘扣式模板支架整体稳定性计算", False)
                nBook += 1
                SetDefault(False)
                ' The number of flags read depends on the code. Code 0 writes frame stability with
                ' no flag, then reads one flag for the foundation section. Codes 2 and others read
                ' one flag for the overturning check and a second for the foundation, so the read
                ' order must stay as written.
                If nMark_GuiFan = 0 Then
                    WriteFrameStability_National(ff, 1, strPath)
                    Input(ff, nTiWai)
                    If nTiWai = 1 Then '20200513此处在出现穿地杆时不再计算抗拔
                        SetHead_2(False)
                        .InsertLineString(Change2Num(nBook) & "、基础承载力计算", False)
                        nBook += 1
                        SetDefault(False)
                        WriteBaseForce_National(ff, strPath)
                    End If
                ElseIf nMark_GuiFan = 2 Then  '2021版
                    Input(ff, nTiWai)
                    If nTiWai = 1 Then '20200513此处在出现穿地杆时不再计算抗拔
                        WriteFrameStability_2021(ff, 1, strPath)  'TXT
                    Else
                        ' When the flag is not 1, only a note is written: frame height is below 8
                        ' m, so no overall overturning check is required.
                        .InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                        .InsertLineString("", False)
                    End If
                    Input(ff, nTiWai)
                    If nTiWai = 1 Then '20200513此处在出现穿地杆时不再计算抗拔
                        SetHead_2(False)
                        .InsertLineString(Change2Num(nBook) & "、基础承载力计算", False)
                        nBook += 1
                        SetDefault(False)
                        WriteBaseForce(ff, strPath)
                    End If
                Else
                    Input(ff, nTiWai)
                    If nTiWai = 1 Then '20200513此处在出现穿地杆时不再计算抗拔
                        WriteFrameStability(ff, 1, strPath)
                    Else
                        .InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                        .InsertLineString("", False)
                    End If
                    Input(ff, nTiWai)
                    If nTiWai = 1 Then '20200513此处在出现穿地杆时不再计算抗拔
                        SetHead_2(False)
                        .InsertLineString(Change2Num(nBook) & "、基础承载力计算", False)
                        nBook += 1
                        SetDefault(False)
                        WriteBaseForce(ff, strPath)
                    End If
                End If
                ' The slab strength flag is read on every code path, after the foundation flags.
                Input(ff, nTiWai)
                If nTiWai = 1 Then
                    SetHead_2(False)
                    .InsertLineString("", False)
                    .InsertLineString(Change2Num(nBook) & "、楼板强度的计算", False)
                    nBook += 1
                    SetDefault(False)
                    ComMB_Fun.y_WriteSlabQiangDu(1, ff, strPath)
                End If
                SetHead_2(False)
                .InsertLineString(Change2Num(nBook) & "、综合安全系数指标验算:", False)
                nBook += 1
                SetDefault(False)
                ' The composite safety factor check is always the last section when the
                ' test-account branch is not taken.
                ComMB_Fun.y_WriteBetaTest(ff, strPath, gfImp_XiShu, 1)
            End If
        End With
        FileClose(ff)
    End Sub
    ''' <summary>
    ''' Reads pole and bar settings from the store, then consumes the file header in a fixed order.
    ''' Values are read even when they are not shown, so that the later writers start at the right
    ''' position.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim fDiaLiZ As Single, fThickLiZ As Single
        Dim fDiaLiHeng As Single, fThickLiHeng As Single
        Dim fC_Chengzaili As Single
        Dim n1, n2, n3, n4 As Integer
        Dim fThickload As Single, fValue As Single, nPlateSpace As Integer
        Dim fHLoad As Single, fWLoad As Single, n As Integer
        Dim n5 As Integer, n6 As Integer, fDlab_KD As Single, fT_Thick As Single, fDealth As Single
        Dim strFourModule As String = ""
        Dim nMark_AddSlabColumn As Integer
        '================参数
        n5 = Val(getdata(FindValue("盘扣式立杆钢管材质2", "")))
        n6 = Val(getdata(FindValue("盘扣式水平杆钢管材质2", "")))
        fDiaLiZ = Val(getdata(FindValue("盘扣式立杆钢管直径2", "")))
        fThickLiZ = Val(getdata(FindValue("盘扣式立杆钢管壁厚2", "")))
        fDiaLiHeng = Val(getdata(FindValue("盘扣式水平杆钢管直径2", ""))) '2020.6.9
        fThickLiHeng = Val(getdata(FindValue("盘扣式水平杆钢管壁厚2", ""))) '2020.6.9
        fC_Chengzaili = Val(getdata(FindValue("盘扣式承载力设计值调整系数", "")))
        fDlab_KD = Val(getdata(FindValue("盘扣式楼板跨度", "")))
        fDealth = Val(getdata(FindValue("盘扣式楼板现浇厚度2", "")))
        ' An adjustment factor below 1, including 0 from a missing setting, becomes 1. This avoids
        ' dividing by zero in the strength formulas and keeps strengths from rising above the base
        ' value.
        If fC_Chengzaili < 1 Then fC_Chengzaili = 1 '20200612
        blnWind = Val(getdata(FindValue("是否计算风载2", "")))

        '2021版新增
        Input(nFileNum, strFourModule)
        Input(nFileNum, nMark_GuiFan)
        Input(nFileNum, gfImp_XiShu)
        ' Under code 1 the importance factor read from the file is replaced by 1, and bln becomes
        ' False.
        If nMark_GuiFan = 1 Then
            gfImp_XiShu = 1
            bln = False
        Else
            bln = True
        End If
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            '2021
            Input(nFileNum, fDeadL_XiShu)
            Input(nFileNum, fLiveL_XiShu)
            Input(nFileNum, fSteelT_Strength)

            ' Copied to globals so that routines outside this class use the same factors.
            gfDeadL_XiShu = fDeadL_XiShu
            gfLiveL_XiShu = fLiveL_XiShu

            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            SetDefault(False)
            If nMark_GuiFan = 0 Then
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            ElseIf nMark_GuiFan = 1 Then
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)
            ElseIf nMark_GuiFan = 2 Then '2021版
                ' Under the 2021 code, three standard titles come from yGuifan and are written
                ' before the fixed list.
                WriteZWL(yGuifan("GB55023", False), True, False)
                WriteZWL(yGuifan("GB55006", False), True, False)
                WriteZWL(yGuifan("GB55005", False), True, False)
                .InsertLineString("《建筑施工承插型盘扣式钢管脚手架安全技术标准》JGJ/T231-2021", False)
                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            End If
            .InsertLineString("《承插型盘扣式钢管支架构件》JG/T 503-2016", False)
            .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)
            Dim fCoef_Ben As Single
            Input(nFileNum, fCoef_Ben)
            ' Strength is the base value times fCoef_Ben divided by the adjustment factor.
            ' Example: Q235, fCoef_Ben 0.9 and factor 1 give 205×0.9/1 = 184.5, printed as 184.50.
            If n5 = 0 Then
                WriteZWL_U_D("立杆钢管选择Q235,强度为205N/mm#2#", True, False)
                fStrengthPole = 205 * fCoef_Ben / fC_Chengzaili
            Else
                WriteZWL_U_D("立杆钢管选择Q355,强度为300N/mm#2#", True, False)
                fStrengthPole = 300 * fCoef_Ben / fC_Chengzaili
            End If
            If n6 = 0 Then
                WriteZWL_U_D("水平杆钢管选择Q235,强度为205N/mm#2#,", True, False)
                fStrengthPoleH = 205 * fCoef_Ben / fC_Chengzaili
            Else
                WriteZWL_U_D("水平杆钢管选择Q355,强度为300N/mm#2#,", True, False)
                fStrengthPoleH = 300 * fCoef_Ben / fC_Chengzaili
            End If
            ' The importance and adjustment factors are printed as their raw setting text, not as
            ' the clamped value used in the formulas.
            If nMark_GuiFan >= 2 Then  '2021增加重要性系数
                WriteZWL_U_D("结构重要性系数取" & getdata(FindValue("盘扣式结构重要性系数", "")) & "；", True, False)
                WriteZWL_U_D("承载力设计值调整系数取" & getdata(FindValue("盘扣式承载力设计值调整系数", "")) & "；", True, False)
            End If
            WriteZWL_U_D("考虑脚手架重复使用和折旧情况：", True, False)
            WriteZW_U_D("立杆钢管强度设计值取" & Format(fStrengthPole, "###0.00") & "N/mm#2#，", False, False)
            WriteZWL_U_D("水平钢管强度设计值取" & Format(fStrengthPoleH, "###0.00") & "N/mm#2#。", True, False)

            WriteZW_U_D("楼板跨度为" & Format(fDlab_KD, "###0.00") & "m，", False, False)
            WriteZWL_U_D("现浇厚度为" & Format(fDealth, "###0.00") & "m；", True, False)

            Input(nFileNum, fT_Thick)
            .InsertLineString("模板支架搭设高度为" & Format(fT_Thick, "###0.00") & "m，", False)
            '列距和排距
            Input(nFileNum, nMark_AddSlabColumn)
            Input(nFileNum, fWLoad)
            .InsertString("立杆的纵距 b=" & Format(fWLoad, "###0.00") & "m，", False)
            Input(nFileNum, fWLoad)
            .InsertString("立杆的横距 l=" & Format(fWLoad, "###0.00") & "m，", False)
            Input(nFileNum, fWLoad)
            .InsertLineString("脚手架步距 h=" & Format(fWLoad, "###0.00") & "m，", False)
            Input(nFileNum, fWLoad)
            .InsertLineString("顶层水平杆步距 h'=" & Format(fWLoad, "###0.00") & "m。", False)
            WriteZWL_U_D("立杆钢管选择：φ" & Format(fDiaLiZ, "###0.00") & "×" & Format(fThickLiZ, "###0.00") & "mm", True, False)
            WriteZWL_U_D("横杆钢管选择：φ" & Format(fDiaLiHeng, "###0.00") & "×" & Format(fThickLiHeng, "###0.00") & "mm", True, False)

            '面板
            Input(nFileNum, n1)
            Input(nFileNum, n2)
            Input(nFileNum, n3)
            Input(nFileNum, n4)
            '20200823
            Input(nFileNum, fThickload)
            Input(nFileNum, fHLoad)
            Input(nFileNum, fWLoad)
            Input(nFileNum, fValue)
            .InsertString("面板厚度" & Format(fThickload, "###0.00") & "mm，剪切强度", False)
            .InsertString(Format(fHLoad, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" & Format(fWLoad, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" & Format(fValue, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            Dim strMband As String = ""
            ' The joist values are always read, even when hidden, so the read position stays
            ' aligned with the file.
            Input(nFileNum, strMband)
            Input(nFileNum, n)
            Input(nFileNum, nPlateSpace)
            Input(nFileNum, fThickload)
            Input(nFileNum, fHLoad)
            Input(nFileNum, fWLoad)
            If nMark_AddSlabColumn <> 1 Then '一列，不显示
                .InsertLineString("内龙骨采用" & strMband & "，间距" & Format(nPlateSpace, "###0.00") & "mm，", False)
                ' Timber strength properties are printed only when the member type code is 100.
                If n = 100 Then
                    .InsertString("木方剪切强度", False)
                    .InsertString(Format(fThickload, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("，抗弯强度" & Format(fHLoad, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("，弹性模量" & Format(fWLoad, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("。", False)
                    .InsertLineString("", False)
                End If
            End If
            If nMark_AddSlabColumn = 2 Then  '行间距
                Input(nFileNum, strFourModule)
                .InsertString(strFourModule & "。", False)
                .InsertLineString("", False)
            End If
            ' Four load values are read; the third is not printed.
            Input(nFileNum, fThickload)
            Input(nFileNum, fHLoad)
            Input(nFileNum, fWLoad)
            Input(nFileNum, fValue)
            .InsertString("模板自重" & Format(fThickload, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，混凝土钢筋自重" & Format(fHLoad, "###0.00") & "kN/m", False)
            WriteUpNote("3", False)
            .InsertLineString("。", False)
            ' Construction load is the total read from the file minus the stacking load. Example:
            ' 4.0 − 1.5 prints 2.50.
            WriteZWL_U_D("施工均布荷载标准值" & Format(fValue - fDuifang, "###0.00") & "kN/m#2#，", True, False)
            WriteZWL_U_D("堆放荷载标准值" & Format(fDuifang, "###0.00") & "kN/m#2#。", True, False)
            ' The foundation data is always read; it is printed only when the flag is 1.
            Input(nFileNum, n)
            Input(nFileNum, fThickload)
            Input(nFileNum, fHLoad)
            Input(nFileNum, fWLoad)
            If n = 1 Then
                .InsertString("地基承载力特征值" & Format(fThickload, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("，基础底面扩展面积" & Format(fHLoad, "###0.000") & "m", False)
                WriteUpNote("2", False)
                .InsertString("，地基承载力调整系数" & Format(fWLoad, "###0.00") & "。", False)
                .InsertLineString("", False)
            End If
            WriteSpace(32, False)
            ' Images are loaded from the BMP folder under strPath, so strPath must end with a
            ' separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabPK.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("                  图  盘扣式楼板支撑架立面简图", False)
            WriteSpace(32, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh2.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertString("                  图  楼板支撑架立杆稳定性荷载计算单元", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' Only code 0 reads these eight combination values, so under other codes the next
            ' reads in the file start right after the load data.
            If nMark_GuiFan = 0 Then
                Dim fDeadL_X As Single, fLiveL_X As Single, fDeadL_X2 As Single
                Dim fLoadL_XiShu As Single, fStrengthL_X As Single, fStrengthP_X As Single
                Dim fLoad1 As Single, fLoad2 As Single
                Input(nFileNum, fDeadL_X)
                Input(nFileNum, fLiveL_X)
                Input(nFileNum, fLoadL_XiShu)
                Input(nFileNum, fStrengthL_X)
                Input(nFileNum, fStrengthP_X)
                Input(nFileNum, fDeadL_X2)
                Input(nFileNum, fLoad1)
                Input(nFileNum, fLoad2)

                .InsertString("按照GB51210规范6.1.11条规定确定荷载组合分项系数如下：", False)
                .InsertLineString("", False)
                .InsertString("由可变荷载效应控制的组合S=", False)
                .InsertString("1.2×(" & Format(fDeadL_X, "###0.00") & "×", False)
                .InsertString(Format(fLiveL_X, "###0.00") & "+", False)
                .InsertString(Format(fLoadL_XiShu, "###0.00") & ")+", False)
                .InsertString(Format(fStrengthL_X, "###0.00") & "×", False)
                .InsertString(Format(fStrengthP_X, "###0.00") & "=", False)
                .InsertString(Format(fLoad1, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertString("由永久荷载效应控制的组合S=", False)
                .InsertString("1.35×" & Format(fDeadL_X2, "###0.00") & "×", False)
                .InsertString(Format(fLiveL_X, "###0.00") & "+", False)
                .InsertString("0.7×" & Format(fStrengthL_X, "###0.00") & "×", False)
                .InsertString(Format(fStrengthP_X, "###0.00") & "=", False)
                .InsertString(Format(fLoad2, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                ' A tie between fLoad1 and fLoad2 selects the permanent-load-controlled case.
                ' Example: 7.2 vs 7.5 selects permanent control, with variable factor 0.7×1.40 =
                ' 0.98.
                If fLoad1 > fLoad2 Then
                    .InsertLineString("由于可变荷载效应控制的组合S最大，", False)
                    .InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" & Format(fStrengthL_X, "###0.00"), False)
                    .InsertLineString("", False)
                Else
                    .InsertLineString("由于永久荷载效应控制的组合S最大，", False)
                    .InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" & Format(fStrengthL_X, "###0.00"), False)
                    .InsertString("=" & Format(0.7 * fStrengthL_X, "###0.00"), False)
                    .InsertLineString("", False)
                End If
            End If
            ' D and d are the outer and inner tube diameters; this line explains the section
            ' properties used in the member checks.
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With
    End Sub
End Class
