' Turns a sequential data file of scaffold calculation results into a formatted report in the rich
' text box frmTestMyControl.MyRechTxt1. WriteJiSuanShu is the entry point: it writes the title
' block, then Write_Jing_Book opens the data file and passes one file number to every writer. Each
' writer reads the next fields with Input and prints some of them, so the call order and the
' number of reads in each method must match the file layout exactly. Flags read from the file
' choose which sections appear and how the section headings are numbered.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Jsj_TiaoDiaoSH_bak
    Inherits ClsBK

    ''' <summary>
    ''' Image helper created in the constructor; it inserts the diagrams and the tube-type glyph,
    ''' and WriteJiSuanShu sets it to Nothing when it finishes.
    ''' </summary>
    Private PowerBmp As InsertBmp

    '连接情况
    '=1为两边均与主架体连接，=2为只与第1跨连接，=3为只与第n+1跨连接
    Private IndexLian As Integer

    '编制方式-- 1-按照工程要求悬臂端、主架体为工字钢 2、自固定设置杆件
    '大头小头都是大立杆
    Private NumBigPole As Integer

    '单根工字钢组合的抗弯强度折减系数
    Private ff1_strength, ff2_strength As Single

    ''' <summary>
    ''' Only PowerBmp is prepared here; the data file is opened later, inside Write_Jing_Book.
    ''' </summary>
    Sub New()

        PowerBmp = New InsertBmp()

    End Sub


    '书写空格
    Private Sub WriteSpace(ByVal iSpace As Integer)
        ' Writes iSpace single spaces to the report, one InsertString call each; zero or a
        ' negative count writes nothing.
        Dim i As Integer

        If iSpace <= 0 Then Exit Sub

        For i = 1 To iSpace
            frmTestMyControl.MyRechTxt1.InsertString(" ", False)
        Next i

    End Sub
    ''' <summary>
    ''' Call once per instance: PowerBmp is cleared at the end, so a second call on the same object
    ''' would reach PowerBmp methods with Nothing.
    ''' </summary>
    Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        JSS_Title()  '计算书封面

        Write_Jing_Book(strPath, strWork)

        ' gblnOpt is tested only after the whole book has been written, so its value at that
        ' moment decides whether the closing pass line appears.
        If gblnOpt Then '如果设计满足要求

            WriteW("吊架脚手架计算满足要求！", True, True, True)

        End If

        PowerBmp = Nothing

    End Sub

    ''' <summary>
    ''' Writes the report title, then the version text in green, and restores the default style so
    ''' the following text is not coloured.
    ''' </summary>
    Private Sub JSS_Title()

        WriteT1("吊架脚手架计算书", False) '计算书标题
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False) '添加版本
        SetDefault(False)

    End Sub

    ''' <summary>
    ''' Reads CAL_XXXX.DAT from strWork and writes every report section in file order; all called
    ''' writers share nFileNum, so each one continues from where the last one stopped reading.
    ''' </summary>
    Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum, iLaGan, iZhiGan, iStyle, iYuMai, iLianBeam As Integer
        ' strWork is joined to the file name with no separator added, so it must already end with
        ' a path separator.
        Dim strFile As String = strWork & "CAL_XXXX.DAT"
        Dim strNo As String

        nFileNum = FreeFile()
        ' Sequential input mode: each Input call takes the next comma- or line-delimited field, so
        ' fields cannot be skipped or revisited.
        FileOpen(nFileNum, strFile, OpenMode.Input)

        With frmTestMyControl.MyRechTxt1
            ' The basic parameters come first in the file and must be read before the style and
            ' rod flags that follow.
            WriteBasicValue(nFileNum, strPath)

            Input(nFileNum, iStyle)
            Input(nFileNum, iLaGan)
            Input(nFileNum, iZhiGan)
            ' The pole blocks appear in a different order for each style: style 1 holds the
            ' large-pole block and then the small-pole block, other styles hold the small-pole
            ' block first and then a differently shaped large-pole block.
            If iStyle = 1 Then
                CalBigPole1(nFileNum, strPath)
                CalSmallPole1(nFileNum, strPath)
            Else
                CalSmallPole2(nFileNum, strPath)
                CalBigPole2(nFileNum, strPath)
            End If
            WriteKouJian_FF(nFileNum, strPath)

            '荷载标准值
            SetHead_2(False) : .InsertLineString("一、挑架脚手架荷载标准值", False) : SetDefault(False)
            WriteLoad(nFileNum, strPath)

            '立杆稳定性
            SetHead_2(False) : .InsertLineString("二、挑架立杆的稳定性计算", False) : SetDefault(False)
            WritePoleStability(nFileNum, strPath)
            WriteLianWall(nFileNum, strPath)

            '联梁
            Input(nFileNum, iLianBeam)
            If iLianBeam = 1 Then
                SetHead_2(False) : .InsertLineString("三、联梁的计算", False) : SetDefault(False)
                WriteBeamLian(nFileNum, strWork, strPath)
                strNo = "四"
            Else
                strNo = "三"
            End If

            '挑支结构
            SetHead_2(False) : .InsertLineString(strNo & "、挑架挑支结构的受力计算", False) : SetDefault(False)
            ' iStyle is read a second time here and replaces the earlier style value; from this
            ' point it selects the cantilever writer (0) or the rod-supported writer (any other
            ' value).
            Input(nFileNum, iStyle)
            If iStyle = 0 Then
                WriteXuanBiLian(nFileNum, iLianBeam, strPath)
            Else
                WriteXuan22Lian(nFileNum, iLianBeam, strWork, strPath)
            End If

            ' strNo is now prepared for the section after the support calculation; for example
            ' iLianBeam = 0 gives 四 here and 五 for the strength section further down.
            If iLianBeam = 1 Then
                strNo = "五"
            Else
                strNo = "四"
            End If

            ' Any iLianBeam value other than 0 or 1 sends the file to WriteNaoDuGang instead of
            ' the stability writer, which reads a different set of fields.
            If iLianBeam = 0 Or iLianBeam = 1 Then
                WriteTiaoStablity(nFileNum, strPath)
            Else
                WriteNaoDuGang(nFileNum, strPath)
            End If

            If iStyle <> 0 Then
                '拉杆与支杆的受力
                SetHead_2(False)
                ' If both iLaGan and iZhiGan are 0, no heading text is written, although the
                ' heading and default styles are still set and WriteGan22Lian still runs.
                If iLaGan = 1 And iZhiGan = 1 Then
                    .InsertLineString(strNo & "、拉杆与支杆的受力计算", False)
                ElseIf iLaGan = 0 And iZhiGan = 1 Then
                    .InsertLineString(strNo & "、支杆的受力计算", False)
                ElseIf iLaGan = 1 And iZhiGan = 0 Then
                    .InsertLineString(strNo & "、拉杆的受力计算", False)
                End If
                SetDefault(False)
                WriteGan22Lian(nFileNum, strPath)

                ' Numbering advances once more: with iLianBeam = 1 the strength section is 六,
                ' otherwise 五.
                If iLianBeam = 1 Then
                    strNo = "六"
                Else
                    strNo = "五"
                End If

                '拉杆与支杆的强度
                SetHead_2(False)
                If iLaGan = 1 And iZhiGan = 1 Then
                    .InsertLineString(strNo & "、拉杆与支杆的强度计算", False)
                ElseIf iLaGan = 0 And iZhiGan = 1 Then
                    .InsertLineString(strNo & "、支杆的强度计算", False)
                ElseIf iLaGan = 1 And iZhiGan = 0 Then
                    .InsertLineString(strNo & "、拉杆的强度计算", False)
                End If
                SetDefault(False)
                WriteSengGan(nFileNum, strPath)
                WriteSlabMaoA(nFileNum, strPath)

                ' The flag for the embedded anchor section is in the file only on the
                ' rod-supported path, so it is read here and not on the cantilever path.
                Input(nFileNum, iYuMai)
                If iYuMai = 1 Then WriteYuMaiMao(iLaGan, iZhiGan, nFileNum, strPath)
            Else
                ' The cantilever path reads the slab anchor block written by WriteSlabMaoB in
                ' place of WriteSlabMaoA and the embedded-anchor block.
                WriteSlabMaoB(nFileNum, strPath)
            End If
        End With

        ' The file is closed only after the last writer has read its fields.
        FileClose(nFileNum)

    End Sub

    ''' <summary>
    ''' Writes the code list, the general parameters, the load data, the wind data, the support
    ''' arrangement and two diagrams. Many fields are read only to move past them, and the same
    ''' temporary variables are reused for unrelated values, so each variable holds only the value
    ''' most recently read.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim iTemp, iTemp1, N_kCao, iXieGang As Integer
        Dim fTemp, fTemp1, fTemp2, fTemp3 As Single
        Dim strTemp, strTemp1 As String

        strTemp = "" : strTemp1 = ""
        ' The leading text field is read and not printed; it has to be consumed before the numeric
        ' parameters.
        Input(nFileNum, strTemp)

        '计算参数
        Input(nFileNum, fSteelT_Strength) '钢管强度折减系数
        SetHead_2(False) : frmTestMyControl.MyRechTxt1.InsertLineString("依据规范:", False) : SetDefault(False)
        frmTestMyControl.MyRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
        WriteZWL("《石油化工工程钢脚手架搭设安全技术规范》SH/T3555-2014", True, False)
        frmTestMyControl.MyRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)

        '确定钢管强度
        SetHead_2(False) : frmTestMyControl.MyRechTxt1.InsertLineString("计算参数:", False) : SetDefault(False)
        ' The value printed as the strength reduction factor is this second read, not the
        ' fSteelT_Strength value read just before.
        Input(nFileNum, fTemp)
        frmTestMyControl.MyRechTxt1.InsertString("钢管强度为205.0 N/mm", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("，钢管强度折减系数取" + VB.Format(fTemp, "###0.00") + "。", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' Of the next group of fields only the height, the longitudinal spacing (third float), the
        ' transverse spacing and the step are printed; the rest are read to keep the position in
        ' the file.
        Input(nFileNum, iTemp)
        Input(nFileNum, fTemp3)
        frmTestMyControl.MyRechTxt1.InsertLineString("挑架高度" & VB.Format(fTemp3, "###0.0") & "米。", False)
        Input(nFileNum, fTemp)
        Input(nFileNum, fTemp2)
        Input(nFileNum, fTemp1)
        frmTestMyControl.MyRechTxt1.InsertString("立杆的纵距" & VB.Format(fTemp1, "###0.00") & "米，", False)
        Input(nFileNum, fTemp)
        Input(nFileNum, fTemp2)
        frmTestMyControl.MyRechTxt1.InsertString("立杆的横距" & VB.Format(fTemp, "###0.00") & "米，", False)
        Input(nFileNum, fTemp1)
        frmTestMyControl.MyRechTxt1.InsertString("立杆的步距" & VB.Format(fTemp1, "###0.00") & "米。", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        ' Tube type code from 0 to 19 selects the printed size; any other code prints no size, but
        ' the line break after it is still written.
        Input(nFileNum, iTemp)
        frmTestMyControl.MyRechTxt1.InsertString("采用的钢管类型为", False) : PowerBmp.InsertLaDing(strPath, 5, False)
        If iTemp = 0 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×3.5，", False)
        ElseIf iTemp = 1 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×3.25，", False)
        ElseIf iTemp = 2 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×3.2，", False)
        ElseIf iTemp = 3 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×3.0，", False)
        ElseIf iTemp = 4 Then
            frmTestMyControl.MyRechTxt1.InsertString("51×3.0，", False)
        ElseIf iTemp = 5 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×2.9，", False)
        ElseIf iTemp = 6 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×2.8，", False)
        ElseIf iTemp = 7 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×3.6，", False)
        ElseIf iTemp = 8 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×2.7，", False)
        ElseIf iTemp = 9 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×2.6，", False)
        ElseIf iTemp = 10 Then
            frmTestMyControl.MyRechTxt1.InsertString("48×2.5，", False)
        ElseIf iTemp = 11 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×3.5，", False)
        ElseIf iTemp = 12 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×3.25，", False)
        ElseIf iTemp = 13 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×3.2，", False)
        ElseIf iTemp = 14 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×3.0，", False)
        ElseIf iTemp = 15 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×2.9，", False)
        ElseIf iTemp = 16 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×2.8，", False)
        ElseIf iTemp = 17 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×2.7，", False)
        ElseIf iTemp = 18 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×2.6，", False)
        ElseIf iTemp = 19 Then
            frmTestMyControl.MyRechTxt1.InsertString("48.3×2.5，", False)
        End If
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        '施工均布荷载(kN/m2)
        Input(nFileNum, iTemp)
        Input(nFileNum, fTemp)
        Input(nFileNum, fTemp)
        Input(nFileNum, fTemp)
        Input(nFileNum, iTemp1)
        frmTestMyControl.MyRechTxt1.InsertString("施工均布荷载为" & VB.Format(fTemp, "###0.0") + "kN/m", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        '脚手板类别
        Input(nFileNum, iTemp1)
        Input(nFileNum, fTemp)
        Input(nFileNum, N_kCao)
        If iTemp1 = 0 Then
            frmTestMyControl.MyRechTxt1.InsertString("脚手板采用冲压钢板，", False)
        ElseIf iTemp1 = 1 Then
            frmTestMyControl.MyRechTxt1.InsertString("脚手板采用竹串片，", False)
        ElseIf iTemp1 = 2 Then
            frmTestMyControl.MyRechTxt1.InsertString("脚手板采用木板，", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString("脚手板采用竹笆片，", False)
        End If
        frmTestMyControl.MyRechTxt1.InsertString("荷载为" & VB.Format(fTemp, "###0.00") + "kN/m", False)
        WriteUpNote("2", False) : frmTestMyControl.MyRechTxt1.InsertLineString(".", False)
        '挡脚板类别
        Input(nFileNum, iTemp1)
        Input(nFileNum, fTemp)
        Input(nFileNum, fTemp1)
        If iTemp1 = 0 Then
            frmTestMyControl.MyRechTxt1.InsertString("栏杆采用冲压钢板，", False)
        ElseIf iTemp1 = 1 Then
            frmTestMyControl.MyRechTxt1.InsertString("栏杆采用竹串片，", False)
        ElseIf iTemp1 = 2 Then
            frmTestMyControl.MyRechTxt1.InsertString("栏杆采用木板，", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString("栏杆采用竹笆片，", False)
        End If
        frmTestMyControl.MyRechTxt1.InsertString("荷载为" & VB.Format(fTemp, "###0.00") + "kN/m", False)
        frmTestMyControl.MyRechTxt1.InsertString("，安全网荷载取" & VB.Format(fTemp1, "###0.0000") + "kN/m", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("。", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        '编制方式，跨度
        Input(nFileNum, iTemp1)
        Input(nFileNum, N_kCao)
        IndexLian = iTemp1
        NumBigPole = N_kCao
        '计算风荷载
        Input(nFileNum, fTemp)
        Input(nFileNum, fTemp1)
        Input(nFileNum, fTemp2)
        frmTestMyControl.MyRechTxt1.InsertString("基本风压" & VB.Format(fTemp, "###0.00") + "kN/m", False)
        WriteUpNote("2", False)
        frmTestMyControl.MyRechTxt1.InsertString("，高度变化系数" & VB.Format(fTemp1, "###0.0000"), False)
        frmTestMyControl.MyRechTxt1.InsertString("，体型系数" & VB.Format(fTemp2, "###0.0000") + "。", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)

        '计算方式
        Input(nFileNum, iTemp)
        If iTemp = 1 Then  '自定义荷载
        ElseIf iTemp = 2 Or iTemp = 3 Then
            Input(nFileNum, iTemp1)
            Input(nFileNum, N_kCao)

            Input(nFileNum, fTemp)
            Input(nFileNum, fTemp1)
            Input(nFileNum, fTemp2)
        End If
        '挑架挑支段长度
        Input(nFileNum, strTemp)
        Input(nFileNum, fTemp)
        frmTestMyControl.MyRechTxt1.InsertString("挑架挑支段长度" & VB.Format(fTemp, "###0.00") + "米，", False)
        Input(nFileNum, fTemp)
        frmTestMyControl.MyRechTxt1.InsertString("挑架锚固段长度" & VB.Format(fTemp, "###0.00") + "米。", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' Code 1 adds a text field and an integer, which are read and not printed.
        Input(nFileNum, iTemp)
        If iTemp = 1 Then
            Input(nFileNum, strTemp1)
            Input(nFileNum, iXieGang)
        End If

        ' The two codes pick one of four descriptions: both 0 means a plain cantilever; only the
        ' second nonzero means a strut; only the first nonzero means a tie rod; both nonzero means
        ' tie rod above and strut below. fTemp is the distance to the outermost support point.
        Input(nFileNum, iTemp) : Input(nFileNum, iTemp1)
        Input(nFileNum, fTemp) : Input(nFileNum, strTemp)
        If iTemp = 0 And iTemp1 = 0 Then
            frmTestMyControl.MyRechTxt1.InsertString("悬挑水平钢梁采用悬臂式结构，没有拉杆或支杆拉结。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ElseIf iTemp = 0 And iTemp1 <> 0 Then
            frmTestMyControl.MyRechTxt1.InsertString("悬挑水平钢梁采用支杆与主架体拉结，", False)
            frmTestMyControl.MyRechTxt1.InsertString("最外面支点距离主架体" + VB.Format(fTemp, "##0.00") + "m，", False)
            frmTestMyControl.MyRechTxt1.InsertString("支杆采用" + strTemp + "。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ElseIf iTemp <> 0 And iTemp1 = 0 Then
            frmTestMyControl.MyRechTxt1.InsertString("悬挑水平钢梁采用拉杆与主架体拉结，", False)
            frmTestMyControl.MyRechTxt1.InsertString("最外面支点距离主架体" + VB.Format(fTemp, "##0.00") + "m。", False)
            frmTestMyControl.MyRechTxt1.InsertString(strTemp & "。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        Else
            frmTestMyControl.MyRechTxt1.InsertString("悬挑水平钢梁上面采用拉杆、下面采用支杆与主架体拉结。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
            frmTestMyControl.MyRechTxt1.InsertString("最外面支点距离主架体" + VB.Format(fTemp, "##0.00") + "m，", False)
            frmTestMyControl.MyRechTxt1.InsertString("支杆采用" + strTemp + "。", False)
            frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        End If

        ' Image paths are built as strPath followed by BMP\, so strPath must end with a separator;
        ' the 24 spaces before each caption push it to the right under the image.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\16.01.tiaodiao-1.bmp", 100, 100, True, False) '插入图片
        WriteSpace(24)
        frmTestMyControl.MyRechTxt1.InsertString("挑架脚手架示意图", False) : frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\16.01.tiaodiao-2.bmp", 100, 100, True, False) '插入图片
        WriteSpace(24)
        frmTestMyControl.MyRechTxt1.InsertString("挑架脚手架效果图", False) : frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        ' States the tube inertia and section modulus formulas used in the report; the # marks are
        ' passed on to WriteZWL_U_D as part of the text.
        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

    End Sub

    ''' <summary>
    ''' Prints nothing; it only reads the large-pole block for styles other than 1, moving the file
    ''' position past it. A flag of 0 ends the reads at once, so the file holds the rest of the
    ''' block only when the flag is nonzero.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fL2, fHt, fHk, fDs, ff1 As Single
        Dim nBigPole, iTemp As Integer
        Dim strTemp As String

        strTemp = ""
        Input(nFileNum, strTemp)
        Input(nFileNum, nBigPole) '编制办法
        If nBigPole = 0 Then Exit Sub

        Input(nFileNum, fL2)
        Input(nFileNum, fHt)
        Input(nFileNum, ff1)

        Input(nFileNum, fL2)
        Input(nFileNum, fHt)
        Input(nFileNum, fHk)
        Input(nFileNum, ff1)

        Input(nFileNum, fL2)
        Input(nFileNum, fHt)
        Input(nFileNum, fHk)
        Input(nFileNum, ff1)

        Input(nFileNum, fL2)
        Input(nFileNum, fHt)
        Input(nFileNum, fHk)
        Input(nFileNum, ff1)

        ' This group ends with an integer in place of a float, so its field types must stay in
        ' this order for Input to convert them.
        Input(nFileNum, fL2)
        Input(nFileNum, fHt)
        Input(nFileNum, ff1)
        Input(nFileNum, iTemp)

        Input(nFileNum, fL2)
        Input(nFileNum, fHt)
        Input(nFileNum, fHk)
        Input(nFileNum, fDs)
        Input(nFileNum, ff1)

        Input(nFileNum, fL2)
        Input(nFileNum, fHt)
        Input(nFileNum, fHk)
        Input(nFileNum, ff1)

        Input(nFileNum, fL2)
        Input(nFileNum, fHt)
        Input(nFileNum, fHk)
        Input(nFileNum, fDs)
        Input(nFileNum, ff1)

        Input(nFileNum, fL2)
        Input(nFileNum, fHt)
        Input(nFileNum, ff1)

        ' The block ends with a float followed by an integer; the next reader, WriteKouJian_FF,
        ' starts right after these two fields.
        Input(nFileNum, fL2)
        Input(nFileNum, iTemp)

    End Sub

    ''' <summary>
    ''' Prints nothing; it reads the large-pole block for style 1 to move the position. The flag
    ''' read first does not stop the reads, so the full block must always be present.
    ''' </summary>
    Private Sub CalBigPole1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fL1, fHt, fHk, fHb, fDs, ff1 As Single
        Dim nBigPole, iTemp As Integer
        Dim strTemp As String

        strTemp = ""
        Input(nFileNum, strTemp)
        Input(nFileNum, nBigPole) '编制办法

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, fHk)

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, fHk)

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, fHk)
        Input(nFileNum, fDs)

        Input(nFileNum, fHt)
        Input(nFileNum, fHb)
        Input(nFileNum, fL1)
        Input(nFileNum, fDs)
        Input(nFileNum, fHk)

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, fDs)
        Input(nFileNum, fHk)

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, fHk)

        ' An integer sits second in this group, between the two floats; the field types have to
        ' match the file exactly.
        Input(nFileNum, fHt)
        Input(nFileNum, iTemp)
        Input(nFileNum, fL1)
        Input(nFileNum, fHk)
        Input(nFileNum, fDs)

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, ff1)
        Input(nFileNum, fHk)
        Input(nFileNum, fDs)
        Input(nFileNum, fHb)

        ' The block ends with an integer, and CalSmallPole1 reads from the next field after it.
        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, iTemp)

    End Sub

    ''' <summary>
    ''' Prints nothing; it reads the small-pole block that comes before CalBigPole2 for styles other
    ''' than 1. Every group has a fixed field count with no branching, so a change in the file
    ''' layout must be mirrored here.
    ''' </summary>
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fL1, fHb, fHt, fHk, fDs As Single
        Dim nSmallPole, iTemp As Integer
        Dim strTemp As String

        strTemp = ""
        Input(nFileNum, strTemp)
        Input(nFileNum, nSmallPole)

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, fHk)

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, fHk)

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, fHk)
        Input(nFileNum, fDs)

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, fHk)

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, fHk)

        ' The integer read here splits what looks like one group; the three floats after it belong
        ' to the same record in the file.
        Input(nFileNum, fHt)
        Input(nFileNum, iTemp)

        Input(nFileNum, fL1)
        Input(nFileNum, fHk)
        Input(nFileNum, fDs)

        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, fHk)
        Input(nFileNum, fDs)
        Input(nFileNum, fHb)

        ' The final integer ends the small-pole block; CalBigPole2 starts reading right after it.
        Input(nFileNum, fHt)
        Input(nFileNum, fL1)
        Input(nFileNum, iTemp)

    End Sub

End Class
