' Builds the calculation report for a disc-lock cantilevered scaffold by reading a sequential
' results file and writing headed, numbered sections into the rich-text control on
' frmTestMyControl. WriteJiSuanShu writes the title and then calls Write_Jing_Book.
' Write_Jing_Book opens the DAT file in the working folder and passes its file number to each
' section writer in a fixed order, so each writer must read exactly the values stored at its
' position. WriteBasicValue reads the first block and assigns nMark_GuiFan, gfImp_XiShu and the
' dead- and live-load factors. Flags read partway through the file decide which later sections
' appear, and the running counter renumbers the headings to match.
Partial Public Class Jsj_PanKou_XuanT2021
    Inherits ClsBK
    Dim NGk As Double  '立杆所受活荷载引起的轴力标准值(kN)
    Dim NQk As Double '总的恒荷载标准值(kN)
    Dim PowerBmp As InsertBmp = New InsertBmp
    Dim IndexLian As Integer '联梁个数
    Dim NumBigPole As Integer '大横杆的根数
    Dim ff1_strength As Single '偏压构件抗压强度设计值 f (考虑长细比)
    Dim ff2_strength As Single '偏压构件抗压强度设计值 f (考虑长细比 + 风荷载)

    ''' <summary>
    ''' Inserts iSpace single spaces at the control's current insertion point; zero or a negative
    ''' count inserts nothing.
    ''' </summary>
    Private Sub WriteSpace(iSpace As Integer)
        If iSpace <= 0 Then Exit Sub
        Dim i As Integer
        For i = 1 To iSpace
            frmTestMyControl.MyRechTxt1.InsertString(" ")
        Next
    End Sub

    '写计算书
    Public Sub WriteJiSuanShu(strPath As String, strWork As String)
        ' The title goes first because every writer appends to the same control at its current
        ' position.
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        ' gblnOpt is not set in this class; the closing "meets requirements" sentence is added
        ' only when it is True.
        If gblnOpt = True Then
            WriteW("悬挑脚手架计算满足要求！", True, True, True)
        End If
        ' Drops this instance's reference to the image helper once the whole report has been
        ' written.
        PowerBmp = Nothing
    End Sub
    '写计算书的标题
    Private Sub JSS_Title()
        WriteT1("盘扣式型钢悬挑脚手架计算书", False)
        ' The trial-version title line is written in green, and SetDefault then restores normal
        ' formatting so the body text is not green.
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True)
        SetDefault()
    End Sub

    '写计算书的文字部分，包括了公式和对公式地解释
    Public Sub Write_Jing_Book(strPath As String, strWork As String)
        ' Each heading is built by passing i_Num to Change2Num and then increments it, so the
        ' numbering stays consecutive when optional sections are skipped.
        Dim i_Num As Integer = 1 '序号变量，用来自动提示序号，每次加1

        Dim nFileNum As Integer
        Dim iTmpPole As Integer, iTmpPole_Qiang As Integer
        Dim txt1 As String
        Dim JHA As AppSlabJH
        Dim myL_JSS As Jsj_LianQ_JSS
        Dim iMaoMark As Integer
        Dim iXuanMark As Integer
        Dim iSortIndex As Integer

        Dim strDatName As String
        ' strWork is joined to the file name with no separator added, so it must already end with
        ' one for the file to be found inside that folder.
        strDatName = strWork & "CAL_XXXX.DAT"
        nFileNum = FreeFile()
        ' The file is read sequentially; every Input here and in the called writers advances one
        ' shared read position, so the order of calls must match the order in which the file was
        ' written.
        FileOpen(nFileNum, strDatName, OpenMode.Input)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString(Change2Num(i_Num) + "、参数信息和规范依据")
            i_Num = i_Num + 1
            '一、参数信息
            WriteBasicValue(nFileNum, strPath)

            ' These two flags select the rod and strut heading wording later: 1/1 means rod and
            ' strut, 0/1 strut only, and 1/0 rod only. Both values are also passed to
            ' WriteYuMaiMao.
            Input(nFileNum, iTmpPole)
            Input(nFileNum, iTmpPole_Qiang)
            '二、横向水平杆的计算
            SetHead_2()
            .InsertLineString(Change2Num(i_Num) + "、横向水平杆的计算")
            i_Num = i_Num + 1
            SetDefault()
            CalSmallPole2(nFileNum, strPath)

            '三、纵向水平杆的计算
            SetHead_2()
            .InsertLineString(Change2Num(i_Num) + "、纵向水平杆的计算")
            i_Num = i_Num + 1
            SetDefault()
            CalBigPole2(nFileNum, strPath)

            '四、盘扣节点连接盘抗剪承载力的计算
            SetHead_2()
            .InsertLineString(Change2Num(i_Num) + "、盘扣节点连接盘抗剪承载力的计算")
            i_Num = i_Num + 1
            SetDefault()
            WriteKouJian_FF(nFileNum, strPath)

            '五、荷载标准值
            SetHead_2()
            .InsertLineString(Change2Num(i_Num) + "、脚手架荷载标准值")
            i_Num = i_Num + 1
            SetDefault()
            WriteLoad(nFileNum, strPath)

            '六、立杆的稳定性计算
            SetHead_2()
            .InsertLineString(Change2Num(i_Num) + "、立杆的稳定性计算")
            i_Num = i_Num + 1
            SetDefault()
            ' When the account check returns True, the report stops after the load section, and
            ' the file is closed here because the closing FileClose at the end is skipped.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = True Then '软件在试算中不出计算书
                FileClose(nFileNum)
                Exit Sub
            End If
            WritePoleStability(nFileNum, strPath)

            '七、连墙件的计算
            SetHead_2()
            .InsertLineString(Change2Num(i_Num) + "、连墙件的计算")
            i_Num = i_Num + 1
            SetDefault()
            WriteLianWall_tmp(nFileNum, strPath)
            '连墙件计算书
            myL_JSS = New Jsj_LianQ_JSS()
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = False Then  '第165期 因某单位不允许打印该内容所以屏蔽
                myL_JSS.LqjWriteBookFunction(strPath)
            End If
            myL_JSS = Nothing

            '八、联梁的计算
            Input(nFileNum, iMaoMark)

            '九、悬挑水平钢梁的受力计算
            If iMaoMark = 1 Then
                ' A joist-beam flag of 1 adds the joist section. Its writer reads its own values
                ' from the file before the cantilever flag that follows.
                SetHead_2()
                .InsertLineString(Change2Num(i_Num) + "、联梁的计算")
                i_Num = i_Num + 1
                SetDefault()
                WriteBeamLian(nFileNum, strWork, strPath)
                txt1 = "八"
            Else
                txt1 = "七"
            End If

            SetHead_2()
            .InsertLineString(Change2Num(i_Num) + "、悬挑梁的受力计算")
            i_Num = i_Num + 1
            SetDefault()

            ' iXuanMark 0 selects the plain cantilever writer, and any other value selects the
            ' tie/strut writer. The same flag later decides which anchorage sections are written.
            Input(nFileNum, iXuanMark)
            If iXuanMark = 0 Then
                WriteXuanBiLian(nFileNum, iMaoMark, strPath)
            Else
                WriteXuan22Lian(nFileNum, iMaoMark, strWork, strPath)
            End If


            '十、悬挑水平钢梁的整体稳定性计算
            If iMaoMark = 1 Then
                txt1 = "九"
            Else
                txt1 = "八"
            End If
            ' Overall beam stability is written only for joist flags 0 or 1; any other value
            ' writes the tube deflection and coupler section instead.
            If iMaoMark = 0 Or iMaoMark = 1 Then
                SetHead_2()
                .InsertLineString(Change2Num(i_Num) + "、悬挑梁的整体稳定性计算")
                i_Num = i_Num + 1
                SetDefault()
                WriteTiaoStablity(nFileNum, strPath)
            Else
                SetHead_2()
                .InsertLineString(Change2Num(i_Num) + "、悬挑水平钢管的挠度与扣件连接计算")
                i_Num = i_Num + 1
                SetDefault()
                WriteNaoDuGang(nFileNum, strPath)
            End If


            '十一、拉杆与支杆的受力计算
            If iMaoMark = 1 Then
                txt1 = "十"
            Else
                txt1 = "九"
            End If
            ' With a nonzero iXuanMark, the rod/strut force, strength, anchorage A and possibly
            ' embedded-anchor sections are written. With 0, only anchorage B is written. Each path
            ' reads a different amount of the file.
            If iXuanMark <> 0 Then
                SetHead_2()
                If iTmpPole = 1 And iTmpPole_Qiang = 1 Then
                    .InsertLineString(Change2Num(i_Num) + "、拉杆与支杆的受力计算")
                    i_Num = i_Num + 1
                Else
                    If iTmpPole = 0 And iTmpPole_Qiang = 1 Then
                        .InsertLineString(Change2Num(i_Num) + "、支杆的受力计算")
                        i_Num = i_Num + 1
                    ElseIf iTmpPole = 1 And iTmpPole_Qiang = 0 Then
                        .InsertLineString(Change2Num(i_Num) + "、拉杆的受力计算")
                        i_Num = i_Num + 1
                    End If
                End If
                SetDefault()
                WriteGan22Lian(nFileNum, strPath)

                '十二、拉杆与支杆的强度计算
                If iMaoMark = 1 Then
                    txt1 = "十一"
                Else
                    txt1 = "十"
                End If
                SetHead_2()
                If iTmpPole = 1 And iTmpPole_Qiang = 1 Then
                    .InsertLineString(Change2Num(i_Num) + "、拉杆与支杆的强度计算")
                    i_Num = i_Num + 1
                Else
                    If iTmpPole = 0 And iTmpPole_Qiang = 1 Then
                        .InsertLineString(Change2Num(i_Num) + "、支杆的强度计算")
                        i_Num = i_Num + 1
                    ElseIf iTmpPole = 1 And iTmpPole_Qiang = 0 Then
                        .InsertLineString(Change2Num(i_Num) + "、拉杆的强度计算")
                        i_Num = i_Num + 1
                    End If
                End If
                SetDefault()
                WriteSengGan(nFileNum, strPath)

                '十三、锚固端与楼板连接的计算
                If iMaoMark = 1 Then
                    txt1 = "十二"
                Else
                    txt1 = "十一"
                End If
                SetHead_2()
                .InsertLineString(Change2Num(i_Num) + "、锚固端与楼板连接的计算")
                i_Num = i_Num + 1
                SetDefault()
                WriteSlabMaoA(nFileNum, strPath)

                ' iSortIndex is read only on this path, and a value of 9 adds the embedded anchor
                ' bar section.
                Input(nFileNum, iSortIndex)
                If iSortIndex = 9 Then
                    If iMaoMark = 1 Then
                        txt1 = "十三"
                    Else
                        txt1 = "十二"
                    End If
                    SetHead_2()
                    .InsertLineString(Change2Num(i_Num) + "、预埋锚固钢筋的计算")
                    i_Num = i_Num + 1
                    SetDefault()
                    WriteYuMaiMao(iTmpPole, iTmpPole_Qiang, nFileNum, strPath)
                End If
            Else
                '锚固段与楼板连接的计算
                SetHead_2()
                .InsertLineString(Change2Num(i_Num) + "、锚固段与楼板连接的计算")
                i_Num = i_Num + 1
                SetDefault()
                WriteSlabMaoB(nFileNum, strPath)
            End If

            SetHead_2()
            .InsertLineString(Change2Num(i_Num) + "、综合安全系数指标验算")
            i_Num = i_Num + 1
            SetDefault()
            ' The combined safety-factor check is always the last section. It reads the remaining
            ' values using the importance factor loaded in WriteBasicValue.
            JHA = New AppSlabJH
            JHA.y_WriteBetaTest(nFileNum, strPath, gfImp_XiShu, 0)

        End With
        ' Closes the file on the normal path after all sections have been written.
        FileClose(nFileNum)
    End Sub

    '写计算书的基本参数
    Private Sub WriteBasicValue(nFileNum As Integer, strPath As String)
        ' Reads the parameter block in file order and prints it. Several locals are reused for
        ' unrelated values, so each one is printed before the next Input overwrites it.
        Dim fTmp As Single
        Dim fHua As Single
        Dim fDown_Junshu As Single
        Dim fJiaZai As Single, fJiaZai_Z As Single, fChangdu As Single
        Dim fMaoGuD As Single, fJiR As Single
        Dim nLiSu As Integer
        Dim nTmpKuan As Integer
        Dim nCeng As Integer
        Dim nLian As Integer
        Dim iTmp As Integer, iUp As Integer
        Dim strTmp As String = ""

        '一、参数信息
        Input(nFileNum, strTmp)
        ' nMark_GuiFan selects the code set, followed by the importance factor and the strength
        ' values for the upright and horizontal tubes.
        Input(nFileNum, nMark_GuiFan)
        Input(nFileNum, gfImp_XiShu)
        Input(nFileNum, fSteelT_Str300)
        Input(nFileNum, fSteelT_Strength)
        ' Codes 2 and 3 use load factors of 1.3 for dead load and 1.5 for live load; any other
        ' code uses 1.2 and 1.4. For example, code 0 gives 1.2/1.4.
        If nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else
            gfDeadL_XiShu = 1.2
            gfLiveL_XiShu = 1.4
        End If

        With frmTestMyControl.MyRechTxt1

            SetHead_2()

            .InsertLineString("依据规范:")
            SetDefault()
            ' Code 0 lists the unified standard plus JGJ231-2010. Code 2 lists yGuifan entries
            ' plus the 2021 disc-lock standard. Any other code lists only JGJ231-2010.
            If nMark_GuiFan = 0 Then
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016")
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010")
            ElseIf nMark_GuiFan = 2 Then
                WriteZWL(yGuifan("GB55023"), True)
                WriteZWL(yGuifan("GB55006"), True)
                WriteZWL(yGuifan("GB55005"), True)
                .InsertLineString("《建筑施工承插型盘扣式钢管脚手架安全技术标准》JGJ/T231-2021")
                .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018")
                .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016")

            Else
                .InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010")
            End If
            ' Code 2 is excluded here because GB55023 is already written for it through yGuifan
            ' above.
            If nMark_GuiFan <> 2 Then WriteZWL("《施工脚手架通用规范》GB55023-2022", True)
            .InsertLineString("《承插型盘扣式钢管支架构件》JG/T 503-2016")
            .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008")
            .InsertLineString("《建筑结构荷载规范》GB50009-2012")
            .InsertLineString("《钢结构设计标准》GB50017-2017")
            .InsertLineString("《混凝土结构设计规范》GB50010-2010")
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011")
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011")

            SetHead_2()
            .InsertLineString("计算参数:")
            SetDefault()
            '立杆与水平杆的钢管参数
            WriteZW_U_D("立杆钢管选择：" & "φ" + Data.getdata(Data.FindValue("盘扣式立杆钢管直径", "")) + "×" + Data.getdata(Data.FindValue("盘扣式立杆钢管壁厚", "")) + "mm,", False)
            WriteZWL_U_D("立杆钢管材质选用" + Data.getdata(Data.FindValue("盘扣式立杆钢管材质数值", "")) + "，")
            WriteZW_U_D("水平杆钢管选择：" & "φ" + Data.getdata(Data.FindValue("盘扣式水平杆钢管直径", "")) + "×" + Data.getdata(Data.FindValue("盘扣式水平杆钢管壁厚", "")) + "mm,", False)
            WriteZWL_U_D("水平杆钢管材质选用" + Data.getdata(Data.FindValue("盘扣式水平杆钢管材质数值", "")) + "。")
            '2012.2.13  立杆计算中用了水平杆的力学参数
            Input(nFileNum, fTmp)

            WriteZWL_U_D("Q355钢管强度为300N/mm#2#，Q235钢管强度为205.0 N/mm#2#；")
            ' Codes 2 and up also print the structural importance factor and the capacity
            ' adjustment factor from the Data store.
            If nMark_GuiFan >= 2 Then
                WriteZWL_U_D("结构重要性系数取" + Data.getdata(Data.FindValue("悬挑式结构重要性系数", "")) + "；")
                WriteZWL_U_D("承载力设计值调整系数取" + Data.getdata(Data.FindValue("盘扣式承载力设计值调整系数", "")) + "；")

            End If
            WriteZWL_U_D("考虑脚手架重复使用和折旧情况：")
            ' These strengths are the file values read at the top of this method, printed with one
            ' decimal place.
            WriteZW_U_D("立杆钢管强度设计值取" & Format(fSteelT_Str300, "###0.0") & "N/mm#2#，", False)
            WriteZWL_U_D("水平钢管强度设计值取" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#。")

            ' fHua holds the erection height here and is reused later for the basic wind pressure.
            Input(nFileNum, fHua)
            .InsertString("双排脚手架,搭设高度" + Format(fHua, "###0.0") + "米，")
            .InsertLineString("")

            ' The order in the file is longitudinal spacing, transverse spacing, distance to the
            ' structure, then step. fChangdu is printed before it is overwritten by the step
            ' value.
            Input(nFileNum, fChangdu)
            .InsertString("立杆的纵距" + Format(fChangdu, "###0.00") + "米，")
            Input(nFileNum, fJiR)
            Input(nFileNum, fMaoGuD)
            .InsertString("立杆的横距" + Format(fJiR, "###0.00") + "米，")
            .InsertString("内排架距离结构" + Format(fMaoGuD, "###0.00") + "米，")
            Input(nFileNum, fChangdu)
            .InsertString("立杆的步距" + Format(fChangdu, "###0.00") + "米。")
            .InsertLineString("")
            ' nLiSu is read but not printed; the read keeps the later values aligned.
            Input(nFileNum, nLiSu)

            ' Three values are read into fJiaZai and only the third is printed as the construction
            ' live load.
            Input(nFileNum, fJiaZai)
            Input(nFileNum, fJiaZai)
            Input(nFileNum, fJiaZai)
            ' nTmpKuan first holds the number of working layers printed below.
            Input(nFileNum, nTmpKuan)
            .InsertString("施工活荷载为" + Format(fJiaZai, "###0.0") + "kN/m")
            WriteUpNote("2")
            .InsertString("，同时考虑" & Format(nTmpKuan, "#") & "层施工。")
            .InsertLineString("")
            '脚手板的荷载值
            Input(nFileNum, nTmpKuan)  '脚手板的种类
            Input(nFileNum, fJiaZai_Z)
            Input(nFileNum, nCeng)
            ' Board type mapping: 0 is stamped steel, 1 bamboo string board, 2 timber, and any
            ' other value bamboo fence board.
            If nTmpKuan = 0 Then
                .InsertString("脚手板采用冲压钢板，")
            ElseIf nTmpKuan = 1 Then
                .InsertString("脚手板采用竹串片，")
            ElseIf nTmpKuan = 2 Then
                .InsertString("脚手板采用木板，")
            Else
                .InsertString("脚手板采用竹笆片，")
            End If
            .InsertString("荷载为" + Format(fJiaZai_Z, "###0.00") + "kN/m")
            WriteUpNote("2")
            .InsertString("，按照铺设" & Format(nCeng, "#") & "层计算。")
            .InsertLineString("")

            '栏杆的类型和栏杆的荷载值
            Input(nFileNum, nTmpKuan)
            ' nTmpKuan has just been reloaded with the railing type, which uses the same mapping
            ' as the boards, and is followed by the railing load and the safety-net load.
            Input(nFileNum, fJiaZai_Z)
            Input(nFileNum, fJiaZai)

            If nTmpKuan = 0 Then
                .InsertString("栏杆采用冲压钢板，")
            ElseIf nTmpKuan = 1 Then
                .InsertString("栏杆采用竹串片，")
            ElseIf nTmpKuan = 2 Then
                .InsertString("栏杆采用木板，")
            Else
                .InsertString("栏杆采用竹笆片，")
            End If
            .InsertString("荷载为" + Format(fJiaZai_Z, "###0.00") + "kN/m")
            .InsertString("，安全网荷载取" + Format(fJiaZai, "###0.0000") + "kN/m")
            WriteUpNote("2")
            .InsertString("。")
            .InsertLineString("")

            '风荷载
            Input(nFileNum, fHua)
            ' This block holds basic wind pressure (reused in fHua), height variation coefficient
            ' and shape coefficient, printed with four decimal places.
            Input(nFileNum, fDown_Junshu)
            Input(nFileNum, fJiaZai)
            .InsertString("基本风压" + Format(fHua, "###0.00") + "kN/m")
            WriteUpNote("2")
            .InsertString("，高度变化系数" + Format(fDown_Junshu, "###0.0000"))
            .InsertString("，体型系数" + Format(fJiaZai, "###0.0000") + "。")
            .InsertLineString("")

            ' The beam section name is read as text and printed as given.
            Input(nFileNum, strTmp)
            .InsertString("悬挑水平钢梁采用" & strTmp & "，")
            Input(nFileNum, fChangdu)
            .InsertLineString("建筑物外悬挑段长度" + Format(fChangdu, "###0.00") + "米，")
            fMaoGuD = Val(Data.getdata(Data.FindValue("悬挑式水平支撑梁锚固实际长度", "")))
            Input(nFileNum, fMaoGuD)

            ' 第131期 改为 支承点
            .InsertString("支承点到锚固中心点距离为" + Format(fMaoGuD, "###0.00") + "米。")

            .InsertLineString("")
            '有没有联梁

            Input(nFileNum, iTmp)
            ' The joist name and nLian exist in the file only when this flag is 1, so the file
            ' layout depends on it.
            If iTmp = 1 Then
                Input(nFileNum, strTmp)
                .InsertString("悬挑水平钢梁上面的联梁采用" & strTmp & "，")
                Input(nFileNum, nLian)
                .InsertLineString("")
            End If

            ' The rod flag, strut flag, outer support distance and a description string are always
            ' read, whichever of the four layouts is printed.
            Input(nFileNum, iTmp)  '有拉杆
            Input(nFileNum, iUp)  '无拉杆但有支杆
            Input(nFileNum, fMaoGuD)
            Input(nFileNum, strTmp)
            ' Both flags 0 gives a pure cantilever, so the distance and string are read but not
            ' printed. Strut only prints the distance and the string as the strut type. Rod only
            ' prints the string as its own sentence. Both flags set prints the distance and the
            ' strut type.
            If iTmp = 0 And iUp = 0 Then
                .InsertString("悬挑水平钢梁采用悬臂式结构，没有钢丝绳或支杆与建筑物拉结。")
                .InsertLineString("")
            ElseIf iTmp = 0 And iUp <> 0 Then
                .InsertString("悬挑水平钢梁采用支杆与建筑物拉结，")
                .InsertString("最外面支点距离建筑物" + Format(fMaoGuD, "##0.00") + "m，")
                .InsertString("支杆采用" & strTmp & "。")
                .InsertLineString("")
            ElseIf iTmp <> 0 And iUp = 0 Then
                .InsertString("悬挑水平钢梁采用拉杆与建筑物拉结，")
                .InsertString("最外面支点距离建筑物" + Format(fMaoGuD, "##0.00") + "m。")
                .InsertString(strTmp & "。")
                .InsertLineString("")
            Else
                .InsertString("悬挑水平钢梁上面采用拉杆、下面采用支杆与建筑物拉结。")
                .InsertLineString("")
                .InsertString("最外面支点距离建筑物" + Format(fMaoGuD, "##0.00") + "m，")
                .InsertString("支杆采用" & strTmp & "。")
                .InsertLineString("")
            End If

            ' The formula note is the last line of the parameter section and reads nothing from
            ' the file.
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True)

        End With

    End Sub

End Class
