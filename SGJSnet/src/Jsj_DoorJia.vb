' Writes the calculation report for a door-type steel tube scaffold into the rich text control
' frmTestMyControl.MyRechTxt1. The report uses results that are read, not computed, from the text
' data file CAL_XXXX.DAT in the work folder. WriteJiSuanShu adds the title and calls
' Write_Jing_Book, which opens the file once and passes its file number to each section writer in
' turn. Each writer consumes its own run of fields with Input, so the call order, and the read
' order inside each writer, must match the file layout exactly. A failed check clears the shared
' flag gblnOpt, which WriteJiSuanShu reads at the end to decide whether to print the overall pass
' sentence.
Option Strict Off
Option Explicit On
''' <summary>
''' Its only field is the InsertBmp helper used for images and inline symbols. All other state it
''' touches, such as gblnOpt, the MdiMain account flags and the output control, is referenced from
''' outside the class.
''' </summary>
Public Class Jsj_DoorJia
	Inherits ClsBK
    ''' <summary>
    ''' Created in the constructor and used by the section writers for bitmap files and inline
    ''' symbols. WriteJiSuanShu sets it to Nothing once the report is written.
    ''' </summary>
    Private PowerBmp As SGJSnet.InsertBmp

    Public Sub New()
        MyBase.New()
        ' The section writers call PowerBmp without checking it, so it has to exist before
        ' Write_Jing_Book runs.
        PowerBmp = New SGJSnet.InsertBmp
    End Sub


    ''' <summary>
    ''' Entry point for a full report. strPath is the folder holding the BMP subfolder of formula
    ''' images, and strWork is the folder holding the data file. Both are joined to file names by
    ''' plain concatenation, so each must end with a path separator.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' Two empty lines go in before the title so it is set apart from anything already in the
        ' control.
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        frmTestMyControl.MyRechTxt1.InsertLineString("", False)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        ' This class only ever clears gblnOpt, when the pole, wall-tie or foundation check fails.
        ' The closing pass sentence therefore appears only if the caller left the flag True and no
        ' written check failed. In the test-account branch those checks are never written, so they
        ' cannot clear it.
        If gblnOpt = True Then WriteW("门式钢管脚手架计算满足要求！", True, True, True)

        ' Releases the image helper after the last section has used it.
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' Writes the report heading, then strTestVersionBookTitle. That line sits between
    ''' SetGreen_Color and SetDefault, so the colour change is limited to it.
    ''' </summary>
    Private Sub JSS_Title()
        WriteT1("门式钢管脚手架计算书", False)
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)
    End Sub
    ''' <summary>
    ''' Opens the data file and writes the numbered sections in the fixed order of the file layout.
    ''' Every section writer reads from the same open file number. Inserting, removing or reordering
    ''' a call therefore shifts every later read onto the wrong fields. The file is closed at the
    ''' end, both when all sections run and when the test-account branch skips most of them.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim strFileName As String
        Dim nFileNum, nThinkID As Integer
        Dim PowerJH As AppSlabJH

        ' nThinkID numbers the section headings and is incremented after each one, so the numbers
        ' stay consecutive. The first three headings are always 1 to 3, and the later ones
        ' continue from 4 when they are written.
        nThinkID = 1
        ' The file name is appended straight to strWork. FileOpen in Input mode raises an
        ' exception if the file is missing, and by then the title has already been written.
        strFileName = strWork & "CAL_XXXX.DAT"
        ' FreeFile supplies an unused file number. That number is handed to every section writer
        ' and to AppSlabJH.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strFileName, OpenMode.Input)


        With frmTestMyControl.MyRechTxt1

            ' Each heading sits between SetHead_2 and SetDefault, so the section body written next
            ' starts from default formatting.
            SetHead_2(False)
            .InsertLineString(Change2Num(nThinkID) & "、参数信息和规范依据", False)
            nThinkID = nThinkID + 1
            SetDefault(False)
            WriteBasicValue(nFileNum, strPath)

            SetHead_2(False)
            .InsertLineString(Change2Num(nThinkID) & "、脚手架荷载标准值", False)
            nThinkID = nThinkID + 1
            SetDefault(False)
            WriteLoad(nFileNum, strPath)

            SetHead_2(False)
            .InsertLineString(Change2Num(nThinkID) & "、立杆的稳定性计算", False)
            nThinkID = nThinkID + 1
            SetDefault(False)
            ' When yFuncTestAccount returns True for either account flag, the remaining sections
            ' are not written and their fields stay unread in the file. Only the parameter and
            ' load sections then appear.
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then

            Else
                WritePoleStability(nFileNum, strPath)

                SetHead_2(False)
                .InsertLineString(Change2Num(nThinkID) & "、最大搭设高度的计算", False)
                nThinkID = nThinkID + 1
                SetDefault(False)
                WriteMaxHigh(nFileNum, strPath)

                SetHead_2(False)
                .InsertLineString(Change2Num(nThinkID) & "、连墙件的计算", False)
                nThinkID = nThinkID + 1
                SetDefault(False)
                WriteLianWall(nFileNum, strPath)

                SetHead_2(False)
                .InsertLineString(Change2Num(nThinkID) & "、立杆的地基承载力计算", False)
                nThinkID = nThinkID + 1
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)

                SetHead_2(False)
                .InsertLineString(Change2Num(nThinkID) & "、综合安全系数指标验算", False)
                nThinkID = nThinkID + 1
                SetDefault(False)
                ' The safety-factor section is delegated to AppSlabJH, which receives the same
                ' open file number. It therefore runs after WriteBaseForce has consumed its fields
                ' and before FileClose.
                PowerJH = New AppSlabJH
                Call PowerJH.y_WriteBetaTest(nFileNum, strPath, 1, 0)

            End If


        End With
        FileClose(nFileNum)

    End Sub
    ''' <summary>
    ''' Writes the parameter and code-basis section. After a leading text field it reads, in order:
    ''' height, frame type, width, frame height, step, span, h1, h2, b1, pole tube code,
    ''' reinforcement tube code, vertical and horizontal wall-tie spacing, construction load and
    ''' number of working levels.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strMbr As String
        Dim fHigh, fLength As Single
        Dim nMbrType As Integer
        strMbr = ""
        ' Consumes the section's leading text field so that the numeric reads start at the height.
        ' Its value is not written to the report.
        Input(nFileNum, strMbr)

        With frmTestMyControl.MyRechTxt1
            SetHead_2(False)
            .InsertLineString("依据规范:", False)
            SetDefault(False)
            ' Each cited standard's text is fetched from yGuifan by its code key.
            WriteZWL(yGuifan("JGJ128", False), True, False)
            WriteZWL(yGuifan("GB55023", False), True, False)
            WriteZWL(yGuifan("GB55006", False), True, False)
            WriteZWL(yGuifan("GB55005", False), True, False)
            SetHead_2(False)
            .InsertLineString("计算参数:", False)
            SetDefault(False)

            Input(nFileNum, fHigh)
            ' "###0.0" rounds to one decimal, so a height of 24.36 prints as "24.4".
            .InsertString("计算的脚手架搭设高度为" & Format(fHigh, "###0.0") & "米，", False)
            Input(nFileNum, nMbrType)
            ' Frame type 1 selects MF1219. Any other value, including 0, is reported as MF1217.
            If nMbrType = 1 Then
                .InsertString("门架型号采用MF1219，钢材采用Q235。", False)
            Else
                .InsertString("门架型号采用MF1217，钢材采用Q235。", False)
            End If
            .InsertLineString("", False)
            ' The safety grade and the importance factor are fixed text and are not read from the
            ' file.
            .InsertLineString("门式架体安全等级选用二级，结构重要性系数取值为1.0。", False)
            ' fLength is reused for each following dimension. Each Input overwrites it just before
            ' it is formatted, so every Input must stay paired with the InsertString that follows
            ' it.
            Input(nFileNum, fLength)
            .InsertString("搭设尺寸为：门架的宽度 b = " & Format(fLength, "###0.00") & "米，", False)
            Input(nFileNum, fLength)
            .InsertString("门架的高度 h", False)
            ' WriteDownNote writes the index "0" directly after the symbol h and before the value,
            ' in its own call.
            WriteDownNote("0", False)
            .InsertLineString(" = " & Format(fLength, "###0.00") & "米，", False)
            Input(nFileNum, fLength)
            .InsertString("步距" & Format(fLength, "###0.00") & "米，", False)
            Input(nFileNum, fLength)
            .InsertString("门架跨度 l = " & Format(fLength, "###0.00") & "米。", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("门架 h", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(fLength, "###0.00") & "米，h", False)
            WriteDownNote("2", False)
            Input(nFileNum, fLength)
            .InsertString(" = " & Format(fLength, "###0.00") & "米，b", False)
            WriteDownNote("1", False)
            Input(nFileNum, fLength)
            .InsertString(" = " & Format(fLength, "###0.00") & "米。", False)
            .InsertLineString("", False)
            ' Tube codes 0 to 6 map to the listed diameter × wall sizes; for example, 3 prints
            ' "42.0×2.5mm钢管，". A code outside 0 to 6 prints no size, leaving only the label and
            ' the InsertLaDing symbol.
            Input(nFileNum, nMbrType)
            .InsertString("门架立杆采用", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            If nMbrType = 0 Then
                .InsertString("26.8×2.5mm钢管，", False)
            ElseIf nMbrType = 1 Then
                .InsertString("27.2×1.9mm钢管，", False)
            ElseIf nMbrType = 2 Then
                .InsertString("34.0×2.2mm钢管，", False)
            ElseIf nMbrType = 3 Then
                .InsertString("42.0×2.5mm钢管，", False)
            ElseIf nMbrType = 4 Then
                .InsertString("42.7×2.4mm钢管，", False)
            ElseIf nMbrType = 5 Then
                .InsertString("48.0×3.5mm钢管，", False)
            ElseIf nMbrType = 6 Then
                .InsertString("57.0×2.5mm钢管，", False)
            End If
            ' The reinforcement bar uses the same code table. The variable is reused because the
            ' pole code is no longer needed once its text is written.
            Input(nFileNum, nMbrType)
            .InsertString("立杆加强杆采用", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            If nMbrType = 0 Then
                .InsertString("26.8×2.5mm钢管，", False)
            ElseIf nMbrType = 1 Then
                .InsertString("27.2×1.9mm钢管，", False)
            ElseIf nMbrType = 2 Then
                .InsertString("34.0×2.2mm钢管，", False)
            ElseIf nMbrType = 3 Then
                .InsertString("42.0×2.5mm钢管，", False)
            ElseIf nMbrType = 4 Then
                .InsertString("42.7×2.4mm钢管，", False)
            ElseIf nMbrType = 5 Then
                .InsertString("48.0×3.5mm钢管，", False)
            ElseIf nMbrType = 6 Then
                .InsertString("57.0×2.5mm钢管，", False)
            End If
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("连墙件的竖向间距" & Format(fLength, "###0.00") & "米，", False)
            Input(nFileNum, fLength)
            .InsertString("水平间距" & Format(fLength, "###0.00") & "米。", False)
            .InsertLineString("", False)
            ' The load value uses one decimal. WriteUpNote then writes the "2" of the unit kN/m²
            ' after the text.
            Input(nFileNum, fLength)
            .InsertString("施工均布荷载为" & Format(fLength, "###0.0") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("，", False)
            ' The level count goes into the integer variable and is formatted with "#". That
            ' pattern gives an empty string for 0, so a zero count prints the sentence with no
            ' number.
            Input(nFileNum, nMbrType)
            .InsertString("同时施工" & Format(nMbrType, "#") & "层。", False)
            .InsertLineString("", False)

            ' The geometry diagram is loaded from BMP\CAL_DOR1.BMP under strPath and indented with
            ' WriteSpace(16). SetDefault runs before the legend and caption lines.
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR1.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("1——立杆；2——立杆加强杆；3——横杆；4——横杆加强杆", False)
            .InsertLineString("", False)
            WriteSpace(24, False)
            .InsertString("计算门架的几何尺寸图", False)
            .InsertLineString("", False)

            ' The # and & delimiters in this string are markup that WriteZWL_U_D handles around
            ' the exponent text. The formula itself is fixed text.
            WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)


        End With
    End Sub
    ''' <summary>
    ''' Writes the load section: the itemised self-weight of one span and step, the bracing and
    ''' fittings load, the total dead load, the live load and, when flagged, the wind load. Every
    ''' value shown, including products and totals, is read from the file, and no arithmetic is done
    ''' here.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strMbr As String
        Dim nMbrType, nMbrBottom, nMbrAllType As Integer
        Dim nMbrSpace, nMbrStep, nMbrLc As Integer
        Dim nMbrs As Single
        Dim fHigh, fLength, fSingle, fAllLength As Single
        Dim nFlag As Integer
        strMbr = ""
        ' Consumes the section's leading text field before the component records.
        Input(nFileNum, strMbr)
        '     **************       荷载
        With frmTestMyControl.MyRechTxt1
            .InsertString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。", False)
            .InsertLineString("", False)
            WriteT3("1 静荷载计算", False)
            .InsertString("静荷载标准值包括以下内容：", False)
            .InsertLineString("", False)
            .InsertString("(1)脚手架自重产生的轴向力(kN/m)", False)
            .InsertLineString("", False)
            .InsertString("门架的每跨距内，每步架高内的构配件及其重量分别为：", False)
            .InsertLineString("", False)
            '       荷载数量
            '   脚手架
            Input(nFileNum, nMbrType)
            ' The frame row uses fixed weights by frame type: 1 gives MF1219 at 0.224kN, and
            ' anything else gives MF1217 at 0.205kN. No weight is read for this row.
            If nMbrType = 1 Then
                WriteSpace(12, False)
                .InsertString("门架(MF1219)    1榀           0.224kN", False)
            Else
                WriteSpace(12, False)
                .InsertString("门架(MF1217)    1榀           0.205kN", False)
            End If
            .InsertLineString("", False)
            '   交叉支撑
            Input(nFileNum, nMbrs)
            Input(nFileNum, fSingle)
            Input(nFileNum, fLength)
            ' Each component row is a triple of count, unit weight and row weight. The triple is
            ' read before the test, so the stream stays aligned even when the row is omitted. The
            ' row prints only for a count above 0.01, meaning any nonzero count. For example, 2,
            ' 0.040, 0.080 prints "2×0.040=0.080kN".
            If nMbrs > 0.01 Then
                WriteSpace(12, False)
                .InsertString("交叉支撑        " & Format(nMbrs, "##0") & "副           ", False)
                .InsertString(Format(nMbrs, "###0") & "×", False)
                .InsertString(Format(fSingle, "###0.000") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            '   水平架
            Input(nFileNum, nMbrSpace)
            Input(nFileNum, nMbrStep)
            Input(nFileNum, nMbrs)
            Input(nFileNum, fLength)
            ' The horizontal-frame and scaffold-board rows are quadruples: every-n-steps,
            ' per-steps, weight and row weight. They are gated on the row weight rather than a
            ' count. The expression is weight × per-steps / every-n-steps, so 5, 1, 0.165, 0.033
            ' prints "5步1设 0.165×1/5=0.033kN".
            If fLength > 0.01 Then
                WriteSpace(12, False)
                .InsertString("水平架       " & Format(nMbrSpace, "##0"), False)
                .InsertString("步" & Format(nMbrStep, "##0") & "设           ", False)
                .InsertString(Format(nMbrs, "###0.000") & "×", False)
                .InsertString(Format(nMbrStep, "##0") & "/", False)
                .InsertString(Format(nMbrSpace, "##0") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            '   脚手板
            Input(nFileNum, nMbrSpace)
            Input(nFileNum, nMbrStep)
            Input(nFileNum, nMbrs)
            Input(nFileNum, fLength)
            ' The board row has the same layout and gate as the horizontal frame row.
            If fLength > 0.01 Then
                WriteSpace(12, False)
                .InsertString("脚手板       " & Format(nMbrSpace, "##0"), False)
                .InsertString("步" & Format(nMbrStep, "##0") & "设           ", False)
                .InsertString(Format(nMbrs, "###0.000") & "×", False)
                .InsertString(Format(nMbrStep, "##0") & "/", False)
                .InsertString(Format(nMbrSpace, "##0") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            ' From here to the ladder, nine rows share the count, unit weight and row weight
            ' layout of the bracing row. Each one reads its three fields unconditionally.
            Input(nFileNum, nMbrs)
            Input(nFileNum, fSingle)
            Input(nFileNum, fLength)
            If nMbrs > 0.01 Then
                WriteSpace(12, False)
                .InsertString("连接棒          " & Format(nMbrs, "##0") & "个           ", False)
                .InsertString(Format(nMbrs, "###0") & "×", False)
                .InsertString(Format(fSingle, "###0.000") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, nMbrs)
            Input(nFileNum, fSingle)
            Input(nFileNum, fLength)
            If nMbrs > 0.01 Then
                WriteSpace(12, False)
                .InsertString("锁臂            " & Format(nMbrs, "##0") & "副           ", False)
                .InsertString(Format(nMbrs, "###0") & "×", False)
                .InsertString(Format(fSingle, "###0.000") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, nMbrs)
            Input(nFileNum, fSingle)
            Input(nFileNum, fLength)
            If nMbrs > 0.01 Then
                WriteSpace(12, False)
                .InsertString("固定底座        " & Format(nMbrs, "##0") & "个           ", False)
                .InsertString(Format(nMbrs, "###0") & "×", False)
                .InsertString(Format(fSingle, "###0.000") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, nMbrs)
            Input(nFileNum, fSingle)
            Input(nFileNum, fLength)
            If nMbrs > 0.01 Then
                WriteSpace(12, False)
                .InsertString("可调底座        " & Format(nMbrs, "##0") & "个           ", False)
                .InsertString(Format(nMbrs, "###0") & "×", False)
                .InsertString(Format(fSingle, "###0.000") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, nMbrs)
            Input(nFileNum, fSingle)
            Input(nFileNum, fLength)
            If nMbrs > 0.01 Then
                WriteSpace(12, False)
                .InsertString("可调托座        " & Format(nMbrs, "##0") & "个           ", False)
                .InsertString(Format(nMbrs, "###0") & "×", False)
                .InsertString(Format(fSingle, "###0.000") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, nMbrs)
            Input(nFileNum, fSingle)
            Input(nFileNum, fLength)
            If nMbrs > 0.01 Then
                WriteSpace(12, False)
                .InsertString("梯型架          " & Format(nMbrs, "##0") & "榀           ", False)
                .InsertString(Format(nMbrs, "###0") & "×", False)
                .InsertString(Format(fSingle, "###0.000") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, nMbrs)
            Input(nFileNum, fSingle)
            Input(nFileNum, fLength)
            If nMbrs > 0.01 Then
                WriteSpace(12, False)
                .InsertString("窄型架          " & Format(nMbrs, "##0") & "榀           ", False)
                .InsertString(Format(nMbrs, "###0") & "×", False)
                .InsertString(Format(fSingle, "###0.000") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, nMbrs)
            Input(nFileNum, fSingle)
            Input(nFileNum, fLength)
            If nMbrs > 0.01 Then
                WriteSpace(12, False)
                .InsertString("承托架          " & Format(nMbrs, "##0") & "榀           ", False)
                .InsertString(Format(nMbrs, "###0") & "×", False)
                .InsertString(Format(fSingle, "###0.000") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, nMbrs)
            Input(nFileNum, fSingle)
            Input(nFileNum, fLength)
            If nMbrs > 0.01 Then
                WriteSpace(12, False)
                .InsertString("梯子            " & Format(nMbrs, "##0") & "个           ", False)
                .InsertString(Format(nMbrs, "###0") & "×", False)
                .InsertString(Format(fSingle, "###0.000") & "=", False)
                .InsertString(Format(fLength, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            ' The total is read, not summed from the rows above. It is always printed, even when
            ' every row was skipped.
            Input(nFileNum, fLength)
            WriteSpace(12, False)
            .InsertString("合计                               " & Format(fLength, "###0.000") & "kN", False)
            .InsertLineString("", False)
            ' N_Gk1 is printed as total / divisor = result, with all three numbers taken from the
            ' file; for example, 0.500 / 1.950 = 0.256kN/m.
            Input(nFileNum, nMbrs)
            Input(nFileNum, fSingle)
            Input(nFileNum, fLength)
            .InsertString("经计算得到，每米高脚手架自重合计 N", False)
            WriteDownNote("Gk1", False)
            .InsertString(" = " & Format(nMbrs, "###0.000"), False)
            .InsertString(" / " & Format(fSingle, "###0.000"), False)
            .InsertString(" = " & Format(fLength, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            .InsertString("(2)加固杆、剪刀撑和附件等产生的轴向力计算(kN/m)", False)
            .InsertLineString("", False)
            ' The scissor-brace code table covers only 0 to 5. Code 6, which is valid for the
            ' poles, prints no size here.
            Input(nFileNum, nMbrType)
            .InsertString("剪刀撑采用", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            If nMbrType = 0 Then
                .InsertString("26.8×2.5mm钢管，", False)
            ElseIf nMbrType = 1 Then
                .InsertString("27.2×1.9mm钢管，", False)
            ElseIf nMbrType = 2 Then
                .InsertString("34.0×2.2mm钢管，", False)
            ElseIf nMbrType = 3 Then
                .InsertString("42.0×2.5mm钢管，", False)
            ElseIf nMbrType = 4 Then
                .InsertString("42.7×2.4mm钢管，", False)
            ElseIf nMbrType = 5 Then
                .InsertString("48.0×3.5mm钢管，", False)
            End If
            ' Five fields: steps, spans, two lengths and the result. A file holding 4, 1, 1.950,
            ' 1.830, 4.262 prints tg followed by symbol 1, then "=(4×1.950)/(1×1.830)=4.262".
            Input(nFileNum, nMbrSpace)
            Input(nFileNum, nMbrStep)
            Input(nFileNum, fSingle)
            Input(nFileNum, fAllLength)
            Input(nFileNum, fLength)
            .InsertString("按照" & Format(nMbrSpace, "###0") & "步" & Format(nMbrStep, "###0") & "跨设置，", False)
            .InsertString("每米高的钢管重计算：", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("tg", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString("=(" & Format(nMbrSpace, "###0") & "×" & Format(fSingle, "###0.000"), False)
            .InsertString(")/(" & Format(nMbrStep, "###0") & "×" & Format(fAllLength, "###0.000"), False)
            .InsertString(")=" & Format(fLength, "###0.000"), False)
            .InsertLineString("", False)
            ' Only the tube weight and its result are reread. The second line reuses nMbrSpace,
            ' nMbrStep, fSingle and fAllLength from the five fields above, so nothing may
            ' overwrite them in between.
            Input(nFileNum, nMbrs)
            Input(nFileNum, fLength)
            WriteSpace(12, False)
            .InsertString("2×" & Format(nMbrs, "###0.000"), False)
            .InsertString("×(" & Format(nMbrStep, "###0") & "×" & Format(fAllLength, "###0.000"), False)
            .InsertString(")/cos", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString("/(" & Format(nMbrSpace, "###0") & "×" & Format(fSingle, "###0.000"), False)
            .InsertString(")=" & Format(fLength, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            ' Horizontal reinforcement uses the same 0 to 5 code table. Six fields follow, and the
            ' last two are the tube weight and the result of weight × (spans × length)/(steps ×
            ' length).
            Input(nFileNum, nMbrType)
            .InsertString("水平加固杆采用", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            If nMbrType = 0 Then
                .InsertString("26.8×2.5mm钢管，", False)
            ElseIf nMbrType = 1 Then
                .InsertString("27.2×1.9mm钢管，", False)
            ElseIf nMbrType = 2 Then
                .InsertString("34.0×2.2mm钢管，", False)
            ElseIf nMbrType = 3 Then
                .InsertString("42.0×2.5mm钢管，", False)
            ElseIf nMbrType = 4 Then
                .InsertString("42.7×2.4mm钢管，", False)
            ElseIf nMbrType = 5 Then
                .InsertString("48.0×3.5mm钢管，", False)
            End If
            Input(nFileNum, nMbrSpace)
            Input(nFileNum, nMbrStep)
            Input(nFileNum, fSingle)
            Input(nFileNum, fAllLength)
            Input(nFileNum, nMbrs)
            Input(nFileNum, fLength)
            .InsertString("按照" & Format(nMbrSpace, "###0") & "步" & Format(nMbrStep, "###0") & "跨设置，", False)
            .InsertString("每米高的钢管重为", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString(Format(nMbrs, "###0.000"), False)
            .InsertString("×(" & Format(nMbrStep, "###0") & "×" & Format(fAllLength, "###0.000"), False)
            .InsertString(")/(" & Format(nMbrSpace, "###0") & "×" & Format(fSingle, "###0.000"), False)
            .InsertString(")=" & Format(fLength, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' The fastener fields are: right-angle count, swivel count, their two unit weights, a
            ' divisor and the result. The result prints twice, once in the sentence and once after
            ' (count × weight + count × weight)/divisor.
            Input(nFileNum, nMbrSpace)
            Input(nFileNum, nMbrStep)
            Input(nFileNum, fSingle)
            Input(nFileNum, fAllLength)
            Input(nFileNum, nMbrs)
            Input(nFileNum, fLength)
            .InsertString("每跨内的直角扣件" & Format(nMbrSpace, "###0") & "个，", False)
            .InsertString("旋转扣件" & Format(nMbrStep, "###0") & "个，", False)
            .InsertString("每米高的钢管重为" & Format(fLength, "###0.000") & "kN/m；", False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("(" & Format(nMbrSpace, "###0") & "×" & Format(fSingle, "###0.000"), False)
            .InsertString("+" & Format(nMbrStep, "###0") & "×" & Format(fAllLength, "###0.000"), False)
            .InsertString(")/" & Format(nMbrs, "###0.000"), False)
            .InsertString("=" & Format(fLength, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' The fittings, railing, N_Gk2 and N_G values are single fields read in that order.
            Input(nFileNum, fLength)
            .InsertString("每米高的附件重量为" & Format(fLength, "###0.000") & "kN/m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("每米高的栏杆重量为" & Format(fLength, "###0.000") & "kN/m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("经计算得到，每米高脚手架加固杆、剪刀撑和附件等产生的轴向力合计 N", False)
            WriteDownNote("Gk2", False)
            .InsertString(" = " & Format(fLength, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            Input(nFileNum, fLength)
            .InsertString("经计算得到，静荷载标准值总计为 N", False)
            WriteDownNote("G", False)
            .InsertString(" = " & Format(fLength, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            WriteT3("2 活荷载计算", False)
            .InsertLineString("", False)
            .InsertString("活荷载为各施工层施工荷载作用于一榀门架产生的轴向力标准值总和。", False)
            .InsertLineString("", False)
            ' The live load is a single field. The sentence above it is fixed text.
            Input(nFileNum, fLength)
            .InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            .InsertString(" = " & Format(fLength, "###0.000") & "kN。", False)
            .InsertLineString("", False)

            ' The wind flag decides whether the next four fields (w0, Uz, Us and wk) are read.
            ' With any value other than 1 none of them are read, so the file must leave them out
            ' too. Otherwise the next section would take them as its own fields.
            Input(nFileNum, nFlag)
            If nFlag = 1 Then
                '     *********    风荷载计算
                .InsertLineString("", False)
                WriteT3("3 风荷载计算", False)
                .InsertLineString("", False)
                .InsertString("风荷载标准值应按照以下公式计算", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                ' The wind formula image is BMP\CAL_WIND_JSJ.BMP under strPath.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)

                SetDefault(False)
                Input(nFileNum, fLength)
                .InsertString("其中  w", False)
                WriteDownNote("0", False)
                .InsertString(" —— 基本风压(kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")，w", False)
                WriteDownNote("0", False)
                .InsertString(" = " & Format(fLength, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, fLength)
                .InsertString("      U", False)
                WriteDownNote("z", False)
                .InsertString(" —— 风荷载高度变化系数，U", False)
                WriteDownNote("z", False)
                .InsertString(" = " & Format(fLength, "###0.000"), False)
                .InsertLineString("", False)
                Input(nFileNum, fLength)
                .InsertString("      U", False)
                WriteDownNote("s", False)
                .InsertString(" —— 风荷载体型系数：U", False)
                WriteDownNote("s", False)
                .InsertString(" = " & Format(fLength, "###0.000"), False)
                .InsertLineString("", False)

                Input(nFileNum, fLength)
                .InsertString("经计算得到，风荷载标准值 w", False)
                WriteDownNote("k", False)
                .InsertString(" = " & Format(fLength, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Writes the pole stability section. After the leading text it reads: N_G, N_Q, H, N without
    ''' wind, q_k, H1, N with wind, the governing N, the stability coefficient, k, i, I, h0, I0, A1,
    ''' h1, I1, A, f, the Nd factor, Nd and the pass flag.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strMbr As String
        Dim nAllLength, nLength, fLength As Single
        Dim nFlag As Integer
        strMbr = ""
        Input(nFileNum, strMbr)

        With frmTestMyControl.MyRechTxt1
            .InsertString("作用于一榀门架的轴向力设计值计算公式(不组合风荷载)", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' Both axial-force formulas are fixed text. The N values after them are read from the
            ' file, not evaluated.
            WriteZWL_U_D("N = 1.3N&G&H + 1.5N&Q&", True, False)
            SetDefault(False)
            Input(nFileNum, fLength)
            .InsertString("其中 N", False)
            WriteDownNote("G", False)
            .InsertString(" —— 每米高脚手架的静荷载标准值，N", False)
            WriteDownNote("G", False)
            .InsertString(" = " & Format(fLength, "###0.000") & "kN/m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 N", False)
            WriteDownNote("Q", False)
            .InsertString(" —— 每米高脚手架的活荷载标准值，N", False)
            WriteDownNote("Q", False)
            .InsertString(" = " & Format(fLength, "###0.000") & "kN/m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 H —— 脚手架的搭设高度，           H = " & Format(fLength, "###0.0") & "m。", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("经计算得到，N = " & Format(fLength, "###0.000") & "kN。", False)
            .InsertLineString("", False)

            .InsertString("作用于一榀门架的轴向力设计值计算公式(组合风荷载)", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            WriteZWL_U_D("N = 1.3N&G&H + 0.9×1.5(N&Q& + 2q&k&H&1&#2#/10b)", True, False)
            SetDefault(False)
            ' q_k and H1 are the only new inputs for the wind case. N_G, N_Q and H are not reread.
            Input(nFileNum, fLength)
            .InsertString("其中 q", False)
            WriteDownNote("k", False)
            .InsertString(" —— 风荷载标准值，q", False)
            WriteDownNote("k", False)
            .InsertString(" = " & Format(fLength, "###0.000") & "kN/m；", False)

            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 H", False)
            WriteDownNote("1", False)
            .InsertString(" —— 连墙件的竖向间距，H", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(fLength, "###0.000") & "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("经计算得到，N = " & Format(fLength, "###0.000") & "kN。", False)
            .InsertLineString("", False)

            .InsertString("门式钢管脚手架的稳定性按照下列公式计算", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR4.BMP", 100, 100, True, False)

            SetDefault(False)

            ' The governing N is its own field. It is not taken as the larger of the two N values
            ' read above.
            Input(nFileNum, fLength)
            .InsertString("其中 N —— 作用于一榀门架的轴向力设计值，取以上两式的较大者，N = " & Format(fLength, "###0.00") & "kN；", False)
            .InsertLineString("", False)
            .InsertString("　　 N", False)
            WriteDownNote("d", False)
            .InsertString(" —— 一榀门架的稳定承载力设计值(kN)；", False)
            .InsertLineString("", False)
            .InsertString("一榀门架的稳定承载力设计值公式计算", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The three formula images CAL_DOR5, CAL_DOR6 and CAL_DOR7 are stacked, each indented
            ' by WriteSpace(16).
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR5.BMP", 100, 100, True, False)

            SetDefault(False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR6.BMP", 100, 100, True, False)

            SetDefault(False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DOR7.BMP", 100, 100, True, False)

            SetDefault(False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 门架立杆的稳定系数,由长细比 kh", False)
            WriteDownNote("0", False)
            .InsertString("/i 查表得到，", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("=" & Format(fLength, "###0.000") & "；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 k —— 调整系数，k=" & Format(fLength, "###0.00") & "；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 i —— 门架立杆的换算截面回转半径，i=" & Format(fLength, "###0.00") & "cm；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 I —— 门架立杆的换算截面惯性矩，", False)
            .InsertString("I=" & Format(fLength, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 h", False)
            WriteDownNote("0", False)
            .InsertString(" —— 门架的高度，h", False)
            WriteDownNote("0", False)
            .InsertString("=" & Format(fLength, "###0.00") & "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 I", False)
            WriteDownNote("0", False)
            .InsertString(" —— 门架立杆的截面惯性矩，I", False)
            WriteDownNote("0", False)
            .InsertString("=" & Format(fLength, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fLength)
            .InsertString("　　 A", False)
            WriteDownNote("1", False)
            .InsertString(" —— 门架立杆的截面面积，A", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(fLength, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 h", False)
            WriteDownNote("1", False)
            .InsertString(" —— 门架加强杆的高度，h", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(fLength, "###0.00") & "m；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 I", False)
            WriteDownNote("1", False)
            .InsertString(" —— 门架加强杆的截面惯性矩，I", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(fLength, "###0.00") & "cm", False)
            WriteUpNote("4", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 A —— 一榀门架立杆的截面面积，A", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(fLength, "###0.00") & "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, fLength)
            .InsertString("　　 f —— 门架钢材的强度设计值，f=", False)
            .InsertString(Format(fLength, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' The only value in the class computed for printing is the quotient Nd / factor, shown
            ' between the two. For example, factor 0.9 and Nd 45.000 print "0.9×50.000=45.000kN".
            Input(nFileNum, nAllLength)
            Input(nFileNum, nLength)
            .InsertString("N", False)
            WriteDownNote("d", False)
            .InsertString("调整系数为" & Format(nAllLength, "###0.0") & "。", False)
            .InsertLineString("", False)
            .InsertString("经计算得到，N", False)
            WriteDownNote("d", False)
            .InsertString("= " & Format(nAllLength, "###0.0") & "×", False)
            .InsertString(Format(nLength / nAllLength, "###0.000") & "=", False)
            .InsertString(Format(nLength, "###0.000") & "kN。", False)
            .InsertLineString("", False)


            ' Flag 1 means the check passed. Any other value writes the failure line and clears
            ' gblnOpt, which suppresses the final pass sentence.
            Input(nFileNum, nFlag)
            If nFlag = 1 Then
                WriteW("立杆的稳定性计算 N < N&d&,满足要求!", True, True, False)
            Else
                WriteW("立杆的稳定性计算 N > N&d&,不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Writes the maximum erection height section. After the leading text it reads two fields: the
    ''' height from stability, and a flag that adds the 60 m cap sentence when it equals 1. Both
    ''' formulas are fixed text.
    ''' </summary>
    Private Sub WriteMaxHigh(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strMbr As String
        Dim nLength As Single
        Dim nFlag As Integer
        strMbr = ""
        Input(nFileNum, strMbr)

        With frmTestMyControl.MyRechTxt1
            .InsertString("组合风荷载时,脚手架搭设高度按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            WriteZWL_U_D("H&d& = (φAf-1.5N&Q&)/1.3N&G&", True, False)
            SetDefault(False)

            .InsertString("不组合风荷载时,脚手架搭设高度按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            WriteZWL_U_D("H&d& = (φAf-0.85×1.5(N&Q&+2q&k&H&1&#2#/10b))/1.3N&G&", True, False)

            SetDefault(False)
            .InsertLineString("", False)
            Input(nFileNum, nLength)
            WriteZW("经计算得到，", False, False)
            ' "###0.0" shows one decimal, so 58.94 prints as "58.9".
            WriteZW_U_D("按照稳定性计算的搭设高度 H&s&= " & Format(nLength, "###0.0") & "米。", True, False)

            Input(nFileNum, nFlag)
            ' With any flag other than 1, no cap sentence is written and only the line break
            ' follows.
            If nFlag = 1 Then
                .InsertString("脚手架搭设高度 H > 60米，取60米。", False)
            End If
            .InsertLineString("", False)

        End With
    End Sub
    ''' <summary>
    ''' Writes the wall-tie section. After the leading text it reads wk, H1, L1, Nw, Nc, Nf and the
    ''' pass flag, in that order. The formula 1.5 × wk × H1 × L1 and the + 3.0 term are printed
    ''' text. Nw and Nc come from the file and are not computed from the factors shown.
    ''' </summary>
    Private Sub WriteLianWall(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strMbr As String
        Dim nLength As Single
        Dim nFlag As Integer
        strMbr = ""
        Input(nFileNum, strMbr)

        With frmTestMyControl.MyRechTxt1
            .InsertString("连墙件的轴向力设计值应按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The axial-force formula image is BMP\CAL_DORA.BMP under strPath.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_DORA.BMP", 100, 100, True, False)

            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("其中  N", False)
            WriteDownNote("w", False)
            .InsertString(" —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", False)
            .InsertLineString("", False)
            .InsertString("                 N", False)
            WriteDownNote("w", False)
            .InsertString(" = 1.5 × w", False)
            WriteDownNote("k", False)
            .InsertString(" × H", False)
            WriteDownNote("1", False)
            .InsertString(" × L", False)
            WriteDownNote("1", False)
            .InsertLineString("", False)

            Input(nFileNum, nLength)
            .InsertString("      w", False)
            WriteDownNote("k", False)
            .InsertString(" —— 风荷载基本风压值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；w", False)
            WriteDownNote("k", False)
            .InsertString(" = " & Format(nLength, "###0.000"), False)
            .InsertLineString("", False)
            Input(nFileNum, nLength)
            .InsertString("      H", False)
            WriteDownNote("1", False)
            .InsertString(" —— 连墙件的竖向间距(m)；H", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(nLength, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, nLength)
            .InsertString("      L", False)
            WriteDownNote("1", False)
            .InsertString(" —— 连墙件的水平间距(m)；L", False)
            WriteDownNote("1", False)
            .InsertString(" = " & Format(nLength, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, nLength)
            .InsertString("经计算得到，N", False)
            WriteDownNote("w", False)
            .InsertString(" = " & Format(nLength, "###0.00") & "kN。", False)
            .InsertLineString("", False)

            Input(nFileNum, nLength)
            .InsertString("      N", False)
            WriteDownNote("c", False)
            .InsertLineString(" —— 风荷载及其它作用对连墙件产生的拉、压力设计值(kN)；", False)
            .InsertString("             N", False)
            WriteDownNote("c", False)
            .InsertString(" = N", False)
            WriteDownNote("w", False)
            .InsertString(" + 3.0 = " & Format(nLength, "###0.00"), False)
            .InsertLineString("", False)

            ' The stability coefficient and the area are only described. No values are read for
            ' them.
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 连墙件的稳定系数；", False)
            .InsertLineString("", False)
            .InsertString("      A —— 连墙件的截面面积；", False)
            .InsertLineString("", False)

            Input(nFileNum, nLength)
            .InsertString("经计算得到，N", False)
            WriteDownNote("f", False)
            .InsertString(" = " & Format(nLength, "###0.00") & "kN。", False)
            .InsertLineString("", False)

            ' The same flag rule as the pole check applies: 1 passes, and anything else clears
            ' gblnOpt.
            Input(nFileNum, nFlag)
            If nFlag = 1 Then
                WriteW("连墙件的设计计算满足要求!", True, True, False)
            Else
                WriteW("连墙件的设计计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Writes the foundation bearing section. After the leading text it reads p, N, A, fg, kc, fgk
    ''' and the pass flag, in that order. All formulas shown are fixed text.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strMbr As String
        Dim nLength As Single
        Dim nFlag As Integer
        strMbr = ""
        Input(nFileNum, strMbr)

        With frmTestMyControl.MyRechTxt1
            .InsertString("立杆基础底面的平均压力应满足下式的要求", False)
            .InsertLineString("", False)
            .InsertString("                   p ≤ f", False)
            WriteDownNote("g", False)
            .InsertLineString("", False)
            ' p is printed as read. The relation p = N/A is shown as text and is not checked
            ' against the N and A that follow.
            Input(nFileNum, nLength)
            .InsertString("其中  p —— 立杆基础底面的平均压力 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")，p = N/A；p = " & Format(nLength, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, nLength)
            .InsertString("      N —— 上部结构传至基础顶面的轴向力设计值 (kN)；N = " & Format(nLength, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, nLength)
            .InsertString("      A", False)
            .InsertString(" —— 基础底面面积 (m", False)
            WriteUpNote("2", False)
            .InsertString(")；A", False)
            .InsertString(" = " & Format(nLength, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, nLength)
            .InsertString("     f", False)
            WriteDownNote("g", False)
            .InsertString(" —— 地基承载力设计值 (N/mm", False)
            WriteUpNote("2", False)
            .InsertString(")；f", False)
            WriteDownNote("g", False)
            .InsertString(" = " & Format(nLength, "###0.00"), False)
            .InsertLineString("", False)

            .InsertString("地基承载力设计值应按下式计算", False)
            .InsertLineString("", False)
            .InsertString("                   f", False)
            WriteDownNote("g", False)
            .InsertString(" = k", False)
            WriteDownNote("c", False)
            .InsertString(" × f", False)
            WriteDownNote("gk", False)
            .InsertLineString("", False)
            ' fg was read before kc and fgk, so it is not derived from them here.
            Input(nFileNum, nLength)
            .InsertString("其中  k", False)
            WriteDownNote("c", False)
            .InsertString(" —— 脚手架地基承载力调整系数；k", False)
            WriteDownNote("c", False)
            .InsertString(" = " & Format(nLength, "###0.00"), False)
            .InsertLineString("", False)
            Input(nFileNum, nLength)
            .InsertString("     f", False)
            WriteDownNote("gk", False)
            .InsertString(" —— 地基承载力特征值；f", False)
            WriteDownNote("gk", False)
            .InsertString(" = " & Format(nLength, "###0.00"), False)
            .InsertLineString("", False)

            ' The same flag rule applies. On a pass, SetRed_Color runs before WriteW.
            Input(nFileNum, nFlag)
            If nFlag = 1 Then
                SetRed_Color(False)
                WriteW("地基承载力的计算满足要求!", True, True, False)
            Else
                WriteW("地基承载力的计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            ' SetDefault ends the section, so the safety-factor section written next by AppSlabJH
            ' starts from default formatting.
            SetDefault(False)
        End With
    End Sub

End Class
