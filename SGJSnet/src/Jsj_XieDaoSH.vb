''' <summary>
''' Writes the calculation report for a zigzag-ramp steel-tube scaffold into the shared rich-text
''' control frmTestMyControl.MyRechTxt1. Every number comes from a data file that has already been
''' computed; nothing structural is calculated here except a few checks. WriteJiSuanShu prints the
''' title and then calls Write_Jing_Book. Write_Jing_Book opens CAL_XXXX.DAT and passes one file
''' number to each section writer in a fixed order, so each writer's sequence of Input calls must
''' match the record layout exactly, or every later value shifts. The writers format values, insert
''' formula pictures and turn the file's pass/fail flags into verdict lines, and any failed check
''' clears the global gblnOpt. WriteLoad also keeps NGk and NQk for WriteBaseForce.
''' </summary>
Public Class Jsj_XieDaoSH
    Inherits ClsBK


    ''' <summary>
    ''' Both are in kN and both are set by WriteLoad from the data file: NGk is the total standard
    ''' permanent load and NQk the standard live load. Only WriteBaseForce reads them back, in the
    ''' branch that computes p_k = (NGk+NQk)/A itself, so WriteLoad has to run first.
    ''' </summary>
    Dim NGk, NQk As Double '永久荷载标准值、可变荷载标准值

    ''' <summary>
    ''' Inserts formula bitmaps (Pow_InsertBmpFile) and special glyphs (InsertLaDing) for every
    ''' section writer. It is created by this field initializer and set to Nothing at the end of
    ''' WriteJiSuanShu.
    ''' </summary>
    Dim PowerBmp As New InsertBmp

    ''' <summary>
    ''' WriteBasicValue sets it from the layout record: 0 means the small bars lie on the big bars,
    ''' and any other value means the big bars lie on the small bars.
    ''' </summary>
    Dim IndexLian As Integer '斜道大横杆与小横杆的关系
    ''' <summary>
    ''' WriteBasicValue sets it from the same layout record; 0, 1 and 2 print that many added bars,
    ''' and any other value prints the three-bar sentence.
    ''' </summary>
    Dim NumBigPole As Integer '主结点间增加的横杆根数
    ''' <summary>
    ''' WriteLoad sets it after the axial-force block as 1.3×sngA + 1.5×sngB − sngE. It uses
    ''' whatever the last branch read, so it is the factored load sum minus the axial force that
    ''' branch printed.
    ''' </summary>
    Dim ff_Xiehe As Single
    Dim ffW_Xiehe As Single
    ''' <summary>
    ''' Copy of the flag read near the end of WriteBasicValue. When the flag is 2 or 3, that method
    ''' also consumes five extra records.
    ''' </summary>
    Dim nMark_Xiehe As Integer
    ''' <summary>
    ''' WriteBasicValue sets it to 205 times the first reduction factor read, e.g. 0.95 gives 194.75
    ''' N/mm². The printed bending verdicts quote fSteelT_Strength instead.
    ''' </summary>
    Dim m_fStre_Des As Single
    ''' <summary>
    ''' Takes no arguments and does nothing; all setup happens in the report methods and the
    ''' PowerBmp field initializer.
    ''' </summary>
    Sub New()
    End Sub

    ''' <summary>
    ''' Entry point. strPath is the base to which "BMP\…" picture names are appended, and strWork is
    ''' the prefix to which the data file name is appended. The closing success sentence appears
    ''' only if gblnOpt is still True after every section. Nothing in this class sets it True, so
    ''' the caller must do that beforehand.
    ''' </summary>
    Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        JSS_Title()

        Write_Jing_Book(strPath, strWork)

        If gblnOpt = True Then
            WriteW("斜道脚手架计算满足要求！", True, True, True)

        End If
        ' Drops the helper once the whole report has been written; nothing here creates it again.
        PowerBmp = Nothing
    End Sub


    ''' <summary>
    ''' Writes the heading, then strTestVersionBookTitle in green. SetDefault restores normal
    ''' formatting so the body text that follows is not coloured.
    ''' </summary>
    Private Sub JSS_Title()                             '计算书标题
        WriteT1("之字型斜道钢管脚手架计算书", False)
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)
    End Sub

    ''' <summary>
    ''' Opens the data file for sequential input and runs the section writers in report order.
    ''' nScafType picks which bar pair is written first, and that order must match the file because
    ''' the pairs read different numbers of records. Every writer advances the same read position.
    ''' </summary>
    Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String) '总体荷载计算
        Dim fp As Integer
        Dim fp3 As String
        Dim nScafType As Integer
        ' Plain concatenation, so strWork must already end with a path separator for the file to
        ' be found inside that folder.
        fp3 = strWork + "CAL_XXXX.DAT"

        ' FreeFile gives an unused file number; the same number goes to every writer, so they all
        ' share one read position in the file.
        fp = FreeFile()


        FileOpen(fp, fp3, OpenMode.Input)
        With frmTestMyControl.MyRechTxt1
            WriteBasicValue(fp, strPath) '输入计算内容的基本值
            ' Layout switch. 1 runs CalBigPole1 then CalSmallPole1 (big bars over small bars); any
            ' other value runs CalSmallPole2 then CalBigPole2. Both branches number their headings
            ' one and two, so the later sections always start at three.
            Input(fp, nScafType)
            If nScafType = 1 Then
                Call SetHead_2(False)
                .InsertLineString("一、斜道大横杆的计算:", False)
                Call SetDefault(False)
                Call CalBigPole1(fp, strPath)  ' 斜道大横杆的计算

                Call SetHead_2(False)
                .InsertLineString("二、斜道小横杆的计算:", False)
                Call SetDefault(False)
                Call CalSmallPole1(fp, strPath)  ' 斜道小横杆的计算

            Else
                Call SetHead_2(False)
                .InsertLineString("一、斜道小横杆的计算:", False)
                Call SetDefault(False)

                Call CalSmallPole2(fp, strPath) ' 斜道小横杆的计算

                Call SetHead_2(False)
                .InsertLineString("二、斜道大横杆的计算:", False)
                Call SetDefault(False)
                Call CalBigPole2(fp, strPath) ' 斜道大横杆的计算

            End If


            Call SetHead_2(False)
            .InsertLineString("三、扣件抗滑力的计算:", False)
            Call SetDefault(False)
            ' The fastener section follows both bar sections in either layout, so its records must
            ' come after theirs in the file.
            Call WriteKouJian_FF(fp, strPath)

            '计算荷载作用于脚手架的荷载包括静荷载、活荷载和风荷载
            Call SetHead_2(False)
            .InsertLineString("四、脚手架荷载标准值:", False)
            Call SetDefault(False)
            Call WriteLoad(fp, strPath)

            Call SetHead_2(False)
            .InsertLineString("五、斜道脚手架立杆的稳定性计算:", False)
            Call SetDefault(False)
            Call WritePoleStability(fp, strPath)

            ' WriteMaxHigh and WriteLianWall write no text at all. They only read past their
            ' records, so that WriteBaseForce starts at its own first value; removing either call
            ' would make the foundation section print wrong numbers.
            Call WriteMaxHigh(fp, strPath) '立杆的允许搭设高度
            Call WriteLianWall(fp, strPath) '连墙件的强度计算
            '地基承载力计算

            Call SetHead_2(False)
            .InsertLineString("六、斜道脚手架立杆的地基承载力计算:", False)
            Call SetDefault(False)
            Call WriteBaseForce(fp, strPath)
        End With
        ' Closes the shared file number after the last section has read its records.
        FileClose(fp)
    End Sub

    ''' <summary>
    ''' Prints the list of governing codes and the input parameters, and stores fSteelT_Strength,
    ''' m_fStre_Des, IndexLian, NumBigPole and nMark_Xiehe for later use. Many Input calls read into
    ''' a variable that is overwritten straight away. Those records exist in the file but are not
    ''' printed, and they cannot be dropped without shifting every value after them.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strT As String
        Dim sngL, sngH, sngReduce As Single

        Dim sngA As Single '立杆的纵距
        Dim sngC As Single
        Dim sngG As Single
        Dim sngH1 As Single
        Dim nT As Integer
        Dim nF As Integer
        Dim nG As Integer
        strT = ""
        ' A label string first, then two numbers read into sngG and discarded.
        Input(nFileNum, strT)
        Input(nFileNum, sngG)
        Input(nFileNum, sngG)
        ' This value is the strength quoted in every bending-stress verdict of the bar sections.
        Input(nFileNum, fSteelT_Strength) '钢筋强度

        Dim sngLeast As Single
        Dim sngWidth As Single
        Dim nBigPao As Single
        With frmTestMyControl.MyRechTxt1
            Call SetHead_2(False)
            .InsertLineString("依据规范:", False)
            Call SetDefault(False)
            WriteZWL(yGuifan("GB55023", False), True, False)
            WriteZWL(yGuifan("GB55006", False), True, False)
            WriteZWL(yGuifan("GB55005", False), True, False)

            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)

            Call SetHead_2(False)
            .InsertLineString("计算参数:", False)
            Call SetDefault(False)

            '钢管参数
            Input(nFileNum, sngReduce)
            ' The first reduction factor read is the one printed here, and it is also the one used
            ' for m_fStre_Des.
            WriteZWL_U_D("钢管强度为205.0 N/mm#2#，钢管强度折减系数取" + Format(sngReduce, "###0.00") + "。", True, False)
            ' For example, a factor of 0.90 gives 1.0 × 205 × 0.90 = 184.5.
            m_fStre_Des = 1.0# * 205 * sngReduce
            ' nT, sngC and the second sngReduce read here are not printed; nT is replaced by the
            ' tube index further down.
            Input(nFileNum, nT)
            .InsertString("之字形斜道扣件脚手架，", False)
            Input(nFileNum, sngC)
            Input(nFileNum, sngReduce)
            ' Two values are read back to back and only the second is printed as the longitudinal
            ' spacing. The transverse spacing is a single value, and the step length is again the
            ' second of two reads.
            Input(nFileNum, sngA)
            Input(nFileNum, sngA)
            .InsertString("立杆的纵距" + Format(sngA, "###0.00") + "米，", False)
            Input(nFileNum, sngA)
            .InsertString("立杆的横距" + Format(sngA, "###0.00") + "米，", False)
            Input(nFileNum, sngA)
            Input(nFileNum, sngA)
            .InsertLineString("立杆的步距" + Format(sngA, "###0.00") + "米。", False)

            ' Tube index. Values 0 to 19 each print one diameter × thickness string; any other
            ' value prints nothing after the label, leaving only the glyph from InsertLaDing.
            Input(nFileNum, nT)
            .InsertString("钢管类型为", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            If nT = 0 Then '48×3.5
                .InsertString("48×3.5，", False)
            ElseIf nT = 1 Then '48×3.25
                .InsertString("48×3.25，", False)
            ElseIf nT = 2 Then '48×3.2
                .InsertString("48×3.2，", False)
            ElseIf nT = 3 Then
                .InsertString("48×3.0，", False)
            ElseIf nT = 4 Then
                .InsertString("51×3.0，", False)
            ElseIf nT = 5 Then '48×2.9
                .InsertString("48×2.9，", False)
            ElseIf nT = 6 Then '48×2.8
                .InsertString("48×2.8，", False)
            ElseIf nT = 7 Then '48.3×3.6
                .InsertString("48.3×3.6，", False)
            ElseIf nT = 8 Then '48×2.7
                .InsertString("48×2.7，", False)
            ElseIf nT = 9 Then '48×2.6
                .InsertString("48×2.6，", False)
            ElseIf nT = 10 Then '48×2.5
                .InsertString("48×2.5，", False)
            ElseIf nT = 11 Then '48.3×3.5
                .InsertString("48.3×3.5，", False)
            ElseIf nT = 12 Then '48.3×3.25
                .InsertString("48.3×3.25，", False)
            ElseIf nT = 13 Then '48.3×3.2
                .InsertString("48.3×3.2，", False)
            ElseIf nT = 14 Then '48.3×3.0
                .InsertString("48.3×3.0，", False)
            ElseIf nT = 15 Then '48.3×2.9
                .InsertString("48.3×2.9，", False)
            ElseIf nT = 16 Then '48.3×2.8
                .InsertString("48.3×2.8，", False)
            ElseIf nT = 17 Then '48.3×2.7
                .InsertString("48.3×2.7，", False)
            ElseIf nT = 18 Then '48.3×2.6
                .InsertString("48.3×2.6，", False)
            ElseIf nT = 19 Then '48.3×2.5
                .InsertString("48.3×2.5，", False)
            End If

            .InsertLineString("", False)
            ' Run count, projected length and landing width come from the project parameter table
            ' through FindValue/getdata, not from the data file. Val returns 0 for text with no
            ' leading number, so a missing entry prints 0. nBigPao is a Single and "###0" prints
            ' it rounded.
            nBigPao = Val(getdata(FindValue("扣件式跑数", "")))
            sngWidth = Val(getdata(FindValue("扣件式斜道投影长", "")))
            sngLeast = Val(getdata(FindValue("扣件式平台宽度", "")))

            .InsertLineString("斜道跑数为" + Format(nBigPao, "###0"), False)
            .InsertLineString("斜道水平投影长为" + Format(sngWidth, "###0.00") + "m", False)
            .InsertLineString("斜道平台的宽度为" + Format(sngLeast, "###0.00") + "m", False)


            ' Of the three sngA reads that follow the type, only the last (the live load in kN/m²)
            ' is printed; nF then gives the number of working runs.
            Input(nFileNum, nT)  '小横杆类型
            Input(nFileNum, sngA)  '小横杆距支座的距离
            Input(nFileNum, sngA)
            Input(nFileNum, sngA)
            Input(nFileNum, nF) '序数
            .InsertString("斜道施工活荷载为" + Format(sngA, "###0.0") + "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertLineString("，斜道施工作业跑数为" + Format(nF, "#") + "。", False)

            '脚手板的类型
            Input(nFileNum, nF) '序数
            ' Plank record: an index, the load and a trailing integer. Only the load is printed.
            Input(nFileNum, sngReduce)
            Input(nFileNum, nT)

            .InsertString("脚手板荷载为" + Format(sngReduce, "###0.00") + "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertLineString("。", False)

            '栏杆的类型
            Input(nFileNum, nF) '序数
            ' Railing record: an index, the load and a value read into sngG and ignored.
            Input(nFileNum, sngReduce)
            Input(nFileNum, sngG)
            .InsertString("栏杆荷载为" + Format(sngReduce, "###0.00") + "kN/m", False)
            .InsertLineString("。", False)

            Input(nFileNum, nF) '序数
            Input(nFileNum, nT)
            ' The two fields keep the layout for the rest of the object; the branch below only
            ' prints it. nF = 0 selects the small-over-big wording and any other nF the
            ' big-over-small wording. nT values 0, 1 and 2 have their own sentences, and every
            ' other nT falls to the three-bar sentence.
            IndexLian = nF
            NumBigPole = nT
            If nF = 0 Then
                If nT = 0 Then
                    .InsertString("脚手板下小横杆在大横杆上面，且小横杆全部在主结点。", False)
                ElseIf nT = 1 Then
                    .InsertString("脚手板下小横杆在大横杆上面，且主结点间增加一根小横杆。", False)
                ElseIf nT = 2 Then
                    .InsertString("脚手板下小横杆在大横杆上面，且主结点间增加两根小横杆。", False)
                Else
                    .InsertString("脚手板下小横杆在大横杆上面，且主结点间增加三根小横杆。", False)
                End If
            Else
                If nT = 0 Then
                    .InsertString("脚手板下大横杆在小横杆上面，且大横杆全部在主结点。", False)
                ElseIf nT = 1 Then
                    .InsertString("脚手板下大横杆在小横杆上面，且主结点间增加一根大横杆。", False)
                ElseIf nT = 2 Then
                    .InsertString("脚手板下大横杆在小横杆上面，且主结点间增加两根大横杆。", False)
                Else
                    .InsertString("脚手板下大横杆在小横杆上面，且主结点间增加三根大横杆。", False)
                End If
            End If
            .InsertLineString("", False)
            ' Wind record: basic pressure, height coefficient and shape coefficient. The two
            ' coefficients are printed with four decimals.
            Input(nFileNum, sngL)
            Input(nFileNum, sngH)
            Input(nFileNum, sngH1)
            .InsertString("基本风压" + Format(sngL, "###0.00") + "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("，高度变化系数" + Format(sngH, "###0.0000"), False)
            .InsertLineString("，体型系数" + Format(sngH1, "###0.0000") + "。", False)

            ' Foundation record: characteristic bearing value, base area and adjustment factor.
            ' WriteBaseForce later reads its own values from its own records, not these.
            Input(nFileNum, sngL)
            Input(nFileNum, sngH)
            Input(nFileNum, sngH1)
            .InsertString("地基承载力特征值" + Format(sngL, "###0") + "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("，基础底面扩展面积" + Format(sngH, "###0.000") + "m", False)
            Call WriteUpNote("2", False)
            .InsertLineString("，地基承载力调整系数" + Format(sngH1, "###0.00") + "。", False)

            Input(nFileNum, nG)
            ' The flag is also kept in nMark_Xiehe. When it is 2 or 3 the file holds two integers
            ' and three reals that are consumed and dropped here; any other value has no extra
            ' record.
            nMark_Xiehe = nG
            If nG = 2 Or nG = 3 Then
                Input(nFileNum, nF)
                Input(nFileNum, nT)
                Input(nFileNum, sngL)
                Input(nFileNum, sngH)
                Input(nFileNum, sngH1)
            End If
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        End With
    End Sub

    ''' <summary>
    ''' Big-bar check for the layout where small bars rest on big bars: the big bar is treated as a
    ''' three-span continuous beam loaded by small-bar reactions. nS, the number of small bars added
    ''' between main nodes, selects the diagram, the printed coefficients and the divisor nS+1. nS =
    ''' 0 prints one sentence and reads nothing more for this section. nS above 3 still reads every
    ''' record but prints no picture and no point-load coefficient.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String) '计算大横杆
        Dim strT As String
        Dim sngA As Single
        Dim sngB As Single
        Dim sngC As Single
        Dim sngT As Single
        Dim sngH As Single
        Dim nS As Integer
        Dim nT As Integer
        strT = ""
        ' Section label, then nS, which decides whether the rest of the section's records exist.
        Input(nFileNum, strT)
        Input(nFileNum, nS)

        With frmTestMyControl.MyRechTxt1
            If nS = 0 Then
                .InsertString("斜道大横杆按照三跨连续梁进行强度和挠度计算，", False)
                .InsertLineString("但没有小横杆直接作用在大横杆的上面，无需计算。", False)

            Else
                .InsertString("斜道大横杆按照三跨连续梁进行强度和挠度计算，", False)
                .InsertLineString("小横杆在大横杆的上面。", False)

                .InsertString("用斜道小横杆支座的最大反力计算值，", False)
                .InsertLineString("在最不利荷载布置下计算大横杆的最大弯矩和变形。", False)
                Call WriteT3("1.荷载值计算", False)
                ' Each load line reads its operands and then its result. The result is printed as
                ' read, not recomputed, so the printed arithmetic is only as consistent as the
                ' data file.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                .InsertString("斜道小横杆的自重标准值  ", False)
                .InsertString("P", False)
                Call WriteDownNote("1", False)
                .InsertString("=" + Format(sngA, "###0.000") + "×", False)
                .InsertString(Format(sngB, "###0.000"), False)
                .InsertLineString("=" + Format(sngC, "###0.000") + "kN", False)


                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngT)
                Input(nFileNum, sngC)
                .InsertString("脚手板的荷载标准值  ", False)
                .InsertString("P", False)
                Call WriteDownNote("2", False)
                .InsertString("=" + Format(sngA, "###0.000") + "×", False)
                .InsertString(Format(sngB, "###0.000") + "×", False)
                .InsertString(Format(sngT, "###0.000") + "/", False)
                ' Prints nS+1 as the divisor, e.g. nS = 2 prints "/3"; the value after "=" is
                ' still the file's.
                .InsertString(Format(nS + 1, "###0"), False)
                .InsertLineString("=" + Format(sngC, "###0.000") + "kN", False)

                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngT)
                Input(nFileNum, sngC)
                .InsertString("      活荷载标准值  ", False)
                .InsertString("Q", False)
                .InsertString("=" + Format(sngA, "###0.000") + "×", False)
                .InsertString(Format(sngB, "###0.000") + "×", False)
                .InsertString(Format(sngT, "###0.000") + "/", False)

                .InsertString(Format(nS + 1, "###0"), False)
                .InsertLineString("=" + Format(sngC, "###0.000") + "kN", False)

                ' Design point load, printed as (1.3×self-weight + 1.3×planks + 1.5×live)/2. sngC
                ' is the file's result.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngT)
                Input(nFileNum, sngC)
                .InsertString("      荷载的计算值  ", False)
                .InsertString("P", False)
                .InsertString("=(1.3×" + Format(sngA, "###0.000") + "+", False)
                .InsertString("1.3×" + Format(sngB, "###0.000") + "+", False)
                .InsertString("1.5×" + Format(sngT, "###0.000"), False)
                .InsertLineString(")/2=" + Format(sngC, "###0.000") + "kN", False)

                Call WriteSpace(16, False)
                ' Picture for nS 1, 2 or 3; other values insert nothing but still get the caption
                ' below.
                If nS = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_A.BMP", 100, 100, True, False)
                ElseIf nS = 2 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_A.BMP", 100, 100, True, False)
                ElseIf nS = 3 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_B.BMP", 100, 100, True, False)
                End If

                Call SetDefault(False)

                Call WriteSpace(24, False)
                .InsertLineString("斜道大横杆计算简图", False)
                Call WriteT3("2.抗弯强度计算", False)
                .InsertLineString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
                .InsertLineString("均布荷载最大弯矩计算公式如下:", False)

                WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_4_1.BMP", 100, 100, True, False)
                Call SetDefault(False)

                .InsertLineString("集中荷载最大弯矩计算公式如下:", False)

                WriteSpace(16, False)
                If nS = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_5.BMP", 100, 100, True, False)
                ElseIf nS = 2 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_5.BMP", 100, 100, True, False)
                ElseIf nS = 3 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_7.BMP", 100, 100, True, False)
                End If

                Call SetDefault(False)
                ' Moment line following the printed formula: 0.08×(1.3×sngA)×sngB² plus a
                ' point-load term whose coefficient depends on nS, with sngB printed again as its
                ' lever. sngC is the file's moment in kN·m.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngT)
                Input(nFileNum, sngC)
                .InsertString("    M=0.08×(1.3×" + Format(sngA, "###0.000") + ")×", False)
                .InsertString(Format(sngB, "###0.000"), False)
                Call WriteUpNote("2", False)
                If nS = 1 Then
                    .InsertString("+0.175×" + Format(sngT, "###0.000") + "×", False)
                ElseIf nS = 2 Then
                    .InsertString("+0.267×" + Format(sngT, "###0.000") + "×", False)
                ElseIf nS = 3 Then
                    .InsertString("+0.417×" + Format(sngT, "###0.000") + "×", False)
                End If
                .InsertString(Format(sngB, "###0.000"), False)
                .InsertLineString("=" + Format(sngC, "###0.000") + "kN.m", False)

                ' Stress line printed as M×10⁶/W: M in kN·m becomes N·mm over W in mm³. For
                ' example, 0.400 and 4490.0 would read 0.400×10⁶/4490.0 ≈ 89.1 N/mm², but the
                ' number shown after "=" is the file's.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                .InsertString("σ=" + Format(sngA, "###0.000") + "×10", False)
                Call WriteUpNote("6", False)
                .InsertString("/" + Format(sngB, "###0.0"), False)
                .InsertString("=" + Format(sngC, "###0.000") + "N/mm", False)
                Call WriteUpNote("2", False)
                .InsertLineString("", False)

                ' Pass flag from the file. Exactly 1 passes; any other value prints the failure
                ' and clears gblnOpt, which also suppresses the closing success sentence.
                Input(nFileNum, nT)
                If nT = 1 Then
                    WriteW("斜道大横杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") _
                       + "N/mm#2#,满足要求!", True, True, False)
                Else
                    WriteW("斜道大横杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") _
                   + "N/mm#2#,不满足要求。建议调整纵向间距！", False, True, True)
                    gblnOpt = False
                End If

                .InsertLineString("", False)
                Call SetDefault(False)
                Call WriteT3("3.挠度计算", False)
                .InsertLineString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
                .InsertLineString("均布荷载最大挠度计算公式如下:", False)

                WriteSpace(4, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_4_2.BMP", 100, 100, True, False)
                Call SetDefault(False)

                .InsertLineString("集中荷载最大挠度计算公式如下:", False)

                WriteSpace(4, False)
                If nS = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_6.BMP", 100, 100, True, False)
                ElseIf nS = 2 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_6.BMP", 100, 100, True, False)
                ElseIf nS = 3 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_8.BMP", 100, 100, True, False)
                End If

                Call SetDefault(False)

                ' Five values: load, span (printed to the fourth power), two stiffness factors
                ' printed as 100×…×10⁵×…, and the file's deflection in mm.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngT)
                Input(nFileNum, sngH)
                Input(nFileNum, sngC)
                .InsertLineString("斜道大横杆自重均布荷载引起的最大挠度", False)
                .InsertString("    V", False)
                Call WriteDownNote("1", False)
                .InsertString("=0.677×" + Format(sngA, "###0.000") + "×", False)
                .InsertString(Format(sngB, "###0.00"), False)
                Call WriteUpNote("4", False)
                .InsertString("/(100×" + Format(sngT, "###0.000") + "×10", False)
                Call WriteUpNote("5", False)
                .InsertString("×" + Format(sngH, "###0.000") + ")", False)
                .InsertLineString("=" + Format(sngC, "###0.000") + "mm", False)

                ' Unfactored point load for deflection, printed as the sum of three parts divided
                ' by 2.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngT)
                Input(nFileNum, sngC)
                .InsertString("集中荷载标准值", False)
                .InsertString(" P", False)
                .InsertString("=(" + Format(sngA, "###0.000") + "+", False)
                .InsertString(Format(sngB, "###0.000") + "+", False)
                .InsertString(Format(sngT, "###0.000"), False)
                .InsertLineString(")/2=" + Format(sngC, "###0.000") + "kN", False)

                ' Same five-value shape as the uniform-load deflection. The coefficient text
                ' depends on nS, and the span is printed cubed.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngT)
                Input(nFileNum, sngH)
                Input(nFileNum, sngC)
                .InsertString("集中荷载标准值最不利分配引起的最大挠度", False)
                .InsertLineString("", False)
                .InsertString("    V", False)

                Call WriteDownNote("2", False)
                If nS = 1 Then
                    .InsertString("=1.146×" + Format(sngA, "###0.000") + "×", False)
                ElseIf nS = 2 Then
                    .InsertString("=1.883×" + Format(sngA, "###0.000") + "×", False)
                ElseIf nS = 3 Then
                    .InsertString("=3.029×" + Format(sngA, "###0.000") + "×", False)
                End If
                .InsertString(Format(sngB, "###0.00"), False)
                Call WriteUpNote("3", False)
                .InsertString("/(100×" + Format(sngT, "###0.000") + "×10", False)
                Call WriteUpNote("5", False)
                .InsertString("×" + Format(sngH, "###0.000") + ")", False)
                .InsertLineString("=" + Format(sngC, "###0.000") + "mm", False)

                ' Three values are read but only the last, the total deflection, is printed; V1
                ' and V2 appear only as symbols.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                .InsertLineString("最大挠度和", False)
                .InsertString("    V=V", False)
                Call WriteDownNote("1", False)
                .InsertString("+V", False)
                Call WriteDownNote("2", False)
                .InsertLineString("=" + Format(sngC, "###0.000") + "mm", False)

                ' The first value is the span printed in the "/150 and 10mm" limit wording, then
                ' the pass flag, with the same rule as the strength flag.
                Input(nFileNum, sngA)
                Input(nFileNum, nT)
                If nT = 1 Then
                    WriteW("斜道大横杆的最大挠度小于" + Format(sngA, "###0.0") + "/150与10mm,满足要求!", True, True, False)
                Else
                    WriteW("斜道大横杆的最大挠度大于" + Format(sngA, "###0.0") + "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
                    gblnOpt = False
                End If
                Call SetDefault(False)
            End If

        End With
    End Sub
    '斜道大横杆在小横杆上面，按均布荷载计算大横杆

    Private Sub CalBigPole1(ByVal nFileNum As Integer, ByVal strPath As String) '计算大横杆
        ' Big-bar check for the layout where big bars rest on small bars. Planks and live load act
        ' as a uniform load on a three-span continuous beam, so there are no point loads and no
        ' per-nS pictures. Every record of the section is always read, because there is no early
        ' exit.
        Dim strT As String
        Dim sngA As Single
        Dim sngB As Single
        Dim sngC As Single
        Dim sngD As Single
        Dim sngF As Single
        Dim nS As Integer
        Dim sngG As Single
        Dim nT As Integer
        strT = ""
        Input(nFileNum, strT)
        ' nS is used only as the printed divisor nS+1 in the plank and live-load lines.
        Input(nFileNum, nS)

        With frmTestMyControl.MyRechTxt1
            .InsertString("斜道大横杆按照三跨连续梁进行强度和挠度计算，", False)
            .InsertLineString("斜道大横杆在小横杆的上面。", False)

            .InsertLineString("按照大横杆上面的脚手板和活荷载作为均布荷载计算大横杆的最大弯矩和变形。", False)
            Call WriteT3("1.均布荷载值计算", False)
            ' Self-weight of the big bar as a line load in kN/m.
            Input(nFileNum, sngG)
            .InsertString("大横杆的自重标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("1", False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "kN/m", False)


            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngG)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("2", False)
            .InsertString("=" + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(sngB, "###0.000") + "/", False)
            .InsertString(Format(nS + 1, "###0"), False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "kN/m", False)

            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngG)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(sngB, "###0.000") + "/", False)
            .InsertString(Format(nS + 1, "###0"), False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "kN/m", False)

            ' Five values in one group: two permanent standard loads, the live standard load, then
            ' the static design value and the live design value. They are printed in a different
            ' order (A, B, G, then C, D), so what must match the file is the read order.
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            Input(nFileNum, sngG)
            Input(nFileNum, sngD)
            .InsertString("    静荷载的计算值  ", False)
            .InsertString("q", False)
            Call WriteDownNote("1", False)
            .InsertString("=1.3×" + Format(sngA, "###0.000") + "+", False)
            .InsertString("1.3×" + Format(sngB, "###0.000"), False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "kN/m", False)

            .InsertString("    活荷载的计算值  ", False)
            .InsertString("q", False)
            Call WriteDownNote("2", False)
            .InsertString("=1.5×" + Format(sngC, "###0.000"), False)
            .InsertLineString("=" + Format(sngD, "###0.000") + "kN/m", False)

            Call WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩", False)
            .InsertLineString("跨中最大弯矩计算公式如下:", False)


            WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_1.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("跨中最大弯矩为", False)
            ' Span moment: sngA and sngC are the static and live design loads, sngB the span
            ' printed squared, and sngG the file's moment. The support moment below reads the same
            ' four-value shape with a negative sign in the text.
            Input(nFileNum, sngA)
            Input(nFileNum, sngC)
            Input(nFileNum, sngB)
            Input(nFileNum, sngG)
            .InsertString("    M", False)
            Call WriteDownNote("1", False)
            .InsertString("=(0.08×" + Format(sngA, "###0.000") + "+", False)
            .InsertString("0.101×" + Format(sngC, "###0.000") + ")×", False)
            .InsertString(Format(sngB, "###0.000"), False)
            Call WriteUpNote("2", False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "kN.m", False)

            .InsertLineString("支座最大弯矩计算公式如下:", False)


            WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_3.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("支座最大弯矩为", False)
            Input(nFileNum, sngA)
            Input(nFileNum, sngC)
            Input(nFileNum, sngB)
            Input(nFileNum, sngG)
            .InsertString("    M", False)
            Call WriteDownNote("2", False)
            .InsertString("=-(0.10×" + Format(sngA, "###0.000") + "+", False)
            .InsertString("0.117×" + Format(sngC, "###0.000") + ")×", False)
            .InsertString(Format(sngB, "###0.000"), False)
            Call WriteUpNote("2", False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "kN.m", False)

            .InsertLineString("我们选择支座弯矩和跨中弯矩的最大值进行强度验算：", False)
            ' sngA is whichever moment the file chose as governing, as the sentence above says;
            ' sngB is the section modulus and sngG the stress.
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngG)
            .InsertString("    σ=" + Format(sngA, "###0.000") + "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" + Format(sngB, "###0.0"), False)
            .InsertString("=" + Format(sngG, "###0.000") + "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, nT)
            If nT = 1 Then
                WriteW("斜道大横杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") _
                   + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("斜道大横杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") _
               + "N/mm#2#,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            Call SetDefault(False)
            Call WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)

            WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_2.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' Standard loads for deflection: sngA plus sngB give q1 = sngG, and sngC alone is q2.
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)  '超载
            Input(nFileNum, sngC)
            Input(nFileNum, sngG)
            .InsertString("静荷载标准值", False)
            .InsertString(" q", False)
            Call WriteDownNote("1", False)
            .InsertString("=" + Format(sngA, "###0.000") + "+", False)
            .InsertString(Format(sngB, "###0.000"), False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "kN/m", False)

            .InsertString("活荷载标准值", False)
            .InsertString(" q", False)
            Call WriteDownNote("2", False)
            .InsertLineString("=" + Format(sngC, "###0.000") + "kN/m", False)

            ' Six values read as q1, q2 (into sngF), span, two stiffness factors and the result.
            ' sngF is printed with the second coefficient, so the read order differs from the
            ' alphabetical variable order.
            Input(nFileNum, sngA)
            Input(nFileNum, sngF)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            Input(nFileNum, sngD)
            Input(nFileNum, sngG)
            .InsertLineString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=(0.677×", False)
            .InsertString(Format(sngA, "###0.000") + "+0.990×", False)
            .InsertString(Format(sngF, "###0.000") + ")×", False)
            .InsertString(Format(sngB, "###0.0"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(100×" + Format(sngC, "###0.00") + "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" + Format(sngD, "###0.0") + ")", False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "mm", False)
            ' Span value for the limit wording, then the pass flag; a value other than 1 clears
            ' gblnOpt.
            Input(nFileNum, sngA)
            Input(nFileNum, nT)
            If nT = 1 Then
                WriteW("大横杆的最大挠度小于" + Format(sngA, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("大横杆的最大挠度大于" + Format(sngA, "###0.0") + "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            Call SetDefault(False)
        End With
    End Sub

    '斜道小横杆的强度和挠度验算
    Private Sub CalSmallPole2(ByVal nFileNum As Integer, ByVal strPath As String) '计算小横杆
        ' Small-bar check for the layout where small bars rest on big bars: a simple beam under
        ' uniform plank and live load, with no point loads. nS appears only as the divisor nS+1 in
        ' the load lines. Every record of the section is always read.
        Dim strT As String
        Dim sngA As Single
        Dim sngB As Single
        Dim sngC As Single
        Dim sngD As Single
        Dim nS As Integer
        Dim sngG As Single
        Dim nT As Integer
        strT = ""
        Input(nFileNum, strT)
        Input(nFileNum, nS)

        With frmTestMyControl.MyRechTxt1
            .InsertString("斜道小横杆按照简支梁进行强度和挠度计算，", False)
            .InsertLineString("小横杆在大横杆的上面。", False)
            .InsertLineString("按照小横杆上面的脚手板和活荷载作为均布荷载计算小横杆的最大弯矩和变形。", False)
            Call WriteT3("1.均布荷载值计算", False)

            Input(nFileNum, sngG)
            .InsertString("斜道小横杆的自重标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("1", False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "kN/m", False)


            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngG)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("2", False)
            .InsertString("=" + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(sngB, "###0.000") + "/", False)
            .InsertString(Format(nS + 1, "###0"), False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "kN/m", False)

            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngG)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(sngB, "###0.000") + "/", False)
            .InsertString(Format(nS + 1, "###0"), False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "kN/m", False)

            ' Design line load printed as 1.3×sngA + 1.3×sngB + 1.5×sngC; sngD is the file's
            ' result.
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            Input(nFileNum, sngD)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("q", False)
            .InsertString("=1.3×" + Format(sngA, "###0.000") + "+", False)
            .InsertString("1.3×" + Format(sngB, "###0.000") + "+", False)
            .InsertString("1.5×" + Format(sngC, "###0.000"), False)
            .InsertLineString("=" + Format(sngD, "###0.000") + "kN/m", False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_A.BMP", 100, 100, True, False)
            Call SetDefault(False)

            Call WriteSpace(24, False)
            .InsertLineString("斜道小横杆计算简图", False)

            Call WriteT3("2.抗弯强度计算", False)
            .InsertLineString("最大弯矩考虑为简支梁均布荷载作用下的弯矩", False)
            .InsertLineString("计算公式如下:", False)


            WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_1.BMP", 100, 100, True, False)
            Call SetDefault(False)

            ' Simple-beam moment printed as q×l²/8. For example, q = 2.000 and l = 1.050 print
            ' 2.000×1.050²/8, and the file's value 0.276 follows.
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            .InsertString("    M=" + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(sngB, "###0.000"), False)
            Call WriteUpNote("2", False)
            .InsertString("/8", False)
            .InsertLineString("=" + Format(sngC, "###0.000") + "kN.m", False)

            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            .InsertString("    σ=" + Format(sngA, "###0.000") + "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" + Format(sngB, "###0.0"), False)
            .InsertString("=" + Format(sngC, "###0.000") + "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)

            ' Pass flag; the failure text suggests spacing or bar-count changes and clears
            ' gblnOpt.
            Input(nFileNum, nT)
            If nT = 1 Then
                WriteW("斜道小横杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") _
                   + "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW("斜道小横杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") _
               + "N/mm#2#,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)


            Call WriteT3("3.挠度计算", False)
            .InsertLineString("最大挠度考虑为简支梁均布荷载作用下的挠度", False)
            .InsertLineString("计算公式如下:", False)

            WriteSpace(4, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_2.BMP", 100, 100, True, False)
            Call SetDefault(False)

            ' Standard uniform load for deflection: the three parts summed without factors, with
            ' the total as the fourth value.
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            Input(nFileNum, sngD)

            .InsertString("荷载标准值", False)
            .InsertString(" q", False)
            .InsertString("=" + Format(sngA, "###0.000") + "+", False)
            .InsertString(Format(sngB, "###0.000") + "+", False)
            .InsertString(Format(sngC, "###0.000"), False)
            .InsertLineString("=" + Format(sngD, "###0.000") + "kN/m", False)

            ' Printed as 5×q×l⁴/(384×I×10⁵×E). The span and the result come from the file, and
            ' nothing is recomputed here.
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)  '跨度
            Input(nFileNum, sngC)  '惯性矩
            Input(nFileNum, sngD)  '弹性模量
            Input(nFileNum, sngG)
            .InsertLineString("简支梁均布荷载作用下的最大挠度", False)
            .InsertString("    V=5.0×", False)
            .InsertString(Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(sngB, "###0.0"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(384×" + Format(sngC, "###0.00") + "×10", False)
            Call WriteUpNote("5", False)
            .InsertString("×" + Format(sngD, "###0.0") + ")", False)
            .InsertLineString("=" + Format(sngG, "###0.000") + "mm", False)

            Input(nFileNum, sngA)
            Input(nFileNum, nT)
            If nT = 1 Then
                WriteW("斜道小横杆的最大挠度小于" + Format(sngA, "###0.0") + "/150与10mm,满足要求!", True, True, False)
            Else
                WriteW("斜道小横杆的最大挠度大于" + Format(sngA, "###0.0") + "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)

        End With
    End Sub

    ''' <summary>
    ''' Small-bar check for the layout where big bars rest on small bars: the small bar is a simple
    ''' beam carrying big-bar reactions as point loads. nS = 0 prints that no big bar bears on it
    ''' and reads nothing more for this section. nS 1, 2 and 3 choose the diagram, the point-load
    ''' lever text and the deflection form. Larger values read every record but print no picture and
    ''' no lever.
    ''' </summary>
    Private Sub CalSmallPole1(ByVal nFileNum As Integer, ByVal strPath As String) '计算小横杆
        Dim strT As String
        Dim sngA As Single
        Dim sngB As Single
        Dim sngC As Single
        Dim sngD As Single
        Dim sngT As Single
        Dim nS As Integer
        Dim sngG As Single
        Dim nT As Integer
        strT = ""
        Input(nFileNum, strT)
        Input(nFileNum, nS)

        With frmTestMyControl.MyRechTxt1
            If nS = 0 Then
                .InsertString("斜道小横杆按照简支梁进行强度和挠度计算，", False)
                .InsertLineString("但没有大横杆直接铺在小横杆的上面，无需计算。", False)

            Else
                .InsertString("斜道小横杆按照简支梁进行强度和挠度计算，", False)
                .InsertLineString("大横杆在小横杆的上面。", False)

                .InsertString("用斜道大横杆支座的最大反力计算值，", False)
                .InsertLineString("在最不利荷载布置下计算小横杆的最大弯矩和变形。", False)
                Call WriteT3("1.荷载值计算", False)

                ' Big-bar self-weight as a point load, printed as unit weight × length.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                .InsertString("斜道大横杆的自重标准值  ", False)
                .InsertString("P", False)
                Call WriteDownNote("1", False)
                .InsertString("=" + Format(sngA, "###0.000") + "×", False)
                .InsertString(Format(sngB, "###0.000"), False)
                .InsertLineString("=" + Format(sngC, "###0.000") + "kN", False)


                ' Plank and live-load point values, each printed with nS+1 as the divisor.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngT)
                Input(nFileNum, sngC)
                .InsertString("脚手板的荷载标准值  ", False)
                .InsertString("P", False)
                Call WriteDownNote("2", False)
                .InsertString("=" + Format(sngA, "###0.000") + "×", False)
                .InsertString(Format(sngB, "###0.000") + "×", False)
                .InsertString(Format(sngT, "###0.000") + "/", False)
                .InsertString(Format(nS + 1, "###0"), False)
                .InsertLineString("=" + Format(sngC, "###0.000") + "kN", False)

                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngT)
                Input(nFileNum, sngC)
                .InsertString("      活荷载标准值  ", False)
                .InsertString("Q", False)
                .InsertString("=" + Format(sngA, "###0.000") + "×", False)
                .InsertString(Format(sngB, "###0.000") + "×", False)
                .InsertString(Format(sngT, "###0.000") + "/", False)

                .InsertString(Format(nS + 1, "###0"), False)
                .InsertLineString("=" + Format(sngC, "###0.000") + "kN", False)

                ' Design point load with 1.3, 1.3 and 1.5 factors; sngC is the file's result.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngT)
                Input(nFileNum, sngC)
                .InsertString("      荷载的计算值  ", False)
                .InsertString("P", False)
                .InsertString("=1.3×" + Format(sngA, "###0.000") + "+", False)
                .InsertString("1.3×" + Format(sngB, "###0.000") + "+", False)
                .InsertString("1.5×" + Format(sngT, "###0.000"), False)
                .InsertLineString("=" + Format(sngC, "###0.000") + "kN", False)

                Call WriteSpace(16, False)
                If nS = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_0.BMP", 100, 100, True, False)
                ElseIf nS = 2 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_0.BMP", 100, 100, True, False)
                ElseIf nS = 3 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_3_0.BMP", 100, 100, True, False)
                End If

                Call SetDefault(False)

                Call WriteSpace(24, False)
                .InsertLineString("斜道小横杆计算简图", False)

                Call WriteT3("2.抗弯强度计算", False)
                .InsertLineString("最大弯矩考虑为小横杆自重均布荷载与荷载的计算值最不利分配的弯矩和", False)
                .InsertLineString("均布荷载最大弯矩计算公式如下:", False)

                WriteSpace(4, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_1.BMP", 100, 100, True, False)
                Call SetDefault(False)

                .InsertLineString("集中荷载最大弯矩计算公式如下:", False)

                WriteSpace(4, False)
                If nS = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_3.BMP", 100, 100, True, False)
                ElseIf nS = 2 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_3.BMP", 100, 100, True, False)
                ElseIf nS = 3 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_3_3.BMP", 100, 100, True, False)
                End If

                Call SetDefault(False)
                ' Moment printed as 1.3×q×l²/8 plus P×l divided by 4, 3 or 2 for nS 1, 2 and 3.
                ' For example, nS = 2 with P = 1.200 and l = 1.050 prints 1.200×1.050/3, which is
                ' 0.420 for that term; sngD is the file's total.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Input(nFileNum, sngD)
                .InsertString("M=(1.3×" + Format(sngA, "###0.000") + ")×", False)
                .InsertString(Format(sngB, "###0.000"), False)
                Call WriteUpNote("2", False)
                .InsertString("/8+" + Format(sngC, "###0.000") + "×", False)
                If nS = 1 Then
                    .InsertString(Format(sngB, "###0.000") + "/4", False)
                ElseIf nS = 2 Then
                    .InsertString(Format(sngB, "###0.000") + "/3", False)
                ElseIf nS = 3 Then
                    .InsertString(Format(sngB, "###0.000") + "/2", False)
                End If
                .InsertLineString("=" + Format(sngD, "###0.000") + "kN.m", False)

                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngD)
                ' Uses glyph index 6, the same one placed before the stress values in
                ' WritePoleStability, in place of a typed stress symbol.
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                .InsertString("=" + Format(sngA, "###0.000") + "×10", False)
                Call WriteUpNote("6", False)
                .InsertString("/" + Format(sngB, "###0.0"), False)
                .InsertString("=" + Format(sngD, "###0.000") + "N/mm", False)
                Call WriteUpNote("2", False)
                .InsertLineString("", False)

                ' Pass flag for strength; the rule is the same as in the other bar checks.
                Input(nFileNum, nT)
                If nT = 1 Then
                    WriteW("斜道小横杆的计算强度小于" + Format(fSteelT_Strength, "###0.0") _
                       + "N/mm#2#,满足要求!", True, True, False)
                Else
                    WriteW("斜道小横杆的计算强度大于" + Format(fSteelT_Strength, "###0.0") _
                   + "N/mm#2#,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                    gblnOpt = False
                End If

                .InsertLineString("", False)
                Call SetDefault(False)
                Call WriteT3("3.挠度计算", False)
                .InsertLineString("最大挠度考虑为小横杆自重均布荷载与荷载的计算值最不利分配的挠度和", False)
                .InsertLineString("均布荷载最大挠度计算公式如下:", False)


                WriteSpace(4, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_2.BMP", 100, 100, True, False)
                Call SetDefault(False)

                .InsertLineString("集中荷载最大挠度计算公式如下:", False)

                WriteSpace(4, False)

                If nS = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_7_4.BMP", 100, 100, True, False)
                ElseIf nS = 2 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_2_4.BMP", 100, 100, True, False)
                ElseIf nS = 3 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_3_4.BMP", 100, 100, True, False)
                End If

                Call SetDefault(False)

                ' Uniform self-weight deflection in the simple-beam form 5ql⁴/384EI, read as five
                ' values with the result last.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Input(nFileNum, sngD)
                Input(nFileNum, sngG)
                .InsertLineString("斜道小横杆自重均布荷载引起的最大挠度", False)
                .InsertString("    V", False)
                Call WriteDownNote("1", False)
                .InsertString("=5.0×" + Format(sngA, "###0.000") + "×", False)
                .InsertString(Format(sngB, "###0.00"), False)
                Call WriteUpNote("4", False)
                .InsertString("/(384×" + Format(sngC, "###0.000") + "×10", False)
                Call WriteUpNote("5", False)
                .InsertString("×" + Format(sngD, "###0.000") + ")", False)
                .InsertLineString("=" + Format(sngG, "###0.000") + "mm", False)

                ' Unfactored point load: three parts summed, printed without dividing by two,
                ' unlike CalBigPole2.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Input(nFileNum, sngG)
                .InsertString("集中荷载标准值", False)
                .InsertString(" P", False)
                .InsertString("=" + Format(sngA, "###0.000") + "+", False)
                .InsertString(Format(sngB, "###0.000") + "+", False)
                .InsertString(Format(sngC, "###0.000"), False)
                .InsertLineString("=" + Format(sngG, "###0.000") + "kN", False)

                ' Point-load deflection. nS = 1 prints the span three times (l³ over 48EI), nS = 2
                ' prints a bracketed two-term expression over 72EI, and nS = 3 prints a 19/384
                ' form. sngG is the file's value in every case; for other nS values only "V2 ="
                ' and the result appear.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Input(nFileNum, sngD)
                Input(nFileNum, sngG)
                .InsertLineString("集中荷载标准值最不利分配引起的最大挠度", False)
                .InsertString("    V", False)

                Call WriteDownNote("2", False)
                If nS = 1 Then
                    .InsertString("=" + Format(sngA, "###0.000") + "×", False)
                    .InsertString(Format(sngB, "###0.0") + "×", False)
                    .InsertString(Format(sngB, "###0.0") + "×", False)
                    .InsertString(Format(sngB, "###0.0"), False)
                    .InsertString("/(48×" + Format(sngC, "###0.00") + "×10", False)
                    Call WriteUpNote("5", False)
                    .InsertString("×" + Format(sngD, "###0.0") + ")", False)
                ElseIf nS = 2 Then
                    .InsertString("=" + Format(sngA, "###0.000") + "×", False)
                    .InsertString(Format(sngB, "###0.0") + "×(3×", False)
                    .InsertString(Format(sngB, "###0.0"), False)
                    Call WriteUpNote("2", False)
                    .InsertString("-4×" + Format(sngB, "###0.0"), False)
                    Call WriteUpNote("2", False)
                    .InsertString("/9)", False)
                    .InsertString("/(72×" + Format(sngC, "###0.00") + "×10", False)
                    Call WriteUpNote("5", False)
                    .InsertString("×" + Format(sngD, "###0.0") + ")", False)
                ElseIf nS = 3 Then
                    .InsertString("=19×" + Format(sngA, "###0.000") + "×", False)
                    .InsertString(Format(sngB, "###0.0"), False)
                    Call WriteUpNote("3", False)
                    .InsertString("/(384×" + Format(sngC, "###0.00") + "×10", False)
                    Call WriteUpNote("5", False)
                    .InsertString("×" + Format(sngD, "###0.0") + ")", False)
                End If
                .InsertLineString("=" + Format(sngG, "###0.000") + "mm", False)

                ' Three values, of which only the total deflection sngG is printed.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngG)
                .InsertLineString("最大挠度和", False)
                .InsertString("    V=V", False)
                Call WriteDownNote("1", False)
                .InsertString("+V", False)
                Call WriteDownNote("2", False)
                .InsertLineString("=" + Format(sngG, "###0.000") + "mm", False)

                Input(nFileNum, sngA)
                Input(nFileNum, nT)
                If nT = 1 Then
                    ' Only this pass branch switches to red before calling WriteW; the other
                    ' verdicts leave colouring to WriteW.
                    Call SetRed_Color(False)
                    WriteW("斜道小横杆的最大挠度小于" + Format(sngA, "###0.0") + "/150与10mm,满足要求!", True, True, False)

                Else
                    WriteW("斜道小横杆的最大挠度大于" + Format(sngA, "###0.0") + "/150与10mm,不满足要求!建议调整排距、纵距或增加主节点间横杆的根数！", False, True, True)
                    gblnOpt = False
                End If



                .InsertLineString("", False)
                Call SetDefault(False)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Fastener slip check: prints the rule R ≤ Rc, builds the design force R from self-weight,
    ''' planks and live load, and reads the outcome flag. nS again only supplies the divisor nS+1.
    ''' Flag 1 means a single fastener passes. Flag 2 means a single fastener fails but a double one
    ''' passes, which leaves gblnOpt unchanged. Any other flag means even a double fastener fails
    ''' and clears gblnOpt.
    ''' </summary>
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sngA As Single
        Dim sngB As Single
        Dim sngC As Single
        Dim sngE As Single
        Dim nS, nT As Integer
        Dim strT As String
        strT = ""
        Input(nFileNum, strT)
        Input(nFileNum, nS)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)

            WriteSpace(32, False)
            .InsertString("R ≤ R", False)
            Call WriteDownNote("c", False)

            .InsertLineString("", False)
            .InsertString("其中  R", False)
            Call WriteDownNote("c", False)
            .InsertLineString(" —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", False)
            .InsertLineString("     R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)

            Call WriteT3("1.荷载值计算", False)

            ' Bar self-weight as a point load: unit weight × length = sngE.
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngE)
            .InsertString("横杆的自重标准值    ", False)
            .InsertString("P", False)
            Call WriteDownNote("1", False)
            .InsertString("=" + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(sngB, "###0.000"), False)
            .InsertLineString("=" + Format(sngE, "###0.000") + "kN", False)

            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            Input(nFileNum, sngE)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            Call WriteDownNote("2", False)
            .InsertString("=" + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(sngB, "###0.000") + "×", False)
            .InsertString(Format(sngC, "###0.000") + "/", False)
            .InsertString(Format(nS + 1, "###0"), False)
            .InsertLineString("=" + Format(sngE, "###0.000") + "kN", False)

            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            Input(nFileNum, sngE)
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(sngB, "###0.000") + "×", False)
            .InsertString(Format(sngC, "###0.000") + "/", False)

            .InsertString(Format(nS + 1, "###0"), False)
            .InsertLineString("=" + Format(sngE, "###0.000") + "kN", False)

            ' Design force R, printed with 1.3, 1.3 and 1.5 factors. The comparison with the
            ' fastener capacity is not made here; only the outcome flag below is read.
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            Input(nFileNum, sngE)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("R", False)
            .InsertString("=1.3×" + Format(sngA, "###0.000") + "+", False)
            .InsertString("1.3×" + Format(sngB, "###0.000") + "+", False)
            .InsertString("1.5×" + Format(sngC, "###0.000"), False)
            .InsertLineString("=" + Format(sngE, "###0.000") + "kN", False)

            Input(nFileNum, nT)
            If nT = 1 Then
                WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
            ElseIf nT = 2 Then
                WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
            Else
                WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertLineString("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN；", False)
            .InsertLineString("双扣件在20kN的荷载下会滑动,其抗滑承载力可取12.0kN。", False)
        End With
    End Sub



    ''' <summary>
    ''' Prints the standard loads on one pole, the wind pressure, the design axial force and the
    ''' wind moment, storing NGk, NQk and ff_Xiehe along the way. Two wind flags are read from
    ''' separate records. When the first is 1, the file also holds an extra copy of the axial-force
    ''' block that is read and discarded before the printed copy.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String) '计算荷载
        Dim strT As String
        Dim sngA As Single
        Dim sngB As Single
        Dim sngC As Single
        Dim sngD As Single
        Dim sngE As Single
        Dim nS, nF As Integer, nG As Integer

        Dim nMark As Integer
        strT = ""
        Input(nFileNum, strT)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)
            ' Five values: the per-metre structure weight, its multiplier, an optional second
            ' coefficient and multiplier, and the total N_G1.
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            Input(nFileNum, sngD)
            Input(nFileNum, sngE)
            .InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" + Format(sngA, "###0.0000"), False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G1", False)
            .InsertString(" = " + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(sngB, "###0.000"), False)
            ' The second term of N_G1 is printed only when its coefficient exceeds 0.01. With 0.0
            ' it is hidden, but the total sngE is still the file's value.
            If sngC > 0.01 Then
                .InsertString("+" + Format(sngC, "###0.000") + "×", False)
                .InsertString(Format(sngD, "###0.000"), False)
            End If
            .InsertString("=" + Format(sngE, "###0.000") + "kN", False)
            .InsertLineString("", False)
            Input(nFileNum, sngA)
            Input(nFileNum, nF)
            .InsertString("(2)脚手板的自重标准值(kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertString("本例中可采用冲压钢脚手板，标准值为" + Format(sngA, "###0.00"), False)
            .InsertLineString("", False)

            ' N_G2 is printed as plank load × nG × sngB × (sngC + sngD), with "/2" appended only
            ' when the flag nF is 1; sngE is the file's total.
            Input(nFileNum, nG)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            Input(nFileNum, sngD)
            Input(nFileNum, nF)
            Input(nFileNum, sngE)
            WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G2", False)
            .InsertString(" = " + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(nG, "###0") + "×", False)
            .InsertString(Format(sngB, "###0.000") + "×(", False)
            .InsertString(Format(sngC, "###0.000") + "+", False)
            .InsertString(Format(sngD, "###0.000") + ")", False)
            If nF = 1 Then
                .InsertString("/2", False)
            End If
            .InsertString("=" + Format(sngE, "###0.000") + "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, sngA)
            Input(nFileNum, nF)
            .InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)
            .InsertString("本例中可采用栏杆与冲压钢脚手板挡板，标准值为" + Format(sngA, "###0.00"), False)
            .InsertLineString("", False)

            ' N_G3 is printed as railing load × sngB × nF.
            Input(nFileNum, nF)
            Input(nFileNum, sngB)
            Input(nFileNum, sngE)
            WriteSpace(12, False)
            .InsertString("N", False)
            Call WriteDownNote("G3", False)
            .InsertString(" = " + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(sngB, "###0.000") + "×", False)
            .InsertString(Format(nF, "###0") + "", False)
            .InsertString("=" + Format(sngE, "###0.000") + "kN", False)
            .InsertLineString("", False)
            ' Five reads, with sngE read twice; the second sngE is the total N_G, printed and kept
            ' as NGk.
            Input(nFileNum, sngA)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            Input(nFileNum, sngE)
            Input(nFileNum, sngE)
            .InsertString("经计算得到，静荷载标准值 N", False)
            Call WriteDownNote("G", False)
            .InsertString(" = N", False)
            Call WriteDownNote("G1", False)
            .InsertString("+N", False)
            Call WriteDownNote("G2", False)
            .InsertString("+N", False)
            Call WriteDownNote("G3", False)
            .InsertString(" = " + Format(sngE, "###0.000") + "kN。", False)
            .InsertLineString("", False)


            NGk = sngE

            .InsertLineString("", False)
            ' N_Q is printed as live load × nF × sngB × sngC / 2; the file's result becomes NQk.
            Input(nFileNum, sngA)
            Input(nFileNum, nF)
            Input(nFileNum, sngB)
            Input(nFileNum, sngC)
            Input(nFileNum, sngE)
            .InsertString("经计算得到，活荷载标准值 N", False)
            Call WriteDownNote("Q", False)
            .InsertString(" = " + Format(sngA, "###0.000") + "×", False)
            .InsertString(Format(nF, "###0") + "×", False)
            .InsertString(Format(sngB, "###0.000") + "×", False)
            .InsertString(Format(sngC, "###0.000") + "/2", False)

            .InsertString("=" + Format(sngE, "###0.000") + "kN", False)
            .InsertLineString("", False)

            NQk = sngE
            ' First wind flag. When it is not 1, no wind-pressure text is printed and the
            ' discarded block below is not read either.
            Input(nFileNum, nMark)
            If nMark = 1 Then
                .InsertString("风荷载标准值应按照以下公式计算", False)
                .InsertLineString("", False)
                WriteSpace(4, False)
                ' Wind formula picture; the three factors follow, each read just before it is
                ' printed.
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Input(nFileNum, sngA)
                .InsertString("其中  W", False)
                Call WriteDownNote("0", False)
                .InsertString(" —— 基本风压(kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString(")，    W", False)
                Call WriteDownNote("0", False)
                .InsertString(" = " + Format(sngA, "###0.000"), False)
                .InsertLineString("", False)

                Input(nFileNum, sngB)
                .InsertString("      U", False)
                Call WriteDownNote("z", False)
                .InsertString(" —— 风荷载高度变化系数，U", False)
                Call WriteDownNote("z", False)
                .InsertString(" = " + Format(sngB, "###0.000"), False)
                .InsertLineString("", False)

                Input(nFileNum, sngC)

                .InsertString("     U", False)
                Call WriteDownNote("s", False)
                .InsertString(" —— 风荷载体型系数：    U", False)
                Call WriteDownNote("s", False)
                .InsertString(" = " + Format(sngC, "###0.000"), False)
                .InsertLineString("", False)

                ' W_k as read is printed as the product of W0, Uz and Us; the product is not
                ' recomputed.
                Input(nFileNum, sngE)
                .InsertString("经计算得到：W", False)
                Call WriteDownNote("k", False)

                .InsertString(" = " + Format(sngA, "###0.000") + "×", False)
                .InsertString(Format(sngB, "###0.000") + "×", False)
                .InsertString(Format(sngC, "###0.000"), False)
                .InsertString(" = " + Format(sngE, "###0.000") + "kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
            End If

            ' When the first wind flag is 1 this reads, without printing, a record set shaped like
            ' the printed axial-force block. nS 0 or 1 gives three values plus three more when nF
            ' is 1 or 2; nS 2 or 3 gives five values; any other nS reads nothing more.
            If nMark = 1 Then

                Input(nFileNum, nS)
                Input(nFileNum, nF)
                If nS = 0 Or nS = 1 Then
                    Input(nFileNum, sngA)
                    Input(nFileNum, sngB)
                    Input(nFileNum, sngE)
                    If nF = 1 Or nF = 2 Then
                        Input(nFileNum, sngA)
                        Input(nFileNum, sngB)
                        Input(nFileNum, sngE)
                    End If
                ElseIf nS = 2 Or nS = 3 Then
                    Input(nFileNum, sngA)
                    Input(nFileNum, sngB)
                    Input(nFileNum, nG)
                    Input(nFileNum, sngC)
                    Input(nFileNum, sngE)

                End If
            End If

            .InsertLineString("斜道立杆的轴向压力设计值计算公式", False)
            .InsertString("    N = 1.3N", False)
            Call WriteDownNote("G", False)
            .InsertString(" + 1.5N", False)
            Call WriteDownNote("Q", False)
            .InsertLineString("", False)

            ' Printed axial force. nS 0 or 1 gives the bottom pole force 1.3×N_G + 1.5×N_Q, and nF
            ' 1 or 2 adds the single/double junction force. nS 2 or 3 prints the force after
            ' unloading as (1.3×sngA + 1.5×sngB)/nG×sngC. Other nS values print no force.
            Input(nFileNum, nS)
            Input(nFileNum, nF)

            If nS = 0 Or nS = 1 Then
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngE)
                .InsertLineString("经过计算得到，斜道脚手架底部立杆的最大轴向压力：", False)
                .InsertString("    N=1.3×" + Format(sngA, "###0.000") + "+1.5×" + Format(sngB, "###0.000") + "=" + Format(sngE, "###0.000") + "kN", False)
                .InsertLineString("", False)
                If nF = 1 Or nF = 2 Then
                    Input(nFileNum, sngA)
                    Input(nFileNum, sngB)
                    Input(nFileNum, sngE)
                    .InsertLineString("单双立杆交接位置的最大轴向压力：", False)
                    .InsertString("    N=1.3×", False)
                    .InsertString(Format(sngA, "###0.000") + "+1.5×", False)
                    .InsertString(Format(sngB, "###0.000") + "=", False)
                    .InsertString(Format(sngE, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                End If

            ElseIf nS = 2 Or nS = 3 Then
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, nG)
                Input(nFileNum, sngC)
                Input(nFileNum, sngE)
                .InsertLineString("考虑到分段卸荷作用，经过计算得到，底部立杆的最大轴向压力：", False)
                .InsertString("    N=(1.3×", False)
                .InsertString(Format(sngA, "###0.000") + "+1.5×", False)
                .InsertString(Format(sngB, "###0.000") + ")/", False)
                .InsertString(Format(nG, "###0") + "×", False)
                .InsertString(Format(sngC, "###0.00") + "=", False)
                .InsertString(Format(sngE, "###0.000") + "kN", False)

                .InsertLineString("", False)
            End If
            ' For example, sngA = 10, sngB = 3, nG = 2 and sngC = 1.20 with a file result of 10.5
            ' give 13 + 4.5 − 10.5 = 7.0. In the nS 0/1 branch with nF 1 or 2, the junction values
            ' are the ones used.
            ff_Xiehe = 1.3 * sngA + 1.5 * sngB - sngE
            ' Second wind flag, read from its own record independently of the first; 1 prints the
            ' wind bending moment.
            Input(nFileNum, nMark)
            If nMark = 1 Then

                WriteZWL_U_D("风荷载设计值产生的立杆段弯矩 M&W& 计算公式", True, False)
                WriteZWL_U_D("    M&w& = 1.5×0.6M&wk&", True, False)
                WriteZWL_U_D("    M&wk& = 0.05ξW&k&l&a&H&c&#2#", True, False)
                WriteZWL_U_D("所以  M&w& = 1.5×0.6×0.05ξW&k&l&a&H&c&#2#", True, False)

                WriteZWL_U_D("其中  W&k& ——  风荷载标准值(kN/m#2#)；", True, False)
                WriteZWL_U_D("      l&a& —— 立杆的纵距 (m)；", True, False)
                WriteZWL_U_D("      ξ —— 弯矩折减系数；", True, False)
                WriteZWL_U_D("      Hc —— 连墙件间竖向垂直距离 (m)。", True, False)

                ' Six reads in the order result, W_k, l_a, a value into sngC that is overwritten,
                ' H_c, and ξ into sngC. H_c is printed twice for the square. For example, ξ 0.6,
                ' W_k 0.3, l_a 1.5 and H_c 3.6 give 1.5×0.6×0.05×0.6×0.3×1.5×3.6² ≈ 0.158 kN·m.
                Input(nFileNum, sngD)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Input(nFileNum, sngE)
                Input(nFileNum, sngC)

                WriteZWL_U_D("经过计算得到风荷载产生的弯矩：", True, False)
                WriteZW_U_D("    M&w&=", False, False)
                WriteZW_U_D("=1.5×0.6×0.05×" + Format(sngC, "###0.00") + "×" + Format(sngA, "###0.000") + "×", False, False)
                WriteZW_U_D(Format(sngB, "###0.000") + "×", False, False)
                WriteZW_U_D(Format(sngE, "###0.000") + "×", False, False)
                WriteZW_U_D(Format(sngE, "###0.000") + "=", False, False)
                WriteZWL_U_D(Format(sngD, "###0.000") + "kN.m", True, False)

            End If
        End With

    End Sub

    ''' <summary>
    ''' Pole stability section. It optionally prints an unloading calculation for hanging points,
    ''' then the stability check without wind, then with wind, each followed by an optional check at
    ''' the single/double pole junction. Apart from the slenderness test, every verdict comes from a
    ''' file flag.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String) '立杆的稳定性计算
        Dim sngA, sngB, sngC, sngW, sngMw As Single
        Dim sngf As Single
        Dim sngPolePingWei As Double
        Dim strT As String

        Dim nS, nNian_Index, nF, nCount, nSingle_ShuanLi, nXie_DiaoXZ, nDiaoHuan_D As Integer

        Dim sngLx, sngz1, sngz2, sngn1, sngn2, sngDeep, sngLi, sng_FoJJ, sngP, sng_Fok, sngP_Hou, sng_Fen As Single

        Dim sngA0, sngi, sng_Fo As Single
        strT = ""
        ' Marker record. Any label other than "Pole_Result:" inserts a general picture first; the
        ' following records are read the same way in both cases.
        Input(nFileNum, strT) 'Pole_Result:

        With frmTestMyControl.MyRechTxt1
            If strT <> "Pole_Result:" Then
                Call WriteSpace(16, False)

                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CalLiGan.BMP", 100, 100, True, False)
                Call SetDefault(False)
            End If
            ' nNian_Index 2 selects the elastic-support unloading text, 3 the full-unloading text,
            ' and 1 or any other value prints nothing extra. nXie_DiaoXZ, the number of hanging
            ' points, is always read even when it is not used.
            Input(nFileNum, nNian_Index)
            Input(nFileNum, nXie_DiaoXZ)
            If nNian_Index = 1 Then
            ElseIf nNian_Index = 2 Then '卸荷吊点按弹性支点计算
                .InsertString("0.卸荷计算[规范外内容，供参考]", False)
                .InsertLineString("", False)
                .InsertString("卸荷吊点按照处按照弹性支点计算，计算如下图所示。", False)
                .InsertLineString("", False)
                .InsertString("在脚手架全高范围内增加" + Format(nXie_DiaoXZ, "###0") + "吊点；", False)
                .InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XiH1.BMP", 100, 100, True, False)
                Call SetDefault(False)

                .InsertString("经过计算得到", False)
                .InsertLineString("", False)

                ' Angle lines print arctg of a ratio. The angle shown is the file's last value of
                ' the group and is not computed here.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Input(nFileNum, sngf)
                Call PowerBmp.InsertLaDing(strPath, 1, False)
                Call WriteDownNote("1", False)
                .InsertString("=arctg[" + Format(sngA, "###0.00"), False)
                .InsertString("/(" + Format(sngB, "###0.00"), False)
                .InsertString("+" + Format(sngC, "###0.00"), False)
                .InsertString(")]=" + Format(sngf, "###0.000"), False)


                .InsertLineString("", False)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Call PowerBmp.InsertLaDing(strPath, 1, False)
                Call WriteDownNote("2", False)
                .InsertString("=arctg[" + Format(sngA, "###0.00"), False)
                .InsertString("/" + Format(sngB, "###0.00"), False)
                .InsertString("]=" + Format(sngC, "###0.000"), False)
                .InsertLineString("", False)
                .InsertString("考虑荷载组合，由上到下各吊点位置处内力计算为(kN)", False)
                .InsertLineString("", False)

                ' One eight-value record per hanging point, printed in read order as P1, P2, Z1,
                ' Z2, T1, T2, N1 and N2. A count of zero or less reads and prints no rows.
                For nCount = 1 To nXie_DiaoXZ

                    Input(nFileNum, sngA)
                    Input(nFileNum, sngB)
                    Input(nFileNum, sngC)
                    Input(nFileNum, sngLi)
                    Input(nFileNum, sngz1)
                    Input(nFileNum, sngz2)
                    Input(nFileNum, sngn1)
                    Input(nFileNum, sngn2)

                    Call WriteSpace(4, False)
                    .InsertString("P1=" + Format(sngA, "###0.00") + "  ", False)
                    .InsertString("P2=" + Format(sngB, "###0.00") + "  ", False)
                    .InsertString("Z1=" + Format(sngC, "###0.00") + "  ", False)
                    .InsertString("Z2=" + Format(sngLi, "###0.00") + "  ", False)
                    .InsertString("T1=" + Format(sngz1, "###0.00") + "  ", False)
                    .InsertString("T2=" + Format(sngz2, "###0.00") + "  ", False)
                    .InsertString("N1=" + Format(sngn1, "###0.00") + "  ", False)
                    .InsertString("N2=" + Format(sngn2, "###0.00") + "  ", False)
                    .InsertLineString("", False)

                Next nCount
                .InsertString("其中P为集中荷载，Z弹性支点力，T钢丝绳拉力，N钢丝绳水平分力。", False)
                .InsertLineString("", False)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                .InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
                .InsertString(Format(sngA, "###0.000") + "kN和", False)
                .InsertString(Format(sngB, "###0.000") + "kN。", False)

                .InsertLineString("", False)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                .InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
                .InsertString(Format(sngA, "###0.000") + "kN和", False)
                .InsertString(Format(sngB, "###0.000") + "kN。", False)
                .InsertLineString("", False)

                ' Maximum rope tension, required breaking force, a factor and a divisor, printed
                ' as factor × tension / divisor = required. For example, 6 × 10.000 / 0.850 =
                ' 70.588.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Input(nFileNum, sngLi)
                .InsertString("所有卸荷钢丝绳的最大拉力为", False)
                .InsertString(Format(sngA, "###0.000") + "kN。", False)

                .InsertLineString("", False)
                .InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
                .InsertString(Format(sngC, "###0.000") + "×", False)
                .InsertString(Format(sngA, "###0.000") + "/", False)
                .InsertString(Format(sngLi, "###0.000") + "=", False)
                .InsertString(Format(sngB, "###0.000") + "kN。", False)
                .InsertLineString("", False)

                ' A text line from the file, printed in red exactly as read.
                Input(nFileNum, strT)
                Call SetRed_Color(False)
                .InsertString(strT, False)
                .InsertLineString("", False)
                Call SetDefault(False)

                .InsertString("吊环强度计算公式为    ", False)
                Call PowerBmp.InsertLaDing(strPath, 1, False)
                .InsertString(" = N / A < [f]", False)
                .InsertLineString("", False)
                .InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                .InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
                .InsertLineString("", False)
                Call SetRed_Color(False)
                ' Ring diameter, printed as (sngA×4/3.1416/65/2)^(1/2), using the 65 N/mm² quoted
                ' above and two sections per ring. For example, 10000 gives about 9.9; the integer
                ' diameter printed after "=" is the file's.
                Input(nFileNum, sngA)
                Input(nFileNum, nDiaoHuan_D)
                .InsertString("经过计算得到，选择吊环的直径要至少", False)
                .InsertString("(" + Format(sngA, "###0.000") + "×4/3.1416/65/2)", False)
                Call WriteUpNote("1/2", False)
                .InsertString("=" + Format(nDiaoHuan_D, "###0") + "mm。", False)

                .InsertLineString("", False)
                Call SetDefault(False)
            ElseIf nNian_Index = 3 Then '卸荷吊点按完全卸荷计算
                .InsertString("0.卸荷计算[规范外内容，供参考]", False)
                .InsertLineString("", False)
                .InsertString("卸荷吊点按照完全卸荷计算方法。", False)
                .InsertLineString("", False)
                .InsertString("在脚手架全高范围内增加" + Format(nXie_DiaoXZ, "###0") + "吊点；", False)
                .InsertString("吊点选择在立杆、小横杆、大横杆的交点位置；以吊点分段计算。", False)
                .InsertLineString("", False)
                .InsertString("计算中脚手架的竖向荷载按照吊点数平均分配。", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XiH2.BMP", 100, 100, True, False)
                Call SetDefault(False)
                .InsertLineString("", False)
                .InsertString("经过计算得到", False)
                .InsertLineString("", False)

                ' Full unloading uses the same two angle lines. The bottom pole forces come before
                ' the rope forces here, and there is a single T1, T2, F1, F2 record instead of one
                ' record per hanging point.
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Input(nFileNum, sngf)
                Call PowerBmp.InsertLaDing(strPath, 1, False)
                Call WriteDownNote("1", False)
                .InsertString("=arctg[" + Format(sngA, "###0.00"), False)
                .InsertString("/(" + Format(sngB, "###0.00"), False)
                .InsertString("+" + Format(sngC, "###0.00"), False)
                .InsertString(")]=" + Format(sngf, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Call PowerBmp.InsertLaDing(strPath, 1, False)
                Call WriteDownNote("2", False)
                .InsertString("=arctg[" + Format(sngA, "###0.00"), False)
                .InsertString("/" + Format(sngB, "###0.00"), False)
                .InsertString("]=" + Format(sngC, "###0.000"), False)
                .InsertLineString("", False)

                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                .InsertString("最下面的立杆轴向力在考虑风荷载时为", False)
                .InsertString(Format(sngA, "###0.000") + "kN和", False)
                .InsertString(Format(sngB, "###0.000") + "kN。", False)
                .InsertLineString("", False)

                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                .InsertString("最下面的立杆轴向力在不考虑风荷载时为", False)
                .InsertString(Format(sngA, "###0.000") + "kN和", False)
                .InsertString(Format(sngB, "###0.000") + "kN。", False)
                .InsertLineString("", False)

                .InsertString("考虑荷载组合，各吊点位置处内力计算为(kN)", False)
                .InsertLineString("", False)

                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Input(nFileNum, sngLi)
                .InsertString("T1=" + Format(sngA, "###0.00") + "  ", False)
                .InsertString("T2=" + Format(sngB, "###0.00") + "  ", False)
                .InsertString("F1=" + Format(sngC, "###0.00") + "  ", False)
                .InsertString("F2=" + Format(sngLi, "###0.00") + "  ", False)
                .InsertLineString("", False)

                .InsertString("其中T钢丝绳拉力，F钢丝绳水平分力。", False)
                .InsertLineString("", False)

                Input(nFileNum, sngA)
                Input(nFileNum, sngB)
                Input(nFileNum, sngC)
                Input(nFileNum, sngLi)
                .InsertString("所有卸荷钢丝绳的最大拉力为", False)
                .InsertString(Format(sngA, "###0.000") + "kN。", False)

                .InsertLineString("", False)
                .InsertString("选择卸荷钢丝绳的破断拉力要大于", False)
                .InsertString(Format(sngC, "###0.000") + "×", False)
                .InsertString(Format(sngA, "###0.000") + "/", False)
                .InsertString(Format(sngLi, "###0.000") + "=", False)
                .InsertString(Format(sngB, "###0.000") + "kN。", False)
                .InsertLineString("", False)

                Input(nFileNum, strT)
                Call SetRed_Color(False)
                .InsertString(strT, False)
                .InsertLineString("", False)
                Call SetDefault(False)

                .InsertString("吊环强度计算公式为     ", False)
                Call PowerBmp.InsertLaDing(strPath, 1, False)
                .InsertString(" = T / A < [f]", False)
                .InsertLineString("", False)
                .InsertString("其中[f] —— 吊环钢筋抗拉强度，《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                .InsertString("　　A ——吊环截面积，每个吊环按照两个截面计算。", False)
                .InsertLineString("", False)
                Call SetRed_Color(False)

                Input(nFileNum, sngA)
                Input(nFileNum, nDiaoHuan_D)
                .InsertString("经过计算得到，选择吊环的直径要至少", False)
                .InsertString("(" + Format(sngA, "###0.000") + "×4/3.1416/65/2)", False)
                Call WriteUpNote("1/2", False)
                .InsertString("=" + Format(nDiaoHuan_D, "###0") + "mm。", False)
                .InsertLineString("", False)
                Call SetDefault(False)
            End If

            '单双立杆交接位置
            Input(nFileNum, nSingle_ShuanLi)

            ' 0 means single poles; 1 means double poles counted at twice the single section; 2
            ' means double poles at 0.7 of twice. The same value switches the wording of N and of
            ' the verdicts below.
            If nSingle_ShuanLi = 1 Then
                .InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
                .InsertLineString("", False)
                .InsertString("双立杆底部的钢管截面面积和模量按照两倍的单钢管截面考虑。", False)
                .InsertLineString("", False)
            ElseIf nSingle_ShuanLi = 2 Then
                .InsertString("单双立杆交接位置和双立杆底部均需要立杆稳定性计算。", False)
                .InsertLineString("", False)
                .InsertString("参照施工手册计算方法，双立杆底部的钢管截面面积和模量按照两倍的单钢管截面的0.7折减考虑。", False)
                .InsertLineString("", False)
            End If

            Call WriteT3("1.不考虑风荷载时,斜道脚手架立杆的稳定性计算", False)

            WriteSpace(4, False)

            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL2.BMP", 100, 100, True, False)
            Call SetDefault(False)


            ' Bottom force (sngP_Hou) and junction force (sngP) are both always read; the junction
            ' one is printed only for double poles.
            Input(nFileNum, sngP_Hou)
            Input(nFileNum, sngP)

            If nSingle_ShuanLi = 0 Then
                .InsertString("其中 N —— 立杆的轴心压力设计值，N=" + Format(sngP_Hou, "###0.000") + "kN；", False)
            Else
                .InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" + Format(sngP_Hou, "###0.000") + "kN，", False)
                .InsertString("单双立杆交接位置N=" + Format(sngP, "###0.000") + "kN；", False)
            End If
            .InsertLineString("", False)

            Input(nFileNum, sng_Fok)

            .InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(sng_Fok, "###0.00") + "cm；", False)
            .InsertLineString("", False)


            .InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
            .InsertLineString("", False)

            Input(nFileNum, sng_Fen)
            .InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" + Format(sng_Fen, "###0.000") + "；", False)
            .InsertLineString("", False)

            ' Step length and the resulting computed length l0 = 1.155 × u × h, both as read.
            Input(nFileNum, sngDeep)
            Input(nFileNum, sngLx)

            .InsertString("　　 l", False)
            Call WriteDownNote("0", False)
            .InsertString(" —— 计算长度 (m),由公式 l", False)
            Call WriteDownNote("0", False)
            .InsertString(" = kuh 确定，l", False)
            Call WriteDownNote("0", False)
            .InsertString("=1.155×" + Format(sng_Fen, "###0.000"), False)
            .InsertString("×" + Format(sngDeep, "###0.000"), False)
            .InsertString("=" + Format(sngLx, "###0.000") + "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, sng_FoJJ)
            .InsertString("　　 A", False)
            .InsertString(" —— 立杆净截面面积，A", False)
            .InsertString("=" + Format(sng_FoJJ, "###0.000") + "cm", False)
            Call WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, sngW)
            .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
            .InsertString("=" + Format(sngW, "###0.000") + "cm", False)
            Call WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)


            ' Slenderness as read, printed beside l0 in mm over i in mm.
            Input(nFileNum, sngi)
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            .InsertString(" —— 长细比，为", False)
            .InsertString(Format(sngLx * 1000, "###0") + "/", False)
            .InsertString(Format(sng_Fok * 10, "###0") + "=", False)
            .InsertLineString(Format(sngi, "###0"), False)

            ' Slenderness with k removed: l0/1.155 in mm over i×10 in mm. For example, l0 = 3.119
            ' m and i = 1.59 cm give 2700.4/15.9 ≈ 169.8.
            sngA0 = sngLx / 1.155 * 1000 / (sng_Fok * 10)
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 7, False)
            Call WriteDownNote("0", False)
            .InsertString(" —— 允许长细比(k取1)，为", False)
            .InsertString(Format(sngLx / 1.155 * 1000, "###0") + "/", False)
            .InsertString(Format(sng_Fok * 10, "###0") + "=", False)
            .InsertString(Format(sngA0, "###0"), False)

            ' The 210 limit is checked here rather than read from the file. A value of exactly 210
            ' goes to the failing branch and clears gblnOpt.
            If sngA0 < 210 Then
                .InsertString(" <210", False)
                Call WriteW("     长细比验算满足要求!", True, True, False)
            Else
                .InsertString(" >210", False)
                Call WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                gblnOpt = False
            End If

            Input(nFileNum, sng_Fo)
            .InsertString("     ", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)

            .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
            Call WriteDownNote("0", False)
            .InsertString("/i 的结果查表得到", False)
            .InsertString(Format(sng_Fo, "###0.000") + "；", False)
            .InsertLineString("", False)
            ' Stress result kept in sngPolePingWei for the printed equation; the next value is the
            ' design strength [f].
            Input(nFileNum, sngB)
            sngPolePingWei = sngB


            .InsertString("　　 ", False)
            Call PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString(")；", False)
            Call SetDefault(False)
            Input(nFileNum, sngB)
            .InsertString("　　[f] —— 钢管立杆抗压强度设计值，", False)
            .InsertString("[f]=" + Format(sngB, "###0.00") + "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            .InsertLineString("经计算得到: ", False)
            ' Printed as N×1000 in N over φ × A×100 in mm². For example, 10.000 kN, φ 0.20 and
            ' 4.890 cm² print 10000/(0.20×489); the result after "=" is the file's.
            .InsertString("    σ=" + Format(sngP_Hou * 1000, "###0"), False)
            .InsertString("/(" + Format(sng_Fo, "###0.00"), False)
            .InsertString("×" + Format(sng_FoJJ * 100, "###0"), False)
            .InsertString(")=" + Format(sngPolePingWei, "###0.000") + "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' The pass flag decides the verdict; single or double wording is chosen by the earlier
            ' pole-type value.
            Input(nFileNum, nS)
            If nSingle_ShuanLi = 0 Then
                If nS = 1 Then
                    WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 不考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求! 建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
            Else
                If nS = 1 Then
                    WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)
                Else
                    WriteW(" 不考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求! 建议调整立杆间距或步距", False, True, True)
                    gblnOpt = False
                End If
            End If
            Call SetDefault(False)
            '单双立杆交接位置
            Input(nFileNum, nSingle_ShuanLi)
            ' A fresh pole-type value plus a junction value that must exceed 1 for the junction
            ' check to be printed. Dividing by 2 or 1.4 turns the doubled section back into one
            ' tube, e.g. 6.846 cm²/1.4 = 4.890. The division changes sng_FoJJ and sngW for the
            ' rest of the method, but the wind part re-reads both before using them.
            Input(nFileNum, sngB)
            If (nSingle_ShuanLi = 1 Or nSingle_ShuanLi = 2) And sngB > 1 Then
                If nSingle_ShuanLi = 1 Then
                    sng_FoJJ = sng_FoJJ / 2
                    sngW = sngW / 2
                ElseIf nSingle_ShuanLi = 2 Then
                    sng_FoJJ = sng_FoJJ / 1.4
                    sngW = sngW / 1.4
                End If

                Input(nFileNum, sngB)
                .InsertString("　　 经计算得到单双立杆交接位置", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                .InsertString("=" + Format(sngP * 1000, "###0"), False)
                .InsertString("/(" + Format(sng_Fo, "###0.00"), False)
                .InsertString("×" + Format(sng_FoJJ * 100, "###0"), False)
                .InsertString(")=" + Format(sngB, "###0.000") + "N/mm", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                Input(nFileNum, nS)
                If nS = 1 Then
                    WriteW("不考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ<[f],满足要求!", True, True, False)
                Else
                    WriteW("不考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ>[f],不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            End If
            .InsertLineString("", False)
            Call SetDefault(False)

            ' Flag for the wind case. 1 repeats the whole parameter block with wind values and
            ' adds M_W; any other value ends the section with no further reads.
            Input(nFileNum, nF)
            If nF = 1 Then
                Call WriteT3("2.考虑风荷载时,斜道脚手架立杆的稳定性计算", False)

                WriteSpace(16, False)

                Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_POL1.BMP", 100, 100, True, False)
                Call SetDefault(False)

                Input(nFileNum, sngP_Hou)
                Input(nFileNum, sngP)
                If nSingle_ShuanLi = 0 Then
                    .InsertString("其中 N —— 立杆的轴心压力设计值，N=" + Format(sngP_Hou, "###0.000") + "kN；", False)
                Else
                    .InsertString("其中 N —— 立杆的轴心压力设计值，底部N=" + Format(sngP_Hou, "###0.000") + "kN，", False)
                    .InsertString("单双立杆交接位置N=" + Format(sngP, "###0.000") + "kN；", False)
                End If
                .InsertLineString("", False)

                Input(nFileNum, sng_Fok)

                .InsertString("　　 i —— 计算立杆的截面回转半径，i=" + Format(sng_Fok, "###0.00") + "cm；", False)
                .InsertLineString("", False)


                .InsertString("　　 k —— 计算长度附加系数，取1.155；", False)
                .InsertLineString("", False)

                Input(nFileNum, sng_Fen)
                .InsertString("　　 u —— 计算长度系数，由脚手架的构造参数确定，u=" + Format(sng_Fen, "###0.000") + "；", False)
                .InsertLineString("", False)

                Input(nFileNum, sngDeep)
                Input(nFileNum, sngLx)

                .InsertString("　　 l", False)
                Call WriteDownNote("0", False)
                .InsertString(" —— 计算长度 (m),由公式 l", False)
                Call WriteDownNote("0", False)
                .InsertString(" = kuh 确定，l", False)
                Call WriteDownNote("0", False)
                .InsertString("=1.155×" + Format(sng_Fen, "###0.000"), False)
                .InsertString("×" + Format(sngDeep, "###0.000"), False)
                .InsertString("=" + Format(sngLx, "###0.000") + "m；", False)
                .InsertLineString("", False)

                Input(nFileNum, sng_FoJJ)
                .InsertString("　　 A", False)
                .InsertString(" —— 立杆净截面面积，A", False)
                .InsertString("=" + Format(sng_FoJJ, "###0.000") + "cm", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, sngW)
                .InsertString("　　 W —— 立杆净截面模量(抵抗矩),W", False)
                .InsertString("=" + Format(sngW, "###0.000") + "cm", False)
                Call WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)


                Input(nFileNum, sngi)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 7, False)
                .InsertString(" —— 长细比，为", False)
                .InsertString(Format(sngLx * 1000, "###0") + "/", False)
                .InsertString(Format(sng_Fok * 10, "###0") + "=", False)
                .InsertLineString(Format(sngi, "###0"), False)

                ' Same slenderness test with k removed, recomputed from the values re-read for the
                ' wind case.
                sngA0 = sngLx / 1.155 * 1000 / (sng_Fok * 10)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 7, False)
                Call WriteDownNote("0", False)
                .InsertString(" —— 允许长细比(k取1)，为", False)
                .InsertString(Format(sngLx / 1.155 * 1000, "###0") + "/", False)
                .InsertString(Format(sng_Fok * 10, "###0") + "=", False)
                .InsertString(Format(sngA0, "###0"), False)

                If sngA0 < 210 Then
                    .InsertString(" <210", False)
                    Call WriteW("     长细比验算满足要求!", True, True, False)
                Else
                    .InsertString(" >210", False)
                    Call WriteW("    长细比验算不满足要求，建议调整步距！", False, True, True)
                    gblnOpt = False
                End If

                Input(nFileNum, sng_Fo)
                .InsertString("     ", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)

                .InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l", False)
                Call WriteDownNote("0", False)
                .InsertString("/i 的结果查表得到", False)
                .InsertString(Format(sng_Fo, "###0.000") + "；", False)

                .InsertLineString("", False)
                ' Wind moment M_W in kN·m, as WriteLoad printed it.
                Input(nFileNum, sngMw)
                .InsertString("　　 M", False)
                Call WriteDownNote("W", False)
                .InsertString(" —— 计算立杆段由风荷载设计值产生的弯矩，M", False)
                Call WriteDownNote("W", False)
                .InsertString("=" + Format(sngMw, "###0.000") + "kN.m；", False)
                .InsertLineString("", False)

                Input(nFileNum, sngB)
                sngPolePingWei = sngB


                .InsertString("　　 ", False)
                Call PowerBmp.InsertLaDing(strPath, 6, False)
                .InsertString(" —— 钢管立杆受压强度计算值 (N/mm", False)
                Call WriteUpNote("2", False)
                .InsertLineString(")；", False)
                Call SetDefault(False)
                Input(nFileNum, sngB)

                Call WriteZWL_U_D("　　[f] —— 钢管立杆抗压强度设计值，[f]=" + Format(sngB, "###0.00") + "N/mm#2#；", True, False)

                .InsertString("经计算得到 ", False)
                ' Printed as N/(φA) + M_W×10⁶/(W×1000), converting kN·m to N·mm and cm³ to mm³.
                ' For example, M_W 0.158 and W 5.080 add 158000/5080 ≈ 31.1 N/mm² to the axial
                ' part.
                .InsertString("    σ=" + Format(sngP_Hou * 1000, "###0"), False)
                .InsertString("/(" + Format(sng_Fo, "###0.00"), False)
                .InsertString("×" + Format(sng_FoJJ * 100, "###0"), False)
                .InsertString(")+" + Format(sngMw * 1000 * 1000, "###0"), False)
                .InsertString("/" + Format(sngW * 1000, "###0"), False)
                .InsertString("=" + Format(sngPolePingWei, "###0.000") + "N/mm", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, nS)
                If nSingle_ShuanLi = 0 Then
                    If nS = 1 Then
                        WriteW(" 考虑风荷载时，立杆的稳定性计算 σ < [f],满足要求!", True, True, False)

                    Else
                        WriteW(" 考虑风荷载时，立杆的稳定性计算 σ> [f],不满足要求!建议调整立杆间距或步距", False, True, True)
                        gblnOpt = False
                    End If
                Else
                    If nS = 1 Then
                        WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ < [f],满足要求!", True, True, False)

                    Else
                        WriteW(" 考虑风荷载时，双立杆的稳定性计算 σ> [f],不满足要求!建议调整立杆间距或步距", False, True, True)
                        gblnOpt = False
                    End If
                End If

                .InsertLineString("", False)
                Call SetDefault(False)

                '单双立杆交接位置
                Input(nFileNum, nSingle_ShuanLi)
                ' Junction check under wind, with the same rule: pole type 1 or 2 and a value
                ' above 1, then the section is halved or divided by 1.4 before printing.
                Input(nFileNum, sngB)
                If (nSingle_ShuanLi = 1 Or nSingle_ShuanLi = 2) And sngB > 1 Then
                    If nSingle_ShuanLi = 1 Then
                        sng_FoJJ = sng_FoJJ / 2
                        sngW = sngW / 2
                    ElseIf nSingle_ShuanLi = 2 Then
                        sng_FoJJ = sng_FoJJ / 1.4
                        sngW = sngW / 1.4
                    End If

                    Input(nFileNum, sngB)
                    .InsertString("　　 经计算得到单双立杆交接位置", False)
                    Call PowerBmp.InsertLaDing(strPath, 6, False)
                    .InsertString("=" + Format(sngP * 1000, "###0"), False)
                    .InsertString("/(" + Format(sng_Fo, "###0.00"), False)
                    .InsertString("×" + Format(sng_FoJJ * 100, "###0"), False)
                    .InsertString(")+" + Format(sngMw * 1000 * 1000, "###0"), False)
                    .InsertString("/" + Format(sngW * 1000, "###0"), False)
                    .InsertString("=" + Format(sngB, "###0.000") + "N/mm", False)
                    Call WriteUpNote("2", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    Input(nFileNum, nS)
                    If nS = 1 Then
                        WriteW("考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ<[f],满足要求!", True, True, False)
                    Else
                        WriteW("考虑风荷载时，单双立杆交接位置的立杆稳定性计算 σ>[f],不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                End If

                .InsertLineString("", False)
                Call SetDefault(False)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes nothing; it only moves the file position past the permissible-height records. Layout:
    ''' a label and four values, one more value when the first flag is 1, then a second flag. When
    ''' that flag is 1 it adds five values, another flag and possibly one more value.
    ''' </summary>
    Private Sub WriteMaxHigh(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sngA As Single
        Dim nPower_Gt_2M As Integer
        Dim nXie_Connect As Integer
        Dim strT As String
        strT = ""
        Input(nFileNum, strT)

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, sngA)
            Input(nFileNum, sngA)
            Input(nFileNum, sngA)
            Input(nFileNum, sngA)

            Input(nFileNum, nPower_Gt_2M)
            If nPower_Gt_2M = 1 Then
                Input(nFileNum, sngA)
            End If


            Input(nFileNum, nXie_Connect)
            If nXie_Connect = 1 Then
                Input(nFileNum, sngA)
                Input(nFileNum, sngA)
                Input(nFileNum, sngA)
                Input(nFileNum, sngA)
                Input(nFileNum, sngA)
                Input(nFileNum, nPower_Gt_2M)
                If nPower_Gt_2M = 1 Then
                    Input(nFileNum, sngA)
                End If
            End If

        End With

    End Sub

    ''' <summary>
    ''' Writes nothing and follows the wall-tie record layout with an older branch set. After nS = 0
    ''' it stops. Otherwise it reads a fixed run of values and three integers, then by the last one:
    ''' 0 reads two values, 1 reads six values and a count, 7 reads two, and 2 to 6 read nothing.
    ''' </summary>
    Private Sub WriteLianWall_bak(ByVal nFileNum As Integer, ByVal strPath As String) '计算连墙件强度
        Dim sngA, sngB, sngD, sngE, sngF, sngG As Single
        Dim nS, nPower As Integer
        Dim strT As String
        strT = ""
        Input(nFileNum, strT)
        With frmTestMyControl.MyRechTxt1

            Input(nFileNum, nS)
            If nS = 0 Then
            Else
                Input(nFileNum, sngG)
                Input(nFileNum, sngA)  '轴向力
                Input(nFileNum, sngB)  '允许长细比

                Input(nFileNum, sngG)
                Input(nFileNum, sngG)
                Input(nFileNum, sngG)
                Input(nFileNum, sngG)
                Input(nFileNum, sngA)   '允许长细比
                Input(nFileNum, sngB)  '弧面

                Input(nFileNum, sngG)
                Input(nFileNum, sngA)  '面积
                Input(nFileNum, sngG)
                Input(nFileNum, sngB)    '折减系数
                Input(nFileNum, sngG)
                Input(nFileNum, nS)
                Input(nFileNum, sngG)
                Input(nFileNum, nS)
                Input(nFileNum, nS)
                If nS = 0 Then
                    Input(nFileNum, nPower)

                    Input(nFileNum, sngG)

                ElseIf nS = 1 Then
                    Input(nFileNum, sngA)
                    Input(nFileNum, sngB)
                    Input(nFileNum, sngD)
                    Input(nFileNum, sngE)
                    Input(nFileNum, sngF)
                    Input(nFileNum, sngG)

                    Input(nFileNum, nPower)

                ElseIf nS = 2 Then
                ElseIf nS = 3 Then
                ElseIf nS = 4 Then
                ElseIf nS = 5 Then
                ElseIf nS = 6 Then

                ElseIf nS = 7 Then
                    Input(nFileNum, nPower)
                    Input(nFileNum, sngG)
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Writes nothing; it consumes the wall-tie records so that WriteBaseForce reads its own data.
    ''' nS = 0 ends at once. Otherwise a fixed run of values and three integers is read, and the
    ''' last integer picks the tail: 2 reads six reals and an integer, and every other value reads
    ''' an integer and one real.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String) '计算连墙件强度
        Dim sngA, sngB, sngC, sngD, sngE, sngF, sngH As Single
        Dim nS, nPower As Integer
        Dim strT As String
        strT = ""
        Input(nFileNum, strT)
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nS)
            If nS = 0 Then
            Else
                ' The fixed run is read into sngH, sngA and sngB, all of which are overwritten;
                ' none of it is printed.
                Input(nFileNum, sngH) '历史遗留
                Input(nFileNum, sngA)  '轴向力
                Input(nFileNum, sngB)  '允许长细比

                Input(nFileNum, sngH)
                Input(nFileNum, sngH)
                Input(nFileNum, sngH)
                Input(nFileNum, sngH)
                Input(nFileNum, sngA)   '允许长细比
                Input(nFileNum, sngB)  '弧面

                Input(nFileNum, sngH)
                Input(nFileNum, sngA)  '面积
                Input(nFileNum, sngH)
                Input(nFileNum, sngB)    '折减系数
                Input(nFileNum, sngH)
                Input(nFileNum, nS)
                Input(nFileNum, sngH)
                Input(nFileNum, nS)
                Input(nFileNum, nS)
                If nS = 0 Then
                    Input(nFileNum, nPower)
                    Input(nFileNum, sngH)

                ElseIf nS = 1 Then
                    Input(nFileNum, nPower)
                    Input(nFileNum, sngH)
                ElseIf nS = 2 Then  '连墙件是钢筋的强度计算

                    Input(nFileNum, sngA)
                    Input(nFileNum, sngB)
                    Input(nFileNum, sngC)
                    Input(nFileNum, sngD)
                    Input(nFileNum, sngE)
                    Input(nFileNum, sngF)
                    Input(nFileNum, nPower)

                Else
                    Input(nFileNum, nPower)
                    Input(nFileNum, sngH)
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Foundation bearing check. sngDegree_Cha1 is fixed at 2, so the first branch always runs and
    ''' reads p, N and A from the file. The other branch computes p_k itself from NGk and NQk. In
    ''' both branches the verdict is decided here by p ≤ sngf_a, and the file's flag is read but
    ''' ignored.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sngf As Double
        Dim sngA As Single
        Dim sngP As Double
        Dim sngDegree_Cha1, nS As Integer
        Dim sngf_a As Double
        Dim strT As String
        strT = ""
        sngDegree_Cha1 = 2
        Input(nFileNum, strT)

        With frmTestMyControl.MyRechTxt1


            If sngDegree_Cha1 = 0 Or sngDegree_Cha1 = 2 Then
                .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
                .InsertLineString("", False)
                WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)
                ' Average pressure, axial force and base area, read in that order and printed as
                ' they are.
                Input(nFileNum, sngP)
                Input(nFileNum, sngA)
                Input(nFileNum, sngf)
                WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" _
                            + Format(sngP, "###0.00") + " (kPa)", True, False)
                WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " + Format(sngA, "###0.00") + "kN", True, False)
                .InsertString("      Ag", False)
                .InsertString(" —— 基础底面面积 (m", False)
                Call WriteUpNote("2", False)
                .InsertString(")；Ag", False)
                .InsertString(" = " + Format(sngf, "###0.00"), False)
                .InsertLineString("", False)
                WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，可取1.254", True, False)
                ' The value read is printed divided by 1.254 as f_a but kept undivided in sngf_a
                ' for the comparison. For example, 150 prints 119.62 while the check is p ≤ 150.
                Input(nFileNum, sngA)
                .InsertString("     f", False)
                Call WriteDownNote("a", False)
                .InsertString(" —— 地基承载力设计值 (kN/m", False)
                Call WriteUpNote("2", False)
                .InsertString(")；f", False)
                Call WriteDownNote("a", False)
                .InsertString(" = " + Format(sngA / 1.254, "###0.00"), False)
                .InsertLineString("", False)
                sngf_a = sngA
                .InsertString("地基承载力设计值应按下式计算", False)
                .InsertLineString("", False)
                .InsertString("                   f", False)
                Call WriteDownNote("a", False)
                .InsertString(" = m", False)
                Call WriteDownNote("f", False)
                .InsertString(" × f", False)
                Call WriteDownNote("ak", False)
                .InsertLineString("", False)
                Input(nFileNum, sngA)
                .InsertString("其中  m", False)
                Call WriteDownNote("f", False)
                .InsertString(" —— 脚手架地基承载力调整系数；m", False)
                Call WriteDownNote("f", False)
                .InsertString(" = " + Format(sngA, "###0.00"), False)
                .InsertLineString("", False)

                Input(nFileNum, sngA)
                .InsertString("     f", False)
                Call WriteDownNote("ak", False)
                .InsertString(" —— 地基承载力特征值；f", False)
                Call WriteDownNote("ak", False)
                .InsertString(" = " + Format(sngA, "###0.00"), False)
                .InsertLineString("", False)
                ' The file's outcome flag is consumed but not used. Equality p = sngf_a passes.
                Input(nFileNum, nS)

                If sngP <= sngf_a Then
                    WriteW("地基承载力的计算满足要求!", True, True, False)

                Else
                    gblnOpt = False
                    WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                End If

                Call SetDefault(False)
            Else

                .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
                .InsertLineString("", False)
                WriteZW_U_D("    p&k& ≤ f&g&", True, False)
                ' Three reads, of which the last is the base area. p_k = (NGk+NQk)/A, e.g.
                ' (8+2)/0.25 = 40 kPa. An area of 0 makes the Double division give Infinity or
                ' NaN, and the comparison below then fails.
                Input(nFileNum, sngA)
                Input(nFileNum, sngA)
                Input(nFileNum, sngA)
                sngf = sngA
                sngP = (NQk + NGk) / sngf

                WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力标准值，p&k& =N&k&/A=" _
                                  + Format(sngP, "###0.00") + " (kPa)", True, False)

                WriteZW_U_D("      N&k& —— 上部结构传至基础顶面的轴向力标准值 N&k& = " + Format(NGk, "###0.00") _
                            + "+" + Format(NQk, "###0.00") + "=" + Format(NQk + NGk, "###0.00") + "kN", True, False)

                WriteZWL_U_D("      A —— 基础底面面积 (m#2#)；A = " + Format(sngf, "###0.00"), True, False)

                Input(nFileNum, sngA)
                WriteZWL_U_D("     f&g& —— 地基承载力设计值 (kN/m#2#)；f&g& = " + Format(sngA, "###0.00"), True, False)
                sngf_a = sngA
                .InsertString("地基承载力设计值应按下式计算", False)
                WriteZWL_U_D("                   f&g& = k&c& × f&gk&", True, False)
                Input(nFileNum, sngA)
                WriteZWL_U_D("其中  k&c& —— 脚手架地基承载力调整系数；k&c& = " + Format(sngA, "###0.00"), True, False)

                Input(nFileNum, sngA)
                WriteZWL_U_D("     f&gk& —— 地基承载力特征值；f&gk& = " + Format(sngA, "###0.00"), True, False)
                Input(nFileNum, nS)

                If sngP <= sngf_a Then
                    WriteW("地基承载力的计算满足要求!", True, True, False)

                Else
                    WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
                    gblnOpt = False
                End If
                Call SetDefault(False)
            End If

        End With
    End Sub


    ''' <summary>
    ''' Estimates quantities for a scaffold: long-tube length, small bars, three fastener kinds and
    ''' plank area. It takes parameters from the project table rather than the data file. lngT picks
    ''' the key set (1, 2 or 3); any other value leaves every input at 0 and prints no heading.
    ''' nType and nShi choose coefficients and formula pictures.
    ''' </summary>
    Private Sub WriteCalcuLiang(ByVal lngT As Integer, ByVal strPath As String) ' 工程量计算
        Dim L As Double '脚手架的纵向长度
        Dim La As Double '立杆的纵距
        Dim h As Double '步距
        Dim H1 As Double '搭设总高度
        Dim Lb As Double '立杆的横距
        Dim nShi As Integer '同时施工层数
        Dim nType As Double '多排脚手架的类型
        Dim Lc As Double '长杆的平均长度
        Dim n1, n2, n3, n4, n5, ns, N02, L_CC, sn1, sn2, s As Double

        With frmTestMyControl.MyRechTxt1
            If lngT = 1 Then
                Call SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:", False)
                ' CDbl and CInt throw InvalidCastException on text that is not numeric, unlike the
                ' Val calls in WriteBasicValue.
                L = CDbl(getdata(FindValue("扣件式脚手架纵向长度", "")))
                La = CDbl(getdata(FindValue("扣件式立杆的纵距", "")))
                h = CDbl(getdata(FindValue("扣件式步距", "")))
                H1 = CDbl(getdata(FindValue("扣件式脚手架搭设高度", "")))
                Lb = CDbl(getdata(FindValue("扣件式立杆的横距", "")))
                nShi = CInt(getdata(FindValue("扣件式同时施工层数", "")))
                ' The layout index plus one, so nType is 1 or 2 for the branches below; lngT = 3
                ' fixes it at 2.
                nType = CDbl(getdata(FindValue("扣件式脚手架布置", ""))) + 1
                Lc = CDbl(getdata(FindValue("扣件式长杆的平均长度", "")))
            End If
            If lngT = 2 Then
                Call SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:", False)
                L = CDbl(getdata(FindValue("悬挑式脚手架纵向长度", "")))
                La = CDbl(getdata(FindValue("悬挑式立杆的纵距", "")))
                h = CDbl(getdata(FindValue("悬挑式步距", "")))
                H1 = CDbl(getdata(FindValue("悬挑式脚手架搭设高度", "")))
                Lb = CDbl(getdata(FindValue("悬挑式立杆的横距", "")))
                nShi = CInt(getdata(FindValue("悬挑式同时施工层数", "")))
                nType = CDbl(getdata(FindValue("悬挑式单双排脚手架类型", ""))) + 1
                Lc = CDbl(getdata(FindValue("悬挑式长杆的平均长度", "")))
            End If
            If lngT = 3 Then
                Call SetHead_2(False)
                .InsertLineString("九、脚手架配件数量匡算:", False)
                L = CDbl(getdata(FindValue("钢管悬挑式脚手架纵向长度", "")))
                La = CDbl(getdata(FindValue("钢管悬挑式立杆的纵距", "")))
                h = CDbl(getdata(FindValue("钢管悬挑式步距", "")))
                H1 = CDbl(getdata(FindValue("钢管悬挑式脚手架搭设高度", "")))
                Lb = CDbl(getdata(FindValue("钢管悬挑式立杆的横距", "")))
                nShi = CInt(getdata(FindValue("钢管悬挑式同时施工层数", "")))
                nType = 2
                Lc = CDbl(getdata(FindValue("钢管悬挑式长杆的平均长度", "")))
            End If

            ' Pole count. For example, L = 30 and La = 1.5 give (Int(20)+1)×2 = 42; Int truncates,
            ' so 31 m also gives 42.
            L_CC = (Int(L / La) + 1) * nType '立杆数量
            ' Long-tube total. With H1 = 20, h = 1.8 and the 42 poles above: 1.1×20×(42 + 35 −
            ' 1.667) ≈ 1657.33 m.
            n2 = 1.1 * H1 * (L_CC + (La * L_CC) / h - nType * La / h)

            ' nShi = 2 uses one coefficient pair; every other value, including 1 or 3, takes the
            ' second pair.
            If nShi = 2 Then
                If nType = 1 Then
                    ns = 1
                    N02 = 2
                Else
                    ns = 2
                    N02 = 1
                End If
            Else
                If nType = 1 Then
                    ns = 1
                    N02 = 3
                Else
                    ns = 2
                    N02 = 1.5
                End If
            End If

            ' Small bars. nShi = 2 and nType = 2 give ns = 2 and N02 = 1, so 1.1×(20/3.6 + 1)×42 ≈
            ' 302.9.
            n1 = 1.1 * (H1 / (ns * h) + N02) * L_CC '小横杆数量
            If nShi = 2 Then
                ' Right-angle fasteners with the same inputs: 2.2×(20/1.8 + 1)×42 ≈ 1119.1.
                n3 = 2.2 * (H1 / h + 1) * L_CC
            Else
                n3 = 2.2 * (H1 / h + 1.5) * L_CC
            End If

            ' Butt fasteners Int(n2/Lc)+1 and swivel fasteners Int(0.3×n2/Lc)+1. Lc = 6 gives 277
            ' and 83 for the example. Lc = 0 would make the divisions non-finite.
            n4 = Int(n2 / Lc) + 1
            n5 = Int(0.3 * n2 / Lc) + 1

            If nShi = 2 Then
                If nType = 1 Then
                    sn1 = 2.2
                    sn2 = 1
                Else
                    sn1 = 1.1
                    sn2 = 2
                End If
            Else
                If nType = 1 Then
                    sn1 = 3.3
                    sn2 = 1
                Else
                    sn1 = 1.6
                    sn2 = 2
                End If
            End If

            ' Plank area. nShi = 2 and nType = 2 give sn1 = 1.1 and sn2 = 2, so 1.1×40×1.5×1.05 =
            ' 69.3 m² for Lb = 1.05.
            s = sn1 * (L_CC - sn2) * La * Lb

            Call SetDefault(False)
            .InsertLineString("     扣件式钢管脚手架的杆件配备数量需要一定的富余量，以适应构架时变化需要，因此按匡算方式来计算；", False)
            .InsertLineString("     根据脚手架立杆数量按以下公式进行计算：", False)
            Call WriteSpace(16, False)
            ' Picture names here are joined with "\BMP\" rather than the "BMP\" used by the other
            ' methods; the nType and nShi branches mirror those of the calculations above.
            If nType = 2 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.1.BMP", 100, 100, True, False)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.5.BMP", 100, 100, True, False)
            End If
            ' Moves the insertion point back two positions, so the following pictures are inserted
            ' before the last two characters that were just written.
            .SelStart = .SelStart - 2

            Call WriteSpace(16, False)
            If nShi = 2 Then
                If nType = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.2.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.8.BMP", 100, 100, True, False)
                End If
            Else
                If nType = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.9.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.10.BMP", 100, 100, True, False)
                End If
            End If

            Call WriteSpace(16, False)
            If nShi = 2 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.3.BMP", 100, 100, True, False)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.11.BMP", 100, 100, True, False)
            End If

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.4.BMP", 100, 100, True, False)

            Call WriteSpace(16, False)
            Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.6.BMP", 100, 100, True, False)

            Call WriteSpace(16, False)
            If nShi = 2 Then
                If nType = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.12.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.7.BMP", 100, 100, True, False)
                End If
            Else
                If nType = 1 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.13.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath + "\BMP\12.0.14.BMP", 100, 100, True, False)
                End If
            End If

            .InsertLineString("     L --长杆总长度(m)；               N1 --小横杆数(根)； ", False)
            .InsertLineString("     N2 --直角扣件数(个)；             N3 --对接扣件数(个)；", False)
            .InsertLineString("     N4 --旋转扣件数(个)；             S --脚手板面积(m2)； ", False)
            .InsertString("     n --立杆总数(根) n=" + CStr(L_CC), False)
            .InsertLineString("；             H --搭设高度(m) H=" + CStr(H1) + "； ", False)
            .InsertString("     h --步距(m) h=" + CStr(h), False)
            .InsertLineString("；            la--立杆纵距(m) la=" + CStr(La) + "； ", False)
            .InsertLineString("     lb --立杆横距(m) lb=" + CStr(Lb) + "； ", False)
            ' The formula lines print the inputs with CStr and the results with Format, so the
            ' text repeats the arithmetic shown in the comments above, with n1 and n3 rounded to
            ' whole numbers.
            .InsertLineString("     长杆总长度(m)    L =1.1×" + CStr(H1) + "×(" + CStr(L_CC) + "+" + CStr(La) + "×" + CStr(L_CC) + "/" + CStr(h) + "-" + CStr(nType) + "×" + CStr(La) + "/" + CStr(h) + ")=" + Format(n2, "0.00"), False)
            .InsertLineString("     小横杆数(根)     N1=1.1×(" + CStr(H1) + "/" + CStr(ns * h) + "+" + CStr(N02) + ")×" + CStr(L_CC) + "=" + Format(n1, "0"), False)
            If nShi = 2 Then
                .InsertLineString("     直角扣件数(个)   N2=2.2×(" + CStr(H1) + "/" + CStr(h) + "+ 1)×" + CStr(L_CC) + "=" + Format(n3, "0"), False)
            Else
                .InsertLineString("     直角扣件数(个)   N2=2.2×(" + CStr(H1) + "/" + CStr(h) + "+ 1.5)×" + CStr(L_CC) + "=" + Format(n3, "0"), False)
            End If
            .InsertLineString("     对接扣件数(个)   N3=" + Format(n2, "0.00") + "/" + CStr(Lc) + "=" + CStr(n4), False)
            .InsertLineString("     旋转扣件数(个)   N4=0.3×" + Format(n2, "0.00") + "/" + CStr(Lc) + "=" + CStr(n5), False)
            .InsertLineString("     脚手板面积(m2)   S=" + CStr(sn1) + "×(" + CStr(L_CC) + "-" + CStr(sn2) + ")×" + CStr(La) + "×" + CStr(Lb) + "=" + Format(s, "0.00"), False)
            .InsertLineString("     根据以上公式计算得长杆总长" + Format(n2, "0.00") + "；小横杆" + Format(n1, "0") + "根；直角扣件" + Format(n3, "0") _
                + "个；对接扣件" + CStr(n4) + "个；", False)
            .InsertLineString("     旋转扣件" + CStr(n5) + "个；脚手板" + Format(s, "0.00") + "m2。", False)
        End With
    End Sub


End Class
