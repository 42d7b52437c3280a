' Builds a calculation report for a cantilevered scaffold on a steel beam. It reads the
' precomputed values from a text data file in strict sequential order and writes the text and
' images into frmTestMyControl.MyRechTxt1. WriteJiSuanShu writes the title and then calls
' Write_Jing_Book. That method opens the file and passes the same file number to each section
' writer in turn, so the call order must match the order of the values in the file.
' WriteBasicValue reads the shared design code and factor globals that later sections format. Any
' failed check clears mdlPublic.gblnOpt, which decides whether the final overall "satisfied" line
' is printed.
Partial Public Class Jsj_LunKou_XuanT_DB
    Inherits ClsBK
    '轮扣式悬挑钢梁计算
    Dim NGk As Double '永久荷载标准值, 其中包括模板结构自重，支撑脚手架自重传递给楼面的荷载
    Dim NQk As Double '施工活荷载标准值
    Dim PowerBmp As New InsertBmp
    Dim IndexLian As Integer '连梁立杆编号
    Dim NumBigPole As Integer '单元大横杆数量
    Dim ff1_strength, ff2_strength As Single
    ''' <summary>
    ''' Inserts iSpace single spaces at the caret to indent the images and captions that follow. A
    ''' zero or negative count inserts nothing.
    ''' </summary>
    Private Sub WriteSpace(ByVal iSpace As Integer)
        If Not iSpace > 0 Then Exit Sub
        Dim i As Integer
        For i = 1 To iSpace
            frmTestMyControl.MyRechTxt1.InsertString(" ", False)
        Next
    End Sub

    ''' <summary>
    ''' strPath is the root folder for the BMP images, and strWork is the folder that holds
    ''' CAL_XXXX.DAT. Both are joined to file names without a separator, so each must end with one.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        ' gblnOpt is only ever cleared by this class and never set to True here. The caller must
        ' set it to True before the report starts, so that the summary line reflects only this
        ' run's checks.
        If gblnOpt = True Then
            WriteW("轮扣式悬挑脚手架计算满足要求！", True, True, True)
        End If
        ' Releases the bitmap helper once the whole report has been written.
        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' Writes the report heading, then the version title line in green, and then restores the
    ''' default text style.
    ''' </summary>
    Private Sub JSS_Title()
        WriteT1("轮扣式型钢悬挑脚手架计算书(北京)", False)
        Call SetGreen_Color(False)
        WriteS_U_D(mdlPublic.strTestVersionBookTitle, True, False)
        Call SetDefault(False)
    End Sub

    '   计算书程序
    Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        ' File-driven section dispatcher. The section headings are numbered with Chinese numerals.
        ' When nMarkLianWall is 1, an extra joint-beam section 七 is inserted, so every later
        ' heading moves up by one. For example, the beam force section becomes 八 instead of 七.
        Dim nFileNum As Integer
        Dim strDat As String
        Dim nMarkBigPole As Integer '悬挑水平钢梁形式
        Dim nMarkXuan As Integer '悬挑水平钢梁的受力形式  =0表示钢梁受弯
        Dim nMarkSlab As Integer
        Dim nMarkLianWall As Integer 'DB11拉墙布置结构        
        Dim strTemp As String
        Dim nMark2 As Integer '和f_xjst 结构布置
        ' The data file name is fixed, so only one set of results can sit in a working folder at a
        ' time.
        strDat = strWork & "CAL_XXXX.DAT"
        nFileNum = FreeFile()
        FileOpen(nFileNum, strDat, OpenMode.Input)
        With frmTestMyControl.MyRechTxt1
            ' This must run first. It consumes the header values and sets nMark_GuiFan, the
            ' importance factor and the load factors that every later section formats.
            WriteBasicValue(nFileNum, strPath)
            ' These two layout flags sit directly after the basic values. Together they choose
            ' which rod headings are written further down: tie rod, strut, or both.
            Input(nFileNum, nMarkBigPole)      '大横杆位置情况
            Input(nFileNum, nMark2)      '和f_xjst 结构布置
            SetHead_2(False)
            .InsertLineString("一、横向水平杆的计算", False)
            SetDefault(False)
            CalSmallPole2(nFileNum, strPath)
            SetHead_2(False)
            .InsertLineString("二、纵向水平杆的计算", False)
            SetDefault(False)
            CalBigPole2(nFileNum, strPath)
            SetHead_2(False)
            .InsertLineString("三、轮扣节点连接盘抗剪承载力的计算", False)
            SetDefault(False)
            WriteKouJian_FF(nFileNum, strPath)
            SetHead_2(False)
            .InsertLineString("四、脚手架荷载标准值", False)
            SetDefault(False)
            WriteLoad(nFileNum, strPath)
            SetHead_2(False)
            .InsertLineString("五、立杆的稳定性计算", False)
            SetDefault(False)
            ' When yFuncTestAccount returns True, only the section five heading is written. The
            ' remaining values in the file are left unread, and the method goes straight to
            ' closing the file.
            If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
                WritePoleStability(nFileNum, strPath)

                SetHead_2(False)
                .InsertLineString("六、连墙件的计算", False)
                SetDefault(False)
                WriteLianWall(nFileNum, strPath)
                ' This flag is read after the wall-tie values. A value of 1 adds the joint-beam
                ' section and shifts all later numbering.
                Input(nFileNum, nMarkLianWall)
                If nMarkLianWall = 1 Then
                    SetHead_2(False)
                    .InsertLineString("七、联梁的计算", False)
                    SetDefault(False)
                    WriteBeamLian(nFileNum, strWork, strPath)
                    strTemp = "八"
                Else
                    strTemp = "七"
                End If
                SetHead_2(False)
                .InsertLineString(strTemp & "、悬挑梁的受力计算", False)
                SetDefault(False)
                ' This flag picks between the two beam force writers. It also decides later
                ' whether the rod, strength and anchor sections are written, or only the single
                ' slab anchorage section.
                Input(nFileNum, nMarkXuan)
                If nMarkXuan = 0 Then   '悬挑
                    WriteXuanBiLian(nFileNum, nMarkLianWall, strPath)
                Else    '悬挂
                    WriteXuan22Lian(nFileNum, nMarkLianWall, strWork, strPath)
                End If
                If nMarkLianWall = 1 Then
                    strTemp = "九"
                Else
                    strTemp = "八"
                End If
                ' Any flag value other than 0 or 1 replaces the overall stability check with the
                ' steel-pipe deflection and coupler section. That section keeps the same numeral.
                If nMarkLianWall = 0 Or nMarkLianWall = 1 Then
                    SetHead_2(False)
                    .InsertLineString(strTemp & "、悬挑梁的整体稳定性计算", False)
                    SetDefault(False)
                    WriteTiaoStablity(nFileNum, strPath)
                Else
                    SetHead_2(False)
                    .InsertLineString(strTemp & "、悬挑水平钢管的挠度与扣件连接计算", False)
                    SetDefault(False)
                    WriteNaoDuGang(nFileNum, strPath)
                End If
                If nMarkLianWall = 1 Then
                    strTemp = "十"
                Else
                    strTemp = "九"
                End If
                ' When both nMarkBigPole and nMark2 are 0, no heading text matches. The heading
                ' style is still applied and WriteGan22Lian still runs, so its values are still
                ' consumed from the file.
                If nMarkXuan <> 0 Then
                    SetHead_2(False)
                    If nMarkBigPole = 1 And nMark2 = 1 Then
                        .InsertLineString(strTemp & "、拉杆与支杆的受力计算", False)
                    ElseIf nMarkBigPole = 0 And nMark2 = 1 Then
                        .InsertLineString(strTemp & "、支杆的受力计算", False)
                    ElseIf nMarkBigPole = 1 And nMark2 = 0 Then
                        .InsertLineString(strTemp & "、拉杆的受力计算", False)
                    End If
                    SetDefault(False)
                    WriteGan22Lian(nFileNum, strPath)
                    If nMarkLianWall = 1 Then
                        strTemp = "十一"
                    Else
                        strTemp = "十"
                    End If
                    SetHead_2(False)
                    If nMarkBigPole = 1 And nMark2 = 1 Then
                        .InsertLineString(strTemp & "、拉杆与支杆的强度计算", False)
                    ElseIf nMarkBigPole = 0 And nMark2 = 1 Then
                        .InsertLineString(strTemp & "、支杆的强度计算", False)
                    ElseIf nMarkBigPole = 1 And nMark2 = 0 Then
                        .InsertLineString(strTemp & "、拉杆的强度计算", False)
                    End If
                    SetDefault(False)
                    WriteSengGan(nFileNum, strPath)
                    If nMarkLianWall = 1 Then
                        strTemp = "十二"
                    Else
                        strTemp = "十一"
                    End If
                    SetHead_2(False)
                    .InsertLineString(strTemp & "、锚固端与楼板连接的计算", False)
                    SetDefault(False)
                    WriteSlabMaoA(nFileNum, strPath)
                    ' This marker is read right after WriteSlabMaoA. Only the value 9 adds the
                    ' embedded anchor bar section, which also receives the two layout flags.
                    Input(nFileNum, nMarkSlab)      '悬挂和悬挑计算结果转换标志
                    If nMarkSlab = 9 Then
                        If nMarkLianWall = 1 Then
                            strTemp = "十三"
                        Else
                            strTemp = "十二"
                        End If
                        SetHead_2(False)
                        .InsertLineString(strTemp & "、预埋锚固钢筋的计算", False)
                        SetDefault(False)


                        WriteYuMaiMao(nMarkBigPole, nMark2, nFileNum, strPath)
                    End If
                Else    '悬挑
                    SetHead_2(False)
                    .InsertLineString(strTemp & "、锚固段与楼板连接的计算", False)
                    SetDefault(False)
                    WriteSlabMaoB(nFileNum, strPath)
                End If
            End If
        End With
        ' FileClose takes an array of file numbers, so the one open number is wrapped in a
        ' single-element array.
        Dim FnNoOpen(0) As Integer
        FnNoOpen(0) = nFileNum
        FileClose(FnNoOpen)
    End Sub

    ''' <summary>
    ''' Reads the header block of the data file. It stores the design code choice, the importance
    ''' factor and the two steel strengths in shared globals, and sets the dead and live load
    ''' factors. It then prints the list of standards and the scaffold, load, wind and beam
    ''' parameters. Local variables such as fBase, fSafe_Act and nStackFloorA are reused as scratch
    ''' holders for consecutive file values, so each one is printed before it is overwritten.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strEndStyle As String
        Dim s_version As String
        Dim fSafe_Act As Single
        Dim fBase As Single
        Dim fHeightA As Single
        Dim nStackFloorA As Integer  '满铺层数
        Dim fSideLoad As Single
        Dim nLiangLNum As Integer '联梁上最多布置的立杆数量
        Dim iConcrete As Integer
        Dim nMarkLianWall As Integer
        Dim nMarkBigPole_2 As Integer '悬挑水平钢梁形式
        Dim nMarkPull As Integer '悬挑水平钢梁的拉结形式 ‘=0表示水平悬臂式结 构，没有拉杆
        ' The leading string value is consumed only to keep the file position aligned. It is never
        ' printed.
        strEndStyle = ""      '写入的临时变量为空串
        Input(nFileNum, strEndStyle)
        Input(nFileNum, nMark_GuiFan)        '规范选择
        Input(nFileNum, gfImp_XiShu)    '结构重要性系数
        Input(nFileNum, fSteelT_Str300)        ' Q235钢管强度为205.0 N/mm2
        Input(nFileNum, fSteelT_Strength)        ' Q235钢管强度为205.0 N/mm2
        ' These factors are used later by CalBigPole2 when it prints the design load formula.
        If nMark_GuiFan = 0 Then    'jgj130-2011 默认参数
            gfDeadL_XiShu = 1.3 '永久荷载分项系数
            gfLiveL_XiShu = 1.5 '可变荷载分项系数
        Else
            gfDeadL_XiShu = 1.3 '恒荷载分项系数
            gfLiveL_XiShu = 1.5 '可变（活）荷载分项系数
        End If
        With frmTestMyControl.MyRechTxt1

            Call SetHead_2(False)
            WriteZWL_U_D("依据规范:", True, False)
            Call SetDefault(False)
            WriteZWL_U_D("《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021", True, False)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            WriteZWL_U_D("《建筑结构可靠性设计统一标准》GB50068-2018", True, False)
            WriteZWL_U_D("《建筑施工脚手架安全技术统一标准》GB51210-2016", True, False)
            WriteZWL_U_D("《建筑结构荷载规范》GB50009-2012", True, False)
            WriteZWL_U_D("《钢结构设计标准》GB50017-2017", True, False)
            WriteZWL_U_D("《混凝土结构设计规范》GB50010-2010", True, False)
            WriteZWL_U_D("《建筑地基基础设计规范》GB50007-2011", True, False)
            Call SetHead_2(False)
            WriteZWL_U_D("计算参数:", True, False)
            Call SetDefault(False)
            WriteZW_U_D("立杆钢管选择：φ" & Data.getdata(Data.FindValue("盘扣式立杆钢管直径", "")) & "×" & Data.getdata(Data.FindValue("盘扣式立杆钢管壁厚", "")) & "mm,", False, False)
            WriteZWL_U_D("立杆钢管材质选用" & Data.getdata(Data.FindValue("盘扣式立杆钢管材质数值", "")) & "，", True, False)
            WriteZW_U_D("水平杆钢管选择：φ" & Data.getdata(Data.FindValue("盘扣式水平杆钢管直径", "")) & "×" & Data.getdata(Data.FindValue("盘扣式水平杆钢管壁厚", "")) & "mm,", False, False)
            WriteZWL_U_D("水平杆钢管材质选用" & Data.getdata(Data.FindValue("盘扣式水平杆钢管材质数值", "")) & "。", True, False)

            ' The first fBase value is the strength reduction factor. For example, with the
            ' "###0.00" format, 0.9 prints as "0.90".
            Input(nFileNum, fBase)
            WriteZWL_U_D("Q355钢管强度为300N/mm#2#，Q235钢管强度为205.0 N/mm#2#；", True, False)
            WriteZWL_U_D("钢管强度折减系数取" & Format(fBase, "###0.00") & "。", True, False)
            If nMark_GuiFan = 2 Then
                WriteZWL_U_D("结构重要性系数取" & Data.getdata(Data.FindValue("盘扣式结构重要性系数", "")) & "；", True, False)
                WriteZWL_U_D("承载力设计值调整系数取" & Data.getdata(Data.FindValue("盘扣式承载力设计值调整系数", "")) & "；", True, False)
            End If

            WriteZWL_U_D("考虑脚手架重复使用和折旧情况：", True, False)
            WriteZW_U_D("立杆钢管强度设计值取" & Format(fSteelT_Str300, "###0.0") & "N/mm#2#，", False, False)
            WriteZWL_U_D("水平钢管强度设计值取" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#。", True, False)

            Input(nFileNum, fHeightA)
            .InsertString("双排脚手架,搭设高度" & Format(fHeightA, "###0.0") & "米，", False)
            .InsertLineString("", False)
            Input(nFileNum, fBase)
            .InsertString("立杆的纵距" & Format(fBase, "###0.00") & "米，", False)
            ' Two values are read before printing: first the transverse spacing, then the distance
            ' from the inner row to the structure.
            Input(nFileNum, fBase)
            Input(nFileNum, fSafe_Act)
            .InsertString("立杆的横距" & Format(fBase, "###0.00") & "米，", False)
            .InsertString("内排架距离结构" & Format(fSafe_Act, "###0.00") & "米，", False)
            Input(nFileNum, fBase)
            .InsertString("立杆的步距" & Format(fBase, "###0.00") & "米。", False)
            .InsertLineString("", False)
            ' This first wall-tie layout flag is read only to advance through the file. The
            ' printed layout name comes from the Data lookup instead.
            Input(nFileNum, nMarkLianWall)
            WriteZW_U_D("连墙件采用" & Data.getdata(Data.FindValue("悬挑式连墙件布置s", "")) & ",", False, False)
            Input(nFileNum, fBase)
            .InsertString("竖向间距" & Format(fBase, "###0.00") & "米，", False)
            Input(nFileNum, fBase)
            .InsertString("水平间距" & Format(fBase, "###0.00") & "米。", False)
            .InsertLineString("", False)
            ' This reads the live load and then the number of layers worked at the same time. With
            ' the "#" format, a count of 0 prints as an empty string.
            Input(nFileNum, fBase)
            Input(nFileNum, nStackFloorA)
            .InsertString("施工活荷载为" & Format(fBase, "###0.0") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，同时考虑" & Format(nStackFloorA, "#") & "层施工。", False)
            .InsertLineString("", False)
            ' nStackFloorA is reused here as a board-type code. The codes are 0 for stamped steel,
            ' 1 for bamboo strip and 2 for timber, and any other value means bamboo mat. iConcrete
            ' is reused as the number of decked layers.
            Input(nFileNum, nStackFloorA)
            Input(nFileNum, fSafe_Act)
            Input(nFileNum, iConcrete) 'iConcrete为DB11中N2Qk的取值
            If nStackFloorA = 0 Then
                .InsertString("脚手板采用冲压钢板，", False)
            ElseIf nStackFloorA = 1 Then
                .InsertString("脚手板采用竹串片，", False)
            ElseIf nStackFloorA = 2 Then
                .InsertString("脚手板采用木板，", False)
            Else
                .InsertString("脚手板采用竹笆片，", False)
            End If
            .InsertString("荷载为" & Format(fSafe_Act, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，按照铺设" & Format(iConcrete, "#") & "层计算。", False)
            .InsertLineString("", False)
            ' The same type coding is applied to the railing. The third value read is the safety
            ' net load, printed with four decimals.
            Input(nFileNum, nStackFloorA)
            Input(nFileNum, fSafe_Act)
            Input(nFileNum, fSideLoad)
            If nStackFloorA = 0 Then
                .InsertString("栏杆采用冲压钢板，", False)
            ElseIf nStackFloorA = 1 Then
                .InsertString("栏杆采用竹串片，", False)
            ElseIf nStackFloorA = 2 Then
                .InsertString("栏杆采用木板，", False)
            Else
                .InsertString("栏杆采用竹笆片，", False)
            End If
            .InsertString("荷载为" & Format(fSafe_Act, "###0.00") & "kN/m", False)
            .InsertString("，安全网荷载取" & Format(fSideLoad, "###0.0000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' This reads the basic wind pressure, the height variation coefficient and the shape
            ' coefficient, in that order.
            Input(nFileNum, fSafe_Act)
            Input(nFileNum, fBase)
            Input(nFileNum, fHeightA)
            .InsertString("基本风压" & Format(fSafe_Act, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，高度变化系数" & Format(fBase, "###0.0000"), False)
            .InsertString("，体型系数" & Format(fHeightA, "###0.0000") & "。", False)

            .InsertLineString("", False)

            '===========悬挑梁部分参数

            Input(nFileNum, s_version)
            ' s_version first holds the beam section name. It is reused below for the joint-beam
            ' section and for the strut or tie description.
            .InsertString("悬挑水平钢梁采用" & s_version & "，", False)
            Input(nFileNum, fBase)
            .InsertLineString("建筑物外悬挑段长度" & Format(fBase, "###0.00") & "米，", False)
            fBase = Val(Data.getdata(Data.FindValue("悬挑式水平支撑梁锚固实际长度", "")))
            Input(nFileNum, fBase)
            .InsertString("支承点到锚固中心点距离为" & Format(fBase, "###0.00") & "米。", False)
            .InsertLineString("", False)

            ' The joint-beam name and the maximum number of poles are read only when this second
            ' flag is 1. The file must contain those two values only in that case.
            Input(nFileNum, nMarkLianWall)
            If nMarkLianWall = 1 Then
                Input(nFileNum, s_version)
                .InsertString("悬挑水平钢梁上面的联梁采用" & s_version & "，", False)
                '下方编号限制了最多立杆数目
                Input(nFileNum, nLiangLNum)
                .InsertString("相邻悬挑钢梁之间的联梁上最多布置" & Format(nLiangLNum, "##0") & "根立杆。", False)
                .InsertLineString("", False)
            End If
            ' All four values are always read, whichever branch runs. In the cantilever-only
            ' branch, the distance and the description are consumed but not printed.
            Input(nFileNum, nMarkBigPole_2) '悬挑水平钢梁形式。
            Input(nFileNum, nMarkPull)
            Input(nFileNum, fBase)
            Input(nFileNum, s_version)
            If nMarkBigPole_2 = 0 And nMarkPull = 0 Then    '悬挑水平钢梁形式
                .InsertString("悬挑水平钢梁采用悬臂式结构，没有钢丝绳或支杆与建筑物拉结。", False)
                .InsertLineString("", False)
            ElseIf nMarkBigPole_2 = 0 And nMarkPull <> 0 Then   '悬挑水平钢梁的拉结形式 ‘=0表示水平悬臂式结构，没有拉杆
                .InsertString("悬挑水平钢梁采用支杆与建筑物拉结，", False)
                .InsertString("最外面支点距离建筑物" & Format(fBase, "##0.00") & "m，", False)
                .InsertString("支杆采用" & s_version & "。", False)
                .InsertLineString("", False)
            ElseIf nMarkBigPole_2 <> 0 And nMarkPull = 0 Then   '悬挂
                .InsertString("悬挑水平钢梁采用拉杆与建筑物拉结，", False)
                .InsertString("最外面支点距离建筑物" & Format(fBase, "##0.00") & "m。", False)
                .InsertString(s_version & "。", False)
                .InsertLineString("", False)
            Else
                .InsertString("悬挑水平钢梁上面采用拉杆、下面采用支杆与建筑物拉结。", False)
                .InsertLineString("", False)
                .InsertString("最外面支点距离建筑物" & Format(fBase, "##0.00") & "m，", False)
                .InsertString("支杆采用" & s_version & "。", False)
                .InsertLineString("", False)
            End If
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With
    End Sub

    '    大横杆的计算
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Longitudinal bar section. It reads a tag string and then fixed groups of values: the
        ' loads, the moment, the stress and its pass flag, the deflection, and the deflection pass
        ' flag. Every result is taken from the file as already computed. This method only formats
        ' the values and records failures.
        Dim strTemp As String
        Dim fStrength As Single, fSafe300 As Single, fTotalWidth_B As Single, fLen As Single '腹杆长度,大横杆的跨度
        Dim f_maxM As Single  '最大弯矩
        Dim f_maxV As Single     '挠度
        Dim fSafe_Act As Single
        Dim fBendingM As Single '弯矩
        Dim iBigPoleCheck As Integer

        strTemp = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            If False And strTemp <> "BigPole:" Then
                MsgBox("小横杆计算结果参数传输出错！")
                Exit Sub
            End If
            .InsertLineString("纵向水平杆按照简支梁进行强度和挠度计算，", False)
            WriteT3("1.荷载值计算", False)

            Input(nFileNum, fSafe_Act)        ' P1=1.410kN/m2
            WriteZW_U_D("纵向水平杆的自重标准值  ", False, False)
            WriteZWL_U_D("P&1&=" & Format(fSafe_Act, "###0.000") & "kN/m", True, False)

            ' Each group of three values is a base value, a multiplier and their product, printed
            ' as "a×b=c".
            Input(nFileNum, fSafe_Act)
            Input(nFileNum, fBendingM)
            Input(nFileNum, fStrength)
            .InsertString("脚手板的荷载标准值  ", False)
            WriteZWL_U_D("P&2&=" & Format(fSafe_Act, "###0.000") & "×" & Format(fBendingM, "###0.000") & "=" & Format(fStrength, "###0.000") & "kN/m", True, False)
            Input(nFileNum, fSafe_Act)
            Input(nFileNum, fBendingM)
            Input(nFileNum, fStrength)
            WriteZWL_U_D("      活荷载标准值  Q=" & Format(fSafe_Act, "###0.000") & "×" & Format(fBendingM, "###0.000") & "=" & Format(fStrength, "###0.000") & "kN/m", True, False)
            ' The design load is printed as q = γG·a + (γG·b + γQ·c)/2. For example, with a=0.038,
            ' b=0.350, c=3.000 and the factors 1.3 and 1.5, the result is 0.049 + (0.455 +
            ' 4.500)/2 ≈ 2.527. The result itself comes from the file.
            Input(nFileNum, fSafe_Act)  ' 永久荷载
            Input(nFileNum, fBendingM)
            Input(nFileNum, fTotalWidth_B)
            Input(nFileNum, fStrength)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fSafe_Act, "###0.000") & "+(", False)
            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(fBendingM, "###0.000") & "+", False)
            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(fTotalWidth_B, "###0.000"), False)
            .InsertLineString(")/2=" & Format(fStrength, "###0.000") & "kN/m", False)
            ' The image is indented by 16 spaces and the caption below it by 24 spaces, so that
            ' the caption sits roughly centred under the diagram.
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)

            Call SetDefault(False)
            WriteSpace(24)
            .InsertLineString("纵向水平杆计算简图", False)
            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            Call SetDefault(False)

            ' The file supplies q, the span and the moment, printed as M = q×l²/8. For example,
            ' q=2.000 and l=1.500 give 2.000×2.25/8 = 0.5625, which prints as "0.563".
            Input(nFileNum, fSafe_Act)
            Input(nFileNum, fLen)
            Input(nFileNum, f_maxM)
            .InsertString("    M=" & Format(fSafe_Act, "###0.000") & "×", False)
            .InsertString("" & Format(fLen, "###0.000"), False)
            WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" & Format(f_maxM, "###0.000") & "kN.m", False)

            Input(nFileNum, fSafe_Act)
            Input(nFileNum, fLen)
            Input(nFileNum, f_maxM)
            ' Under design code choices 0 and 2, the stress line shows the importance factor γ0.
            ' Otherwise it prints plain M/W. The section modulus is shown with one decimal.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & "×" & Format(fSafe_Act, "###0.000") & "×10#6#", False, False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format(fSafe_Act, "###0.000") & "×10#6#", False, False)
            End If
            .InsertString("/" & Format(fLen, "###0.0"), False)
            .InsertString("=" & Format(f_maxM, "###0.000") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            ' A flag value of 1 means the check passed. Any other value counts as a failure and
            ' clears the global flag that suppresses the final summary line.
            Input(nFileNum, iBigPoleCheck)

            If iBigPoleCheck = 1 Then
                WriteW("纵向水平杆的计算强度小于" & Format(mdlPublic.fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的计算强度大于" & Format(mdlPublic.fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                mdlPublic.gblnOpt = False
            End If
            .InsertLineString("", False)

            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)

            Call SetDefault(False)

            ' The standard load uses no factors. It is printed as q = a + (b + c)/2 from the
            ' permanent load, the variable load and the board load.
            Input(nFileNum, fSafe_Act)      '永久
            Input(nFileNum, fBendingM)      '可变
            Input(nFileNum, fTotalWidth_B)  'p2
            Input(nFileNum, fStrength)
            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            .InsertString("=" & Format(fSafe_Act, "###0.000") & "+(", False)
            .InsertString("" & Format(fBendingM, "###0.000") & "+", False)
            .InsertString("" & Format(fTotalWidth_B, "###0.000"), False)
            .InsertLineString(")/2=" & Format(fStrength, "###0.000") & "kN/m", False)

            ' The five values are the load, the span, the modulus coefficient, the moment of
            ' inertia and the deflection. They are printed as 5.0×q×l⁴/(384×E×10⁵×I).
            Input(nFileNum, fSafe_Act)
            Input(nFileNum, fBendingM)
            Input(nFileNum, fTotalWidth_B)
            Input(nFileNum, fLen)
            Input(nFileNum, f_maxV)

            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString("" & Format(fSafe_Act, "###0.000") & "×", False)
            .InsertString("" & Format(fBendingM, "###0.0"), False)
            WriteUpNote("4", False)
            .InsertString("/(384×" & Format(fTotalWidth_B, "###0.00") & "×10", False)
            WriteUpNote("5", False)
            .InsertString("×" & Format(fLen, "###0.0") & ")", False)
            .InsertLineString("=" & Format(f_maxV, "###0.000") & "mm", False)


            ' The span comes first and is printed in the limit text as span/150 together with 10
            ' mm. The pass flag follows, using the same rule that 1 means the check passed.
            Input(nFileNum, fSafe_Act)
            Input(nFileNum, iBigPoleCheck)

            If iBigPoleCheck = 1 Then
                WriteW("纵向水平杆的最大挠度小于" & Format(fSafe_Act, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("纵向水平杆的最大挠度大于" & Format(fSafe_Act, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                mdlPublic.gblnOpt = False
            End If
            Call SetDefault(False)
        End With
    End Sub
End Class
