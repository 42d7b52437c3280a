''' <summary>
''' Produces the calculation report for a cantilevered unloading platform. It reads precomputed
''' results from a sequential data file in the working folder and writes headings, formulas, images
''' and pass/fail verdicts into the shared rich-text control on frmTestMyControl. WriteJiSuanShu
''' starts the report, and Write_Jing_Book opens the file and calls the section writers in a fixed
''' order. Each writer consumes exactly its own run of values with Input, so the order of reads must
''' mirror the file's layout. The load factors and the rope and strut flags live in fields shared
''' across writers, and any failed check clears the global gblnOpt.
''' </summary>
Public Class Jsj_XieLiao
    Inherits ClsBK

    ''' <summary>
    ''' Image helper that the section writers use to embed formula bitmaps, diagram metafiles and
    ''' symbols chosen by index through InsertLaDing; WriteJiSuanShu sets it to Nothing once the
    ''' report is finished.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    '临时荷载等效荷载分项系数
    Private fDeadL_XiShu As Single
    Private fLiveL_XiShu As Single
    ''' <summary>
    ''' Structural importance factor γ0. It starts at 1, but Write_Jing_Book overwrites it from the
    ''' stored settings, together with the two load factors above, before any section prints it.
    ''' </summary>
    Dim n_fXishu As Single = 1
    ''' <summary>
    ''' Rope flag (m_nUP) and strut flag (m_nDOWN), read from the data file just after the main-beam
    ''' block. When both are zero, sections three to six are suppressed; otherwise WriteGan22Lian
    ''' chooses its layout from them.
    ''' </summary>
    Private m_nUP As Integer = 0
    Private m_nDOWN As Integer = 0

    ''' <summary>
    ''' Top-level entry: writes two blank lines and the title, then the whole body. strPath is the
    ''' folder whose BMP subfolder holds the formula bitmaps, and strWork is the folder holding
    ''' CAL_XXXX.DAT and the generated WMF diagrams. Both are joined to file names by plain
    ''' concatenation, so each must already end with a path separator.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        '写标题
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        ' Within this class gblnOpt is only ever set to False, by a failed check, so the closing
        ' overall-pass line appears only when it was still True after every section had been
        ' written.
        If gblnOpt Then WriteW("悬挑卸料平台计算满足要求！", True, True, True)
        ' Releases the image helper; every write that uses it has finished by this point.
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' Writes the report title, then the subtitle held in strTestVersionBookTitle in green, then
    ''' restores the default style so the body text that follows is not coloured.
    ''' </summary>
    Private Sub JSS_Title()
        WriteT1("悬挑卸料平台计算书", False)
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)
    End Sub
    ''' <summary>
    ''' Opens the data file and drives the section writers in the exact order their values appear in
    ''' it: basic parameters, secondary beam, main beam, the two support flags, then the optional
    ''' rope, strut, lifting-ring and anchorage sections. Every writer advances the one shared file
    ''' position, so adding, removing or reordering a call, or a single Input inside a writer,
    ''' shifts every later read.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer, nTemp As Integer
        ' The three factors come from the stored settings rather than the data file. They must be
        ' loaded before WriteSecondBeam and WriteMainBeam, which print them inside their load
        ' formulas. Val takes the leading numeric part of the setting text and yields 0 when there
        ' is none.
        n_fXishu = Val(getdata(FindValue("卸料平台结构重要性系数", "")))
        fDeadL_XiShu = Val(getdata(FindValue("卸料平台永久荷载分项系数", "")))
        fLiveL_XiShu = Val(getdata(FindValue("卸料平台可变荷载分项系数", "")))
        Dim sPath11 As String = strWork & "CAL_XXXX.DAT"
        ' FreeFile supplies an unused file number. The file stays open through all section writers
        ' and is closed only at the TheEnd_XZPTMB label.
        nFileNum = FreeFile()
        FileOpen(nFileNum, sPath11, OpenMode.Input)
        ' All section text goes to the same rich-text control, so the report's layout is just the
        ' order of these calls.
        With frmTestMyControl.MyRechTxt1
            Call WriteBasicValue(nFileNum)
            Call SetHead_2(False)
            .InsertLineString("一、次梁的计算", False)
            Call SetDefault(False)
            WriteSecondBeam(nFileNum, strPath, strWork)
            Call SetHead_2(False)
            .InsertLineString("二、主梁的计算", False)
            Call SetDefault(False)
            WriteMainBeam(nFileNum, strWork, strPath)
            ' These two flags sit in the file between the main-beam block and the rope block.
            ' Reading them here sets both fields before WriteGan22Lian relies on them.
            Input(nFileNum, m_nUP)
            Input(nFileNum, m_nDOWN)
            ' Both flags zero means neither ropes nor struts, so sections three to six and their
            ' data are skipped. Any other combination enters the else branch.
            If (m_nUP = 0 And m_nDOWN = 0) Then
            Else
                Call SetHead_2(False)
                .InsertLineString("三、钢丝拉绳的内力计算:", False)
                Call SetDefault(False)
                WriteGan22Lian(nFileNum, strPath)
                Call SetHead_2(False)
                .InsertLineString("四、钢丝拉绳的强度计算:", False)
                Call SetDefault(False)
                WriteSengGan(nFileNum, strPath)
                ' When yFuncTestAccount returns True for the combined account flag and end text,
                ' control jumps straight to closing the file. Sections five and six and the final
                ' blank line are then never written, and their data is left unread.
                If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then GoTo TheEnd_XZPTMB
                Call SetHead_2(False)
                .InsertLineString("五、钢丝拉绳吊环的强度计算:", False)
                Call SetDefault(False)
                WriteDiaoHuan(nFileNum, strPath)
                ' This flag follows the lifting-ring data. Zero adds section six on anchoring to
                ' the floor slab, and any other value ends the report after section five.
                Input(nFileNum, nTemp)
                If nTemp = 0 Then
                    Call SetHead_2(False)
                    .InsertLineString("六、锚固段与楼板连接的计算", False)
                    Call SetDefault(False)
                    WriteSlabMaoA(nFileNum, strPath)
                End If
            End If
            WriteZWL("", True, False)
        End With
TheEnd_XZPTMB:
        ' FileClose takes a parameter array of file numbers, so this one-element array closes just
        ' this file. Both the normal path and the early jump end here.
        Dim sPath_8(0) As Integer
        sPath_8(0) = nFileNum
        FileClose(sPath_8)
    End Sub
    ''' <summary>
    ''' Writes the list of cited standards and the general platform parameters. It reads, in order:
    ''' a leading string, three lengths, the end-support flag, two section names, the spacing and
    ''' overhang, two loads, the board type and weight, the railing type and weight, a free text
    ''' line, two rope distances and one projection length. Every one is read even when only some
    ''' are shown, so that WriteSecondBeam starts at the right place.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer)
        Dim Tmp As Single
        Dim strTemp As String = ""
        Dim nTemp As Integer
        ' The first string is consumed only to advance the file; strTemp is reused later for the
        ' section names.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            Call SetHead_2(False)
            .InsertLineString("依据规范:", False)
            Call SetDefault(False)
            ' The first three standard titles come from yGuifan by code; the rest are written as
            ' literal strings.
            WriteZWL(yGuifan("GB55023", False), True, False)
            WriteZWL(yGuifan("GB55006", False), True, False)
            WriteZWL(yGuifan("GB55005", False), True, False)
            .InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
            .InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            .InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            .InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            .InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            .InsertLineString("《钢结构设计标准》GB50017-2017", False)
            .InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            .InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            .InsertLineString("《建筑施工安全检查标准》JGJ59-2011", False)
            .InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
            Call SetHead_2(False)
            .InsertLineString("计算参数:", False)
            Call SetDefault(False)
            .InsertString("悬挂式卸料平台的计算参照连续梁的计算进行。", False)
            .InsertLineString("", False)
            .InsertString("由于卸料平台的悬挑长度和所受荷载都很大，因此必须严格地进行设计和验算。", False)
            .InsertLineString("", False)

            Input(nFileNum, Tmp)
            ' The ###0.00 format always shows two decimals and at least one integer digit, so 2.5
            ' prints as 2.50 and 0.347 as 0.35.
            .InsertString("平台水平钢梁的悬挑长度" & Format(Tmp, "###0.00") & "m，", False)
            Input(nFileNum, Tmp)
            .InsertString("插入结构锚固长度" & Format(Tmp, "###0.00") & "m，", False)
            Input(nFileNum, Tmp)
            .InsertString("悬挑水平钢梁间距(平台宽度)" & Format(Tmp, "###0.00") & "m。", False)
            .InsertLineString("", False)
            Input(nFileNum, nTemp)
            ' Zero reports the beam's inner end as hinged, and any non-zero value reports it as
            ' fixed.
            If nTemp = 0 Then
                .InsertString("水平钢梁插入结构端点部分按照铰接点计算。", False)
            Else
                .InsertString("水平钢梁与结构连接部分按照固接点计算。", False)
            End If
            .InsertLineString("", False)
            Input(nFileNum, strTemp)
            .InsertString("次梁采用" & strTemp & "，", False)
            Input(nFileNum, strTemp)
            .InsertString("主梁采用" & strTemp & "。" & "", False)
            .InsertLineString("", False)

            Input(nFileNum, Tmp)
            .InsertString("次梁间距" & Format(Tmp, "###0.00") & "m，", False)
            Input(nFileNum, Tmp)
            ' The overhang is compared with 0.001 rather than with zero, so a near-zero float from
            ' the file still counts as no overhang. For example, 0.0004 is reported as welded to
            ' the main beam, while 0.30 prints as a 0.30 m overhang.
            If Tmp > 0.001 Then
                .InsertString("外伸悬臂长度" & Format(Tmp, "###0.00") & "m。", False)
            Else
                .InsertString("与主梁焊接连接。", False)
            End If

            .InsertLineString("", False)
            Input(nFileNum, Tmp)
            .InsertString("容许承载力均布荷载" & Format(Tmp, "###0.00") & "kN/m", False)
            ' WriteUpNote adds a superscript to the text just written; here it turns kN/m into
            ' kN/m², and elsewhere it gives cm², cm³, cm⁴ and 10⁶.
            WriteUpNote("2", False)
            .InsertString("，", False)
            Input(nFileNum, Tmp)
            .InsertString("最大堆放材料荷载" & Format(Tmp, "###0.00") & "kN。", False)
            .InsertLineString("", False)
            ' The type code and the weight are both read before the branch. Codes 0 to 3 name a
            ' board type, and every other value falls to the last branch, so an unknown code is
            ' printed as plywood rather than rejected.
            Input(nFileNum, nTemp)
            Input(nFileNum, Tmp)
            If nTemp = 0 Then
                .InsertString("脚手板采用冲压钢板，", False)
            ElseIf nTemp = 1 Then
                .InsertString("脚手板采用竹串片，", False)
            ElseIf nTemp = 2 Then
                .InsertString("脚手板采用木板，", False)
            ElseIf nTemp = 3 Then
                .InsertString("脚手板采用竹笆片，", False)
            Else
                .InsertString("脚手板采用九层胶合板，", False)
            End If
            .InsertString("脚手板自重荷载取" & Format(Tmp, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            Input(nFileNum, nTemp)
            Input(nFileNum, Tmp)        '栏杆自重荷载
            ' Same mapping as for the boards, except that the fallback branch names five-ply
            ' rather than nine-ply plywood.
            If nTemp = 0 Then
                .InsertString("栏杆采用冲压钢板，", False)
            ElseIf nTemp = 1 Then
                .InsertString("栏杆采用竹串片，", False)
            ElseIf nTemp = 2 Then
                .InsertString("栏杆采用木板，", False)
            ElseIf nTemp = 3 Then
                .InsertString("栏杆采用竹笆片，", False)
            Else
                .InsertString("栏杆采用五层胶合板，", False)
            End If
            .InsertString("栏杆自重荷载取" & Format(Tmp, "###0.00") & "kN/m。", False)
            .InsertLineString("", False)
            ' A whole line of text from the file is printed as it stands, with no label.
            Input(nFileNum, strTemp)
            .InsertString(strTemp, False)
            .InsertLineString("", False)

            Input(nFileNum, Tmp)
            .InsertString("外侧钢丝绳距离主体结构" & Format(Tmp, "###0.00") & "m，", False)
            Input(nFileNum, Tmp)
            .InsertLineString("两道钢丝绳距离" & Format(Tmp, "###0.00") & "m，", False)
            ' The file's projection value is read only to keep the file position. The projection
            ' lengths that are printed, like the factors below, come from the stored settings
            ' through FindValue and getdata.
            Input(nFileNum, Tmp)        '钢绳水平投影长度
            WriteZW_U_D("外侧钢绳水平投影长度" & getdata(FindValue("卸料平台外侧钢绳水平投影长度", "")) & ",", False, False)
            WriteZWL_U_D("竖直投影长度" & getdata(FindValue("卸料平台外侧钢绳竖直投影长度", "")) & "。", True, False)

            WriteZW_U_D("内侧钢绳水平投影长度" & getdata(FindValue("卸料平台内侧钢绳水平投影长度", "")) & ",", False, False)
            WriteZWL_U_D("竖直投影长度" & getdata(FindValue("卸料平台内侧钢绳竖直投影长度", "")) & "。", True, False)
            ' Symbols with &-delimited parts, such as γ&0&, are always written through the _U_D
            ' writers rather than InsertString. The ZWL variants end the line and the ZW variants
            ' continue it.
            WriteZWL_U_D("结构重要性系数为 γ&0&=" & getdata(FindValue("卸料平台结构重要性系数", "")) & "。", True, False)
            WriteZW_U_D("永久荷载分项系数为 γ&G&=" & getdata(FindValue("卸料平台永久荷载分项系数", "")) & "，", False, False)
            WriteZWL_U_D("可变荷载分项系数为 γ&Q&=" & getdata(FindValue("卸料平台可变荷载分项系数", "")) & "。", True, False)
        End With
    End Sub
    ''' <summary>
    ''' Writes section one, the secondary beam: section properties, load build-up, bending moment,
    ''' bending strength and overall stability. Every number is precomputed in the data file; this
    ''' method only prints it, and several values are consumed without being shown. A failed check
    ''' prints a failure line and clears gblnOpt.
    ''' </summary>
    Private Sub WriteSecondBeam(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim Tmp As String = ""
        ' This first string is discarded when the next Input overwrites Tmp with the section name.
        Input(nFileNum, Tmp)
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, Tmp)
            Dim Temp As Single
            Input(nFileNum, Temp)
            .InsertString("次梁选择" & Tmp & "，间距" & Format(Temp, "###0.00") & "m，其截面特性为", False)
            .InsertLineString("", False)
            Dim Tmparea, Tmpix, Tmpwx, Tmpi As Single
            Input(nFileNum, Tmparea)
            Input(nFileNum, Tmpix)
            Input(nFileNum, Tmpwx)
            Input(nFileNum, Tmpi)
            .InsertString("面积A=" & Format(Tmparea, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString(",惯性矩Ix=" & Format(Tmpix, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString(",转动惯量Wx=" & Format(Tmpwx, "###0.00") & "cm", False)
            WriteUpNote("3", False)
            .InsertString(",回转半径ix=" & Format(Tmpi, "###0.00") & "cm", False)
            .InsertLineString("", False)
            ' These three values are read only to advance the file. The variables are not used
            ' again afterwards, and Tmpi is later reused for the overhang length.
            Input(nFileNum, Tmparea)
            Input(nFileNum, Tmpix)
            Input(nFileNum, Tmpwx)

            WriteT3("1.荷载计算", False)

            Dim f2 As Single, n型钢 As Integer
            .InsertLineString("", False)
            Input(nFileNum, f2)
            ' This integer is consumed here and overwritten before it is used in the
            ' internal-force branch.
            Input(nFileNum, n型钢)
            .InsertString("(1)面板自重标准值：", False)
            .InsertString("标准值为" & Format(f2, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, Temp)
            Dim Q1 As Single
            ' Q1 is printed as read, not recomputed. The line shows panel weight × spacing, for
            ' example 0.30 × 0.50 = 0.15 kN/m, and the shown result is whatever the file holds.
            Input(nFileNum, Q1)
            WriteSpace(12, False)
            .InsertString("Q", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(f2, "###0.00") & "×", False)
            .InsertString(Format(Temp, "###0.00"), False)
            .InsertString("=" & Format(Q1, "###0.00") & "kN/m", False)

            .InsertLineString("", False)
            Input(nFileNum, f2)
            .InsertString("(2)最大容许均布荷载为", False)
            .InsertString(Format(f2, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("；", False)

            .InsertLineString("", False)
            Input(nFileNum, Temp)
            ' Same layout as Q1: the allowed load times the spacing, for example 2.00 × 0.50 =
            ' 1.00 kN/m for Q2.
            Input(nFileNum, Q1)
            WriteSpace(12, False)
            .InsertString("Q", False)
            WriteDownNote("2", False)
            .InsertString(" = " & Format(f2, "###0.00") & "×", False)
            .InsertString(Format(Temp, "###0.00"), False)
            .InsertString("=" & Format(Q1, "###0.00") & "kN/m", False)

            .InsertLineString("", False)
            Input(nFileNum, f2)
            .InsertString("(3)型钢自重荷载 Q", False)
            WriteDownNote("3", False)
            .InsertString("=" & Format(f2, "###0.00") & "kN/m", False)

            .InsertLineString("", False)
            Dim f1 As Single, f3 As Single
            ' The loads arrive as Q1, Q2, Q3 and the combined q, in f2, f1, f3 and Q1. The formula
            ' text pairs f2 with f3 as the permanent loads and treats f1 as the variable one.
            Input(nFileNum, f2)
            Input(nFileNum, f1)
            Input(nFileNum, f3)
            Input(nFileNum, Q1)
            Dim P1 As Single

            .InsertLineString("经计算得到:", False)
            WriteSpace(12, False)
            ' Shows q = γ0×(γG×(Q1+Q3)+γQ×Q2). With γ0 = 1.00, γG = 1.30, γQ = 1.50, Q1 = 0.15, Q3
            ' = 0.10 and Q2 = 1.00, this is 1.00×(1.30×0.25+1.50×1.00) = 1.825 kN/m. The
            ' coefficients come from the settings loaded in Write_Jing_Book, while the result
            ' comes from the file.
            WriteZW_U_D("q=γ&0&×(γ&G&×(Q&1&+Q&3&)+γ&Q&×Q&2&)=" & Format(n_fXishu, "###0.00") & "×(" & Format(fDeadL_XiShu, "###0.00") & "×(" & Format(f2, "###0.00") & "+", False, False)
            WriteZWL_U_D(Format(f3, "###0.00") & ")+" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(f1, "###0.00") & ")=" & Format(Q1, "###0.00") & "kN/m", True, False)
            Input(nFileNum, f2)
            ' The concentrated load is shown as γQ times the stacked material load, for example
            ' 1.50 × 1.00 = 1.50 kN.
            Input(nFileNum, P1)
            WriteZWL_U_D("经计算得到，集中荷载计算值 P=" & Format(fLiveL_XiShu, "###0.00") & "×" & Format(f2, "###0.00") & "=" & Format(P1, "###0.00") & "kN", True, False)


            WriteT3("2.内力计算", False)
            .InsertLineString("", False)
            .InsertString("内力按照集中荷载P与均布荷载q作用下的简支梁计算，内侧钢丝绳不计算，计算简图如下", False)
            .InsertLineString("", False)
            Input(nFileNum, n型钢)
            ' Zero selects the simple-beam layout with formula bitmaps. Any other value selects
            ' the continuous-beam layout, which embeds the four metafile diagrams from strWork and
            ' prints the maximum moment and support force.
            If n型钢 = 0 Then
                Input(nFileNum, f2)
                Input(nFileNum, f1)
                Input(nFileNum, f3)
                ' The values arrive as q, P, span, overhang length and resulting moment, in f2,
                ' f1, f3, Tmpi and P1.
                Input(nFileNum, Tmpi)
                Input(nFileNum, P1)

                WriteSpace(16, False)
                ' An overhang above 0.001 selects the overhanging-beam bitmaps and adds the
                ' reduction term to the printed moment; otherwise the plain simply supported
                ' bitmaps are used.
                If Tmpi > 0.001 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIEA.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIE5.BMP", 100, 100, True, False)
                End If
                Call SetDefault(False)
                .InsertString("最大弯矩M的计算公式为", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                If Tmpi > 0.001 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIEB.BMP", 100, 100, True, False)
                Else
                    PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIE6.BMP", 100, 100, True, False)
                End If
                Call SetDefault(False)
                .InsertString("经计算得到，最大弯矩计算值 M = ", False)
                ' The printed moment is M = q·l²/8 × [1 − 4(a/l)²] + P·l/4. With q = 1.825, l =
                ' 2.00, a = 0.30 and P = 1.50, the first part is 1.825×4/8 = 0.9125. Multiplied by
                ' 1 − 4×0.0225 = 0.91, it becomes 0.83, and adding 1.50×2/4 = 0.75 gives M ≈ 1.58
                ' kN·m.
                .InsertString(Format(f2, "###0.00"), False)
                .InsertString("×" & Format(f3, "###0.00"), False)
                WriteUpNote("2", False)
                .InsertString("/8", False)
                If Tmpi > 0.001 Then
                    .InsertString("×[1-4×(" & Format(Tmpi, "###0.00"), False)
                    .InsertString("/" & Format(f3, "###0.00") & ")", False)
                    WriteUpNote("2", False)
                    .InsertString("]", False)
                End If
                .InsertString("+" & Format(f1, "###0.00"), False)
                .InsertString("×" & Format(f3, "###0.00"), False)
                .InsertString("/4=" & Format(P1, "###0.00") & "kN.m", False)
                .InsertLineString("", False)
            Else
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_GBEAM.WMF", 100, 100, True, False)
                Call SetDefault(False)
                WriteSpace(28, False)
                .InsertString("次梁计算简图", False)

                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "QQ_GBEAM.WMF", 100, 100, True, False)
                Call SetDefault(False)
                WriteSpace(28, False)
                .InsertString("次梁支撑梁剪力图(kN)", False)

                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "MM_GBEAM.WMF", 100, 100, True, False)
                Call SetDefault(False)
                WriteSpace(28, False)
                .InsertString("次梁支撑梁弯矩图(kN.m)", False)

                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100, 100, True, False)
                Call SetDefault(False)
                WriteSpace(28, False)
                .InsertString("次梁支撑梁变形图(mm)", False)

                .InsertLineString("", False)
                Input(nFileNum, f2)
                Input(nFileNum, f1)
                .InsertString("经过计算得到次梁最大弯矩为" & Format(f2, "###0.00") & "kN.m", False)
                .InsertLineString("", False)
                .InsertString("经过计算得到次梁最大支点力" & Format(f1, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End If

            WriteT3("3.抗弯强度计算", False)

            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIE7.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertString("其中 ", False)
            ' InsertLaDing writes a symbol chosen by its index. In this class, 3 goes with the
            ' x-subscripted plasticity factor, 5 with the stability factor and strut symbol, 6
            ' with a computed stress, and 1 and 4 with the rope and strut angles.
            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("x", False)
            .InsertString(" —— 截面塑性发展系数，取1.05；", False)
            .InsertLineString("", False)
            Dim f4 As Single
            Input(nFileNum, f4)
            .InsertString("     [f] —— 钢材抗压强度设计值，", False)
            .InsertString("[f] = " & Format(f4, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)

            .InsertLineString("", False)
            ' Reads the moment, the section modulus and the resulting stress. The line shows σ =
            ' M×10⁶/(1.05×Wx), for example 1.58×10⁶/(1.05×39700) ≈ 37.9.
            Input(nFileNum, f2)
            Input(nFileNum, f1)
            Input(nFileNum, f4)
            .InsertString("经过计算得到强度 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format(f2, "###0.00"), False)
            .InsertString("×10", False)
            WriteUpNote("6", False)
            .InsertString("/(1.05×" & Format(f1, "###0.00"), False)
            .InsertString(")=" & Format(f4, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)

            .InsertLineString("", False)
            Input(nFileNum, n型钢)
            ' Only a stored 1 counts as a pass; any other value prints the failure line and clears
            ' gblnOpt.
            If n型钢 = 1 Then
                WriteW("次梁的抗弯强度计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("次梁的抗弯强度计算 σ > [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            Call SetDefault(False)
            WriteT3("4.整体稳定性计算[主次梁焊接成整体时此部分可以不计算]", False)

            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIE8.BMP", 100, 100, True, False)
            Call SetDefault(False)

            Input(nFileNum, n型钢)
            ' Values below 200 take the formula route: six stored values are printed as
            ' 570×f2×f1×235/(f5×f6×f7) = f4. At 200 or above, only a single tabulated φb is read
            ' and printed.
            If n型钢 < 200 Then
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，按照下式计算：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIE9.BMP", 100, 100, True, False)
                Call SetDefault(False)

                Dim f5 As Single, f6 As Single, f7 As Single
                Input(nFileNum, f2)
                Input(nFileNum, f1)
                Input(nFileNum, f5)
                Input(nFileNum, f6)
                Input(nFileNum, f7)
                Input(nFileNum, f4)
                .InsertString("经过计算得到 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=570×" & Format(f2, "###0.0"), False)
                .InsertString("×" & Format(f1, "###0.0") & "×235/", False)
                .InsertString("(" & Format(f5, "###0.0"), False)
                .InsertString("×" & Format(f6, "###0.0"), False)
                .InsertString("×" & Format(f7, "###0.0") & ")=", False)
                .InsertString(Format(f4, "###0.00"), False)
                .InsertLineString("", False)
            Else
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，查表《钢结构设计标准》(GB50017-2017)附录得到：", False)
                .InsertLineString("", False)
                Input(nFileNum, f4)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=", False)
                .InsertString(Format(f4, "###0.00"), False)
                .InsertLineString("", False)
            End If
            ' The flag and the adjusted φb' are both read whether or not the adjusted-factor note
            ' is printed, so the file position does not depend on this branch.
            Input(nFileNum, n型钢)
            Input(nFileNum, f4)
            If n型钢 = 1 Then
                .InsertString("由于", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("大于0.6，按照《钢结构设计标准》(GB50017-2017)附录其值用", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                WriteUpNote("'", False)
                .InsertString("查表得到其值为" & Format(f4, "###0.000"), False)
                .InsertLineString("", False)
            End If

            ' The stability stress is shown as M×10⁶/(φb×Wx). With M = 1.58, φb = 0.850 and Wx =
            ' 39700, it prints about 46.82.
            Input(nFileNum, f2)
            Input(nFileNum, f1)
            Input(nFileNum, f3)
            Input(nFileNum, f4)
            .InsertString("经过计算得到强度 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format(f2, "###0.00"), False)
            .InsertString("×10", False)
            WriteUpNote("6", False)
            .InsertString("/(" & Format(f1, "###0.000"), False)
            .InsertString("×" & Format(f3, "###0.00"), False)
            .InsertString(")=" & Format(f4, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)

            .InsertLineString("", False)
            Input(nFileNum, n型钢)
            If n型钢 = 1 Then
                WriteW("次梁的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("次梁的稳定性计算 σ> [f],不满足要求!建议重新选择次梁型钢或调整次梁间距！", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Writes section two, the main beam, following the same pattern as WriteSecondBeam. It differs
    ''' in four ways: a uniform load made only of permanent loads, a list of point loads from the
    ''' secondary beams, continuous-beam diagrams, and a bending check with an added axial term. Its
    ''' path parameters come in the order strWork then strPath, the reverse of WriteSecondBeam, and
    ''' the caller passes them that way.
    ''' </summary>
    Private Sub WriteMainBeam(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim Tmp As String = ""
        ' As in the secondary-beam section, this first string is overwritten by the section name
        ' on the next read.
        Input(nFileNum, Tmp)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Input(nFileNum, Tmp)
            .InsertString("卸料平台的内钢绳按照《建筑施工安全检查标准》作为安全储备不参与内力的计算。", False)
            .InsertLineString("", False)
            .InsertString("主梁选择" & Tmp & "，其截面特性为", False)
            .InsertLineString("", False)
            Dim Tmparea, Tmpix, Tmpwx, Tmpi As Single
            Input(nFileNum, Tmparea)
            Input(nFileNum, Tmpix)
            Input(nFileNum, Tmpwx)
            Input(nFileNum, Tmpi)
            .InsertString("面积A=" & Format(Tmparea, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString(",惯性矩Ix=" & Format(Tmpix, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString(",转动惯量Wx=" & Format(Tmpwx, "###0.00") & "cm", False)
            WriteUpNote("3", False)
            .InsertString(",回转半径ix=" & Format(Tmpi, "###0.00") & "cm", False)
            .InsertLineString("", False)

            ' Three more section values are read only to keep the file aligned.
            Input(nFileNum, Tmparea)
            Input(nFileNum, Tmpix)
            Input(nFileNum, Tmpwx)

            WriteT3("1.荷载计算", False)

            Dim f1 As Single, f2 As Single, f3 As Single, bd1 As Integer
            .InsertLineString("", False)
            Input(nFileNum, f1)
            ' This flag is consumed here and overwritten before its first use.
            Input(nFileNum, bd1)
            .InsertString("(1)栏杆自重标准值：标准值为", False)
            .InsertString(Format(f1, "###0.00") & "kN/m", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("Q", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(f1, "###0.00") & "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, f1)        '型钢自重荷载
            .InsertString("(2)型钢自重荷载 Q", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(f1, "###0.00") & "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Dim Q1 As Single
            Input(nFileNum, Q1)
            .InsertLineString("经计算得到，静荷载计算值:", False)
            WriteSpace(12, False)
            ' Only permanent loads enter: q = γ0×γG×(Q1+Q2). For example, 1.00×1.30×(0.15+0.20) =
            ' 0.455 kN/m.
            WriteZW_U_D("q = γ&0&×γ&G&×(Q&1&+Q&2&) = " & Format(n_fXishu, "###0.00") & "×" & Format(fDeadL_XiShu, "###0.00") & "×(" & Format(f1, "###0.00") & "+", False, False)
            WriteZWL_U_D(Format(f2, "###0.00") & ") = " & Format(Q1, "###0.00") & "kN/m", True, False)

            Input(nFileNum, bd1)
            ' Zero means the point loads are listed: a count follows, then eight values per
            ' secondary beam. A count of zero or less skips the loop. Q1 is reused for each beam's
            ' added load, so the uniform q is no longer held after this block.
            If bd1 = 0 Then
                .InsertString("经计算得到，各次梁集中荷载取次梁支座力，分别为", False)
                .InsertLineString("", False)
                Dim Tmp1 As Single, Tmp2 As Single, Tmp3 As Single
                Dim td1 As Single, td2 As Single, td3 As Single, nTemp21 As Integer
                Dim P1 As Single
                Input(nFileNum, nTemp21)
                For ii As Integer = 1 To nTemp21
                    Input(nFileNum, Tmp1)
                    Input(nFileNum, Tmp2)
                    Input(nFileNum, Tmp3)
                    Input(nFileNum, td1)
                    Input(nFileNum, td2)
                    Input(nFileNum, td3)
                    Input(nFileNum, Q1)
                    Input(nFileNum, P1)
                    .InsertString("P", False)
                    WriteDownNote(Format(ii, "#0"), False)
                    ' Each load prints as γ0×((γG×Tmp1+γQ×Tmp2)×Tmp3×td1/2+γG×td2×td1/2), times
                    ' (1+2×td3/td1) only when td3 > 0.001, plus Q1/2 only when Q1 > 0.001. With 1,
                    ' 1.3, 1.5, Tmp1 = 0.30, Tmp2 = 2.00, Tmp3 = 0.50, td1 = 2.00, td2 = 0.10 and
                    ' both extras zero, this is (0.39+3.00)×0.50 + 0.13 = 1.825 kN.
                    .InsertString("=" & Format(n_fXishu, "###0.00") & "×((" & Format(fDeadL_XiShu, "###0.00") & "×" & Format(Tmp1, "###0.00") & "+" & Format(fLiveL_XiShu, "###0.00") & "×", False)
                    .InsertString(Format(Tmp2, "###0.00") & ")×", False)
                    .InsertString(Format(Tmp3, "###0.00") & "×", False)
                    .InsertString(Format(td1, "###0.00") & "/2+" & Format(fDeadL_XiShu, "###0.00") & "×", False)
                    .InsertString(Format(td2, "###0.00") & "×", False)
                    .InsertString(Format(td1, "###0.00") & "/2)", False)
                    If td3 > 0.001 Then
                        .InsertString("×(1+2×" & Format(td3, "###0.00"), False)
                        .InsertString("/" & Format(td1, "###0.00") & ")", False)
                    End If
                    If Q1 > 0.001 Then
                        .InsertString("+" & Format(Q1, "###0.00") & "/2", False)
                    End If
                    .InsertString("=" & Format(P1, "###0.00") & "kN", False)
                    .InsertLineString("", False)
                Next ii
            End If

            WriteT3("2.内力计算", False)
            .InsertLineString("", False)
            .InsertString("卸料平台的主梁按照集中荷载P和均布荷载q作用下的连续梁计算。", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            Input(nFileNum, bd1)
            ' A zero flag adds the platform sketch before the calculation diagram. The four
            ' diagrams that follow are always embedded from strWork.
            If bd1 = 0 Then
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "XT_LBEAM.WMF", 100, 100, True, False)
                Call SetDefault(False)
                WriteSpace(28, False)
                .InsertString("悬挑卸料平台示意图", False)
                .InsertLineString("", False)
            End If

            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(28, False)
            .InsertString("悬挑卸料平台主梁计算简图", False)

            .InsertLineString("", False)
            .InsertString("经过连续梁的计算得到", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(28, False)
            .InsertString("主梁支撑梁剪力图(kN)", False)

            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(28, False)
            .InsertString("主梁支撑梁弯矩图(kN.m)", False)

            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100, True, False)
            Call SetDefault(False)
            WriteSpace(28, False)
            .InsertString("主梁支撑梁变形图(mm)", False)

            .InsertLineString("", False)
            ' Reads the support force at the outer rope connection and then the maximum moment;
            ' both are printed with no check attached.
            Input(nFileNum, f1)
            .InsertString("外侧钢丝绳拉结位置支撑力为" & Format(f1, "###0.00") & "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, Q1)
            .InsertString("最大弯矩 M", False)
            WriteDownNote("max", False)
            .InsertString("=" & Format(Q1, "###0.00") & "kN.m", False)
            .InsertLineString("", False)

            WriteT3("3.抗弯强度计算", False)

            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIE10.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("x", False)
            .InsertString(" —— 截面塑性发展系数，取1.05；", False)
            .InsertLineString("", False)
            Input(nFileNum, Q1)
            .InsertString("     [f] —— 钢材抗压强度设计值，", False)
            .InsertString("[f] = " & Format(Q1, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)

            .InsertLineString("", False)
            ' Reads moment, section modulus, axial force, area and stress, in that order. The
            ' printed stress is M×10⁶/1.05/Wx + N×1000/A. With M = 5.00, Wx = 108300, N = 10.00
            ' and A = 2550, this is 43.97 + 3.92 ≈ 47.89.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            Dim f4 As Single
            Input(nFileNum, f4)
            Input(nFileNum, Q1)
            Call SetDefault(False)
            .InsertString("经过计算得到强度 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format(f1, "###0.00") & "×10", False)
            WriteUpNote("6", False)
            .InsertString("/1.05/" & Format(f2, "###0.0") & "+", False)
            .InsertString(Format(f3, "###0.00") & "×1000", False)
            .InsertString("/" & Format(f4, "###0.0"), False)
            .InsertString("=" & Format(Q1, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, bd1)
            ' Only 1 passes; any other value prints the failure text and clears gblnOpt.
            If bd1 = 1 Then
                WriteW("主梁的抗弯强度计算强度小于[f]，满足要求!", True, True, False)
            Else
                WriteW("水平支撑梁的计算强度大于[f]，不满足要求!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            Call SetDefault(False)
            WriteT3("4.整体稳定性计算[主次梁焊接成整体时此部分可以不计算]", False)

            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIE8.BMP", 100, 100, True, False)
            Call SetDefault(False)

            Input(nFileNum, bd1)
            ' Same threshold of 200 as for the secondary beam: below it, the five φb inputs and
            ' the result are printed; otherwise a single tabulated value is printed.
            If bd1 < 200 Then
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，按照下式计算：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XIE9.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Input(nFileNum, f1)
                Input(nFileNum, f2)
                Input(nFileNum, f3)
                Dim f5 As Single, f6 As Single
                Input(nFileNum, f5)
                Input(nFileNum, f6)
                Input(nFileNum, Q1)
                .InsertString("经过计算得到 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=570×" & Format(f1, "###0.0"), False)
                .InsertString("×" & Format(f2, "###0.0") & "×235/", False)
                .InsertString("(" & Format(f3, "###0.0"), False)
                .InsertString("×" & Format(f5, "###0.0"), False)
                .InsertString("×" & Format(f6, "###0.0") & ")=", False)
                .InsertString(Format(Q1, "###0.00"), False)
                .InsertLineString("", False)
            Else
                .InsertString("其中 ", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString(" —— 均匀弯曲的受弯构件整体稳定系数，查《钢结构设计标准》附录得到：", False)
                Input(nFileNum, Q1)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("=", False)
                .InsertString(Format(Q1, "###0.00"), False)
                .InsertLineString("", False)
            End If
            ' The flag and φb' are read together regardless of the flag, keeping the file aligned.
            Input(nFileNum, bd1)
            Input(nFileNum, Q1)
            If bd1 = 1 Then
                .InsertString("由于", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                .InsertString("大于0.6，按照《钢结构设计标准》(GB50017-2017)附录其值用", False)
                PowerBmp.InsertLaDing(strPath, 5, False)
                WriteDownNote("b", False)
                WriteUpNote("'", False)
                .InsertString("查表得到其值为" & Format(Q1, "###0.000"), False)
                .InsertLineString("", False)
            End If

            ' The stability stress is M×10⁶/(φb×Wx), read as moment, factor, modulus and result,
            ' and checked by the flag that follows.
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, f3)
            Input(nFileNum, Q1)
            .InsertString("经过计算得到强度 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format(f1, "###0.00"), False)
            .InsertString("×10", False)
            WriteUpNote("6", False)
            .InsertString("/(" & Format(f2, "###0.000"), False)
            .InsertString("×" & Format(f3, "###0.00"), False)
            .InsertString(")=" & Format(Q1, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)

            .InsertLineString("", False)
            Input(nFileNum, bd1)
            If bd1 = 1 Then
                WriteW("主梁的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("主梁的稳定性计算 σ > [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
        End With


    End Sub

    ''' <summary>
    ''' Writes section three, the axial forces in ropes and struts, choosing the explanatory text
    ''' and bitmaps from the rope and strut flags read in Write_Jing_Book. The file holds a count,
    ''' then that many rope forces, then that many strut forces. Every branch reads both lists and
    ''' prints only the one or two that apply, so the next section starts in the right place. A
    ''' final flag adds a warning when a rope would be in compression.
    ''' </summary>
    Private Sub WriteGan22Lian(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim n_temp As Integer, n_sengan As Integer
        Dim UP As Integer, DOWN As Integer, ii As Integer
        With frmTestMyControl.MyRechTxt1
            ' Only the pairs 1/1, 1/0 and 0/1 select a block; the caller never reaches this point
            ' with both flags zero.
            UP = m_nUP
            DOWN = m_nDOWN
            If UP = 1 And DOWN = 1 Then     '有钢丝绳和斜拉杆
                .InsertString("水平钢梁的轴力R", False)
                WriteDownNote("AH", False)
                .InsertString("和拉钢绳的轴力R", False)
                WriteDownNote("Ui", False)
                .InsertString("、支杆的轴力R", False)
                WriteDownNote("Di", False)
                .InsertString("按照下面计算", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XU51.bmp", 100, 100, True, False)
                Call SetDefault(False)
                .InsertLineString("", False)
                .InsertString("其中R", False)
                WriteDownNote("Ui", False)
                Call SetDefault(False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertString("为钢绳的拉力对水平杆产生的轴压力；", False)
                .InsertLineString("", False)
                .InsertString("    R", False)
                WriteDownNote("Di", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertString("为支杆的顶力对水平杆产生的轴拉力。", False)
                .InsertLineString("", False)
                .InsertString("当R", False)
                WriteDownNote("AH", False)
                .InsertString(">0时，水平钢梁受压；当R", False)
                WriteDownNote("AH", False)
                .InsertString("<0时，水平钢梁受拉；当R", False)
                WriteDownNote("AH", False)
                .InsertString("=0时，水平钢梁不受力。", False)
                .InsertLineString("", False)
                .InsertString("各支点的支撑力  R", False)
                WriteDownNote("Ci", False)
                .InsertString("=R", False)
                WriteDownNote("Ui", False)
                .InsertString("sin", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertString("+R", False)
                WriteDownNote("Di", False)
                .InsertString("sin", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertLineString("", False)
                .InsertString("且有            R", False)
                WriteDownNote("Ui", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertString("=R", False)
                WriteDownNote("Di", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertLineString("", False)
                .InsertString("可以得到", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XU52.bmp", 100, 100, True, False)
                Call SetDefault(False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XU53.bmp", 100, 100, True, False)
                Call SetDefault(False)
                .InsertString("按照以上公式计算得到由左至右各杆件力分别为", False)
                .InsertLineString("", False)
                Dim aread1 As Single
                Input(nFileNum, n_temp)
                ' Rope forces R_U1…R_Un come first in the file, followed by strut forces
                ' R_D1…R_Dn, numbered from left to right.
                For ii = 1 To n_temp
                    Input(nFileNum, aread1)
                    WriteSpace(12, False)
                    .InsertString("R", False)
                    WriteDownNote("U" & Format(ii, "###0"), False)
                    .InsertString("=" & Format(aread1, "###0.00") & "kN", False)
                    .InsertLineString("", False)
                Next ii
                .InsertLineString("", False)
                For ii = 1 To n_temp
                    Input(nFileNum, aread1)
                    WriteSpace(12, False)
                    .InsertString("R", False)
                    WriteDownNote("D" & Format(ii, "###0"), False)
                    .InsertString("=" & Format(aread1, "###0.00") & "kN", False)
                    .InsertLineString("", False)
                Next ii
            ElseIf UP = 1 And DOWN = 0 Then      '有钢丝绳没有斜拉杆
                .InsertString("水平钢梁的轴力R", False)
                WriteDownNote("AH", False)
                .InsertString("和拉钢绳的轴力R", False)
                WriteDownNote("Ui", False)
                .InsertString("按照下面计算", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XU54.bmp", 100, 100, True, False)
                Call SetDefault(False)
                .InsertLineString("", False)
                .InsertString("其中R", False)
                WriteDownNote("Ui", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertString("为钢绳的拉力对水平杆产生的轴压力。", False)
                .InsertLineString("", False)
                .InsertString("各支点的支撑力  R", False)
                WriteDownNote("Ci", False)
                .InsertString("=R", False)
                WriteDownNote("Ui", False)
                .InsertString("sin", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertLineString("", False)
                .InsertString("按照以上公式计算得到由左至右各钢绳拉力分别为", False)
                .InsertLineString("", False)
                Dim aread1 As Single
                Input(nFileNum, n_temp)
                For ii = 1 To n_temp
                    Input(nFileNum, aread1)
                    WriteSpace(12, False)
                    .InsertString("R", False)
                    WriteDownNote("U" & Format(ii, "###0"), False)
                    .InsertString("=" & Format(aread1, "###0.00") & "kN", False)
                    .InsertLineString("", False)
                Next ii
                ' The strut forces are still in the file, so they are read and dropped to keep
                ' later reads aligned.
                For ii = 1 To n_temp
                    Input(nFileNum, aread1)
                Next ii
            ElseIf UP = 0 And DOWN = 1 Then      '有支杆没有钢丝绳
                .InsertString("水平钢梁的轴力R", False)
                WriteDownNote("AH", False)
                .InsertString("和支杆的轴力R", False)
                WriteDownNote("Di", False)
                .InsertString("按照下面计算", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_XU55.bmp", 100, 100, True, False)
                Call SetDefault(False)
                .InsertLineString("", False)
                .InsertString("其中R", False)
                WriteDownNote("Di", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertString("为支杆的顶力对水平杆产生的轴拉力。", False)
                .InsertLineString("", False)
                .InsertString("各支点的支撑力  R", False)
                WriteDownNote("Ci", False)
                .InsertString("=R", False)
                WriteDownNote("Di", False)
                .InsertString("sin", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertLineString("", False)
                .InsertString("按照以上公式计算得到由左至右各支杆力分别为", False)
                .InsertLineString("", False)
                Dim aread1 As Single
                Input(nFileNum, n_temp)
                ' The rope forces are read and dropped here for the same reason.
                For ii = 1 To n_temp
                    Input(nFileNum, aread1)
                Next ii
                For ii = 1 To n_temp
                    Input(nFileNum, aread1)
                    WriteSpace(12, False)
                    .InsertString("R", False)
                    WriteDownNote("D" & Format(ii, "###0"), False)
                    .InsertString("=" & Format(aread1, "###0.00") & "kN", False)
                    .InsertLineString("", False)
                Next ii
            End If

            ' The compression flag is always read, but the warning prints only when ropes exist
            ' and the flag is 1. SetRed_Color is applied before the test, and SetDefault restores
            ' the style either way.
            Input(nFileNum, n_sengan)
            Call SetRed_Color(False)
            If UP = 1 And n_sengan = 1 Then
                .InsertString("钢丝绳出现受压力，支点的距离设计不合理!", False)
                .InsertLineString("", False)
            End If
            Call SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Writes section four. It reads the rope flag, the strut flag and the two maximum forces,
    ''' prints whichever maximums apply, and then hands over to the strength checks. The rope check
    ''' runs before the strut check because their data appear in that order. When both flags are
    ''' zero, nothing is printed and nothing more is read here.
    ''' </summary>
    Private Sub WriteSengGan(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim Temp1 As Single, Temp2 As Single
        Dim bd1 As Integer, bd2 As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, bd2)
            Input(nFileNum, bd1)
            Input(nFileNum, Temp1)
            Input(nFileNum, Temp2)
            If (bd2 = 1 And bd1 = 1) Then
                '计算钢丝拉绳与斜拉杆
                .InsertString("钢丝拉绳(斜拉杆)的轴力R", False)
                WriteDownNote("U", False)
                .InsertString("与支杆的轴力R", False)
                WriteDownNote("D", False)
                .InsertString("我们均取最大值进行计算，分别为", False)
                .InsertLineString("", False)
                .InsertString("R", False)
                WriteDownNote("U", False)
                .InsertString("=" & Format(Temp1, "###0.000") & "kN   ", False)
                .InsertString("R", False)
                WriteDownNote("D", False)
                .InsertString("=" & Format(Temp2, "###0.000") & "kN", False)
                .InsertLineString("", False)
                Call WriteSengLa(nFileNum, strPath)
                Call WriteGanYa(nFileNum, strPath)
            ElseIf (bd2 = 1 And bd1 = 0) Then
                '计算钢丝拉绳，不计算斜拉杆
                .InsertString("钢丝拉绳(斜拉杆)的轴力R", False)
                WriteDownNote("U", False)
                .InsertString("我们均取最大值进行计算，为", False)
                .InsertLineString("", False)
                .InsertString("R", False)
                WriteDownNote("U", False)
                .InsertString("=" & Format(Temp1, "###0.000") & "kN   ", False)
                .InsertLineString("", False)
                Call WriteSengLa(nFileNum, strPath)
            ElseIf (bd2 = 0 And bd1 = 1) Then
                '计算斜拉杆，不计算钢丝拉绳
                .InsertString("斜压支杆的轴力R", False)
                WriteDownNote("D", False)
                .InsertString("我们均取最大值进行计算，为", False)
                .InsertLineString("", False)
                .InsertString("R", False)
                WriteDownNote("D", False)
                .InsertString("=" & Format(Temp2, "###0.000") & "kN   ", False)
                .InsertLineString("", False)
                Call WriteGanYa(nFileNum, strPath)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Prints the allowable-tension formula for a wire rope, the required breaking force and the
    ''' diameter check. The required force and minimum diameter come from the file, while the actual
    ''' diameter comes from the stored settings, so the verdict compares a setting against a
    ''' computed limit.
    ''' </summary>
    Private Sub WriteSengLa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim Temp1 As Single, Temp2 As Single, Temp3 As Single, Temp4 As Single
        Dim Stemp As String = ""
        Dim Tempd As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("如果上面采用钢丝绳，钢丝绳的容许拉力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_SENG.bmp", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("", False)
            .InsertString("其中[F", False)
            WriteDownNote("g", False)
            .InsertString("] —— 钢丝绳的容许拉力(kN)；", False)
            .InsertLineString("", False)
            .InsertString("     F", False)
            WriteDownNote("g", False)
            .InsertString(" —— 钢丝绳的钢丝破断拉力总和(kN)；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("     计算中可以近似计算F", False)
            WriteDownNote("g", False)
            .InsertString("=0.5d", False)
            WriteUpNote("2", False)
            .InsertString("，d为钢丝绳直径(mm)；", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString(" —— 钢丝绳之间的荷载不均匀系数，对6×19、6×37、6×61钢丝绳分别取0.85、0.82和0.8；", False)
            .InsertLineString("", False)

            .InsertString("     K", False)
            .InsertString(" —— 钢丝绳使用安全系数。", False)
            .InsertLineString("", False)

            ' Reads four values, printed as Temp3×Temp1/Temp4 = Temp2; for example,
            ' 10.000×12.500/0.820 = 152.439 kN.
            Input(nFileNum, Temp1)
            Input(nFileNum, Temp2)
            Input(nFileNum, Temp3)
            Input(nFileNum, Temp4)
            .InsertString("选择拉钢丝绳的破断拉力要大于", False)
            .InsertString(Format(Temp3, "###0.000") & "×", False)
            .InsertString(Format(Temp1, "###0.000") & "/", False)
            .InsertString(Format(Temp4, "###0.000") & "=", False)
            .InsertString(Format(Temp2, "###0.000") & "kN。", False)
            .InsertLineString("", False)

            Input(nFileNum, Temp1)
            ' Temp1 is reused for the minimum required diameter, and the string holds the
            ' suggested rope text, which is printed on its own line.
            Input(nFileNum, Stemp)      '钢丝绳的计算选择
            Tempd = Val(getdata(FindValue("卸料平台钢丝绳直径", "")))
            .InsertString("钢丝绳至少选择：", False)
            .InsertLineString(Stemp, False)
            .InsertLineString("实际选择钢丝绳直径为" & Format(Tempd, "###0.000") & "mm.", False)
            ' Passes when the configured diameter is at least the minimum, so equal values pass.
            ' For example, 20 mm against 19.5 mm passes, while 18 mm fails and clears gblnOpt.
            If Tempd >= Temp1 Then
                Call SetRed_Color(False)
                .InsertLineString("经计算，实际选用钢丝绳满足要求! ", False)
            Else
                Call SetGreen_Color(False)
                .InsertLineString("经计算，实际选用钢丝绳不满足要求! ", True)
                gblnOpt = False
            End If

        End With
    End Sub
    ''' <summary>
    ''' Prints the stability check for the compression strut from seven file values: axial force,
    ''' stability factor, radius of gyration, length, area, computed stress and a pass flag. The
    ''' design strength of 205 N/mm² is fixed text and is not read from the file.
    ''' </summary>
    Private Sub WriteGanYa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim Temp As Single, nTemp As Integer
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            .InsertString("下面压杆以", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("48×3.5钢管计算，斜压杆的容许压力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_YA.BMP", 100, 100, True, False)
            Call SetDefault(False)
            .InsertLineString("", False)
            Input(nFileNum, Temp)
            .InsertString("其中  N —— 受压斜杆的轴心压力设计值，N = ", False)
            .InsertString(Format(Temp, "###0.00") & "kN；", False)
            .InsertLineString("", False)

            Input(nFileNum, Temp)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压斜杆的稳定系数,由长细比l/i", False)
            .InsertString("查表得到", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("= " & Format(Temp, "###0.00") & "；", False)
            .InsertLineString("", False)

            Input(nFileNum, Temp)
            .InsertString("      i —— 计算受压斜杆的截面回转半径，i = ", False)
            .InsertString(Format(Temp, "###0.00") & "cm；", False)
            .InsertLineString("", False)

            Input(nFileNum, Temp)
            .InsertString("      l", False)
            .InsertString(" —— 受最大压力斜杆计算长度，l = ", False)
            .InsertString(Format(Temp, "###0.00") & "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, Temp)
            .InsertString("      A", False)
            .InsertString(" —— 受压斜杆净截面面积，A =", False)
            .InsertString(Format(Temp, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, Temp)
            .InsertString("      ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 受压斜杆受压强度计算值，经计算得到结果是 ", False)
            .InsertString(Format(Temp, "###0.00") & " N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)

            .InsertLineString("", False)
            Call SetDefault(False)
            .InsertString("     [f] —— 受压斜杆抗压强度设计值，f = 205N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' Only 1 passes; any other value prints the failure line and clears gblnOpt.
            Input(nFileNum, nTemp)
            If nTemp = 1 Then
                Call SetRed_Color(False)
                .InsertLineString("受压斜杆的稳定性计算 σ < [f],满足要求! ", False)
            Else
                Call SetGreen_Color(False)
                .InsertLineString("受压斜杆的稳定性计算 σ> [f], 不满足要求!", True)
                gblnOpt = False
            End If

            Call SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Writes section five, the lifting ring for the ropes. The flag and the rope force are always
    ''' read. The two further values are read only when the flag is 1, so how many values this
    ''' section consumes depends on that flag.
    ''' </summary>
    Private Sub WriteDiaoHuan(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim Temp1 As Single
        With frmTestMyControl.MyRechTxt1
            Dim Temp2 As Single
            Dim ZF As Integer
            Input(nFileNum, ZF)
            Input(nFileNum, Temp1)
            If (ZF = 1) Then            '可以计算钢丝拉绳
                .InsertString("钢丝拉绳(斜拉杆)的轴力R", False)
                WriteDownNote("U", False)
                .InsertString("我们均取最大值进行计算作为吊环的拉力N，为", False)
                .InsertLineString("", False)
                .InsertString("N=R", False)
                WriteDownNote("U", False)
                .InsertString("=" & Format(Temp1, "###0.000") & "kN   ", False)
                .InsertLineString("", False)

                .InsertString("钢板处吊环强度计算公式为", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_LA.BMP", 100, 100, True, False)
                Call SetDefault(False)
                .InsertString("其中 [f] 为拉环钢筋抗拉强度，按照《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Call SetRed_Color(False)
                Dim d13 As Integer
                ' Temp2 is read to advance the file but is not printed.
                Input(nFileNum, Temp2)
                Input(nFileNum, d13)
                .InsertString("所需要的吊环最小直径 D=[", False)
                ' The printed formula is D = √(N×1000×4/(π×65×2)), where ×1000 turns kN into N.
                ' For N = 12.5 kN, 12500×4/408.4 ≈ 122.4, whose square root is about 11.1 mm. The
                ' D shown is d13 from the file, formatted with no decimals.
                .InsertString(Format(Temp1 * 1000, "###0") & "×4/(3.1416×65×2)]", False)
                WriteUpNote("1/2", False)
                Call SetRed_Color(False)
                .InsertString("=" & Format(d13, "###0") & "mm", False)
                .InsertLineString("", False)
                Call SetDefault(False)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Writes eight fixed construction notes as numbered lines. It takes the file number and path,
    ''' but reads nothing from the file and embeds no image.
    ''' </summary>
    Private Sub WriteText(ByVal nFileNum As Integer, ByVal strPath As String)
        With frmTestMyControl.MyRechTxt1
            .InsertString("1.卸料平台的上部位结点，必须位于建筑物上，不得设置在脚手架等施工设备上；", False)
            .InsertLineString("", False)
            .InsertString("2.斜拉杆或钢丝绳，构造上宜两边各设置前后两道，并进行相应的受力计算；", False)
            .InsertLineString("", False)
            .InsertString("3.卸料平台安装时，钢丝绳应采用专用的挂钩挂牢，建筑物锐角口围系钢丝绳处应加", False)
            .InsertLineString("", False)
            .InsertString("  补软垫物，平台外口应略高于内口；", False)
            .InsertLineString("", False)
            .InsertString("4.卸料平台左右两侧必须装置固定的防护栏；", False)
            .InsertLineString("", False)
            .InsertString("5.卸料平台吊装，需要横梁支撑点电焊固定，接好钢丝绳，经过检验才能松卸起重吊钩；", False)
            .InsertLineString("", False)
            .InsertString("6.钢丝绳与水平钢梁的夹角最好在45-60度；", False)
            .InsertLineString("", False)
            .InsertString("7.卸料平台使用时，应有专人负责检查，发现钢丝绳有锈蚀损坏应及时调换，焊缝脱焊应及时修复；", False)
            .InsertLineString("", False)
            .InsertString("8.操作平台上应显著标明容许荷载，人员和物料总重量严禁超过设计容许荷载，配专人监督。", False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Writes section six, the connection between the horizontal beam and the floor. Link type 1
    ''' prints the butt-weld check, and any other value hands over to WriteSlabMaoB for rings or
    ''' anchor bolts. Both routes end with a blank line.
    ''' </summary>
    Private Sub WriteSlabMaoA(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fw_ As Single
        Dim bd1 As Integer
        Dim nLinkType As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nLinkType)        '锚固点的方式的判断
            If nLinkType = 1 Then     '对接焊缝
                .InsertString("水平钢梁与楼板采用对接焊缝，弯矩和剪力共同作用的对接焊缝计算如下：", False)
                .InsertLineString("", False)
                .InsertString("对接焊缝在正应力与剪应力作用计算公式为", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "Han_01.BMP", 100, 100, True, False)
                Call SetDefault(False)
                Input(nFileNum, fw_)
                .InsertString("经过计算得到满足上式的最小对接焊缝面积 A =" & Format(fw_, "###0") & "mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Dim ImpN As Single, impF As Single, HA As Single, XS As Single, XXS As Single, XJS As Single, HH As Single
                ' The force values arrive in N. They are divided by 1000 for the kN lines but used
                ' as they are in the stress lines. For example, N = 20000 over A = 2550 prints a
                ' normal stress of 7.84 N/mm².
                Input(nFileNum, ImpN)
                Input(nFileNum, impF)
                Input(nFileNum, HA)
                Input(nFileNum, XS)
                Input(nFileNum, XXS)
                Input(nFileNum, XJS)
                Input(nFileNum, HH)
                .InsertString("其中 N —— 对接焊缝轴向力，N=" & Format(ImpN / 1000, "###0.000") & "kN；", False)
                .InsertLineString("", False)
                .InsertString("     F —— 对接焊缝切向力，F=" & Format(impF / 1000, "###0.000") & "kN；", False)
                .InsertLineString("", False)
                .InsertString("     A —— 水平钢梁满焊的截面积，A=" & Format(HA, "###0") & "mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("     f", False)
                WriteDownNote("t", False)
                .InsertString(" —— 对接焊缝的抗拉或抗压强度，取" & Format(HH, "###0.0") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("经过计算得到焊缝正应力强度", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                .InsertString(" = " & Format(ImpN, "###0.00"), False)
                .InsertString("/" & Format(HA, "###0.00"), False)
                .InsertString(" = " & Format(XS, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("            焊缝剪应力强度f", False)
                .InsertString(" = " & Format(impF, "###0.00"), False)
                .InsertString("/" & Format(HA, "###0.00"), False)
                .InsertString(" = " & Format(XXS, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("            焊缝总强度为", False)
                .InsertString(Format(XJS, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                ' Only 1 passes; any other value prints the failure line and clears gblnOpt.
                Input(nFileNum, bd1)
                If bd1 = 1 Then
                    WriteW("对接焊缝的强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                Call SetDefault(False)
            Else        '锚固点采用钢筋拉环
                WriteSlabMaoB(nFileNum, strPath)
            End If


            .InsertLineString("", False)

        End With
    End Sub
    ''' <summary>
    ''' Prints either a pull-ring check, when the flag is 1, or an anchor-bolt check for any other
    ''' value. The ring branch reads two values and repeats the lifting-ring formula. The bolt
    ''' branch reads a count, nine results and a final pass flag.
    ''' </summary>
    Private Sub WriteSlabMaoB(ByVal nFileNum As Integer, ByVal strPath As String)
        With frmTestMyControl.MyRechTxt1
            Dim Tmp1 As Integer
            Dim f1 As Single
            Dim f2 As Single
            Dim f3 As Single, f4 As Single, f5 As Single, f6 As Single, f7 As Single, f8 As Single, f9 As Single
            Dim n1 As Integer
            Input(nFileNum, Tmp1)
            If Tmp1 = 1 Then
                .InsertString("水平钢梁与楼板压点如果采用钢筋拉环，拉环强度计算如下：", False)
                .InsertLineString("", False)
                Input(nFileNum, f1)
                .InsertString("水平钢梁与楼板压点的拉环受力R", False)
                .InsertString("=" & Format(f1, "###0.000") & "kN   ", False)
                .InsertLineString("", False)

                .InsertString("水平钢梁与楼板压点的拉环强度计算公式为", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "CAL_LA.BMP", 100, 100, True, False)
                Call SetDefault(False)
                .InsertString("其中[f]为拉环钢筋抗拉强度，每个拉环按照两个截面计算，按照《混凝土结构设计规范》9.7.6规定[f] = 65N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Call SetRed_Color(False)
                Input(nFileNum, f2)
                .InsertString("所需要的水平钢梁与楼板压点的拉环最小直径 D=[", False)
                ' Same diameter formula as the lifting ring: for f1 = 8.0 kN, √(8000×4/408.4) ≈
                ' 8.9 mm, while the value shown is f2 from the file.
                .InsertString(Format(f1 * 1000, "###0") & "×4/(3.1416×65×2)]", False)
                WriteUpNote("1/2", False)
                Call SetRed_Color(False)
                .InsertString("=" & Format(f2, "###0") & "mm", False)
                .InsertLineString("", False)
                Call SetDefault(False)

                .InsertString("水平钢梁与楼板压点的拉环一定要压在楼板下层钢筋下面，并要保证两侧30cm以上搭接长度。", False)
                .InsertLineString("", False)
            Else
                .InsertString("水平钢梁与楼板连接地锚螺栓计算如下(钢结构规范7.2)：", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\" & "LuoShuan.BMP", 100, 100, True, False)
                Call SetDefault(False)

                Input(nFileNum, n1)
                Input(nFileNum, f1)
                Input(nFileNum, f2)
                Input(nFileNum, f3)
                Input(nFileNum, f4)
                Input(nFileNum, f5)
                Input(nFileNum, f6)
                Input(nFileNum, f7)
                Input(nFileNum, f8)
                Input(nFileNum, f9)

                .InsertString("地锚螺栓数量n = ", False)
                .InsertString(Format(n1, "###0") & "个", False)
                .InsertLineString("", False)

                ' f1 is the tension per bolt, so the total support force is rebuilt as f1×n1 and
                ' then divided back. For example, n1 = 2 and f1 = 6.5 prints 13.000/2 = 6.500 kN.
                WriteS_U_D("根据主梁剪力图可得最大支座力" & Format(f1 * n1, "###0.000") & "kN,由地锚螺栓承受，所以", True, False)
                WriteS_U_D("每个地锚螺栓承受的拉力 N&t& = " & Format(f1 * n1, "###0.000") & "/" & Format(n1, "###0") & "=" & Format(f1, "###0.000") & "kN", True, False)
                WriteS_U_D("钢丝绳的拉力对水平杆产生轴压力R&U&cosθ,水平杆的轴压力由地锚螺栓的剪切力承受，所以", True, False)
                WriteS_U_D("每个地锚螺栓承受的剪力 N&v&=(R&U&cosθ)/n = " & Format(f2, "###0.000") & "kN", True, False)
                WriteS_U_D("每个地锚螺栓受剪面数目 n&v& = 1.0", True, False)
                .InsertString("每个地锚螺栓承受的直径 d", False)
                .InsertString(" =" & Format(f3, "###0") & "mm", False)
                .InsertLineString("", False)
                .InsertString("每个地锚螺栓承受的直径 d", False)
                WriteDownNote("e", False)
                .InsertString(" =" & Format(f4, "###0.00") & "mm", False)
                .InsertLineString("", False)
                .InsertString("地锚螺栓抗剪强度设计值 f", False)
                WriteDownNote("v", False)
                WriteUpNote("b", False)
                .InsertString(" =" & Format(f5, "###0.0") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertString("地锚螺栓抗拉强度设计值 f", False)
                WriteDownNote("t", False)
                WriteUpNote("b", False)
                .InsertString(" =" & Format(f6, "###0.0") & "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)

                .InsertString("经过计算得到", False)
                .InsertLineString("", False)
                .InsertString("每个地锚螺栓受剪承载力设计值 N", False)
                WriteDownNote("v", False)
                WriteUpNote("b", False)
                ' The shear capacity is shown as 1.0×π×d²×fv/4 = f7, using diameter f3. The
                ' tension capacity below uses diameter f4 and strength f6 in the same way, giving
                ' f8.
                .InsertString(" = 1.0×3.1416×" & Format(f3, "###0"), False)
                .InsertString("×" & Format(f3, "###0"), False)
                .InsertString("×" & Format(f5, "###0.0"), False)
                .InsertString("/4=" & Format(f7, "###0.000") & "kN", False)
                .InsertLineString("", False)

                .InsertString("每个地锚螺栓受拉承载力设计值 N", False)
                WriteDownNote("t", False)
                WriteUpNote("b", False)
                .InsertString(" = 3.1416×" & Format(f4, "###0.00"), False)
                .InsertString("×" & Format(f4, "###0.00"), False)
                .InsertString("×" & Format(f6, "###0.0"), False)
                .InsertString("/4=" & Format(f8, "###0.000") & "kN", False)
                .InsertLineString("", False)

                ' f9 is printed as the computed left side of the bitmap formula. The verdict comes
                ' from the next flag, which is read into n1, reusing the bolt-count variable.
                .InsertString("经过计算得到公式左边等于", False)
                .InsertString(Format(f9, "###0.000"), False)
                .InsertLineString("", False)

                Input(nFileNum, n1)
                If n1 = 1 Then
                    WriteW("每个地锚螺栓承载力计算满足要求!", True, True, False)
                Else
                    WriteW("每个地锚螺栓承载力计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                Call SetDefault(False)

            End If
        End With
    End Sub
End Class
