' Writes the calculation report for a fastener-type steel-tube floor formwork support frame into
' the rich text control on frmTestMyControl. Every number comes from the sequential data file
' CAL_XXXX.DAT in the working folder. WriteJiSuanShu is the entry point: it runs Write_Jing_Book,
' which lays out the numbered sections and hands each part to the SMB_ONE and ComMB_Fun helpers or
' to local writers, all sharing one open file handle. Because the file is read field by field,
' each writer must consume exactly its own fields in order, and flags read from the file choose
' which writers run. The foundation checks clear the shared gblnOpt flag on failure, which
' suppresses the closing pass line.
Imports TXTextControl

Partial Public Class Jsj_SMB_Jia
    Inherits ClsBK

    ''' <summary>
    ''' Helper writers used by the sections below; WriteJiSuanShu sets them to Nothing after one
    ''' report, so an instance must not be asked for a second report.
    ''' </summary>
    Private PowerBmp As New InsertBmp()
    Private ComMB_Fun As New AppSlabJH()
    Private SMB_ONE As New Jsj_SMB_High()

    ''' <summary>
    ''' Backing stores for the two coefficient properties below; the setters accept any value
    ''' without checks.
    ''' </summary>
    Private DeadValue As Single
    Private LiveValue As Single
    Public Property fDeadL_XiShu() As Single
        Get
            Return DeadValue
        End Get
        Set(ByVal Value As Single)
            DeadValue = Value
        End Set
    End Property

    Public Property fLiveL_XiShu() As Single
        Get
            Return LiveValue
        End Get
        Set(ByVal Value As Single)
            LiveValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the whole report, then adds the final "meets requirements" line only if gblnOpt is
    ''' still True afterwards.
    ''' </summary>
    Public Sub WriteJiSuanShu(strPath As String, strWork As String)
        Write_Jing_Book(strPath, strWork)
        If gblnOpt = True Then WriteW("钢管楼板模板支架计算满足要求！", True, True, True)

        PowerBmp = Nothing
        ComMB_Fun = Nothing
        SMB_ONE = Nothing
    End Sub

    Private Sub JSS_Title()
        WriteT1("扣件钢管楼板模板支架计算书", False)
    End Sub

    Private blnWind As Integer
    ''' <summary>
    ''' Replaced by the third field of the data file on every run; it becomes gfImp_XiShu only for
    ''' nMark_GuiFan 7, 8 or 9.
    ''' </summary>
    Private n_fXishu As Single = 1
    ''' <summary>
    ''' True only when nMark_GuiFan is 7, 8 or 9; passed to every SMB_ONE part writer and to
    ''' ComMB_Fun.
    ''' </summary>
    Private bln As Boolean
    ' 楼板支撑计算书
    Private fShiGong As Single
    Private fDuifang As Single
    ''' <summary>
    ''' Section order in the report follows the order of fields in the data file, so moving any call
    ''' shifts every later Input.
    ''' </summary>
    Public Sub Write_Jing_Book(strPath As String, strWork As String)
        fDuifang = Val(getdata(FindValue("堆放荷载标准值", "")))
        blnWind = Val(getdata(FindValue("是否计算风载", "")))

        Dim i As Integer, n As Integer
        Dim StrFileName As String
        Dim fileNum As Integer
        ' The file name is appended directly to strWork, so strWork must already end with a path
        ' separator.
        StrFileName = strWork & "CAL_XXXX.DAT"
        fileNum = FreeFile()
        FileOpen(fileNum, StrFileName, OpenMode.Input)
        With frmTestMyControl.MyRechTxt1
            ' The first three fields fill nMark_GuiFan, nMark_nTypeYG and n_fXishu. nMark_GuiFan
            ' later decides both section four and which coefficient is passed on.
            Input(fileNum, nMark_GuiFan)
            Input(fileNum, nMark_nTypeYG)
            Input(fileNum, n_fXishu)
            ' Example: nMark_GuiFan = 8 with n_fXishu = 1.1 gives gfImp_XiShu = 1.1 and bln =
            ' True, while nMark_GuiFan = 3 forces gfImp_XiShu = 1 whatever the file held.
            If nMark_GuiFan = 7 Or nMark_GuiFan = 8 Or nMark_GuiFan = 9 Then
                gfImp_XiShu = n_fXishu
                bln = True
            Else
                gfImp_XiShu = 1
                bln = False
            End If
            WriteT1("扣件钢管楼板模板支架计算书", False)
            SetDefault()
            WriteBasicValue(fileNum, strPath)
            SetHead_2()
            .InsertLineString("一、模板面板计算", False)
            SetDefault()
            SMB_ONE.Write_Book_Part(fileNum, strWork, strPath, 1, bln)

            Dim iFenZhi As Integer
            ' iFenZhi picks the layout of sections two and three. A value of 0 writes the support
            ' keel and the transverse tube, 1 writes parts 3 and 5, and 2 writes parts 2 and 4.
            ' Any other value writes neither section yet carries on reading.
            Input(fileNum, iFenZhi)
            If iFenZhi = 0 Then
                '{第二节 模板支撑龙骨的计算}
                SetHead_2()
                .InsertLineString("二、模板支撑龙骨的计算", False)
                SetDefault()
                SMB_ONE.Write_Book_Part(fileNum, strWork, strPath, 2, bln)
                '{第三节 板底支撑钢管计算}
                SetHead_2()
                .InsertLineString("三、板底支撑钢管计算", False)
                SetHead_2()
                .InsertLineString("　　横向支撑钢管计算", False)
                SetDefault()
                ComMB_Fun.WriteBookFunction(10, fileNum, strWork, strPath, gfImp_XiShu, bln)
                '支撑钢管计算
                Dim iLine As Integer
                ' The reader expects this extra flag only in the iFenZhi = 0 layout; a value of 1
                ' adds the longitudinal tube section.
                Input(fileNum, iLine)
                If iLine = 1 Then
                    SetHead_2()
                    .InsertLineString("　　纵向支撑钢管计算", False)
                    SetDefault()
                    ComMB_Fun.WriteBookFunction(11, fileNum, strWork, strPath, gfImp_XiShu, bln)
                End If
            ElseIf iFenZhi = 1 Then
                SetHead_2()
                .InsertLineString("二、纵向支撑钢管的计算", False)
                SetDefault()
                SMB_ONE.Write_Book_Part(fileNum, strWork, strPath, 3, bln)

                SetHead_2()
                .InsertLineString("三、板底支撑钢管计算", False)
                SetDefault()
                SMB_ONE.Write_Book_Part(fileNum, strWork, strPath, 5, bln)
            ElseIf iFenZhi = 2 Then
                SetHead_2()
                .InsertLineString("二、模板支撑龙骨的计算", False)
                SetDefault()
                SMB_ONE.Write_Book_Part(fileNum, strWork, strPath, 2, bln)
                SetHead_2()
                .InsertLineString("三、托梁的计算", False)
                SetDefault()
                SMB_ONE.Write_Book_Part(fileNum, strWork, strPath, 4, bln)
            End If


            ' For nMark_GuiFan = 4 the two fields are read and dropped so later reads stay
            ' aligned, and no section four is written, so the headings jump from three to five.
            If nMark_GuiFan = 4 Then
                Input(fileNum, n)
                Input(fileNum, n)

            ElseIf iFenZhi = 2 Then
                ' The two fields are skipped in the same way, and a fixed note that top-support
                ' poles bear axial load replaces the slip calculation.
                Input(fileNum, i)
                Input(fileNum, i)
                .InsertLineString("", False)
                SetDefault()
                SetHead_2()
                .InsertLineString("四、扣件抗滑移的计算", False)
                SetDefault()
                .InsertLineString("    顶托类型立杆因轴心受力，不需要计算扣件抗滑移。", False)
            Else
                SetHead_2()
                .InsertLineString("四、扣件抗滑移的计算", False)
                SetDefault()

                SMB_ONE.Write_Book_Part(fileNum, strWork, strPath, 6, bln)
            End If

            SetHead_2()
            If nMark_GuiFan = 4 Or iFenZhi = 2 Then
                .InsertLineString("五、模板支架荷载标准值(立杆轴力)", False)
            Else
                .InsertLineString("五、模板支架荷载标准值(立杆轴力)", False)
            End If
            SetDefault()
            WriteLoad(fileNum, strPath)

            SetHead_2()
            If nMark_GuiFan = 4 Or iFenZhi = 2 Then
                .InsertLineString("六、立杆的稳定性计算", False)
            Else
                .InsertLineString("六、立杆的稳定性计算", False)
            End If
            SetDefault()
            ' Everything after the section six heading, including all remaining file reads, runs
            ' only when yFuncTestAccount returns False for the current account flags. Otherwise
            ' the report ends at that heading.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = False Then

                ' n selects the pole stability method: 0 and 5 share WritePoleStability, and 1
                ' adds overturning and foundation-deformation subsections. For 7 or 8, and for 9,
                ' section seven on overall frame stability is added. Other values write nothing
                ' but still go on to read the next flags.
                Input(fileNum, n)
                If n = 0 Then
                    WritePoleStability(fileNum, strPath)
                ElseIf n = 1 Then
                    SMB_ONE.WriteShangHaiGuiFan_1(fileNum, 1, strPath)
                    SetHead_2()
                    .InsertLineString("　　支撑架抗倾覆计算", False)
                    SetDefault()
                    SMB_ONE.WriteShangHaiGuiFan_2(fileNum, 1, strPath)
                    SetHead_2()
                    .InsertLineString("　　基础变形计算", False)
                    SetDefault()
                    SMB_ONE.WriteShangHaiGuiFan_3(fileNum, 1, strPath)
                ElseIf n = 2 Then
                    SMB_ONE.WriteZheJiangGuiFan(fileNum, 1, strPath)
                ElseIf n = 3 Then
                    WriteMoBanGuiFan(fileNum, 1, strPath)
                ElseIf n = 4 Then
                    SMB_ONE.WriteWanKouGuiFan(fileNum, 1, strPath)
                ElseIf n = 5 Then
                    WritePoleStability(fileNum, strPath)
                ElseIf n = 6 Then
                    SMB_ONE.WritePoleStability_JG(fileNum, 1, strPath)
                ElseIf n = 7 Or n = 8 Then
                    WritePoleStability_National(fileNum, 2, strPath)
                    SetHead_2()
                    .InsertLineString("七、模板支架整体稳定性计算", False)
                    SetDefault()
                    WriteFrameStability_National(fileNum, 2, strPath)
                ElseIf n = 9 Then
                    WritePoleStability_CECS(fileNum, 2, strPath)
                    SetHead_2()
                    .InsertLineString("七、模板支架整体稳定性计算", False)
                    SetDefault()
                    WriteFrameStability_National(fileNum, 2, strPath)
                End If
                .InsertLineString("", False)

                ' The foundation bearing section runs when this flag is 1. An n of 7 or 8 selects
                ' the national variant, whose field layout differs; every other n, 9 included,
                ' uses WriteBaseForce.
                Input(fileNum, i)
                If i = 1 Then
                    SetHead_2()
                    .InsertLineString("基础承载力计算", False)
                    SetDefault()
                    If n = 7 Or n = 8 Then
                        WriteBaseForce_National(fileNum, strPath)
                    Else
                        WriteBaseForce(fileNum, strPath)
                    End If
                End If

                ' The slab strength section follows only when its own flag is 1, read after the
                ' foundation flag.
                Input(fileNum, i)
                If i = 1 Then
                    SetHead_2()
                    .InsertLineString("", False)
                    .InsertLineString("楼板强度的计算", False)
                    SetDefault()
                    ComMB_Fun.y_WriteSlabQiangDu(1, fileNum, strPath)
                End If

                SetHead_2()
                .InsertLineString("综合安全系数指标验算", False)
                SetDefault()
                ' The overall safety check is written whenever this branch runs and receives the
                ' coefficient chosen at the start.
                ComMB_Fun.y_WriteBetaTest(fileNum, strPath, gfImp_XiShu, 0)
            End If

        End With
        FileClose(fileNum)
    End Sub

    ''' <summary>
    ''' Prints the checks p ≤ fg and fg = kc × fgk from stored values without computing anything.
    ''' Fields are read in this order: a leading string, then p, N, A, fg, kc, fgk and a result
    ''' flag. Only a flag of 1 counts as passing; any other value prints the failure advice and
    ''' clears gblnOpt.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, strPath As String)
        Dim strTemp As String = ""
        Dim fPreF As Single
        Dim fF As Single
        Dim nResult As Integer

        ' The leading string is consumed only to move past it; its text is not printed.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求")
            .InsertLineString("")
            .InsertString("                   p ≤ f")
            WriteDownNote("g")
            .InsertLineString("")
            .InsertLineString("")
            Input(nFileNum, fPreF)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (kN/m")
            WriteUpNote("2")
            ' "###0.00" always shows two decimals and at least one integer digit, so 0.5 prints as
            ' 0.50 and 1234.567 as 1234.57.
            .InsertString(")，p = N/A；p = " & Format(fPreF, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fPreF)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力标准值 (kN)；N = " & Format(fPreF, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fPreF)
            .InsertString("      A")
            .InsertString(" —— 基础底面面积 (m")
            WriteUpNote("2")
            .InsertString(")；A")
            .InsertString(" = " & Format(fPreF, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fPreF)
            .InsertString("     f")
            WriteDownNote("g")
            .InsertString(" —— 修正后的地基承载力特征值 (kN/m")
            WriteUpNote("2")
            .InsertString(")；f")
            WriteDownNote("g")
            .InsertString(" = " & Format(fPreF, "###0.00"))
            .InsertLineString("")

            .InsertLineString("")
            .InsertString("地基承载力特征值应按下式计算")
            .InsertLineString("")
            .InsertLineString("")
            .InsertString("                   f")
            WriteDownNote("g")
            .InsertString(" = k")
            WriteDownNote("c")
            .InsertString(" × f")
            WriteDownNote("gk")
            .InsertLineString("")

            .InsertLineString("")
            Input(nFileNum, fPreF)
            .InsertString("其中  k")
            WriteDownNote("c")
            .InsertString(" —— 脚手架地基承载力调整系数；k")
            WriteDownNote("c")
            .InsertString(" = " & Format(fPreF, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fPreF)
            .InsertString("     f")
            WriteDownNote("gk")
            .InsertString(" —— 地基承载力特征值；f")
            WriteDownNote("gk")
            .InsertString(" = " & Format(fPreF, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, nResult)
            If nResult = 1 Then
                WriteW("地基承载力的计算满足要求!", True, True)
            Else
                WriteW("地基承载力的计算不满足要求，建议处理地基，提高地基承载力或增加立杆!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("")
            SetDefault()
        End With
    End Sub

    ''' <summary>
    ''' Prints the check pk = N/Ag ≤ γu·fa. After the leading string, fields are read as γu, pk, N,
    ''' Ag, γu·fa, mf, fak and a result flag.
    ''' </summary>
    Private Sub WriteBaseForce_National(ByVal nFileNum As Integer, strPath As String)
        Dim strTemp As String = ""
        Dim fPreF As Single
        Dim fF As Double
        Dim nResult As Integer
        Dim dRK As Double
        Dim fPMax As Double
        Dim dPreGamma As Double
        Dim fN As Double

        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求")
            .InsertLineString("")

            WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True)

            Input(nFileNum, dPreGamma)
            Input(nFileNum, fF)
            Input(nFileNum, fPreF)
            ' This fourth field is the base area Ag printed below, despite the variable's name.
            Input(nFileNum, fPMax)
            WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" + Format(fF, "###0.00") + " (kPa)", True)
            WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " + Format(fPreF, "###0.00") + "kN", True)
            .InsertString("      Ag")
            .InsertString(" —— 基础底面面积 (m")
            WriteUpNote("2")
            .InsertString(")；Ag")
            .InsertString(" = " & Format(fPMax, "###0.00"))
            .InsertLineString("")

            WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " + Format(dPreGamma, "###0.000"), True)

            Input(nFileNum, fPreF)
            .InsertString("     f")
            WriteDownNote("a")
            .InsertString(" —— 地基承载力设计值 (kN/m")
            WriteUpNote("2")
            .InsertString(")；f")
            WriteDownNote("a")
            ' The file holds fa already multiplied by γu, and dividing here prints fa itself: a
            ' stored 150.48 with γu = 1.254 prints 120.00.
            .InsertString(" = " & Format(fPreF / dPreGamma, "###0.00"))
            .InsertLineString("")
            ' fN keeps the undivided product, so the check below compares pk with γu·fa directly.
            fN = fPreF

            .InsertString("地基承载力设计值应按下式计算")
            .InsertLineString("")
            .InsertString("                   f")
            WriteDownNote("a")
            .InsertString(" = m")
            WriteDownNote("f")
            .InsertString(" × f")
            WriteDownNote("ak")
            .InsertLineString("")

            Input(nFileNum, fPreF)
            .InsertString("其中  m")
            WriteDownNote("f")
            .InsertString(" —— 脚手架地基承载力调整系数；m")
            WriteDownNote("f")
            .InsertString(" = " & Format(fPreF, "###0.00"))
            .InsertLineString("")
            Input(nFileNum, fPreF)
            .InsertString("     f")
            WriteDownNote("ak")
            .InsertString(" —— 地基承载力特征值；f")
            WriteDownNote("ak")
            .InsertString(" = " & Format(fPreF, "###0.00"))
            .InsertLineString("")
            ' The stored result flag is read to keep the stream aligned, but the verdict comes
            ' from comparing fF with fN. With fN = 150.48, pk = 100.00 passes, while pk = 160.00
            ' fails and clears gblnOpt.
            Input(nFileNum, nResult)
            If fF <= fN Then
                WriteW("地基承载力的计算满足要求!", True, True)
            Else
                gblnOpt = False
                WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
            End If


            SetDefault()
        End With
    End Sub


End Class
