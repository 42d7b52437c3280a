' Produces the Beijing-standard calculation report for a ring-lock cantilevered scaffold by
' reading precomputed results from a sequential data file and writing them into the shared rich
' text control frmTestMyControl.MyRechTxt1, with headings, formula text and bitmaps.
' WriteJiSuanShu writes the title and then calls Write_Jing_Book. Write_Jing_Book opens the file
' and passes the same file number to each section writer in turn, so every writer must read
' exactly its own fields, in the order the file stores them. Flags read between the sections
' decide which sections appear and how they are numbered. WriteBasicValue sets shared load factors
' and steel strengths that later sections print, and failed checks clear the shared gblnOpt, which
' decides whether the closing pass message is written.
Imports TxtConstants
Partial Public Class Jsj_LunKou_XuanT_BJ
    Inherits ClsBK


    Private NGk As Double
    '模板脚手架永久荷载标准值
    Private NQk As Double      '施工荷载标准值
    ''' <summary>
    ''' Inserts the formula and diagram bitmaps into the report; it is released once WriteJiSuanShu
    ''' has finished the book.
    ''' </summary>
    Private PowerBmp As New InsertBmp

    Private IndexLian As Integer
    '纵墙最外悬挑钢管上墙杆的数量
    Private NumBigPole As Integer
    '一个墩子上面最多布置几根立杆


    Private ff1_strength As Single
    '水平钢梁的抗弯强度(调整)Q235为185N/mm#2#,Q345为300N/mm#2#.
    Private ff2_strength As Single
    '钢丝绳与水平钢梁的抗剪强度设计值取125.0N/mm#2#.
    '悬挑水平钢梁的强度设计值


    Private Sub WriteSpace(ByVal iSpace As Integer)
        Dim I As Integer
        ' Inserts iSpace single spaces to indent the next bitmap or caption; zero or a negative
        ' count inserts nothing.
        For I = 1 To iSpace
            frmTestMyControl.MyRechTxt1.InsertString(" ", False)
        Next I
    End Sub


    ''' <summary>
    ''' strPath is the folder prefix for the BMP\ bitmaps and strWork the folder holding
    ''' CAL_XXXX.DAT; both are joined by plain concatenation, so each must end with a path
    ''' separator.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String,
                              ByVal strWork As String
                             )
        Call JSS_Title()
        Write_Jing_Book(strPath, strWork)
        ' The shown section writers only ever set gblnOpt to False after a failed check, so this
        ' message appears only if gblnOpt is still True once every section has been written.
        If gblnOpt Then
            WriteW("轮扣式悬挑脚手架计算满足要求！", True, True, True)
        End If

        ' Drops the bitmap helper after the whole book has been written.
        PowerBmp = Nothing
    End Sub


    Private Sub JSS_Title()
        WriteT1("轮扣式型钢悬挑脚手架计算书(北京)", False)
        ' The version title text in strTestVersionBookTitle is written in green, then the default
        ' style is restored.
        SetGreen_Color(False)

        WriteS_U_D(strTestVersionBookTitle, True, False)

        SetDefault(False)
    End Sub


    Public Sub Write_Jing_Book(ByVal strPath As String,
                               ByVal strWork As String
                              )
        Dim nFileNum, Lags, nLD, Zsgs As Integer
        Dim ff1 As Integer
        Dim nTie As Integer
        Dim strNumber As String
        Dim strFile As String

        ' strWork is concatenated directly, so it must end with a separator, e.g. a folder path
        ' ending in a backslash.
        strFile = strWork & "CAL_XXXX.DAT"
        ' FreeFile returns an unused file number; the Finally block closes it on every exit,
        ' including the jump to CloseFile and any read error.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strFile, OpenMode.Input)
        Try
        With frmTestMyControl.MyRechTxt1
            ' Must run first: it consumes the header fields and sets nMark_GuiFan, the load
            ' factors and the steel strengths that later sections print and compare against.
            Call WriteBasicValue(nFileNum, strPath)
            ' Lags and nLD are used only near the end; judging by the heading texts, 1 means tie
            ' rods (Lags) or struts (nLD) are present.
            Input(nFileNum, Lags)
            Input(nFileNum, nLD)
            Call SetHead_2(False)
            .InsertLineString("一、横向水平杆的计算", False)
            Call SetDefault(False)
            ' Each writer reads its own run of fields from the shared file number, so these calls
            ' must stay in the file's order; moving one would shift every later read.
            Call CalSmallPole2(nFileNum, strPath)     '计算小横杆

            Call SetHead_2(False)
            .InsertLineString("二、纵向水平杆的计算", False)
            Call SetDefault(False)
            Call CalBigPole2(nFileNum, strPath) '纵水平杆的计算

            Call SetHead_2(False)
            .InsertLineString("三、轮扣节点连接盘抗剪承载力的计算", False)
            Call SetDefault(False)
            Call WriteKouJian_FF(nFileNum, strPath)

            Call SetHead_2(False)
            .InsertLineString("四、脚手架荷载标准值", False)
            Call SetDefault(False)
            Call WriteLoad(nFileNum, strPath)

            Call SetHead_2(False)
            .InsertLineString("五、立杆的稳定性计算", False)
            Call SetDefault(False)

            ' For a trial account, the remaining sections are skipped by jumping to CloseFile, and
            ' the Finally block still closes the file.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
                GoTo CloseFile
            End If
            Call WritePoleStability(nFileNum, strPath)  '立杆的稳定性计算

            Call SetHead_2(False)
            .InsertLineString("六、连墙件的计算", False)
            Call SetDefault(False)
            Call WriteLianWall(nFileNum, strPath)       '连墙件的计算
            '连墙件是否采用钢丝绳?否则采用角钢
            Input(nFileNum, Zsgs)
            If Zsgs = 1 Then    '采用钢丝绳
                Call SetHead_2(False)
                .InsertLineString("七、联梁的计算", False)
                Call SetDefault(False)
                Call WriteBeamLian(nFileNum, strWork, strPath)
                '联梁上一个墩子上最多布置的立杆根数NumBigPole
                strNumber = "八"
            Else
                strNumber = "七"
            End If


            Call SetHead_2(False)
            .InsertLineString(strNumber & "、悬挑梁的受力计算", False)
            Call SetDefault(False)
            '悬臂式结构?
            Input(nFileNum, nTie)
            If nTie = 0 Then    '采用悬臂式结构
                Call WriteXuanBiLian(nFileNum, Zsgs, strPath)
            Else                  '采用悬挑梁式结构
                Call WriteXuan22Lian(nFileNum, Zsgs, strWork, strPath)
            End If
            If Zsgs = 1 Then
                strNumber = "九"
            Else
                strNumber = "八"
            End If
            ' Any Zsgs other than 0 or 1 replaces the overall stability section with the
            ' steel-tube deflection and fastener section, keeping the same number.
            If Zsgs = 0 Or Zsgs = 1 Then

                Call SetHead_2(False)
                .InsertLineString(strNumber & "、悬挑梁的整体稳定性计算", False)
                Call SetDefault(False)

                Call WriteTiaoStablity(nFileNum, strPath) '悬挑钢梁的整体稳定性计算
            Else
                Call SetHead_2(False)
                .InsertLineString(strNumber & "、悬挑水平钢管的挠度与扣件连接计算", False)
                Call SetDefault(False)

                Call WriteNaoDuGang(nFileNum, strPath)
            End If


            If Zsgs = 1 Then
                strNumber = "十"
            Else
                strNumber = "九"
            End If
            '是否有拉杆或支杆?
            If nTie <> 0 Then
                Call SetHead_2(False)
                If Lags = 1 And nLD = 1 Then
                    .InsertLineString(strNumber & "、拉杆与支杆的受力计算", False)
                ElseIf Lags = 0 And nLD = 1 Then
                    .InsertLineString(strNumber & "、支杆的受力计算", False)
                ElseIf Lags = 1 And nLD = 0 Then
                    .InsertLineString(strNumber & "、拉杆的受力计算", False)
                End If
                Call SetDefault(False)

                Call WriteGan22Lian(nFileNum, strPath)
                If Zsgs = 1 Then
                    strNumber = "十一"
                Else
                    strNumber = "十"
                End If

                Call SetHead_2(False)
                If Lags = 1 And nLD = 1 Then
                    .InsertLineString(strNumber & "、拉杆与支杆的强度计算", False)
                ElseIf Lags = 0 And nLD = 1 Then
                    .InsertLineString(strNumber & "、支杆的强度计算", False)
                ElseIf Lags = 1 And nLD = 0 Then
                    .InsertLineString(strNumber & "、拉杆的强度计算", False)
                End If
                Call SetDefault(False)

                Call WriteSengGan(nFileNum, strPath)

                If Zsgs = 1 Then
                    strNumber = "十二"
                Else
                    strNumber = "十一"
                End If

                Call SetHead_2(False)
                .InsertLineString(strNumber & "、锚固端与楼板连接的计算", False)
                Call SetDefault(False)

                Call WriteSlabMaoA(nFileNum, strPath) '锚固端与悬挑梁下的锚固钢筋的计算
                ' Read only after WriteSlabMaoA; 9 adds the embedded anchor bar section. With
                ' Zsgs=1 and nTie nonzero, the sections run from 七 to 十三.
                Input(nFileNum, ff1)
                If ff1 = 9 Then '90度角
                    If Zsgs = 1 Then
                        strNumber = "十三"
                    Else
                        strNumber = "十二"
                    End If

                    Call SetHead_2(False)
                    .InsertLineString(strNumber & "、预埋锚固钢筋的计算", False)
                    Call SetDefault(False)
                    Call WriteYuMaiMao(Lags, nLD, nFileNum, strPath)
                End If
            Else

                Call SetHead_2(False)
                ' Uses the number left by the Zsgs test above the tie block: 十 when Zsgs is 1,
                ' otherwise 九.
                .InsertLineString(strNumber & "、锚固段与楼板连接的计算", False)
                Call SetDefault(False)

                Call WriteSlabMaoB(nFileNum, strPath)  '锚固端与楼板连接的计算
            End If
        End With
' The label sits inside the Try, so the GoTo stays within the block and control falls through to
' Finally.
CloseFile:
        Finally
        FileClose(nFileNum)
        End Try

    End Sub

    Private Sub WriteBasicValue(ByVal nFileNum As Integer,
                                ByVal strPath As String
                               )
        Dim nCode As Integer
        Dim ff1, ff2, ff3 As Single
        Dim LanG, nu, nu1, nj, l As Integer
        Dim strLength As String

        '获得钢梁材料的种类
        strLength = ""
        ' Consumes the beam material field so that the reads below line up; strLength is reused
        ' for later text fields.
        Input(nFileNum, strLength)
        ' nMark_GuiFan, gfImp_XiShu and both strengths are shared with later sections, e.g.
        ' CalBigPole2 picks its stress formula from nMark_GuiFan and quotes fSteelT_Strength in
        ' its verdict.
        Input(nFileNum, nMark_GuiFan)
        Input(nFileNum, gfImp_XiShu)
        '钢管的强度未折减前的强度值
        Input(nFileNum, fSteelT_Str300)
        Input(nFileNum, fSteelT_Strength)

        ' Both branches give 1.3 for dead load and 1.5 for live load, so these factors do not vary
        ' with nMark_GuiFan.
        If nMark_GuiFan = 0 Then
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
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

            ' Pipe sizes and grades come from the Data store by key, not from the file, so these
            ' lines read no fields.
            WriteZW_U_D("立杆钢管选择：φ" & Data.getdata(Data.FindValue("盘扣式立杆钢管直径", "")) & "×" & Data.getdata(Data.FindValue("盘扣式立杆钢管壁厚", "")) & "mm,", False, False)
            WriteZWL_U_D("立杆钢管材质选用" & Data.getdata(Data.FindValue("盘扣式立杆钢管材质数值", "")) & "，", True, False)
            WriteZW_U_D("水平杆钢管选择：φ" & Data.getdata(Data.FindValue("盘扣式水平杆钢管直径", "")) & "×" & Data.getdata(Data.FindValue("盘扣式水平杆钢管壁厚", "")) & "mm,", False, False)
            WriteZWL_U_D("水平杆钢管材质选用" & Data.getdata(Data.FindValue("盘扣式水平杆钢管材质数值", "")) & "。", True, False)
            ' This ff1 is printed below as the steel strength reduction factor.
            Input(nFileNum, ff1)

            WriteZWL_U_D("Q355钢管强度为300N/mm#2#，Q235钢管强度为205.0 N/mm#2#；", True, False)
            WriteZWL_U_D("钢管强度折减系数取" & Format(ff1, "###0.00") & "。", True, False)
            ' The importance and adjustment coefficients are listed only when nMark_GuiFan is 2,
            ' and they are also taken from the Data store.
            If nMark_GuiFan = 2 Then
                WriteZWL_U_D("结构重要性系数取" & Data.getdata(Data.FindValue("盘扣式结构重要性系数", "")) & "；", True, False)
                WriteZWL_U_D("承载力设计值调整系数取" & Data.getdata(Data.FindValue("盘扣式承载力设计值调整系数", "")) & "；", True, False)
            End If
            WriteZWL_U_D("考虑脚手架重复使用和折旧情况：", True, False)
            WriteZW_U_D("立杆钢管强度设计值取" & Format(fSteelT_Str300, "###0.0") & "N/mm#2#，", False, False)
            WriteZWL_U_D("水平钢管强度设计值取" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#。", True, False)

            Input(nFileNum, ff3)
            .InsertString("双排脚手架,搭设高度" & Format(ff3, "###0.0") & "米，", False)
            '脚手架的搭设高度(外不含内边)
            .InsertLineString("", False)

            Input(nFileNum, ff2)                '立杆的纵距
            .InsertString("立杆的纵距" & Format(ff2, "###0.00") & "米，", False)
            ' Transverse spacing and the inner-row clearance are both read before either is
            ' printed, matching the file's order.
            Input(nFileNum, ff1)                '立杆的横距
            Input(nFileNum, ff3)
            .InsertString("立杆的横距" & Format(ff1, "###0.00") & "米，", False)
            .InsertString("内排架距离结构" & Format(ff3, "###0.00") & "米，", False)

            Input(nFileNum, ff2)                '立杆的步距
            .InsertString("立杆的步距" & Format(ff2, "###0.00") & "米。", False)
            .InsertLineString("", False)

            ' This read keeps the file position; the wall-tie layout text comes from the Data
            ' store, and LanG is reused for later flags.
            Input(nFileNum, LanG)
            WriteZW_U_D("连墙件采用" & Data.getdata(Data.FindValue("悬挑式连墙件布置s", "")) & ",", False, False)
            Input(nFileNum, ff2) '竖向间距
            .InsertString("竖向间距" & Format(ff2, "###0.00") & "米，", False)

            Input(nFileNum, ff2)        '水平间距
            .InsertString("水平间距" & Format(ff2, "###0.00") & "米。", False)
            .InsertLineString("", False)

            Input(nFileNum, ff2)                '施工荷载
            Input(nFileNum, nu)                 '施工的层数
            .InsertString("施工活荷载为" & Format(ff2, "###0.0") & "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("，同时考虑" & Format(nu, "#") & "层施工。", False)

            .InsertLineString("", False)

            Input(nFileNum, nu1)
            Input(nFileNum, ff2)
            Input(nFileNum, l)
            ' Any board code other than 0, 1 or 2 is reported as bamboo fence board; the railing
            ' below uses the same mapping.
            If nu1 = 0 Then  '冲压钢板
                .InsertString("脚手板采用冲压钢板，", False)
            ElseIf nu1 = 1 Then
                .InsertString("脚手板采用竹串片，", False)
            ElseIf nu1 = 2 Then
                .InsertString("脚手板采用木板，", False)
            Else
                .InsertString("脚手板采用竹笆片，", False)
            End If
            .InsertString("荷载为" & Format(ff2, "###0.00") & "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("，按照铺设" & Format(l, "#") & "层计算。", False)
            .InsertLineString("", False)

            Input(nFileNum, nu1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff1)
            If nu1 = 0 Then  '冲压钢板
                .InsertString("栏杆采用冲压钢板，", False)
            ElseIf nu1 = 1 Then
                .InsertString("栏杆采用竹串片，", False)
            ElseIf nu1 = 2 Then
                .InsertString("栏杆采用木板，", False)
            Else
                .InsertString("栏杆采用竹笆片，", False)
            End If
            .InsertString("荷载为" & Format(ff2, "###0.00") & "kN/m", False)
            .InsertString("，安全网荷载取" & Format(ff1, "###0.0000") & "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' Three wind values in file order: basic pressure into ff2, height coefficient into
            ' ff1, shape coefficient into ff3.
            Input(nFileNum, ff2)
            '基本风压
            Input(nFileNum, ff1)
            '风压高度变化系数
            Input(nFileNum, ff3)
            '风荷载体型系数
            .InsertString("基本风压" & Format(ff2, "###0.00") & "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("，高度变化系数" & Format(ff1, "###0.0000"), False)
            .InsertString("，体型系数" & Format(ff3, "###0.0000") & "。", False)
            .InsertLineString("", False)


            '悬挑梁的型号
            Input(nFileNum, strLength)
            .InsertString("悬挑水平钢梁采用" & strLength & "，", False)

            Input(nFileNum, ff2)
            '锚固前端悬出的长度
            .InsertLineString("建筑物外悬挑段长度" & Format(ff2, "###0.00") & "米，", False)
            '修改悬挑式水平支撑梁锚固实际长度
            ff2 = Val(Data.getdata(Data.FindValue("悬挑式水平支撑梁锚固实际长度", "")))
            Input(nFileNum, ff2)
            '钢梁的上支点到建筑物锚固中心点的距离
            .InsertString("支承点到锚固中心点距离为" & Format(ff2, "###0.00") & "米。", False)
            .InsertLineString("", False)

            Input(nFileNum, LanG)       '联梁型式
            ' The link-beam section and the per-span pole count exist in the file only when LanG
            ' is 1; for any other value they are not read.
            If LanG = 1 Then

                Input(nFileNum, strLength)
                .InsertString("悬挑水平钢梁上面的联梁采用" & strLength & "，", False)
                'nNumberL = 根数
                Input(nFileNum, nj)
                .InsertString("相邻悬挑钢梁之间的联梁上最多布置" & Format(nj, "##0") & "根立杆。", False)
                .InsertLineString("", False)
            End If


            '悬挑梁布置方式
            Input(nFileNum, LanG)
            ' These four fields are always read, even in the cantilever case, which prints neither
            ' the distance nor the member.
            Input(nFileNum, nCode)
            Input(nFileNum, ff2)
            Input(nFileNum, strLength)


            ' LanG nonzero means tie rods and nCode nonzero means struts; e.g. LanG=1 and nCode=0
            ' prints only the tie-rod text with the outermost support distance.
            If LanG = 0 And nCode = 0 Then
                ' / 悬挑水平钢
                ' 梁采用悬臂式结构 / 
                .InsertString("悬挑水平钢梁采用悬臂式结构，没有钢丝绳或支杆与建筑物拉结。", False)
                .InsertLineString("", False)
            ElseIf LanG = 0 And nCode <> 0 Then
                ' / 悬挑水平钢梁采
                '  用支杆与建筑物拉结 / 
                .InsertString("悬挑水平钢梁采用支杆与建筑物拉结，", False)
                .InsertString("最外面支点距离建筑物" & Format(ff2, "##0.00") & "m，", False)
                .InsertString("支杆采用" & strLength & "。", False)
                .InsertLineString("", False)
            ElseIf LanG <> 0 And nCode = 0 Then
                ' / 悬挑水平钢梁采用
                '  拉杆与建筑物拉结，最外面支点距离建筑物 / 
                .InsertString("悬挑水平钢梁采用拉杆与建筑物拉结，", False)
                .InsertString("最外面支点距离建筑物" & Format(ff2, "##0.00") & "m。", False)
                .InsertString(strLength & "。", False)
                .InsertLineString("", False)
            Else
                ' / 悬挑水平钢梁上面
                '  采用拉杆、下面采用支杆与建筑物拉结 / 
                .InsertString("悬挑水平钢梁上面采用拉杆、下面采用支杆与建筑物拉结。", False)
                .InsertLineString("", False)
                .InsertString("最外面支点距离建筑物" & Format(ff2, "##0.00") & "m，", False)
                .InsertString("支杆采用" & strLength & "。", False)
                .InsertLineString("", False)
            End If
            '钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗
            '矩计算采用 W=π(D#4#-d#4#)/32D。

            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        End With
    End Sub
    ''' <summary>
    ''' Every number shown in this section is read from the file and none is recomputed here, so the
    ''' printed equations rely on the file's values matching each other.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer,
                           ByVal strPath As String
                          )
        Dim strLength As String
        Dim ff1, ff2, ff3, ff4, ff5 As Single
        Dim d_result As Integer

        strLength = ""
        ' Consumes the section tag field so that the reads below line up.
        Input(nFileNum, strLength)
        If 1 = 0 And strLength <> "BigPole:" Then
            MsgBox("小横杆计算结果参数传输出错！")

            Exit Sub
        End If

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("纵向水平杆按照简支梁进行强度和挠度计算，", False)

            WriteT3("1.荷载值计算", False)

            Input(nFileNum, ff1)            '纵向水 
            '平杆的自重标准值	P1=
            WriteZW_U_D("纵向水平杆的自重标准值  ", False, False)
            WriteZWL_U_D("P&1&=" & Format(ff1, "###0.000") & "kN/m", True, False)

            ' Board load is three fields, printed as ff1×ff2=ff3; the live load below follows the
            ' same pattern.
            Input(nFileNum, ff1)                '脚手
            '板重 Q2= Pcb*Lb/2= .* .= kN/m
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)

            .InsertString("脚手板的荷载标准值  ", False)
            WriteZWL_U_D("P&2&=" & Format(ff1, "###0.000") & "×" &
                         Format(ff2, "###0.000") & "=" & Format(ff3, "###0.000") & "kN/m", True, False)


            Input(nFileNum, ff1)
            '活荷载值	Q=
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)
            WriteZWL_U_D("      活荷载标准值  Q=" & Format(ff1, "###0.000") &
                         "×" & Format(ff2, "###0.000") & "=" & Format(ff3, "###0.000") & "kN/m", True, False)


            'q=
            Input(nFileNum, ff1)
            ' File order is self-weight, board load, live load, result; reading the live load into
            ' ff4 leaves the result in ff3.
            Input(nFileNum, ff2)
            Input(nFileNum, ff4)
            Input(nFileNum, ff3)

            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)

            ' Printed as q=1.3×P1+(1.3×P2+1.5×Q)/2; e.g. P1=0.040, P2=0.300 and Q=3.000 give
            ' 0.052+(0.390+4.500)/2=2.497 kN/m.
            .InsertString("=" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(ff1, "###0.000") & "+(", False)


            .InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(ff2, "###0.000") & "+", False)


            .InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(ff4, "###0.000"), False)
            .InsertLineString(")/2=" & Format(ff3, "###0.000") & "kN/m", False)

            Call WriteSpace(16)
            ' strPath is joined directly with BMP\, so it needs a trailing separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_A.BMP", 100, 100, True, False)

            '弯矩计算公式 M=q*la^2/8	
            '强度计算公式 σ=M/W

            Call SetDefault(False)
            Call WriteSpace(24)
            .InsertLineString("纵向水平杆计算简图", False)

            WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)

            .InsertLineString("均布荷载最大弯矩计算公式如下:", False)
            Call WriteSpace(16)

            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_1.BMP", 100, 100, True, False)
            Call SetDefault(False)

            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)


            ' M=q×la²/8; e.g. q=2.497 and la=1.500 give 2.497×2.25/8=0.702 kN.m.
            .InsertString("    M=" & Format(ff1, "###0.000") & "×", False)
            .InsertString(Format(ff2, "###0.000"), False)
            Call WriteUpNote("2", False)
            .InsertString("/8", False)

            .InsertLineString("=" & Format(ff3, "###0.000") & "kN.m", False)

            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)

            ' Codes 0 and 2 show γ0×M and other codes show plain M/W; ×10^6 turns kN.m into N.mm,
            ' so dividing by W in mm³ gives N/mm², e.g. 0.702×10^6/4490≈156.3.
            If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Then
                WriteZW_U_D("    σ=γ&0&M/W = " & Format(gfImp_XiShu, "###0.000") & _
                            "×" & Format(ff1, "###0.000") & "×10#6#", False, False)
            Else
                WriteZW_U_D("    σ=M/W = " & Format(ff1, "###0.000") & "×10#6#", False, False)
            End If

            .InsertString("/" & Format(ff2, "###0.0"), False)
            .InsertString("=" & Format(ff3, "###0.000") & "N/mm", False)
            Call WriteUpNote("2", False)

            .InsertLineString("", False)
            ' d_result 1 means pass; any other value writes the failure line and clears gblnOpt,
            ' which suppresses the final pass message.
            Input(nFileNum, d_result)       '水平杆的计算强度
            If d_result = 1 Then
                Call WriteW("纵向水平杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                Call WriteW("纵向水平杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)

            WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)

            Call WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_2.BMP", 100, 100, True, False)
            Call SetDefault(False)

            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)
            Input(nFileNum, ff5)

            .InsertString("荷载标准值", False)

            .InsertString(" q", False)

            '标准永久 活+脚+立
            .InsertString("=" & Format(ff1, "###0.000") & "+(", False)


            .InsertString(Format(ff2, "###0.000") & "+", False)


            .InsertString(Format(ff3, "###0.000"), False)

            .InsertLineString(")/2=" & Format(ff5, "###0.000") & "kN/m", False)

            Input(nFileNum, ff1)
            Input(nFileNum, ff2)
            Input(nFileNum, ff3)
            Input(nFileNum, ff4)
            Input(nFileNum, ff5)

            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString(Format(ff1, "###0.000") & "×", False)

            .InsertString(Format(ff2, "###0.0"), False)
            Call WriteUpNote("4", False)

            .InsertString("/(384×" & Format(ff3, "###0.00") & "×10", False)
            Call WriteUpNote("5", False)

            .InsertString("×" & Format(ff4, "###0.0") & ")", False)

            .InsertLineString("=" & Format(ff5, "###0.000") & "mm", False)

            ' ff1 is the span quoted in the limit text, span/150 and 10 mm; d_result 1 passes, and
            ' anything else fails and clears gblnOpt.
            Input(nFileNum, ff1)
            Input(nFileNum, d_result)
            If d_result = 1 Then
                Call WriteW("纵向水平杆的最大挠度小于" & Format(ff1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
            Else
                Call WriteW("纵向水平杆的最大挠度大于" & Format(ff1, "###0.0") & "/150与10mm,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)
        End With

    End Sub


End Class
