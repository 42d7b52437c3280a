' Writes the calculation report for a cantilevered scaffold by reading a results file from start
' to end and putting headings and text into the shared rich-text control on frmTestMyControl.
' WriteJiSuanShu is the entry point: it writes the title, then Write_Jing_Book opens CAL_XXXX.DAT
' and lets WriteBasicValue print the standards and parameter block. Write_Jing_Book then calls one
' section writer after another, and each takes its own run of values from the same open file
' number. Flags read from the file pick the section order, which sections appear and how they are
' numbered. WriteBasicValue also sets the load factors and the shared fields that later sections
' read, so it must run before any of them.
Partial Public Class Jsj_XuanT : Inherits ClsBK

    ''' <summary>
    ''' Picture-insertion helper used by WriteBasicValue to place the tube symbol. WriteJiSuanShu
    ''' sets it to Nothing once the whole report has been written.
    ''' </summary>
    Dim PowerBmp As New InsertBmp

    ''' <summary>
    ''' Inserts iSpace single spaces at the cursor without a line break. For example, 3 inserts
    ''' three spaces, and 0 or any negative count returns before inserting anything.
    ''' </summary>
    Private Sub WriteSpace(iSpace As Integer)
        Dim i As Integer
        If iSpace <= 0 Then
            Exit Sub
        End If
        For i = 1 To iSpace
            Call frmTestMyControl.MyRechTxt1.InsertString(" ", False)
        Next i
    End Sub

    ''' <summary>
    ''' Builds the full report in a fixed order: the title, then the body read from strWork, then
    ''' the optional quantity section, then the closing verdict line. strPath is passed down to the
    ''' writers that insert pictures.
    ''' </summary>
    Public Sub WriteJiSuanShu(strPath As String, strWork As String)
        Call JSS_Title()
        Call Write_Jing_Book(strPath, strWork)
        ' When glngSign is 41 the steel-tube setting is checked and WriteCalcuLiang gets mode 3.
        ' Any other value checks the general setting and uses mode 2. In both cases the section is
        ' written only when the stored setting equals 1.
        If glngSign = 41 Then
            If getdata(FindValue("钢管悬挑式是否计算用量", "")) = 1 Then WriteCalcuLiang(3, app.path)
        Else
            If getdata(FindValue("悬挑式是否计算用量", "")) = 1 Then WriteCalcuLiang(2, app.path)
        End If
        ' The success sentence is added only when gblnOpt is set. It comes after all calculation
        ' sections.
        If gblnOpt Then WriteW("悬挑脚手架计算满足要求！", True, True, True)

        ' Released only here, after Write_Jing_Book has finished, because WriteBasicValue uses it
        ' while the body is being written.
        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' Picks the main title from glngSign: 41 gives the steel-tube title and anything else gives
    ''' the section-steel title. After the title it writes the version line in green and then
    ''' restores the default style for the text that follows.
    ''' </summary>
    Private Sub JSS_Title()
        If glngSign = 41 Then
            WriteT1("钢管悬挑脚手架计算书", False)
        Else
            WriteT1("型钢悬挑脚手架计算书", False)
        End If
        Call SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        Call SetDefault(False)
    End Sub

    Sub Write_Jing_Book(strPath As String, strWork As String)
        Dim nFileNum As Integer
        Dim i1 As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim i4 As Integer
        Dim i5 As Integer
        Dim strAppend As String
        Dim StrTmp As String
        nFileNum = FreeFile()
        ' The name is appended to strWork with no separator, so strWork must already end in a path
        ' separator.
        StrTmp = strWork + "CAL_XXXX.DAT"
        FileOpen(nFileNum, StrTmp, OpenMode.Input)
        With frmTestMyControl.MyRechTxt1
            ' Consumes the header and parameter block and sets nMark_GuiFan, the load factors and
            ' gfImp_XiShu. These values are used by the sections below and by the final
            ' safety-factor check.
            Call WriteBasicValue(nFileNum, strPath)
            ' i3 is read here as the layout flag. i1 and i2 are stored now but used only at the
            ' end, to word the tie-rod and strut headings.
            Input(nFileNum, i3)
            Input(nFileNum, i1)
            Input(nFileNum, i2)
            ' With i3 = 1 the longitudinal bar is computed before the transverse bar, and
            ' otherwise the order is reversed. The matching Cal*1 or Cal*2 reader is used because
            ' the file stores the two results in that order.
            If i3 = 1 Then
                Call SetHead_2(False)
                .InsertLineString("一、大横杆的计算", False)
                Call SetDefault(False)
                Call CalBigPole1(nFileNum, strPath)
                Call SetHead_2(False)
                .InsertLineString("二、小横杆的计算", False)
                Call SetDefault(False)
                Call CalSmallPole1(nFileNum, strPath)
            Else
                Call SetHead_2(False)
                .InsertLineString("一、小横杆的计算", False)
                Call SetDefault(False)
                Call CalSmallPole2(nFileNum, strPath)
                Call SetHead_2(False)
                .InsertLineString("二、大横杆的计算", False)
                Call SetDefault(False)
                Call CalBigPole2(nFileNum, strPath)
            End If
            Call SetHead_2(False)
            .InsertLineString("三、扣件抗滑力的计算", False)
            Call SetDefault(False)
            Call WriteKouJian_FF(nFileNum, strPath)
            Call SetHead_2(False)
            .InsertLineString("四、脚手架荷载标准值", False)
            Call SetDefault(False)
            Call WriteLoad(nFileNum, strPath)
            Call SetHead_2(False)
            .InsertLineString("五、立杆的稳定性计算", False)
            Call SetDefault(False)
            '一元加密
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then

            Else
                Call WritePoleStability(nFileNum, strPath)
                Call SetHead_2(False)
                .InsertLineString("六、连墙件的计算", False)
                Call SetDefault(False)
                ' glngSign 41 uses WriteLianWall. Other values use WriteLianWall_tmp and then add
                ' the wall-tie design section from Jsj_LianQ_JSS, which takes only strPath and so
                ' does not read from this file.
                If glngSign = 41 Then
                    Call WriteLianWall(nFileNum, strPath)
                Else
                    Call WriteLianWall_tmp(nFileNum, strPath)

                    '连墙件18规范设计
                    Dim cLqjJss As Jsj_LianQ_JSS = New Jsj_LianQ_JSS
                    If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
                        Call cLqjJss.LqjWriteBookFunction(strPath)
                    End If
                    cLqjJss = Nothing
                End If
                ' i4 is read only after the wall-tie data. A value of 1 adds a joint-beam section
                ' as seven and pushes every later Chinese section number up by one. For example,
                ' the beam-force heading becomes 八 instead of 七.
                Input(nFileNum, i4)
                If i4 = 1 Then
                    Call SetHead_2(False)
                    .InsertLineString("七、联梁的计算", False)
                    Call SetDefault(False)
                    Call WriteBeamLian(nFileNum, strWork, strPath)
                    strAppend = "八"
                Else
                    strAppend = "七"
                End If
                Call SetHead_2(False)
                .InsertLineString(strAppend + "、悬挑梁的受力计算", False)
                Call SetDefault(False)
                ' i3 is reused here as the beam support flag. 0 selects the plain cantilever
                ' writer, and any other value selects the writer for a beam held by rods or
                ' struts, which also controls the tie-rod sections further down.
                Input(nFileNum, i3)
                If i3 = 0 Then
                    Call WriteXuanBiLian(nFileNum, i4, strPath)
                Else
                    Call WriteXuan22Lian(nFileNum, i4, strWork, strPath)
                End If
                If i4 = 1 Then
                    strAppend = "九"
                Else
                    strAppend = "八"
                End If
                ' Only i4 values 0 and 1 get the overall stability check. Any other value writes
                ' the horizontal-tube deflection and coupler section instead, still numbered 八
                ' because the Else branches above are taken.
                If i4 = 0 Or i4 = 1 Then
                    Call SetHead_2(False)
                    .InsertLineString(strAppend + "、悬挑梁的整体稳定性计算", False)
                    Call SetDefault(False)
                    Call WriteTiaoStablity(nFileNum, strPath)
                Else
                    Call SetHead_2(False)
                    .InsertLineString(strAppend + "、悬挑水平钢管的挠度与扣件连接计算", False)
                    Call SetDefault(False)
                    Call WriteNaoDuGang(nFileNum, strPath)
                End If
                If i4 = 1 Then
                    strAppend = "十"
                Else
                    strAppend = "九"
                End If
                ' Sections for tie rods and struts exist only for a supported beam. Their titles
                ' name the rod, the strut or both from i1 and i2. When both are 0, the heading
                ' style is still applied but no title text is written.
                If i3 <> 0 Then
                    Call SetHead_2(False)
                    If i1 = 1 And i2 = 1 Then
                        .InsertLineString(strAppend + "、拉杆与支杆的受力计算", False)
                    ElseIf i1 = 0 And i2 = 1 Then
                        .InsertLineString(strAppend + "、支杆的受力计算", False)
                    ElseIf i1 = 1 And i2 = 0 Then
                        .InsertLineString(strAppend + "、拉杆的受力计算", False)
                    End If
                    Call SetDefault(False)
                    Call WriteGan22Lian(nFileNum, strPath)
                    ' The numbers continue in step with i4. With i4 = 1 the strength section is
                    ' 十一, and otherwise it is 十.
                    If i4 = 1 Then
                        strAppend = "十一"
                    Else
                        strAppend = "十"
                    End If
                    Call SetHead_2(False)
                    If i1 = 1 And i2 = 1 Then
                        .InsertLineString(strAppend + "、拉杆与支杆的强度计算", False)
                    ElseIf i1 = 0 And i2 = 1 Then
                        .InsertLineString(strAppend + "、支杆的强度计算", False)
                    ElseIf i1 = 1 And i2 = 0 Then
                        .InsertLineString(strAppend + "、拉杆的强度计算", False)
                    End If
                    Call SetDefault(False)
                    Call WriteSengGan(nFileNum, strPath)
                    If i4 = 1 Then
                        strAppend = "十二"
                    Else
                        strAppend = "十一"
                    End If
                    Call SetHead_2(False)
                    .InsertLineString(strAppend + "、锚固端与楼板连接的计算", False)
                    Call SetDefault(False)
                    Call WriteSlabMaoA(nFileNum, strPath)
                    ' i5 is read only in the supported-beam branch, right after the anchorage
                    ' data. The value 9 adds one more section for the embedded anchor bars,
                    ' numbered 十三 or 十二 by the same i4 rule.
                    Input(nFileNum, i5)
                    If i5 = 9 Then
                        If i4 = 1 Then
                            strAppend = "十三"
                        Else
                            strAppend = "十二"
                        End If
                        Call SetHead_2(False)
                        .InsertLineString(strAppend + "、预埋锚固钢筋的计算", False)
                        Call SetDefault(False)
                        Call WriteYuMaiMao(i1, i2, nFileNum, strPath)
                    End If
                Else
                    Call SetHead_2(False)
                    .InsertLineString(strAppend + "、锚固段与楼板连接的计算", False)
                    Call SetDefault(False)
                    Call WriteSlabMaoB(nFileNum, strPath)
                End If

                ' The closing check has no number. It is written from the rest of the file through
                ' AppSlabJH, using the importance factor gfImp_XiShu read in WriteBasicValue.
                Call SetHead_2(False)
                .InsertLineString("综合安全系数指标验算", False)
                Call SetDefault(False)
                Dim cAppSlab As New AppSlabJH
                Call cAppSlab.y_WriteBetaTest(nFileNum, strPath, gfImp_XiShu, 0)
            End If
        End With
        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Reads the opening block of the results file and writes the standards list and the parameter
    ''' paragraph. Several locals are reused for unrelated fields, so the printed meaning follows
    ''' the order of the Input statements, not the variable names.
    ''' </summary>
    Private Sub WriteBasicValue(nFileNum As Integer, strPath As String)
        Dim StrTmp As String
        Dim gfGangG1_strength As Single
        Dim nRadica As Integer
        Dim fJiaoH As Single
        Dim fStandUp_Double As Single
        Dim fStandDown_Single As Single
        Dim fInPole_distance As Single
        Dim nPole_Style As Integer
        Dim fLiveLoad As Single
        Dim nLoad_Style As Integer
        Dim nJiaoBan As Integer
        Dim ngJiaoBan As Single
        Dim nMark_JiaoB As Integer
        Dim ngLanG As Single
        Dim ngSafeN As Single
        Dim gfbilut As Single
        Dim gfLeft_Wall As Single
        Dim gfBear_W_Stress As Single
        Dim gfXuanBan_Far As Single
        Dim nPull_Sty As Integer
        Dim nMid_Stenc_Len As Integer
        Dim nLoadKou As Integer
        Dim fWireK As Single
        Dim fWireK1 As Single
        Dim fWireK2 As Single

        Dim ngg_BanShu As Integer
        Dim nUnderRoofBelt As Integer
        Dim ngzhibangang As Integer
        Dim nMark_LaShen As Integer
        Dim nMark_Zhib As Integer

        StrTmp = ""
        ' The first field is a string that is read only so the file position moves past it, and it
        ' is not printed.
        Input(nFileNum, StrTmp)
        Input(nFileNum, nMark_GuiFan)
        Input(nFileNum, gfImp_XiShu)
        Input(nFileNum, fSteelT_Strength)
        ' Code sets 2 and 3 use dead and live load factors of 1.3 and 1.5, and every other value
        ' uses 1.2 and 1.4. These shared factors are used by the calculation sections that come
        ' later.
        If nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else
            gfDeadL_XiShu = 1.2
            gfLiveL_XiShu = 1.4
        End If
        With frmTestMyControl.MyRechTxt1
            Call SetHead_2(False)
            .InsertLineString("依据规范:", False)
            Call SetDefault(False)
            ' Each code set prints its own list of governing standards, and unknown values fall
            ' through to the same list as 9.
            If nMark_GuiFan = 0 Then
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            ElseIf nMark_GuiFan = 1 Then
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            ElseIf nMark_GuiFan = 2 Then
                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
                Call WriteZWL(yGuifan("GB55023", False), True, False)
                Call WriteZWL(yGuifan("GB55006", False), True, False)
                Call WriteZWL(yGuifan("GB55005", False), True, False)
            ElseIf nMark_GuiFan = 3 Then
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术标准》T/CECS699-2020", False)
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            ElseIf nMark_GuiFan = 9 Then
                .InsertLineString("上海工程建设标准《悬挑式脚手架安全技术规程》DG/TJ08-2002-2006", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            Else
                .InsertLineString("上海工程建设标准《悬挑式脚手架安全技术规程》DG/TJ08-2002-2006", False)
                .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            End If
            ' Code set 2 has already added this standard through yGuifan above, so this line adds
            ' it only for the other code sets.
            If nMark_GuiFan <> 2 Then Call WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)

            Call SetHead_2(False)
            .InsertLineString("计算参数:", False)
            Call SetDefault(False)
            ' Here the value is the strength reduction factor. The same variable is later
            ' overwritten with the transverse spacing.
            Input(nFileNum, gfGangG1_strength)
            .InsertString("钢管强度为205.0 N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("，钢管强度折减系数取" + Format(gfGangG1_strength, "###0.00") + "。", False)
            .InsertLineString("", False)
            '2
            Input(nFileNum, nRadica)
            ' 0 means a single-row scaffold, and any other value means a double-row scaffold. The
            ' same flag later decides whether the distance to the structure or the transverse
            ' spacing is printed.
            If nRadica = 0 Then
                .InsertString("单排脚手架，", False)
            Else
                .InsertString("双排脚手架，", False)
            End If
            '3
            Input(nFileNum, fJiaoH)
            .InsertString("搭设高度" + Format(fJiaoH, "###0.0") + "米，", False)
            '4
            Input(nFileNum, fStandUp_Double)
            '5
            Input(nFileNum, fStandDown_Single)
            ' The double-tube height is compared with the erection height. Below 0.5 m only single
            ' tubes are reported, and above height − 0.5 m only double tubes. For example, with a
            ' height of 20.0, a value of 8.0 prints "8.0米以下双管, 8.0米以上单管", while 19.8 counts as
            ' double throughout.
            If fStandUp_Double < 0.5 Then
                .InsertString("立杆采用单立管。", False)
            ElseIf fStandUp_Double > fJiaoH - 0.5 Then
                .InsertString("立杆采用双立管。", False)
            Else
                .InsertString(Format(fStandUp_Double, "###0.0") + "米以下采用双管立杆，", False)
                .InsertString(Format(fStandUp_Double, "###0.0") + "米以上采用单管立杆。", False)
            End If
            .InsertLineString("", False)
            '6
            Input(nFileNum, fStandUp_Double)
            .InsertString("立杆的纵距" + Format(fStandUp_Double, "###0.00") + "米，", False)
            '7
            Input(nFileNum, gfGangG1_strength)
            Input(nFileNum, fInPole_distance)
            If nRadica = 0 Then
                .InsertString("立杆距离结构" + Format(gfGangG1_strength, "###0.00") + "米，", False)
            Else
                .InsertString("立杆的横距" + Format(gfGangG1_strength, "###0.00") + "米，", False)
                .InsertString("内排架距离结构" + Format(fInPole_distance, "###0.00") + "米，", False)
            End If
            '8
            Input(nFileNum, fStandUp_Double)
            .InsertString("立杆的步距" + Format(fStandUp_Double, "###0.00") + "米。", False)
            .InsertLineString("", False)
            '9
            Call Input(nFileNum, nPole_Style)
            .InsertString("采用的钢管类型为", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            ' Indexes 0–19 each print one tube size, and any other index prints no size but keeps
            ' the following comma text.
            If nPole_Style = 0 Then
                .InsertString("48×3.5，", False)
            ElseIf nPole_Style = 1 Then
                .InsertString("48×3.25，", False)
            ElseIf nPole_Style = 2 Then
                .InsertString("48×3.2，", False)
            ElseIf nPole_Style = 3 Then
                .InsertString("48×3.0，", False)
            ElseIf nPole_Style = 4 Then
                .InsertString("51×3.0，", False)
            ElseIf nPole_Style = 5 Then
                .InsertString("48×2.9，", False)
            ElseIf nPole_Style = 6 Then
                .InsertString("48×2.8，", False)
            ElseIf nPole_Style = 7 Then
                .InsertString("48.3×3.6，", False)
            ElseIf nPole_Style = 8 Then
                .InsertString("48×2.7，", False)
            ElseIf nPole_Style = 9 Then
                .InsertString("48×2.6，", False)
            ElseIf nPole_Style = 10 Then
                .InsertString("48×2.5，", False)
            ElseIf nPole_Style = 11 Then
                .InsertString("48.3×3.5，", False)
            ElseIf nPole_Style = 12 Then
                .InsertString("48.3×3.25，", False)
            ElseIf nPole_Style = 13 Then
                .InsertString("48.3×3.2，", False)
            ElseIf nPole_Style = 14 Then
                .InsertString("48.3×3.0，", False)
            ElseIf nPole_Style = 15 Then
                .InsertString("48.3×2.9，", False)
            ElseIf nPole_Style = 16 Then
                .InsertString("48.3×2.8，", False)
            ElseIf nPole_Style = 17 Then
                .InsertString("48.3×2.7，", False)
            ElseIf nPole_Style = 18 Then
                .InsertString("48.3×2.6，", False)
            ElseIf nPole_Style = 19 Then
                .InsertString("48.3×2.5，", False)
            End If
            .InsertLineString("", False)
            '10
            Call Input(nFileNum, ngg_BanShu)
            '11
            Input(nFileNum, fLiveLoad)
            ' Three values are read into fLiveLoad in a row, and only the last one is printed as
            ' the construction live load.
            Input(nFileNum, fLiveLoad)
            '12
            Input(nFileNum, fLiveLoad)
            Input(nFileNum, nLoad_Style)
            .InsertString("施工活荷载为" + Format(fLiveLoad, "###0.0") + "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("，同时考虑" + Format(nLoad_Style, "#") + "层施工。", False)
            .InsertLineString("", False)
            '13
            Input(nFileNum, nJiaoBan)
            Input(nFileNum, ngJiaoBan)
            ' The count of boarded layers is formatted with "#", which prints a whole number.
            Input(nFileNum, nMark_JiaoB)
            If nJiaoBan = 0 Then
                .InsertString("脚手板采用冲压钢板，", False)
            ElseIf nJiaoBan = 1 Then
                .InsertString("脚手板采用竹串片，", False)
            ElseIf nJiaoBan = 2 Then
                .InsertString("脚手板采用木板，", False)
            Else
                .InsertString("脚手板采用竹笆片，", False)
            End If
            '14
            .InsertString("荷载为" + Format(ngJiaoBan, "###0.00") + "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("，按照铺设" + Format(nMark_JiaoB, "#") + "层计算。", False)
            .InsertLineString("", False)
            '15
            Call Input(nFileNum, nJiaoBan)
            Call Input(nFileNum, ngLanG)
            Call Input(nFileNum, ngSafeN)
            If nJiaoBan = 0 Then
                .InsertString("栏杆采用冲压钢板，", False)
            ElseIf nJiaoBan = 1 Then
                .InsertString("栏杆采用竹串片，", False)
            ElseIf nJiaoBan = 2 Then
                .InsertString("栏杆采用木板，", False)
            Else
                .InsertString("栏杆采用竹笆片，", False)
            End If
            .InsertString("荷载为" + Format(ngLanG, "###0.00") + "kN/m", False)
            .InsertString("，安全网荷载取" + Format(ngSafeN, "###0.0000") + "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            '16
            Input(nFileNum, IndexLian)
            Input(nFileNum, NumBigPole)
            If IndexLian = 0 Then
                If NumBigPole = 0 Then
                    .InsertString("脚手板下小横杆在大横杆上面，且小横杆全部在主结点。", False)
                ElseIf NumBigPole = 1 Then
                    .InsertString("脚手板下小横杆在大横杆上面，且主结点间增加一根小横杆。", False)
                ElseIf NumBigPole = 2 Then
                    .InsertString("脚手板下小横杆在大横杆上面，且主结点间增加两根小横杆。", False)
                Else
                    .InsertString("脚手板下小横杆在大横杆上面，且主结点间增加三根小横杆。", False)
                End If
            Else
                If NumBigPole = 0 Then
                    .InsertString("脚手板下大横杆在小横杆上面，且大横杆全部在主结点。", False)
                ElseIf NumBigPole = 1 Then
                    .InsertString("脚手板下大横杆在小横杆上面，且主结点间增加一根大横杆。", False)
                ElseIf NumBigPole = 2 Then
                    .InsertString("脚手板下大横杆在小横杆上面，且主结点间增加两根大横杆。", False)
                Else
                    .InsertString("脚手板下大横杆在小横杆上面，且主结点间增加三根大横杆。", False)
                End If
            End If
            .InsertLineString("", False)
            '17
            Input(nFileNum, gfbilut)
            Input(nFileNum, gfLeft_Wall)
            Input(nFileNum, gfBear_W_Stress)
            .InsertString("基本风压" + Format(gfbilut, "###0.00") + "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("，高度变化系数" + Format(gfLeft_Wall, "###0.0000"), False)
            .InsertString("，体型系数" + Format(gfBear_W_Stress, "###0.0000") + "。", False)
            .InsertLineString("", False)
            '18
            Call Input(nFileNum, nLoadKou)
            ' The unloading-rope block is variable-length. Only types 2 and 3 read six more
            ' fields, and type 1 or any other value reads none, so the position of every later
            ' field depends on this flag.
            If nLoadKou = 1 Then
                .InsertLineString("卸荷吊点按照构造要求考虑，不进行受力计算！", False)
            ElseIf nLoadKou = 2 Or nLoadKou = 3 Then
                Input(nFileNum, nPull_Sty)
                Input(nFileNum, nMid_Stenc_Len)
                .InsertString("卸荷钢丝绳采取", False)
                .InsertString(Format(nPull_Sty, "###0") + "段卸荷，吊点卸荷水平距离", False)
                .InsertString(Format(nMid_Stenc_Len, "###0") + "倍立杆间距。", False)
                .InsertLineString("", False)
                Input(nFileNum, fWireK)
                Input(nFileNum, fWireK1)
                Input(nFileNum, fWireK2)
                Input(nFileNum, gfXuanBan_Far)
                .InsertString("卸荷钢丝绳的换算系数为", False)
                .InsertString(Format(fWireK, "###0.00") + "，安全系数K=", False)
                .InsertString(Format(fWireK1, "###0.0") + "，上吊点与下吊点距离", False)
                .InsertString(Format(fWireK2, "###0.0") + "m, 初始卸荷点位置距立杆底部的高度为", False)
                .InsertString(Format(gfXuanBan_Far, "###0.0") + "m.", False)
                .InsertLineString("", False)
            End If
            '19
            Input(nFileNum, StrTmp)
            .InsertString("悬挑水平钢梁采用" + StrTmp + "，", False)
            '20
            Input(nFileNum, gfLeft_Wall)
            ' The outer cantilever length is printed first. The next assignment from getdata is
            ' replaced straight away by the value read from the file.
            .InsertLineString("建筑物外悬挑段长度" + Format(gfLeft_Wall, "###0.00") + "米，", False)
            gfLeft_Wall = Val(getdata(FindValue("悬挑式水平支撑梁锚固实际长度", "")))
            '21
            Input(nFileNum, gfLeft_Wall) '借用该变量
            .InsertString("支承点到锚固中心点距离为" + Format(gfLeft_Wall, "###0.00") + "米。", False)
            .InsertLineString("", False)
            '22
            Input(nFileNum, nUnderRoofBelt)
            ' Only when a joint beam is present are its section name and one more value read.
            If nUnderRoofBelt = 1 Then
                Input(nFileNum, StrTmp)
                .InsertString("悬挑水平钢梁上面的联梁采用" + StrTmp + "，", False)
                Input(nFileNum, ngzhibangang)
                .InsertLineString("", False)
            End If
            '23
            Input(nFileNum, nMark_LaShen)
            Input(nFileNum, nMark_Zhib)
            Input(nFileNum, gfLeft_Wall)
            Input(nFileNum, StrTmp)
            ' The rod and strut flags pick one of four descriptions. In all four the outermost
            ' support distance and the member string are still read, so the file layout stays the
            ' same.
            If nMark_LaShen = 0 And nMark_Zhib = 0 Then
                .InsertString("悬挑水平钢梁采用悬臂式结构，没有钢丝绳或支杆与建筑物拉结。", False)
                .InsertLineString("", False)
            ElseIf nMark_LaShen = 0 And nMark_Zhib <> 0 Then
                .InsertString("悬挑水平钢梁采用支杆与建筑物拉结，", False)
                .InsertString("最外面支点距离建筑物" + Format(gfLeft_Wall, "##0.00") + "m，", False)
                .InsertString("支杆采用" + StrTmp + "。", False)
                .InsertLineString("", False)
            ElseIf nMark_LaShen <> 0 And nMark_Zhib = 0 Then
                .InsertString("悬挑水平钢梁采用拉杆与建筑物拉结，", False)
                .InsertString("最外面支点距离建筑物" + Format(gfLeft_Wall, "##0.00") + "m。", False)
                .InsertString(StrTmp + "。", False)
                .InsertLineString("", False)
            Else
                .InsertString("悬挑水平钢梁上面采用拉杆、下面采用支杆与建筑物拉结。", False)
                .InsertLineString("", False)
                .InsertString("最外面支点距离建筑物" + Format(gfLeft_Wall, "##0.00") + "m，", False)
                .InsertString("支杆采用" + StrTmp + "。", False)
                .InsertLineString("", False)
            End If
            ' The tube section formulas end the parameter block, and the next field in the file
            ' belongs to the section writers.
            Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With
    End Sub
End Class
