''' <summary>
''' Generates slope-stability and anchor design reports by reading precomputed values from a
''' sequential data file and inserting formatted text and formula bitmaps into
''' frmTestMyControl.MyRechTxt1. Each public Write...Book method points strPath at the application
''' folder, opens strWork &amp; "CAL_BPXXXX.DAT", skips a leading Short, writes a title, then calls
''' its private section writers in a fixed order on one shared file number before closing it. Apart
''' from the coefficient table, a few larger-of and 4 m minimum checks and the pass/fail
''' comparisons, every printed result comes straight from the file. Each Input call advances the
''' same cursor, so read order and types must match the file layout exactly.
''' </summary>
Public Class Szjs_JssBianPo
    Inherits ClsBK
    ''' <summary>
    ''' Picture helper used by every section writer. It inserts formula and diagram bitmaps from
    ''' strPath &amp; "bmp\..." (or "BMP\..."). Through InsertLaDing it also inserts a glyph chosen
    ''' by a numeric index, and the label text written right after the call names that glyph. The
    ''' same index recurs wherever the same symbol is needed, so every use of an index must stay
    ''' consistent with the others.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim ComMB_Fun As New AppSlabJH

    ''' <summary>
    ''' Writes the planar sliding report. strPath is ByRef and is overwritten with the application
    ''' folder, so the caller's variable changes whatever it held beforehand. strWork is only glued
    ''' in front of the data file name, so it must already end with a folder separator or the file
    ''' name runs into the folder name. WriteLineParam must run before WriteLineCalu because the
    ''' file stores the parameter records ahead of the result records.
    ''' </summary>
    Public Sub WriteLineBook(ByRef strPath As String, ByRef strWork As String)
        Dim nFileNum As Integer
        Dim strName As String = ""

        strPath = My.Application.Info.DirectoryPath
        ' Ensures exactly one trailing backslash. A folder that already ends in "\" is left alone;
        ' any other gets one appended. Without it the "bmp\..." names appended later would join
        ' the last folder name and point outside the bitmap folder.
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath & "\"
        End If
        ' The file name is formed by plain concatenation, so strWork decides the folder. The same
        ' name is used by every report in this class, and each report expects its own record
        ' layout in it.
        Dim strFileName As String = strWork & "CAL_BPXXXX.DAT" '公共数据文件
        Dim i As Short
        ' FreeFile returns the next unused VB file number. That number is handed to each section
        ' writer, so all of them read from the one open file and share a single read position; no
        ' writer opens or rewinds the file on its own.
        nFileNum = FreeFile()             '文件的标识号
        ' Sequential input mode. A missing or locked file raises its exception here, before the
        ' title or any other text reaches the report.
        FileOpen(nFileNum, strFileName, OpenMode.Input)

        ' The leading Short is not used by this report. Reading it only moves the cursor past it,
        ' so that the next read in WriteLineParam lands on that section's first string record.
        Input(nFileNum, i)

        ' Title and the cited standard go through the unqualified Ex helpers, while the section
        ' writers insert straight into the rich-text control. Both write at the control's current
        ' insertion point, so the title section appears before the two numbered sections.
        WriteTitle("平面滑动法边坡稳定性设计计算书", False)

        InsertLineStringEx("", False)
        WriteSpace(4, False)
        InsertStringEx("依据《建筑边坡工程技术规范》(GB 50330-2013)", False)
        InsertLineStringEx("", False)

        WriteT2("一. 参数信息", False)
        ' Consumes every parameter record. If this call were swapped with the next one,
        ' WriteLineCalu would read parameter values into its result variables and every later read
        ' would be shifted.
        WriteLineParam(nFileNum, strWork, strPath)

        WriteT2("二. 平面滑动法计算边坡稳定性", False)
        WriteLineCalu(nFileNum, strWork, strPath)

        InsertLineStringEx("", False)
        ' The file is closed only after both sections have read their records. The section writers
        ' never close it, so any new section reading from the file has to be called before this
        ' point.
        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Prints the planar sliding diagram, the explanatory paragraph and the input parameters. The
    ''' reads come in this order: a skipped string, the soil type string, the safety grade code, and
    ''' then six Singles for unit weight, cohesion, friction angle, height, face angle and top load.
    ''' All six numbers are read before any of them is printed, so it is the read order, not the
    ''' print order, that must follow the file.
    ''' </summary>
    Private Sub WriteLineParam(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim alfa As Single
        Dim c As Single, fai As Single, hh As Single, rou As Single
        Dim q As Single

        Dim nTu As Short
        Dim strTu As String = ""


        ' This first string is overwritten at the next string read without ever being used. It
        ' only advances the cursor to the soil type record.
        Input(nFileNum, strTu)

        With frmTestMyControl.MyRechTxt1
            ' The diagram is inserted before the description paragraph, so it precedes the text in
            ' the report. The two numeric arguments and the flags are the same for every bitmap in
            ' this class.
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_L_Slide.bmp", 100, 100, True, False)

            .InsertString("松散性的砂类土路基边坡，渗水性强，粘性差，边坡稳定主要靠其内摩擦力。", False)
            .InsertString("失稳土体的滑动面近似直线形态，整个路堤成直线形态下滑。(如图)", False)
            .InsertLineString("", False)


            ' Soil type is read as free text and printed unchanged between the label and the
            ' closing punctuation.
            Input(nFileNum, strTu)
            WriteSpace(12, False)
            .InsertString("边坡土体类型为" & ChrW(&HE5E5) & "：" & strTu & "；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            ' Grade code. 0 prints the first grade with 1.35, and 1 prints the second grade with
            ' 1.30. Every other value, including negative numbers or 2 and above, falls to the
            ' third grade with 1.25. The factor is only printed here; the pass threshold used in
            ' the verdict is read separately from the file later on.
            Input(nFileNum, nTu)
            .InsertString("边坡工程安全等级：", False)
            If nTu = 0 Then
                .InsertString("一级边坡(1.35)；", False)
            ElseIf nTu = 1 Then
                .InsertString("二级边坡(1.30)；", False)
            Else
                .InsertString("三级边坡(1.25)；", False)
            End If
            .InsertLineString("", False)


            ' Unit weight comes before cohesion in the file, and it is followed by friction angle,
            ' height, face angle and load. These are Singles, so a field that is not numeric
            ' raises an error at this read.
            Input(nFileNum, rou)

            Input(nFileNum, c)
            Input(nFileNum, fai)
            Input(nFileNum, hh)
            Input(nFileNum, alfa)

            Input(nFileNum, q)


            WriteSpace(12, False)
            ' The "####.00" pattern has no required integer digit. A value of 0.5 therefore prints
            ' as ".50", while 18.456 prints as "18.46". The calculation sections use "###0.00",
            ' which prints 0.5 as "0.50".
            .InsertString("边坡土体重度为" & ChrW(&HE5E5) & "：" & Format(rou, "####.00") & "kN/m", False)
            ' The unit text ends at "kN/m" and the WriteUpNote call adds the "3". The semicolon is
            ' inserted separately afterwards, so it follows the note and not the unit text.
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("边坡土体内聚力为：" & Format(c, "####.00") & "kPa；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("边坡土体内摩擦角：" & Format(fai, "####.00") & "°；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("边坡高度为：" & Format(hh, "####.00") & "m；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("边坡斜面倾角为：" & Format(alfa, "####.00") & "°；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            ' The same split is used for the load unit: "kN/m" text, a WriteUpNote of "2", and
            ' then the full stop.
            .InsertString("边坡顶部均布荷载：" & Format(q, "####.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Prints the planar formula derivation and then the substituted values. The reads come in this
    ''' order: a skipped string, then c, rou, hh, q and aa; then sii, kk, fai and ctgai; then alfa
    ''' and kmin; and finally the threshold lb. None of these is recomputed here, so every
    ''' right-hand result in the printed equations is exactly the number stored in the file.
    ''' </summary>
    Private Sub WriteLineCalu(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim alfa As Single, hh As Single, sii As Single, kk As Single
        Dim kmin As Single, ctgai As Single
        Dim q As Single, c As Single, rou As Single, fai As Single
        Dim lb As Single, aa As Single

        Dim strTu As String = ""

        ' A skipped string at the head of the result section. Without this read, c would receive
        ' that string and the conversion would fail.
        Input(nFileNum, strTu)

        With frmTestMyControl.MyRechTxt1

            .InsertString("由示意图按静力平衡可得此时边坡稳定性安全系数公式为：", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            ' The formula bitmaps carry the equations themselves. The text lines around them only
            ' explain the symbols, so changing a formula means replacing the bitmap file under the
            ' bmp folder.
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_L_K1.bmp", 100, 100, True, False)

            WriteSpace(10, False)
            .InsertString("式中：", False)
            PowerBmp.InsertLaDing(strPath, 14, False)
            .InsertString(" —— 滑动面的倾角；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("f —— 等于 tg", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("，摩擦系数；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 边坡土体内摩擦角；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("L —— 滑动面的长度；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("N —— 滑动面的法向分力；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("T —— 滑动面的切向分力；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("c —— 滑动面上的粘结力(或土的内聚力)；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("Q —— 滑动体的重力(包括坡顶均布荷载)。", False)
            .InsertLineString("", False)


            ' Kmin is built from plain text plus a WriteDownNote of "min". This split recurs
            ' wherever Kmin or another subscripted symbol appears in the report.
            .InsertString("滑动面位置不同，K 值亦随之而变，边坡稳定与否的判断依据，应是稳定系数的最小值 K", False)
            WriteDownNote("min", False)
            .InsertString("，", False)
            .InsertLineString("", False)

            WriteSpace(4, False)
            .InsertString("相应的最危险滑动面的倾角为", False)
            PowerBmp.InsertLaDing(strPath, 14, False)
            WriteDownNote("0", False)
            .InsertString("(如图所示)。", False)
            .InsertLineString("", False)


            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_L_PlotK.bmp", 100, 100, True, False)


            .InsertString("由于滑动体的重力(包括均布荷载)可以由下式求得：", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_L_Q.bmp", 100, 100, True, False)

            WriteSpace(10, False)
            .InsertString("式中：", False)
            PowerBmp.InsertLaDing(strPath, 3, False)
            .InsertString(" —— 边坡土体的容重(kN/m", False)
            WriteUpNote("3", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("B  —— 滑动土体块顶部宽度(m)；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("H  —— 边坡计算高度(m)；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("q  —— 边坡顶部均布荷载(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString(" —— 边坡斜面倾角(°)。", False)
            .InsertLineString("", False)


            .InsertString("所以，边坡稳定性安全系数计算公式为：", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_L_K2.bmp", 100, 100, True, False)
            .InsertLineString("", False)

            .InsertString("欲求 K", False)
            WriteDownNote("min", False)
            .InsertString(" 值，根据 dK/d", False)
            PowerBmp.InsertLaDing(strPath, 14, False)
            .InsertString("=0，可求得最危险滑动面的倾角", False)
            PowerBmp.InsertLaDing(strPath, 14, False)
            .InsertString("的值为：", False)
            .InsertLineString("", False)


            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_L_ctgw.bmp", 100, 100, True, False)

            WriteSpace(10, False)
            .InsertString("式中：", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_L_a.bmp", 100, 100, True, False)
            .InsertLineString("", False)


            .InsertString("将参数代入可得：", False)
            .InsertLineString("", False)

            ' The five values for the a line are read just before they are printed. aa is reused
            ' in the ctg line and in the Kmin line, and it is not read again, so all later lines
            ' show this same value.
            Input(nFileNum, c)
            Input(nFileNum, rou)
            Input(nFileNum, hh)
            Input(nFileNum, q)
            Input(nFileNum, aa)

            WriteSpace(11, False)
            ' Prints a = 2×c / (rou×hh ＋ 2×q) = aa. With c = 10, rou = 18, hh = 6 and q = 10 the
            ' line reads "a = 2×10.00 / (18.00×6.00 ＋ 2×10.00) = " followed by the stored aa, for
            ' example 0.16 when the file holds 0.15625.
            .InsertString("a = 2×" & Format(c, "###0.00") & " / (", False)
            .InsertString(Format(rou, "###0.00") & "×" & Format(hh, "###0.00"), False)
            .InsertString(" ＋ 2×" & Format(q, "###0.00"), False)
            .InsertString(") = " & Format(aa, "###0.00") & "；", False)
            .InsertLineString("", False)

            ' sii, kk, fai and ctgai fill the ctg line. kk and sii reappear in the Kmin line, and
            ' fai is printed there as the final multiplier.
            Input(nFileNum, sii)
            Input(nFileNum, kk)
            Input(nFileNum, fai)
            Input(nFileNum, ctgai)

            .InsertString("ctg", False)
            PowerBmp.InsertLaDing(strPath, 14, False)
            ' Prints ctg = sii ＋ (aa/(kk＋aa)) with a WriteUpNote of "1/2" after the closing
            ' brackets, then ×fai and the stored ctgai. The exponent note is placed after both
            ' closing brackets, so it applies to the whole bracket.
            .InsertString(" = " & Format(sii, "###0.00") & " ＋ (" & Format(aa, "###0.00") & "/(", False)
            .InsertString(Format(kk, "###0.00") & "＋" & Format(aa, "###0.00") & "))", False)
            WriteUpNote("1/2", False)
            .InsertString("×" & Format(fai, "###0.00") & " = ", False)
            .InsertString(Format(ctgai, "###0.00") & ".", False)
            .InsertLineString("", False)
            .InsertLineString("", False)
            ' The critical angle and Kmin are read only after the ctg line has been printed, so
            ' the file must store them in that position.
            Input(nFileNum, alfa)
            Input(nFileNum, kmin)

            .InsertString("则边坡稳定性最不利滑动面倾角为：", False)
            PowerBmp.InsertLaDing(strPath, 14, False)
            .InsertString(" = " & Format(alfa, "###0.00") & "°.", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertString("由此时的滑动面倾角可得到边坡稳定的稳定系数公式，", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_L_Kmin.bmp", 100, 100, True, False)
            .InsertLineString("", False)


            .InsertString("K", False)
            WriteDownNote("min", False)
            ' Kmin line: (2×aa ＋ kk)×sii ＋ 2×(aa×(kk＋aa)) with a "1/2" note, then ×fai. The result
            ' kmin uses "###0.000", giving three decimals where the other lines show two.
            .InsertString(" = (2×" & Format(aa, "###0.00") & "＋" & Format(kk, "###0.00") & ")×", False)
            .InsertString(Format(sii, "###0.00") & " ＋ 2×(" & Format(aa, "###0.00") & "×(", False)
            .InsertString(Format(kk, "###0.00") & "＋" & Format(aa, "###0.00") & "))", False)
            WriteUpNote("1/2", False)
            .InsertString("×" & Format(fai, "###0.00"), False)
            .InsertString(" = " & Format(kmin, "###0.000") & ".", False)
            .InsertLineString("", False)

            .InsertLineString("", False)

            ' The allowable factor lb is the last record of this report. It is read just before
            ' the comparison.
            Input(nFileNum, lb)

            ' Font size and red colour are applied before the verdict. They are applied again
            ' after the subscript call, so the text after WriteDownNote is also written at size 12
            ' in red, whatever formatting that call leaves selected.
            .SelFontSize = 12
            .SelColor = RGB(255, 0, 0)
            ' The comparison uses >=, so equality passes. For example, kmin 1.300 against lb 1.30
            ' prints the "requirement met" sentence, while 1.299 prints the "not met" one.
            If kmin >= lb Then
                .InsertString("此边坡稳定系数 K", True)
                WriteDownNote("min", True)

                .SelFontSize = 12
                .SelColor = RGB(255, 0, 0)
                .InsertLineString(" ≥ " & Format(lb, "###0.00") & "，满足边坡稳定性要求！", True)

            Else
                .InsertString("此边坡稳定系数 K", True)
                WriteDownNote("min", True)

                .SelFontSize = 12
                .SelColor = RGB(255, 0, 0)
                .InsertLineString(" ＜ " & Format(lb, "###0.00") & "，不满足边坡稳定性要求！", True)

            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the file and resolves strPath the same way as WriteLineBook, then writes the
    ''' circular-arc title. It skips the leading Short, calls WriteCircleParam and then
    ''' WriteCircleCalu, and adds four blank lines before closing the file.
    ''' </summary>
    Public Sub WriteCircleBook(ByRef strPath As String, ByRef strWork As String)
        Dim nFileNum As Integer

        strPath = My.Application.Info.DirectoryPath
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath & "\"
        End If
        Dim strFileName As String = strWork & "CAL_BPXXXX.DAT" '公共数据文件
        Dim i As Short
        nFileNum = FreeFile()             '文件的标识号
        FileOpen(nFileNum, strFileName, OpenMode.Input)

        Input(nFileNum, i)

        WriteTitle("圆弧滑动法边坡稳定性设计计算书", False)

        InsertLineStringEx("", False)
        WriteSpace(4, False)
        InsertStringEx("依据《建筑边坡工程技术规范》(GB 50330-2013)", False)
        InsertLineStringEx("", False)

        WriteT2("一. 参数信息", False)
        WriteCircleParam(nFileNum, strWork, strPath)

        WriteT2("二. 圆弧滑动法计算边坡稳定性", False)
        WriteCircleCalu(nFileNum, strWork, strPath)

        InsertLineStringEx("", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("", False)

        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Consumes exactly one string record and adds two blank lines to the report. No parameter
    ''' values are printed here.
    ''' </summary>
    Private Sub WriteCircleParam(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim strTu As String = ""

        Input(nFileNum, strTu)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertLineString("", False)
        End With
    End Sub

    Private Sub WriteCircleCalu(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)

    End Sub

    ''' <summary>
    ''' Writes the polyline sliding report. After WriteBreakParam the file supplies a method flag: 0
    ''' selects WriteBreakCalu for the horizontal force method, and any other value selects
    ''' WriteBreakCalu1 for the residual sliding force method. WriteBreakParam reads its own earlier
    ''' flag for the picture, the method label and the slip table, so the two flags are separate
    ''' records and both must be present.
    ''' </summary>
    Public Sub WriteBreakBook(ByRef strPath As String, ByRef strWork As String)
        Dim nFileNum As Integer

        strPath = My.Application.Info.DirectoryPath
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath & "\"
        End If

        Dim strFileName As String = strWork & "CAL_BPXXXX.DAT" '公共数据文件
        Dim i As Short
        nFileNum = FreeFile()             '文件的标识号
        FileOpen(nFileNum, strFileName, OpenMode.Input)

        Input(nFileNum, i)

        WriteTitle("折线滑动法边坡稳定性设计计算书", False)

        InsertLineStringEx("", False)
        WriteSpace(4, False)
        InsertStringEx("依据《建筑边坡工程技术规范》(GB 50330-2013)", False)
        InsertLineStringEx("", False)

        WriteT2("一. 参数信息", False)
        WriteBreakParam(nFileNum, strWork, strPath)

        WriteT2("二. 折线滑动法计算边坡稳定性", False)

        Dim nTu As Short
        ' This flag is read after every parameter record, including the optional slip table. A
        ' file that leaves the table out while its earlier flag is 1 therefore puts a table value
        ' into this read.
        Input(nFileNum, nTu)
        If nTu = 0 Then
            WriteBreakCalu(nFileNum, strWork, strPath)
        Else
            WriteBreakCalu1(nFileNum, strWork, strPath)
        End If

        InsertLineStringEx("", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("", False)

        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Reads a skipped string and then the method flag nTu, which picks the diagram, the method
    ''' text and whether a slip-face table follows. Next come the soil type, the grade code nGrade,
    ''' and six Singles for unit weight, cohesion, friction angle, height, face angle and load. The
    ''' slip-face records are read only when nTu is 1, so the rest of the file layout depends on
    ''' this flag.
    ''' </summary>
    Private Sub WriteBreakParam(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim alfa As Single
        Dim c As Single, fai As Single, hh As Single, rou As Single
        Dim q As Single

        Dim nTu As Short
        Dim nGrade As Short
        Dim strTu As String = ""

        Input(nFileNum, strTu)

        Input(nFileNum, nTu)
        With frmTestMyControl.MyRechTxt1
            ' nTu 0 inserts the first polyline diagram and 1 inserts the second. Any other value
            ' inserts no diagram, yet the method line below still prints the residual method text
            ' for it.
            If nTu = 0 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_Slide01.bmp", 100, 100, True, False)
            Else
                If nTu = 1 Then
                    PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_Slide02.bmp", 100, 100, True, False)
                End If
            End If

            .InsertString("具有导向性结构的土质边坡，滑动面一般近似折线形。黄土边坡成折线形滑动，是折线滑动面的一例。", False)
            .InsertString("一般性粘土基础边坡，如果边坡土层内有固定的软弱面，或者土质的 c 与 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" 值有显著差别，且土层的层", False)
            .InsertString("面成直线或近似直线，整个边坡的滑动面将成折线形。(如图)", False)
            .InsertLineString("", False)

            Input(nFileNum, strTu)
            WriteSpace(12, False)
            .InsertString("边坡土体类型为" & ChrW(&HE5E5) & "：" & strTu & "；", False)
            .InsertLineString("", False)

            Input(nFileNum, nGrade)
            WriteSpace(12, False)
            .InsertString("边坡工程安全等级：", False)
            ' Same grade mapping as the planar report: 0 gives 1.35, 1 gives 1.30, and any other
            ' code gives 1.25.
            If nGrade = 0 Then
                .InsertString("一级边坡(1.35)；", False)
            ElseIf nGrade = 1 Then
                .InsertString("二级边坡(1.30)；", False)
            Else
                .InsertString("三级边坡(1.25)；", False)
            End If
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("边坡稳定计算方法：", False)
            ' 0 prints the horizontal force method; every other value prints the residual sliding
            ' force method.
            If nTu = 0 Then
                .InsertString("水平力法；", False)
            Else
                .InsertString("剩余下滑力法；", False)

            End If
            .InsertLineString("", False)

            Input(nFileNum, rou)

            Input(nFileNum, c)
            Input(nFileNum, fai)
            Input(nFileNum, hh)
            Input(nFileNum, alfa)

            Input(nFileNum, q)

            WriteSpace(12, False)
            .InsertString("边坡土体重度为" & ChrW(&HE5E5) & "：" & Format(rou, "####.00") & "kN/m", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("边坡土体内聚力为：" & Format(c, "####.00") & "kPa；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("边坡土体内摩擦角：" & Format(fai, "####.00") & "°；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("" & Format(hh, "####.00") & "m；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("边坡斜面倾角为" & ChrW(&HE5E5) & "：" & Format(alfa, "####.00") & "°；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("边坡顶部均布荷载：" & Format(q, "####.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' The slip-face table appears in the file only when nTu is 1. For other flags, the
            ' next record after the load is the method flag that WriteBreakBook reads.
            If nTu = 1 Then
                WriteSpace(4, False)
                .InsertLineString("---------------------------------------------------------", False)

                .InsertString("滑动面序号", False)
                WriteSpace(2, False)
                .InsertString("滑动面倾角(°)", False)
                WriteSpace(2, False)
                .InsertString("滑动面对应竖向土条宽度(m)", False)
                .InsertLineString("", False)

                Dim nNum As Short
                Dim nCount As Short

                ' nNum rows follow, each made of a Short index and two Singles. If nNum is zero or
                ' negative the loop body never runs and only the two rule lines print. The printed
                ' index ii comes from the file, not from nCount, so the numbering is whatever the
                ' file stores.
                Input(nFileNum, nNum)
                For nCount = 1 To nNum
                    Dim ii As Short
                    Dim ss As Single, bb As Single

                    Input(nFileNum, ii)
                    Input(nFileNum, ss)
                    Input(nFileNum, bb)

                    ' Fixed space counts of 13, 14 and 28 line the values up under the three
                    ' header texts. A value with more digits pushes the following columns to the
                    ' right.
                    WriteSpace(13, False)
                    .InsertString(Format(ii, "###0"), False)
                    WriteSpace(14, False)
                    .InsertString(Format(ss, "###0.00"), False)

                    WriteSpace(28, False)
                    .InsertString(Format(bb, "###0.00"), False)
                    .InsertLineString("", False)
                Next

                WriteSpace(4, False)
                .InsertLineString("---------------------------------------------------------", False)

                SetDefault(False)

            End If

            .InsertLineString("", False)

        End With
    End Sub

    ''' <summary>
    ''' Prints the three-segment polyline method. It writes the formulas, then the coefficient table
    ''' from WriteBreakTable, then the substituted values. The table writer reads its own Short
    ''' before the Singles read here, so it must be called at exactly this point. After the table
    ''' come hh, b1, a1, fai, c, ctgai and sii, and then kmin, kk, kx and the threshold nDodge.
    ''' </summary>
    Private Sub WriteBreakCalu(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim hh As Single, kk As Single
        Dim kmin As Single, ctgai As Single, sii As Single
        Dim c As Single, fai As Single
        Dim a1 As Single, b1 As Single, kx As Single, nDodge As Single

        Dim strTu As String = ""

        ' A skipped string at the head of the horizontal force section.
        Input(nFileNum, strTu)

        With frmTestMyControl.MyRechTxt1
            .InsertString("如图所示的边坡，其边坡的最小稳定系数出现在三段折线的滑动面上；计算时，按土质条件将边坡分为", False)
            .InsertString("三层，则整个土坡稳定系数 K ，可表示如下：", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_PK1.bmp", 100, 100, True, False)

            WriteSpace(10, False)
            .InsertString("式中：Q", False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块土块滑动面上的滑动力；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 14, False)
            WriteDownNote("i", False)
            .InsertString(" —— 第 i 块土块滑动面倾角；", False)
            .InsertLineString("", False)


            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("i", False)
            .InsertString(" —— 第 i 块土块土体内摩擦角；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("c", False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块土块内聚力；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("l", False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块土块滑动面长度。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("如果土质比较均匀，或取有关指标的加权平均值，则可得稳定系数 K 的简化式为", False)
            .InsertLineString("", False)


            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_PK2.bmp", 100, 100, True, False)

            WriteSpace(12, False)
            .InsertString("a 与 b 为引用函数，等于", False)
            .InsertLineString("", False)


            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_Pa1.bmp", 100, 100, True, False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_Pb1.bmp", 100, 100, True, False)

            WriteSpace(10, False)
            .InsertString("式中： c", False)
            .InsertString(" —— 边坡土体的内聚力；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 3, False)
            .InsertString(" —— 边坡土体容重；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("Ω", False)
            WriteDownNote("i", False)
            .InsertString(" —— 第 i 块土块的面积。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            .InsertString("选定最危险滑动面，对不同的边坡结构参数，可得到 a 和 b 的简化公式为", False)
            .InsertLineString("", False)


            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_Pa2.bmp", 100, 100, True, False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_Pb2.bmp", 100, 100, True, False)

            WriteSpace(10, False)
            .InsertString("式中： n", False)
            .InsertString(" —— 边坡率(", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString("=arctg(1/n))；", False)
            .InsertLineString("", False)


            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 边坡土体内摩擦角；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 8, False)
            WriteDownNote("a", False)
            .InsertString(" —— 边坡高度的影响系数；", False)
            .InsertLineString("", False)


            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 8, False)
            WriteDownNote("b", False)
            .InsertString(" —— 边坡高度的影响系数。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(30, False)
            .InsertString("坡高 H 影响系数表", False)
            .InsertLineString("", False)

            WriteSpace(4, False)
            .InsertLineString("---------------------------------------------------------------------------------", False)

            ' WriteBreakTable reads one Short, the table centre, from the shared file. Moving this
            ' call after the Input block below would shift every value read after it.
            WriteBreakTable(nFileNum, strWork, strPath)
            WriteSpace(4, False)
            .InsertLineString("---------------------------------------------------------------------------------", False)

            .InsertLineString("", False)

            ' b1 is printed as the first height coefficient and inside the a line. a1 is printed
            ' as the second coefficient and inside the b line. ctgai and sii are the a and b
            ' results, and both are reused in the K line.
            Input(nFileNum, hh)
            Input(nFileNum, b1)
            Input(nFileNum, a1)
            Input(nFileNum, fai)
            Input(nFileNum, c)
            Input(nFileNum, ctgai)
            Input(nFileNum, sii)


            .InsertString("对于坡高为" & Format(hh, "###0.00") & "的边坡，查上表可得到", False)
            PowerBmp.InsertLaDing(strPath, 8, False)
            WriteDownNote("a", False)
            .InsertString("=" & Format(b1, "###0.0000") & ",", False)
            PowerBmp.InsertLaDing(strPath, 8, False)
            WriteDownNote("b", False)
            .InsertString("=" & Format(a1, "###0.0000") & ",所以可求得：", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' Prints a ＝ (0.49 − 0.2×(1/fai) ＋ 0.02×c) × b1 = ctgai, with the constants written
            ' into the text. c uses "###.00", so a value of 0.5 appears as ".50".
            .InsertString("a ＝ (0.49 - 0.2×(1/" & Format(fai, "###0.00") & ") ＋ 0.02×", False)
            .InsertString(Format(c, "###.00") & ") × " & Format(b1, "###0.0000"), False)
            .InsertString(" ＝ " & Format(ctgai, "###0.00"), False)
            .InsertLineString("", False)


            ' Prints b ＝ (0.1 − 0.03×(1/fai)) × a1 = sii. Like the a line, only the stored result
            ' is shown and nothing is calculated here.
            .InsertString("b ＝ (0.1 - 0.03×(1/" & Format(fai, "###0.00"), False)
            .InsertString(")) × " & Format(a1, "###0.0000"), False)
            .InsertString(" ＝ " & Format(sii, "###0.00"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, kmin)
            Input(nFileNum, kk)
            Input(nFileNum, kx)
            Input(nFileNum, nDodge)

            .InsertString("此时的边坡稳定系数 K 为:", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(10, False)
            ' Prints K ＝ ctgai ＋ (kmin/kk)×sii = kx. kx, not kmin, is the value compared with
            ' nDodge below.
            .InsertString("K ＝ " & Format(ctgai, "###0.00") & " ＋ (", False)
            .InsertString(Format(kmin, "###0.00") & "/" & Format(kk, "###0.00") & ")×", False)
            .InsertString(Format(sii, "###0.00") & " ＝ " & Format(kx, "###0.000") & "；", False)
            .InsertLineString("", False)

            .SelFontSize = 12
            .SelColor = RGB(255, 0, 0)
            ' Uses >= as in the planar report, so a kx equal to nDodge is reported as meeting the
            ' requirement.
            If kx >= nDodge Then
                .InsertString("此边坡稳定系数 K", True)
                WriteDownNote("min", True)

                .SelFontSize = 12
                .SelColor = RGB(255, 0, 0)
                .InsertLineString(" ≥ " & Format(nDodge, "###0.00") & "，满足边坡稳定性要求！", True)
            Else
                .InsertString("此边坡稳定系数 K", True)
                WriteDownNote("min", True)

                .SelFontSize = 12
                .SelColor = RGB(255, 0, 0)
                .InsertLineString(" ＜ " & Format(nDodge, "###0.00") & "，不满足边坡稳定性要求！", True)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints the residual sliding force method for at most 20 blocks. It reads a skipped string,
    ''' then rou, c and hh, the block count nFirst, six Singles per block, nFirst transfer
    ''' coefficients, the result kx and the threshold kst. The arrays have upper bound 20 and are
    ''' filled from index 1, so nFirst must not exceed 20, and index 0 is never used.
    ''' </summary>
    Private Sub WriteBreakCalu1(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim hh As Single, c As Single, rou As Single

        Dim strTu As String = ""

        Dim nFirst As Short


        Dim ai(20), ci(20), faii(20), gamai(20), hi(20), qii(20) As Single
        Dim ss(20) As Single
        Dim i As Short, ii As Short, kx As Single, kst As Single


        Input(nFileNum, strTu)

        With frmTestMyControl.MyRechTxt1
            .InsertString("1. 如图所示的边坡，如果陡坡路堤的原地面成折线形，其边坡率及滑动面倾角ω已知，边坡稳定性计算", False)
            .InsertString("时,将路堤分成若干块，自上而下逐块计算土块的剩余下滑力，判断路堤的稳定性。", False)
            .InsertString("不同土体条块滑动面上的抗滑力与滑动力可由下式求得：", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_HR.bmp", 100, 100, True, False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_HT.bmp", 100, 100, True, False)

            WriteSpace(10, False)
            .InsertString("式中：R", False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块土体条块滑动面上的抗滑力(kN/m)；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("T", False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块土体条块滑动面上的滑动力(kN/m)；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("G", False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块单位宽度土体条块自重(kN/m)；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("q", False)
            WriteDownNote("0", False)
            .InsertString("  —— 坡顶均布荷载(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("b", False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块土体条块宽度(m)；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 14, False)
            WriteDownNote("i", False)
            .InsertString(" —— 第 i 块土块滑动面倾角；", False)
            .InsertLineString("", False)


            WriteSpace(16, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("i", False)
            .InsertString(" —— 第 i 块土块土体内摩擦角；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("c", False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块土块内聚力；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("l", False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块土块滑动面长度。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)


            ' rou, c and hh are read once and then printed in every block's R and T lines. They
            ' are the only values shared across blocks.
            Input(nFileNum, rou)


            Input(nFileNum, c)
            Input(nFileNum, hh)

            Input(nFileNum, nFirst)

            ' Each block's six values are read and its R and T lines are printed in the same pass.
            ' hi(i) holds the printed R result and qii(i) the printed T result, and both are kept
            ' for the Ks expression later on.
            For i = 1 To nFirst
                Input(nFileNum, ai(i))
                Input(nFileNum, ci(i))
                Input(nFileNum, faii(i))
                Input(nFileNum, gamai(i))
                Input(nFileNum, hi(i))
                Input(nFileNum, qii(i))

                ' strTu is reused as the subscript text, so block 2 prints R and T followed by a
                ' WriteDownNote of "2".
                strTu = CStr(i)
                .InsertString("R", False)
                WriteDownNote(strTu, False)
                ' R line as printed: (ai ＋ hh×ci)×cos faii ×tg rou ＋ c×gamai = hi, using this
                ' block's array entries and the shared scalars.
                .InsertString(" ＝ (" & Format(ai(i), "###0.00") & "＋" & Format(hh, "###0.00") & "×", False)
                .InsertString(Format(ci(i), "###0.00") & ")×cos" & Format(faii(i), "###0.00"), False)
                .InsertString("×tg" & Format(rou, "###0.00") & " ＋ " & Format(c, "###0.00") & "×" & Format(gamai(i), "###0.00"), False)
                .InsertString(" ＝ " & Format(hi(i), "###0.00") & " kN/m.", False)
                .InsertLineString("", False)

                .InsertString("T", False)
                WriteDownNote(strTu, False)
                ' T line as printed: (ai ＋ hh×ci)×sin faii = qii. It uses the same bracket as the
                ' R line.
                .InsertString(" ＝ (" & Format(ai(i), "###0.00") & "＋" & Format(hh, "###0.00") & "×", False)
                .InsertString(Format(ci(i), "###0.00") & ")×sin" & Format(faii(i), "###0.00"), False)
                .InsertString(" ＝ " & Format(qii(i), "###0.00") & " kN/m.", False)
                .InsertLineString("", False)
                .InsertLineString("", False)
            Next

            .InsertString("2. 所以边坡稳定性系数可以按下式计算：", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_Hks.bmp", 100, 100, True, False)

            WriteSpace(12, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_B_Hpsai.bmp", 100, 100, True, False)

            WriteSpace(10, False)
            .InsertString("式中：R", False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块土体条块滑动面上的抗滑力(kN/m)；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("T", False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块土体条块滑动面上的滑动力(kN/m)；", False)
            .InsertLineString("", False)

            WriteSpace(15, False)
            PowerBmp.InsertLaDing(strPath, 17, False)
            WriteDownNote("i", False)
            .InsertString("  —— 第 i 块土体条块剩余下滑推力向第 i+1 块土体条块的传递系数；", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            .InsertString("K", False)
            WriteDownNote("s", False)
            .InsertString("  —— 边坡稳定性系数。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            ' The transfer coefficients are read in a separate pass after all block records. The
            ' file therefore stores them as one run of nFirst values after the last block.
            For i = 1 To nFirst Step 1
                Input(nFileNum, ss(i))
            Next

            WriteSpace(12, False)
            .InsertLineString("---------------------------------------------------------", False)

            WriteSpace(16, False)
            .InsertString("滑动面序号", False)
            WriteSpace(2, False)
            .InsertString("滑动面倾角(°)", False)
            WriteSpace(2, False)
            .InsertString("剩余下滑力的传递系数", False)
            .InsertLineString("", False)

            ' The table shows faii(i) as the slip-face angle next to ss(i). Its numbering comes
            ' from the loop counter, not from the file.
            For i = 1 To nFirst
                WriteSpace(21, False)
                .InsertString(Format(i, "###0"), False)
                WriteSpace(14, False)
                .InsertString(Format(faii(i), "###0.00"), False)
                WriteSpace(28, False)
                .InsertString(Format(ss(i), "###0.00"), False)
                .InsertLineString("", False)
            Next

            WriteSpace(12, False)
            .InsertLineString("---------------------------------------------------------", False)

            SetDefault(False)

            .InsertLineString("", False)
            .InsertString("K", False)
            WriteDownNote("s", False)
            .InsertString(" ＝ (", False)

            Dim nTu As Short
            nTu = 1
            ' Numerator of Ks. Term i is hi(i) multiplied by ss(i) through ss(nFirst−1), so the
            ' last term has no factor. With nFirst = 3 the numerator prints h1×s1×s2 ＋ h2×s2 ＋ h3,
            ' using the stored numbers.
            For i = 1 To nFirst
                .InsertString(Format(hi(i), "###0.00"), False)
                For ii = i To nFirst - 1
                    .InsertString("×" & Format(ss(ii), "###0.00"), False)
                Next

                ' A line break follows term i once i reaches 3×nTu, and nTu then advances. For
                ' five blocks or fewer the only break is therefore after the third term. For
                ' example, with nFirst = 4, i = 3 meets 3 ≥ 3 and nTu becomes 2, while i = 4 fails
                ' 4 ≥ 6. With more than five blocks every term gets its own line. The break comes
                ' before the ＋ separator, so continuation lines start with ＋.
                If i >= 3 * nTu Or nFirst > 5 Then
                    .InsertLineString("", False)
                    WriteSpace(14, False)
                    nTu = nTu + 1
                End If
                If i = nFirst Then
                    .InsertString("", False)
                Else
                    .InsertString(" ＋ ", False)
                End If

            Next
            .InsertString(")/  ", False)
            .InsertLineString("", False)

            WriteSpace(14, False)
            .InsertString("(", False)

            ' nTu is reset so that the denominator wraps exactly like the numerator. The
            ' denominator uses qii in place of hi, with the same ss products.
            nTu = 1
            For i = 1 To nFirst
                .InsertString(Format(qii(i), "###0.00"), False)
                For ii = i To nFirst - 1
                    .InsertString("×" & Format(ss(ii), "###0.00"), False)
                Next

                If i >= 3 * nTu Or nFirst > 5 Then
                    .InsertLineString("", False)
                    WriteSpace(14, False)
                    nTu = nTu + 1
                End If
                If i = nFirst Then
                    .InsertString("", False)
                Else
                    .InsertString(" ＋ ", False)
                End If
            Next
            .InsertString(") ", False)

            .InsertLineString("", False)
            WriteSpace(11, False)

            .InsertString("＝ ", False)
            ' kx is read only after both sums have been printed, and kst immediately after it.
            ' These two are the last records of the residual method section.
            Input(nFileNum, kx)
            .InsertString(Format(kx, "###0.000"), False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            Input(nFileNum, kst)

            .SelFontSize = 12
            .SelColor = RGB(255, 0, 0)
            ' Same >= rule as the other verdicts, applied to kx and kst, with a WriteDownNote of
            ' "s" in place of "min".
            If kx >= kst Then
                .InsertString("此边坡稳定系数 K", True)
                WriteDownNote("s", True)

                .SelFontSize = 12
                .SelColor = RGB(255, 0, 0)
                .InsertLineString(" ≥ " & Format(kst, "###0.00") & "，满足边坡稳定性要求！", True)
            Else
                .InsertString("此边坡稳定系数 K", True)
                WriteDownNote("s", True)

                .SelFontSize = 12
                .SelColor = RGB(255, 0, 0)
                .InsertLineString(" ＜ " & Format(kst, "###0.00") & "，不满足边坡稳定性要求！", True)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads one Short k and prints 15 rows, each holding two triples of H, first value and second
    ''' value. Together the rows cover 30 consecutive whole H values. Both values are calculated
    ''' here in Double, as (50/H)^0.1532 and (50/H)^1.05.
    ''' </summary>
    Private Sub WriteBreakTable(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim k As Short

        Input(nFileNum, k)

        Dim k1 As Short, k2 As Short
        Dim ik As Short


        Dim wfData As Double, wfData1 As Double
        Dim xcData As Double
        Dim yuData As Double
        Dim zcData As Double, zcData1 As Double

        ' When k is below 15, including zero or negative values, the table shows H = 1 to 30.
        ' Otherwise it shows a window from k−14 to k+15. For example, k = 20 gives left values 6,
        ' 8, …, 34 paired with 7, …, 35. Because k1 is always at least 1, ik is never zero. For k
        ' above 32752 the sum k + 15 does not fit in the Short k2.
        If k < 15 Then
            k1 = 1
            k2 = 30

        Else
            k1 = k - 14
            k2 = k + 15

        End If

        With frmTestMyControl.MyRechTxt1
            WriteSpace(10, False)
            .InsertString("H(m)     ", False)
            PowerBmp.InsertLaDing(strPath, 8, False)
            WriteDownNote("a", False)
            PowerBmp.InsertLaDing(strPath, 8, False)
            WriteDownNote("b", False)
            WriteSpace(14, False)

            .InsertString("H(m)     ", False)
            PowerBmp.InsertLaDing(strPath, 8, False)
            WriteDownNote("a", False)
            WriteSpace(7, False)

            PowerBmp.InsertLaDing(strPath, 8, False)
            WriteDownNote("b", False)
            .InsertLineString("", False)

            WriteSpace(4, False)
            .InsertLineString("", False)

            ' Step 2 visits every other H in the window, and each row also prints ik + 1 on the
            ' right. The last right-hand H is therefore k2, for example 30 when k is below 15.
            For ik = k1 To k2 Step 2
                ' Worked row for ik = 10: 50/10 = 5, 5^0.1532 ≈ 1.2796 and 5^1.05 ≈ 5.4190. For ik
                ' + 1 = 11: 50/11 ≈ 4.5455, giving ≈ 1.2611 and ≈ 4.9030. Each is printed with
                ' "0.0000".
                wfData = 50 / ik
                wfData1 = 50 / (ik + 1)

                xcData = wfData ^ 0.1532
                zcData = wfData ^ 1.05

                yuData = wfData1 ^ 0.1532
                zcData1 = wfData1 ^ 1.05

                WriteSpace(10, False)

                ' Each cell goes through formatStr with a width of 3 for H and 10 for values. A
                ' fixed run of spaces separates the left triple from the right one.
                .InsertString(formatStr(Format(ik, "0"), 3, " ", False), False)
                .InsertString(formatStr(Format(xcData, "0.0000"), 10, " ", False), False)
                .InsertString(formatStr(Format(zcData, "0.0000"), 10, " ", False), False)

                .InsertString("            ", False)
                .InsertString(formatStr(Format(ik + 1, "0"), 3, " ", False), False)
                .InsertString(formatStr(Format(yuData, "0.0000"), 10, " ", False), False)
                .InsertString(formatStr(Format(zcData1, "0.0000"), 10, " ", False), False)


                .InsertLineString("", False)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Writes the prestressed anchor report in three parts: parameters, per-layer anchor design,
    ''' and construction rules. Only the first two read from the file. WriteMaoGanConformation
    ''' prints fixed text, so its position does not affect the read cursor.
    ''' </summary>
    Public Sub WriteMaoGanBook(ByRef strPath As String, ByRef strWork As String)
        Dim nFileNum As Integer

        strPath = My.Application.Info.DirectoryPath
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath & "\"
        End If

        Dim strFileName As String = strWork & "CAL_BPXXXX.DAT" '公共数据文件
        Dim i As Short
        nFileNum = FreeFile()             '文件的标识号
        FileOpen(nFileNum, strFileName, OpenMode.Input)

        Input(nFileNum, i)

        WriteTitle("预应力锚杆设计计算书", False)

        InsertLineStringEx("", False)
        WriteSpace(4, False)
        InsertStringEx("依据《建筑边坡工程技术规范》(GB 50330-2013)", False)
        InsertLineStringEx("", False)

        WriteT2("一. 参数信息", False)
        WriteMaoGanParam(nFileNum, strWork, strPath)

        WriteT2("二. 预应力锚杆设计计算", False)
        WriteMaoGanCalu(nFileNum, strWork, strPath)

        WriteT2("三. 锚杆挡墙支护构造要求", False)
        WriteMaoGanConformation(nFileNum, strWork, strPath)

        InsertLineStringEx("", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("", False)
        InsertLineStringEx("", False)

        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Prints the anchor type table, the basic parameters and the anchor design table. It reads a
    ''' skipped string, the soil type, the grade code, and six Singles for unit weight, cohesion,
    ''' friction angle, height, face angle and load. It then reads a row count followed by eight
    ''' values per row.
    ''' </summary>
    Private Sub WriteMaoGanParam(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim alfa As Single
        Dim c As Single, fai As Single, hh As Single, rou As Single
        Dim q As Single

        Dim nTu As Short
        Dim strTu As String = ""


        Dim strDealStr As String = ""

        Dim nCount As Short, nCount1 As Short
        Dim nLength As Short
        Dim nTable As Short

        Input(nFileNum, strTu)

        With frmTestMyControl.MyRechTxt1
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_MG_Slide.bmp", 100, 100, True, False)

            .InsertString("锚杆(索)为拉力型锚杆，适用于岩质边坡、土质边坡、岩石基坑以及建(构)筑物锚固的设计、施工和", False)
            .InsertString("试验。锚固的型式应根据锚杆锚固段所处部位的岩土层类型、工程特征、锚杆承载力大小、锚杆材料和长度、", False)
            .InsertString("施工工艺等条件，按下表进行选择：", False)
            .InsertLineString("", False)

            .SelColor = RGB(0, 0, 255)
            .InsertLineString("锚杆选型", False)
            SetDefault(False)

            ' The anchor selection table is fixed text; its spacing is written into the strings
            ' and nothing in it comes from the file.
            .InsertLineString("———————————————————————————————————————", False)
            .InsertLineString("锚杆特征      材料        锚杆承载力设计值    锚杆长度    应力状况        备注", False)
            .InsertLineString("———————————————————————————————————————", False)

            .InsertLineString("土层锚杆  钢筋(Ⅱ、Ⅲ级)       < 450 kN       < 16 m     非预应力      锚杆超长时，施工安装难度较大", False)
            .InsertLineString("         钢绞线、高强钢丝    450 ～ 800       > 10 m     预应力        锚杆超长时施工方便", False)
            .InsertLineString("         精轧螺纹钢筋        400 ～ 800       > 10 m     预应力       杆体防腐性好，施工安装方便", False)
            .InsertLineString("———————————————————————————————————————", False)

            .InsertLineString("岩层锚杆  钢筋(Ⅱ、Ⅲ级)       < 450 kN       < 16 m     非预应力      锚杆超长时，施工安装难度较大", False)
            .InsertLineString("         钢绞线、高强钢丝    500 ～ 3000      > 10 m     预应力        锚杆超长时施工方便", False)
            .InsertLineString("         精轧螺纹钢筋        400 ～ 1100      > 10 m  预应力或非预应力  杆体防腐性好，施工安装方便", False)
            .InsertLineString("———————————————————————————————————————", False)


            .InsertLineString("1. 基本计算参数：", False)
            Input(nFileNum, strTu)
            .InsertLineString("边坡土体类型为：" & strTu & "；", False)

            Input(nFileNum, nTu)
            .InsertString("边坡工程安全等级：", False)
            If nTu = 0 Then
                .InsertString("一级边坡(1.35)；", False)
            ElseIf nTu = 1 Then
                .InsertString("二级边坡(1.30)；", False)
            Else
                .InsertString("三级边坡(1.25)；", False)
            End If
            .InsertLineString("", False)


            Input(nFileNum, rou)

            Input(nFileNum, c)
            Input(nFileNum, fai)
            Input(nFileNum, hh)
            Input(nFileNum, alfa)

            Input(nFileNum, q)

            .InsertString("边坡土体重度为" & ChrW(&HE5E5) & "：" & Format(rou, "####.00") & "kN/m", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("边坡土体内聚力为：" & Format(c, "####.00") & "kPa；", False)
            .InsertLineString("", False)

            .InsertString("边坡土体内摩擦角：" & Format(fai, "####.00") & "°；", False)
            .InsertLineString("", False)

            .InsertString("边坡高度为：" & Format(hh, "####.00") & "m；", False)
            .InsertLineString("", False)

            .InsertString("边坡斜面倾角为：" & Format(alfa, "####.00") & "°；", False)
            .InsertLineString("", False)

            .InsertString("边坡顶部均布荷载：" & Format(q, "####.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertString("2. 锚杆设计参数：", False)
            .InsertLineString("", False)
            .InsertLineString("———————————————————————————————————————", False)

            ' Each pass picks a header text and a column width nTable. The padding written after
            ' the text is nTable minus nLength, the LenB of the widened text, so that text mixing
            ' Chinese and ASCII lines up by width. No floor is applied to that count here, so a
            ' text wider than its column passes zero or a negative count to WriteSpace.
            For nCount = 0 To 8 Step 1
                If nCount = 0 Then
                    strDealStr = "序号"
                    nTable = 6
                ElseIf nCount = 1 Then
                    strDealStr = "水平拉力(kN)"
                    nTable = 12
                ElseIf nCount = 2 Then
                    strDealStr = "标高(m)"
                    nTable = 12
                ElseIf nCount = 3 Then
                    strDealStr = "锚孔直径(m)"
                    nTable = 12
                ElseIf nCount = 4 Then
                    strDealStr = "锚固角度(°)"
                    nTable = 12
                ElseIf nCount = 5 Then
                    strDealStr = "锚杆间距(m)"
                    nTable = 14
                ElseIf nCount = 6 Then
                    strDealStr = "锚杆材料"
                    nTable = 13
                ElseIf nCount = 7 Then
                    strDealStr = "杆体直径(mm)"
                    nTable = 13
                ElseIf nCount = 8 Then
                    strDealStr = "安全系数"
                    nTable = 12
                End If

                nLength = LenB(StrConv(strDealStr, vbWide))
                InsertStringEx(strDealStr, False)
                WriteSpace(nTable - nLength, False)
            Next
            .InsertLineString("", False)

            Dim nString As Short

            ' nString anchor rows follow. If it is zero or negative, only the header and the
            ' closing rule line are printed.
            Input(nFileNum, nString)

            For nCount = 1 To nString
                Dim liZuoBiao As Single, lidiao As Single, khZhijing As Single
                Dim khJiaoDu As Single, khJiange As Single
                Dim gancai As Short, gansiZhijing As Single, aqiDodge As Single

                ' Eight values per row, read in this fixed order: five Singles, the Short material
                ' code, then two more Singles. The loop that prints them below only formats them
                ' and reads nothing further.
                Input(nFileNum, liZuoBiao)
                Input(nFileNum, lidiao)
                Input(nFileNum, khZhijing)
                Input(nFileNum, khJiaoDu)
                Input(nFileNum, khJiange)

                Input(nFileNum, gancai)
                Input(nFileNum, gansiZhijing)
                Input(nFileNum, aqiDodge)

                WriteSpace(4, False)
                For nCount1 = 0 To 8 Step 1
                    If nCount1 = 0 Then
                        ' The sequence number comes from the loop counter, not from the file.
                        strDealStr = Format(nCount, "###0")
                        nTable = 6
                    ElseIf nCount1 = 1 Then
                        strDealStr = Format(liZuoBiao, "###0.00")
                        nTable = 12
                    ElseIf nCount1 = 2 Then
                        strDealStr = Format(lidiao, "###0.00")
                        nTable = 12
                    ElseIf nCount1 = 3 Then
                        strDealStr = Format(khZhijing, "###0.00")
                        nTable = 12
                    ElseIf nCount1 = 4 Then
                        strDealStr = Format(khJiaoDu, "###0.00")
                        nTable = 12
                    ElseIf nCount1 = 5 Then
                        strDealStr = Format(khJiange, "###0.00")
                        nTable = 12
                    ElseIf nCount1 = 6 Then
                        ' Material codes 0 to 3 map to four material names. Any other code leaves
                        ' strDealStr unchanged, so the previous cell's formatted spacing value is
                        ' printed again in the material column.
                        If gancai = 0 Then
                            strDealStr = "钢绞线1860"
                        ElseIf gancai = 1 Then
                            strDealStr = "HRB335"
                        ElseIf gancai = 2 Then
                            strDealStr = "HRB400"
                        ElseIf gancai = 3 Then
                            strDealStr = "RRB400"
                        End If
                        nTable = 15
                    ElseIf nCount1 = 7 Then
                        strDealStr = Format(gansiZhijing, "###0")
                        nTable = 12
                    ElseIf nCount1 = 8 Then
                        strDealStr = Format(aqiDodge, "###0.00")
                        nTable = 12
                    End If

                    nLength = LenB(StrConv(strDealStr, vbWide))
                    InsertStringEx(strDealStr, False)
                    WriteSpace(nTable - nLength, False)

                Next
                .InsertLineString("", False)
            Next

            .InsertLineString("———————————————————————————————————————", False)
        End With
    End Sub

    ''' <summary>
    ''' Writes the design for each anchor layer in four read groups: axial force (htk, jiaodu, Nak,
    ''' gQ, Nfv), bar area and count (sG, Nfv, Nsfy, deata, nK, MianJi, gd2, fsjg, fW), ground
    ''' anchorage (Nak, xj, hhh, c, H1), and bar bond (sG, Nfv, h2, fW, gd2, fdu, Nsfv). A re-read
    ''' overwrites the earlier value. MianJi is not re-read, so it carries from the area group into
    ''' both length lines.
    ''' </summary>
    Private Sub WriteMaoGanCalu(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        Dim nFirst As Short
        Dim xj As Single, htk As Single


        Dim sG As Single, nK As Single, Nak As Single
        Dim gQ As Single, jiaodu As Single, Nsfy As Single, deata As Single, c As Single


        Dim H1 As Single, h2 As Single, Nfv As Single, Nsfv As Single, MianJi As Single, fdu As Single, hhh As Single

        Dim i As Short
        Dim strTu As String = ""

        Dim gd2 As Single, fsjg As Single
        Dim fW As Short

        With frmTestMyControl.MyRechTxt1

            ' A skipped string, then the layer count. A count of zero or less prints nothing for
            ' this section.
            Input(nFileNum, strTu)
            Input(nFileNum, nFirst)

            For i = 1 To nFirst
                .InsertLineString("", False)
                WriteSpace(4, False)
                SetHead_2(False)
                .InsertLineString("第" & Format(i, "###0") & "层锚杆的计算：", True)
                SetDefault(False)

                WriteSpace(4, False)
                .InsertString("1.锚杆的轴向拉力承载力标准值和设计值可按下式计算：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MG_Nak.BMP", 100, 100, True, False)
                SetDefault(False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MG_Na.BMP", 100, 100, True, False)
                SetDefault(False)

                WriteSpace(4, False)
                .InsertString("其中 N", False)
                WriteDownNote("ak", False)
                .InsertString(" —— 锚杆轴向拉力标准值(kN)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　N", False)
                WriteDownNote("a", False)
                .InsertString(" —— 锚杆轴向拉力设计值(kN)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　H", False)
                WriteDownNote("tk", False)
                .InsertString(" —— 锚杆所受水平拉力标准值(kN)；", False)
                .InsertLineString("", False)

                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                .InsertString(" —— 锚杆与水平面的倾角 (°)；", False)
                .InsertLineString("", False)

                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("Q", False)
                .InsertString(" —— 荷载分项系数。", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                Input(nFileNum, htk)
                Input(nFileNum, jiaodu)
                Input(nFileNum, Nak)
                Input(nFileNum, gQ)
                Input(nFileNum, Nfv)

                WriteSpace(4, False)


                .InsertString("经过计算得到锚杆设计的轴向拉力标准值和设计值分别为：", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                .InsertString("N", False)
                WriteDownNote("ak", False)
                ' Prints Nak = htk / cos jiaodu. For example, htk 100 and jiaodu 15 print "100.00
                ' / cos15.00 = " followed by the stored Nak, about 103.53 when it was calculated
                ' from those inputs.
                .InsertString(" ＝ " & Format(htk, "###0.00") & " / cos" & Format(jiaodu, "###0.00"), False)
                .InsertString(" ＝ " & Format(Nak, "###0.00") & " kN；", False)
                .InsertLineString("", False)

                .InsertString("N", False)
                WriteDownNote("a", False)
                ' Prints Na = gQ × Nak = Nfv. With gQ 1.30 and Nak 103.53, the value consistent
                ' with them is 134.59.
                .InsertString(" ＝ " & Format(gQ, "###0.00") & " × " & Format(Nak, "###0.00"), False)
                .InsertString(" ＝ " & Format(Nfv, "###0.00") & " kN.", False)
                .InsertLineString("", False)
                .InsertLineString("", False)


                WriteSpace(4, False)
                .InsertString("2.锚杆的杆体计算：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MG_As.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(4, False)

                .InsertString("其中 A", False)
                WriteDownNote("s", False)
                .InsertString(" —— 锚杆钢筋或预应力钢绞线截面面积(m", False)
                WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)

                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 18, False)
                WriteDownNote("2", False)
                .InsertString(" —— 锚杆抗拉工作条件系数；", False)
                .InsertLineString("", False)

                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("0", False)
                .InsertString(" —— 边坡工程重要性系数；", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　f", False)
                WriteDownNote("y", False)
                .InsertString(" —— 锚筋或预应力钢绞线抗拉强度设计值(kPa).", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                ' Nfv is read again here and replaces the design value just printed. nK is the
                ' required area, fsjg the unrounded bar count, and fW the whole-number count; the
                ' rounding is done before the file is written, not here.
                Input(nFileNum, sG)
                Input(nFileNum, Nfv)
                Input(nFileNum, Nsfy)
                Input(nFileNum, deata)
                Input(nFileNum, nK)
                Input(nFileNum, MianJi)
                Input(nFileNum, gd2)
                Input(nFileNum, fsjg)
                Input(nFileNum, fW)

                WriteSpace(4, False)


                ' Red colour is set again before each segment after a subscript call, so the whole
                ' result line stays red. SetDefault at the end of the layer restores the normal
                ' style.
                .SelColor = RGB(255, 0, 0)
                .InsertString("所需钢筋面积 A", True)
                WriteDownNote("s", False)

                .SelColor = RGB(255, 0, 0)
                .InsertString(" ＝ " & Format(sG, "###0.00") & "×" & Format(Nfv, "###0.00"), False)
                .InsertString(" / (" & Format(Nsfy, "###0.00") & "×" & Format(deata, "###0.00") & ")", False)
                .InsertString(" ＝ " & Format(nK, "###0.000") & " mm", True)
                WriteUpNote("2", True)
                .InsertLineString("；", True)


                WriteSpace(4, False)
                .SelColor = RGB(255, 0, 0)
                ' Count line: nK / (MianJi × gd2 × gd2 / 4) = fsjg. For example, MianJi 3.1416 and
                ' gd2 25 give one bar an area of about 490.88, and nK 1200 then gives about 2.44.
                ' MianJi prints with four decimals here and with two in the length lines.
                .InsertString("所需钢筋根数 ＝ " & Format(nK, "###0.000") & " / (" & Format(MianJi, "###0.0000"), False)
                .InsertString("×" & Format(gd2, "###0.00") & "×" & Format(gd2, "###0.00") & "/4 )", False)
                .InsertString(" ＝ " & Format(fsjg, "###0.00") & ".", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .SelColor = RGB(255, 0, 0)
                .InsertString("取整，即需要钢筋" & Format(fW, "###0") & "根。", False)
                .InsertLineString("", False)
                .InsertLineString("", False)


                WriteSpace(4, False)
                .InsertString("3.锚杆锚固段长度计算：", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString("锚杆锚固体与地层的锚固长度应满足下式：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MG_la.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(4, False)

                .InsertString("其中 l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 锚固段长度(m)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　D", False)
                .InsertString(" —— 锚固体直径(m)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　f", False)

                WriteDownNote("rb", False)
                .InsertString(" —— 地层与锚固体粘结强度特征值(kPa)；", False)
                .InsertLineString("", False)

                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 18, False)
                WriteDownNote("1", False)
                .InsertString(" —— 锚固体与地层粘结工作条件系数.", False)

                .InsertLineString("", False)
                ' Nak is read again for the ground anchorage line. H1 is that line's result, and
                ' it is later compared with the bar bond length.
                Input(nFileNum, Nak)
                Input(nFileNum, xj)
                Input(nFileNum, hhh)
                Input(nFileNum, c)
                Input(nFileNum, H1)

                .InsertLineString("", False)
                WriteSpace(4, False)

                .InsertString("锚固段长度 l", False)
                WriteDownNote("a", False)
                ' Prints la = Nak / (xj × MianJi × hhh × c) = H1, using the MianJi value that is
                ' still held from the area group.
                .InsertString(" ＝ " & Format(Nak, "###0.00") & " / (" & Format(xj, "###0.00") & "×" & Format(MianJi, "###0.00"), False)
                .InsertString("×" & Format(hhh, "###0.00") & "×" & Format(c, "###0.00") & ")", False)
                .InsertString(" ＝ " & Format(H1, "###0.00") & "m.", False)
                .InsertLineString("", False)

                .InsertLineString("", False)
                WriteSpace(4, False)
                .InsertString("锚杆钢筋与锚固砂浆间的锚固长度应满足下式要求：", False)
                .InsertLineString("", False)


                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MG_la1.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(4, False)

                .InsertString("其中 l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 锚杆钢筋与砂浆间的锚固长度(m)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　d", False)
                .InsertString(" —— 锚杆钢筋直径(m)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　n", False)
                .InsertString(" —— 钢筋(钢绞线)根数(根)；", False)
                .InsertLineString("", False)

                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("0", False)
                .InsertString(" —— 边坡工程重要性系数.", False)
                .InsertLineString("", False)

                ' Bar bond group. sG, Nfv, fW and gd2 are read again, and Nsfv receives the
                ' bar-to-grout length.
                Input(nFileNum, sG)
                Input(nFileNum, Nfv)
                Input(nFileNum, h2)
                Input(nFileNum, fW)
                Input(nFileNum, gd2)
                Input(nFileNum, fdu)
                Input(nFileNum, Nsfv)

                .InsertLineString("", False)
                WriteSpace(4, False)

                .InsertString("锚固长度 l", False)
                WriteDownNote("a", False)
                .InsertString(" ＝ " & Format(sG, "###0.00") & "×" & Format(Nfv, "###0.00") & " / (" & Format(h2, "###0.00"), False)
                .InsertString("×" & Format(fW, "###0") & "×" & Format(MianJi, "###0.00"), False)
                ' The "/1000" in the text belongs to the printed formula only. Nsfv is taken from
                ' the file, not calculated with it.
                .InsertString("×" & Format(gd2, "###0.00") & "/1000×" & Format(fdu, "###0.00") & ")", False)
                .InsertString(" ＝ " & Format(Nsfv, "###0.00") & "m.", False)

                .InsertLineString("", False)
                .InsertLineString("", False)

                ' H1 keeps the larger of the two required lengths. It is printed, and if it is
                ' below 4 m it is raised to 4 and a second red line states the minimum. For
                ' example, H1 3.20 and Nsfv 2.50 print 3.20 followed by the 4.00 m note, while
                ' 2.80 and 5.10 print 5.10 with no note. The raised value is used only in that
                ' note, because H1 is read again for the next layer.
                If H1 < Nsfv Then
                    H1 = Nsfv
                End If

                WriteSpace(4, False)
                .SelColor = RGB(255, 0, 0)
                .InsertLineString("所以，计算出的锚固段长度 Lm ＝ " & Format(H1, "###0.00") & "m.", True)
                If H1 < 4 Then
                    H1 = 4
                    WriteSpace(4, False)
                    .SelColor = RGB(255, 0, 0)
                    .InsertString("按照国家规范构造要求，锚杆锚固段长度小于 4m 时，取" & Format(H1, "###0.00") & "m.", False)
                    .InsertLineString("", False)
                End If

                SetDefault(False)
                .InsertLineString("", False)
            Next

        End With
    End Sub

    ''' <summary>
    ''' Prints the anchored wall construction rules as fixed text. It reads nothing from the file,
    ''' so calling it leaves the cursor where it was.
    ''' </summary>
    Private Sub WriteMaoGanConformation(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        With frmTestMyControl.MyRechTxt1

            .InsertString("1. 锚杆挡墙支护结构立柱的间距宜采用2～8m。", False)
            .InsertLineString("", False)

            .InsertString("2. 锚杆挡墙支护中锚杆的布置应符合下列规定：", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("a. 锚杆上下排垂直间距不宜小于2.5m，水平间距不宜小于2m；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("b. 当锚杆间距小于上述规定或锚固段岩土层稳定性较差时，锚杆宜采用长短相间的方式布置；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("c. 第一排锚杆锚固体上覆土层的厚度不宜小于4m，上覆岩层的厚度不宜小于2m；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("d. 第一锚点位置可设于坡顶下1.5～2m处；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("e. 锚杆的倾角宜采用10°～35°；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("f. 锚杆布置应尽量与边坡走向垂直，并应与结构面呈较大倾角相交；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("g. 立柱位于土层时宜在立柱底部附近设置锚杆。", False)
            .InsertLineString("", False)

            .InsertString("3. 立柱、挡板和格构梁的混凝土强度等级不应低于C20。", False)
            .InsertLineString("", False)

            .InsertString("4. 立柱的截面尺寸应满足挡板的支座宽度、锚杆钻孔和锚固等要求。肋柱截面宽度不宜小于300mm，截面高度不", False)
            .InsertLineString("", False)
            WriteSpace(11, False)
            .InsertString("宜小于400mm；钻孔桩直径不宜小于500mm，人工挖孔桩直径不宜小于800mm。", False)
            .InsertLineString("", False)

            .InsertString("5. 立柱基础应置于稳定的地层内，可采用独立基础、条形基础或桩基础等形式。", False)
            .InsertLineString("", False)

            .InsertString("6. 对永久性边坡，现浇挡板和拱板厚度不宜小于200mm。", False)
            .InsertLineString("", False)

            .InsertString("7. 锚杆挡墙立柱宜对称配筋；当第一锚点以上悬臂部分内力较大或柱顶设单锚时，可根据立柱的内力包络图采用", False)
            .InsertLineString("", False)

            WriteSpace(11, False)
            .InsertString("不对称配筋做法。", False)
            .InsertLineString("", False)

            .InsertString("8. 格构梁截面尺寸应按强度、刚度和抗裂要求计算确定，且格构梁截面宽度和截面高度不宜小于300mm。", False)
            .InsertLineString("", False)

            .InsertString("9. 永久性锚杆挡墙现浇混凝土构件的温度伸缩缝间距不宜大于20～25m。", False)
            .InsertLineString("", False)

            WriteSpace(7, False)
            .InsertString("10. 锚杆挡墙立柱的顶部宜设置钢筋混凝土构造连梁。", False)
            .InsertLineString("", False)

            WriteSpace(7, False)
            .InsertString("11. 当锚杆挡墙的锚固区有建筑物基础传递的较大荷载时，应适当加长锚杆，并采用长短相间的设置方法。", False)
            .InsertLineString("", False)

            WriteSpace(7, False)
            .InsertString("12. 施工要求：", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("a. 排桩式锚杆挡墙和在施工期边坡可能失稳的板肋式锚杆挡墙，应采用逆作法进行施工。", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("b. 对施工期处于不利工况的锚杆挡墙，应按临时性支护结构进行验算。", False)
            .InsertLineString("", False)

        End With

    End Sub

    ''' <summary>
    ''' Writes the rock bolt-and-shotcrete report. After the design section it reads the flag xxx.
    ''' When xxx is 1, WriteMaoPenLocal reads and prints the unstable block checks; with any other
    ''' value those records must be absent. The construction rules that follow read nothing from the
    ''' file, so the file is closed right after them.
    ''' </summary>
    Public Sub WriteMaoPenBook(ByRef strPath As String, ByRef strWork As String)
        Dim nFileNum As Integer

        strPath = My.Application.Info.DirectoryPath
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath & "\"
        End If

        Dim strFileName As String = strWork & "CAL_BPXXXX.DAT" '公共数据文件
        Dim i As Short
        nFileNum = FreeFile()             '文件的标识号
        FileOpen(nFileNum, strFileName, OpenMode.Input)

        Input(nFileNum, i)

        WriteTitle("岩石锚喷支护设计计算书", False)

        InsertLineStringEx("", False)
        WriteSpace(4, False)
        InsertStringEx("依据《建筑边坡工程技术规范》(GB 50330-2013)", False)
        InsertLineStringEx("", False)

        WriteT2("一. 参数信息", False)
        WriteMaoPenParam(nFileNum, strWork, strPath)

        WriteT2("二. 岩石锚喷支护设计计算", False)
        WriteMaoPenCalu(nFileNum, strWork, strPath)

        Dim xxx As Short

        ' This flag is separate from the block flag nJu read inside WriteMaoPenParam. Each
        ' controls only its own reads, so the file has to store both consistently.
        Input(nFileNum, xxx)

        If xxx = 1 Then
            WriteMaoPenLocal(nFileNum, strWork, strPath)

        End If
        WriteT2("三. 岩石锚喷支护构造要求", False)
        WriteMaoPenConformation(nFileNum, strWork, strPath)

        InsertLineStringEx("", False)

        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Prints the anchor type table and the rock slope parameters. The reads come in this order: a
    ''' skipped string, rock type, grade code, then sf, sHeight, sii, cOffset and alfa, a support
    ''' type string, then psxh and shfy. After that come a row count with eight values per row, the
    ''' block flag nJu, and, when that flag is 1, eight block values.
    ''' </summary>
    Private Sub WriteMaoPenParam(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)

        Dim sii As Single, alfa As Single
        Dim psxh As Single, sHeight As Single, sf As Single
        Dim cOffset As Single, shfy As Single

        Dim nTu As Short, nCount As Short, nCount1 As Short
        Dim strTu As String = ""

        Dim nLength As Short

        Dim strName As String = ""

        Dim nZt As Short
        Dim nTable As Short

        Input(nFileNum, strTu)

        With frmTestMyControl.MyRechTxt1
            PowerBmp.Pow_InsertBmpFile(strPath & "bmp\BP_MG_Slide.bmp", 100, 100, True, False)

            .InsertString("岩质边坡可采用锚喷支护。Ⅰ类岩质边坡宜采用混凝土锚喷支护；Ⅱ类岩质边坡宜采用钢筋混凝土锚", False)
            .InsertString("喷支护；Ⅲ类边坡坡高不宜大于15m，且应采用钢筋混凝土锚喷支护。", False)
            .InsertLineString("", False)

            .SelColor = RGB(0, 0, 255)
            .InsertLineString("锚杆选型", False)
            SetDefault(False)

            .InsertLineString("———————————————————————————————————————", False)
            .InsertString("锚杆特征      材料        锚杆承载力设计值    锚杆长度    应力状况        备注", False)
            .InsertLineString("", False)
            .InsertLineString("———————————————————————————————————————", False)

            .InsertString("土层锚杆  钢筋(Ⅱ、Ⅲ级)       < 450 kN       < 16 m     非预应力      锚杆超长时，施工安装难度较大", False)
            .InsertLineString("", False)
            .InsertString("         钢绞线、高强钢丝    450 ～ 800       > 10 m     预应力        锚杆超长时施工方便", False)
            .InsertLineString("", False)
            .InsertString("         精轧螺纹钢筋        400 ～ 800       > 10 m     预应力       杆体防腐性好，施工安装方便", False)
            .InsertLineString("", False)
            .InsertLineString("———————————————————————————————————————", False)

            .InsertString("岩层锚杆  钢筋(Ⅱ、Ⅲ级)       < 450 kN       < 16 m     非预应力      锚杆超长时，施工安装难度较大", False)
            .InsertLineString("", False)
            .InsertString("         钢绞线、高强钢丝    500 ～ 3000      > 10 m     预应力        锚杆超长时施工方便", False)
            .InsertLineString("", False)
            .InsertString("         精轧螺纹钢筋        400 ～ 1100      > 10 m  预应力或非预应力  杆体防腐性好，施工安装方便", False)
            .InsertLineString("", False)
            .InsertLineString("———————————————————————————————————————", False)
            .InsertLineString("", False)

            .InsertString("1. 基本计算参数：", False)
            .InsertLineString("", False)
            Input(nFileNum, strTu)
            WriteSpace(12, False)
            .InsertString("边坡岩体类型为" & ChrW(&HE5E5) & "：" & strTu & "；", False)
            .InsertLineString("", False)

            Input(nFileNum, nTu)
            WriteSpace(12, False)
            .InsertString("边坡工程安全等级：", False)
            If nTu = 0 Then
                .InsertString("一级边坡(1.35)；", False)
            ElseIf nTu = 1 Then
                .InsertString("二级边坡(1.30)；", False)
            Else
                .InsertString("三级边坡(1.25)；", False)
            End If
            .InsertLineString("", False)


            ' The five Singles are printed in the same order they are read. alfa is the value
            ' shown on the top-load line.
            Input(nFileNum, sf)
            Input(nFileNum, sHeight)
            Input(nFileNum, sii)
            Input(nFileNum, cOffset)
            Input(nFileNum, alfa)
            WriteSpace(12, False)
            .InsertString("边坡土体重度为" & ChrW(&HE5E5) & "：" & Format(sf, "####.00") & "kN/m", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("" & Format(sHeight, "####.00") & "m；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("边坡斜面倾角为" & ChrW(&HE5E5) & "：" & Format(sii, "####.00") & "°；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("岩石侧向压力合力水平分力标准值：" & Format(cOffset, "####.00") & "kN/m；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("边坡顶部均布荷载：" & Format(alfa, "####.00") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)


            Input(nFileNum, strTu)
            WriteSpace(12, False)
            .InsertString("边坡岩体支护类型：" & strTu & "；", False)
            .InsertLineString("", False)

            Input(nFileNum, psxh)
            Input(nFileNum, shfy)
            WriteSpace(12, False)
            .InsertString("地层与锚固体粘结强度标准值：" & Format(psxh, "####.00") & "kPa；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("钢筋与锚固砂浆的粘结强度标准值：" & Format(shfy, "####.00") & "kPa；", False)
            .InsertLineString("", False)

            .InsertLineString("", False)
            .InsertString("2. 锚杆设计参数：", False)
            .InsertLineString("", False)
            .InsertLineString("———————————————————————————————————————", False)

            ' Same header layout as the anchor report, but with its own column widths. Two spacing
            ' columns replace the single spacing column.
            For nCount = 0 To 8 Step 1
                If nCount = 0 Then
                    strName = "序号"
                    nTable = 6
                ElseIf nCount = 1 Then
                    strName = "标高(m)"
                    nTable = 8
                ElseIf nCount = 2 Then
                    strName = "锚孔直径(m)"
                    nTable = 12
                ElseIf nCount = 3 Then
                    strName = "锚固角度(°)"
                    nTable = 12
                ElseIf nCount = 4 Then
                    strName = "锚杆水平间距(m)"
                    nTable = 18
                ElseIf nCount = 5 Then
                    strName = "锚杆垂直间距(m)"
                    nTable = 18
                ElseIf nCount = 6 Then
                    strName = "锚杆材料"
                    nTable = 13
                ElseIf nCount = 7 Then
                    strName = "杆体直径(mm)"
                    nTable = 13
                ElseIf nCount = 8 Then
                    strName = "安全系数"
                    nTable = 12
                End If

                nLength = LenB(StrConv(strName, vbWide))
                InsertStringEx(strName, False)
                WriteSpace(nTable - nLength, False)
            Next

            .InsertLineString("", False)

            Input(nFileNum, nZt)

            For nCount = 1 To nZt
                Dim z As Single, bz As Single, lb As Single, Drktk As Single, sL As Single
                Dim gikz As Short, wxblk As Single, azdk As Single

                Input(nFileNum, z)
                Input(nFileNum, bz)
                Input(nFileNum, lb)
                Input(nFileNum, Drktk)
                Input(nFileNum, sL)

                Input(nFileNum, gikz)
                Input(nFileNum, wxblk)
                Input(nFileNum, azdk)

                ' The data row widths are set separately from the header widths, so changing a
                ' header width does not move its data column.
                For nCount1 = 0 To 8 Step 1
                    If nCount1 = 0 Then
                        strName = Format(nCount, "###0")
                        nTable = 6
                    ElseIf nCount1 = 1 Then
                        strName = Format(z, "###0.00")
                        nTable = 12
                    ElseIf nCount1 = 2 Then
                        strName = Format(bz, "###0.00")
                        nTable = 12
                    ElseIf nCount1 = 3 Then
                        strName = Format(lb, "###0.00")
                        nTable = 12
                    ElseIf nCount1 = 4 Then
                        strName = Format(Drktk, "###0.00")
                        nTable = 18
                    ElseIf nCount1 = 5 Then
                        strName = Format(sL, "###0.00")
                        nTable = 12
                    ElseIf nCount1 = 6 Then
                        ' Material codes 0 to 3 as in the anchor report. Any other code reprints
                        ' the previous cell's text.
                        If gikz = 0 Then
                            strName = "钢绞线1860"
                        ElseIf gikz = 1 Then
                            strName = "HRB335"
                        ElseIf gikz = 2 Then
                            strName = "HRB400"
                        ElseIf gikz = 3 Then
                            strName = "RRB400"
                        End If
                        nTable = 15
                    ElseIf nCount1 = 7 Then
                        strName = Format(wxblk, "###0")
                        nTable = 16
                    ElseIf nCount1 = 8 Then
                        strName = Format(azdk, "###0.00")
                        nTable = 12
                    End If

                    nLength = LenB(StrConv(strName, vbWide))
                    InsertStringEx(strName, False)
                    ' When the text already fills or exceeds its column, one space is still
                    ' written so that cells never run together. For example, nTable 12 and a
                    ' measured width of 14 produce a single space.
                    If nTable - nLength > 0 Then
                        WriteSpace(nTable - nLength, False)
                    Else
                        WriteSpace(1, False)
                    End If
                Next
                .InsertLineString("", False)
            Next

            .InsertLineString("———————————————————————————————————————", False)

            Dim nJu As Short

            ' When nJu is 1, eight block values are read and printed. Any other value prints the
            ' "no unstable block" sentence and reads nothing more, so the file holds block values
            ' only when the flag is 1.
            Input(nFileNum, nJu)
            If nJu = 1 Then
                .InsertString("3. 岩质边坡存在不稳定块体，需要作局部锚固处理，不稳定块体参数如下：", False)
                .InsertLineString("", False)

                Dim Fa As Single
                Dim sMt As Single
                Dim iMt As Single
                Dim sFa As Short
                Dim c As Single
                Dim fai As Single
                Dim sMw As Single
                Dim sEe As Single

                Input(nFileNum, Fa)
                Input(nFileNum, sMt)
                Input(nFileNum, iMt)
                Input(nFileNum, sFa)
                Input(nFileNum, c)
                Input(nFileNum, fai)
                Input(nFileNum, sMw)
                Input(nFileNum, sEe)


                WriteSpace(12, False)
                .InsertString("不稳定块体的自重" & ChrW(&HE5E5) & ChrW(&HE5E5) & "：" & Format(Fa, "####.00") & "kN；", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                .InsertString("" & Format(sMt, "####.00") & "m", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                .InsertString("不稳定块体滑移面倾角：" & Format(iMt, "####.00") & "°；", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                .InsertString("喷射混凝土强度等级" & ChrW(&HE5E5) & "：", False)
                ' Concrete grade codes 0, 1 and 2 print C20, C25 and C30. Any other code leaves
                ' the label with no grade after it.
                If sFa = 0 Then
                    .InsertString("C20；", False)
                ElseIf sFa = 1 Then
                    .InsertString("C25；", False)
                ElseIf sFa = 2 Then
                    .InsertString("C30；", False)
                End If
                .InsertLineString("", False)

                WriteSpace(12, False)
                .InsertString("滑移面的内摩擦角" & ChrW(&HE5E5) & ChrW(&HE5E5) & "：" & Format(c, "####.00") & "°；", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                .InsertString("不稳定块体露出的周边长度：" & Format(fai, "####.00") & "m；", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                .InsertString("" & Format(sMw, "####.00") & "kPa；", False)
                .InsertLineString("", False)

                WriteSpace(12, False)
                .InsertString("" & Format(sEe, "####.00") & "mm.", False)
                .InsertLineString("", False)

            Else
                .InsertString("3. 岩质边坡不存在需要锚杆加固的局部不稳定块体。", False)
                .InsertLineString("", False)
            End If

            .InsertLineString("", False)

        End With
    End Sub

    ''' <summary>
    ''' Writes the design for each rock bolt layer in six read groups: pressure (h2, cOffset, htk),
    ''' bolt tension (xj, yj, Nfv), axial force (nK, RKTK, fsjg, shcztk), bar area and count (wbx,
    ''' shcztk, gd2, sG, Nsfy, Nsfv, deata, fW, nGenShu), ground anchorage (RKTK, H1, c, f, hhh),
    ''' and bar bond (wbx, shcztk, sL, nGenShu, deata, shfy, cgghz). Names are reused with different
    ''' meanings between groups. Nsfv carries from the area group into both length lines.
    ''' </summary>
    Private Sub WriteMaoPenCalu(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)

        Dim H1 As Single, h2 As Single, htk As Single, Nfv As Single, f As Single, Nsfy As Single
        Dim nK As Single, Nsfv As Single, deata As Single, gd2 As Single, fW As Single
        Dim fsjg As Single, cOffset As Single, shcztk As Single, wbx As Single, c As Single, shfy As Single

        Dim xj As Single, nfirst As Short, strtu As String = ""
        Dim sG As Single, nGenShu As Short

        Dim yj As Single, RKTK As Single, hhh As Single, sL As Single, cgghz As Single
        Dim i As Short

        With frmTestMyControl.MyRechTxt1


            ' A skipped string, then the layer count nfirst. With zero or fewer layers, only the
            ' section heading sentence is printed.
            Input(nFileNum, strtu)


            .InsertLineString("", False)
            WriteSpace(0, False)
            SetHead_2(False)
            .InsertString("岩质边坡采用锚喷支护时，整体稳定性计算及锚杆计算应符合以下规定：", False)
            .InsertLineString("", False)
            SetDefault(False)
            Input(nFileNum, nfirst)

            For i = 1 To nfirst
                .InsertLineString("", False)
                WriteSpace(4, False)
                SetHead_2(False)
                .InsertLineString("第" & Format(i, "###0") & "层锚杆的计算：", True)
                SetDefault(False)
                WriteSpace(4, False)
                .InsertString("1.岩石压力水平分力标准值和锚杆所受水平拉力标准值可按下式计算：", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MP_ehk.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(4, False)

                .InsertString("其中 e", False)
                WriteDownNote("hk", False)
                .InsertString(" —— 岩石侧向压力水平分力标准值(kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　E", False)
                WriteDownNote("hk", False)
                .InsertString(" —— 岩石侧向压力合力水平分力标准值(kN/m)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　H", False)
                .InsertString(" —— 边坡高度(m).", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                Input(nFileNum, h2)
                Input(nFileNum, cOffset)
                Input(nFileNum, htk)
                WriteSpace(4, False)
                .InsertString("e", False)

                WriteDownNote("hk", False)
                ' Prints ehk = h2 / cOffset = htk. htk is then reused as the first factor of the
                ' Htk line, so it must be read before xj and yj.
                .InsertString(" ＝ " & Format(h2, "###0.00") & " / " & Format(cOffset, "###0.00"), False)
                .InsertString(" ＝ " & Format(htk, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString(".", False)

                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MP_Htk.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(4, False)

                .InsertString("其中 s", False)
                WriteDownNote("xj", False)
                .InsertString(" —— 锚杆的水平间距(m)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　s", False)
                WriteDownNote("yj", False)
                .InsertString(" —— 锚杆的垂直间距(m)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　H", False)
                WriteDownNote("tk", False)
                .InsertString(" —— 锚杆所受水平拉力标准值(kN).", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                Input(nFileNum, xj)
                Input(nFileNum, yj)
                Input(nFileNum, Nfv)
                WriteSpace(4, False)
                .InsertString("H", False)

                WriteDownNote("tk", False)
                ' Prints Htk = htk × xj × yj = Nfv. For example, htk 30, xj 2.00 and yj 2.50
                ' correspond to 150.00.
                .InsertString(" ＝ " & Format(htk, "###0.00") & " × " & Format(xj, "###0.00") & " × " & Format(yj, "###0.00"), False)
                .InsertString(" ＝ " & Format(Nfv, "###0.00") & "kN", False)


                .InsertString(".", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString("2.锚喷支护边坡时，锚杆的轴向拉力承载力标准值和设计值可按下式计算：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MG_Nak.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MG_Na.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(4, False)

                .InsertString("其中 N", False)
                WriteDownNote("ak", False)
                .InsertString(" —— 锚杆轴向拉力标准值(kN)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　N", False)
                WriteDownNote("a", False)
                .InsertString(" —— 锚杆轴向拉力设计值(kN)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　H", False)
                WriteDownNote("tk", False)
                .InsertString(" —— 锚杆所受水平拉力标准值(kN)；", False)
                .InsertLineString("", False)

                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                .InsertString(" —— 锚杆与水平面的倾角 (°)；", False)
                .InsertLineString("", False)

                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("Q", False)
                .InsertString(" —— 荷载分项系数。", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                Input(nFileNum, nK)
                Input(nFileNum, RKTK)
                Input(nFileNum, fsjg)
                Input(nFileNum, shcztk)

                WriteSpace(4, False)
                .InsertString("经过计算得到锚杆设计的轴向拉力标准值和设计值分别为：", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                .InsertString("N", False)
                WriteDownNote("ak", False)
                ' Nak = Nfv / cos nK = RKTK, then Na = fsjg × RKTK = shcztk. shcztk is read again
                ' in the area group that follows.
                .InsertString(" ＝ " & Format(Nfv, "###0.00") & " / cos" & Format(nK, "###0.00"), False)
                .InsertString(" ＝ " & Format(RKTK, "###0.00") & " kN；", False)
                .InsertLineString("", False)

                .InsertString("N", False)
                WriteDownNote("a", False)
                .InsertString(" ＝ " & Format(fsjg, "###0.00") & " × " & Format(RKTK, "###0.00"), False)
                .InsertString(" ＝ " & Format(shcztk, "###0.00") & " kN.", False)
                .InsertLineString("", False)
                .InsertLineString("", False)


                WriteSpace(4, False)
                .InsertString("3.锚杆的杆体计算：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MG_As.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(4, False)

                .InsertString("其中 A", False)
                WriteDownNote("s", False)
                .InsertString(" —— 锚杆钢筋或预应力钢绞线截面面积(m", False)
                WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)

                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 18, False)
                WriteDownNote("2", False)
                .InsertString(" —— 锚杆抗拉工作条件系数；", False)
                .InsertLineString("", False)


                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("0", False)
                .InsertString(" —— 边坡工程重要性系数；", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　f", False)
                WriteDownNote("y", False)
                .InsertString(" —— 锚筋或预应力钢绞线抗拉强度设计值(kPa).", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                Input(nFileNum, wbx)
                Input(nFileNum, shcztk)
                Input(nFileNum, gd2)
                Input(nFileNum, sG)
                Input(nFileNum, Nsfy)
                Input(nFileNum, Nsfv)
                Input(nFileNum, deata)
                Input(nFileNum, fW)
                Input(nFileNum, nGenShu)


                WriteSpace(4, False)


                .SelColor = RGB(255, 0, 0)
                .InsertString("所需钢筋面积 A", True)
                WriteDownNote("s", True)

                .SelColor = RGB(255, 0, 0)
                .InsertString(" ＝ " & Format(wbx, "###0.00") & "×" & Format(shcztk, "###0.00"), False)
                .InsertString(" / (" & Format(gd2, "###0.00") & "×" & Format(sG, "###0.00"), False)
                .InsertString(")", False)
                .InsertString(" ＝ " & Format(Nsfy, "###0.000") & " mm", True)
                WriteUpNote("2", True)
                .InsertLineString("；", True)

                WriteSpace(4, False)
                .SelColor = RGB(255, 0, 0)
                ' Count line: Nsfy / (Nsfv × deata × deata / 4) = fW. nGenShu, read from the file,
                ' is the whole-number count, and it is printed again in the bar bond line.
                .InsertString("所需钢筋根数 ＝ " & Format(Nsfy, "###0.000") & " / (" & Format(Nsfv, "###0.0000"), False)
                .InsertString("×" & Format(deata, "###0.00") & "×" & Format(deata, "###0.00") & "/4 )", False)
                .InsertString(" ＝ " & Format(fW, "###0.00") & ".", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .SelColor = RGB(255, 0, 0)
                .InsertString("取整，即需要钢筋" & Format(nGenShu, "###0") & "根。", False)
                .InsertLineString("", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString("4.锚杆锚固段长度计算：", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString("锚杆锚固体与地层的锚固长度应满足下式：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MG_la.BMP", 100, 100, True, False)
                SetDefault(False)

                WriteSpace(4, False)
                .InsertString("其中 l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 锚固段长度(m)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　D", False)
                .InsertString(" —— 锚固体直径(m)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　f", False)
                WriteDownNote("rb", False)
                .InsertString(" —— 地层与锚固体粘结强度特征值(kPa)；", False)
                .InsertLineString("", False)

                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 18, False)
                WriteDownNote("1", False)
                .InsertString(" —— 锚固体与地层粘结工作条件系数.", False)
                .InsertLineString("", False)

                Input(nFileNum, RKTK)
                Input(nFileNum, H1)
                Input(nFileNum, c)
                Input(nFileNum, f)
                Input(nFileNum, hhh)

                .InsertLineString("", False)
                WriteSpace(4, False)

                .InsertString("锚固段长度 l", False)
                WriteDownNote("a", False)
                .InsertString(" ＝ " & Format(RKTK, "###0.00") & " / (" & Format(H1, "###0.00") & "×" & Format(Nsfv, "###0.00"), False)
                .InsertString("×" & Format(c, "###0.00") & "×" & Format(f, "###0.00") & ")", False)
                .InsertString(" ＝ " & Format(hhh, "###0.00") & "m.", False)
                .InsertLineString("", False)

                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString("锚杆钢筋与锚固砂浆间的锚固长度应满足下式要求：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MG_la1.BMP", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(4, False)

                .InsertString("其中 l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 锚杆钢筋与砂浆间的锚固长度(m)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　d", False)
                .InsertString(" —— 锚杆钢筋直径(m)；", False)
                .InsertLineString("", False)

                WriteSpace(4, False)
                .InsertString(" 　　n", False)
                .InsertString(" —— 钢筋(钢绞线)根数(根)；", False)
                .InsertLineString("", False)

                WriteSpace(9, False)
                PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("0", False)
                .InsertString(" —— 边坡工程重要性系数.", False)

                .InsertLineString("", False)
                Input(nFileNum, wbx)
                Input(nFileNum, shcztk)
                Input(nFileNum, sL)
                Input(nFileNum, nGenShu)
                Input(nFileNum, deata)
                Input(nFileNum, shfy)
                Input(nFileNum, cgghz)

                .InsertLineString("", False)
                WriteSpace(4, False)

                .InsertString("锚固长度 l", False)
                WriteDownNote("a", False)
                ' Prints wbx × shcztk / (sL × nGenShu × Nsfv × deata/1000 × shfy) = cgghz. nGenShu
                ' and deata here are the values re-read in this group.
                .InsertString(" ＝ " & Format(wbx, "###0.00") & "×" & Format(shcztk, "###0.00") & " / (" & Format(sL, "###0.00"), False)
                .InsertString("×" & Format(nGenShu, "###0") & "×" & Format(Nsfv, "###0.00"), False)
                .InsertString("×" & Format(deata, "###0.00") & "/1000×" & Format(shfy, "###0.00") & ")", False)
                .InsertString(" ＝ " & Format(cgghz, "###0.00") & "m.", False)
                .InsertLineString("", False)
                .InsertLineString("", False)


                ' hhh keeps the larger of the ground and bar bond lengths, and a minimum of 4 m is
                ' applied to it. The rule and the way it is printed match the anchor report.
                If hhh < cgghz Then
                    hhh = cgghz
                End If

                WriteSpace(4, False)
                .SelColor = RGB(255, 0, 0)
                .InsertLineString("计算出的锚固段长度 Lm ＝ " & Format(hhh, "###0.00") & "m.", True)
                If hhh < 4 Then
                    hhh = 4

                    WriteSpace(4, False)
                    .SelColor = RGB(255, 0, 0)
                    .InsertString("按照国家规范构造要求，锚杆锚固段长度小于 4m 时，取" & Format(hhh, "###0.00") & "m.", False)
                    .InsertLineString("", False)

                End If

                SetDefault(False)
                .InsertLineString("", False)
            Next

        End With
    End Sub

    ''' <summary>
    ''' Checks the unstable block. It reads a tension group (shsjx, hy0g2, H1, c, fai, G0), a shear
    ''' group of ten values, and a shotcrete group of nine values, and it prints each result from
    ''' the file. Here the labels of WriteMaoPenParam do not apply: the variable names carry
    ''' different values in this method.
    ''' </summary>
    Private Sub WriteMaoPenLocal(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            WriteSpace(0, False)
            SetHead_2(False)
            .InsertString("岩质边坡存在不稳定块体，用锚杆加固局部不稳定块体时，锚杆抗力应满足下列要求：", False)
            .InsertLineString("", False)

            SetDefault(False)
            .InsertString("1.加固受拉破坏的不稳定危岩块体，锚杆抗拉承载力应满足下式的要求：", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MP_Asfy.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(4, False)
            .InsertString("其中 A", False)
            WriteDownNote("s", False)
            .InsertString(" —— 锚杆钢筋总截面面积(m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            WriteSpace(9, False)
            PowerBmp.InsertLaDing(strPath, 18, False)
            WriteDownNote("2", False)
            .InsertString(" —— 锚杆抗拉工作条件系数；", False)
            .InsertLineString("", False)

            WriteSpace(9, False)
            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("0", False)
            .InsertString(" —— 边坡工程重要性系数；", False)
            .InsertLineString("", False)

            WriteSpace(9, False)
            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("Q", False)
            .InsertString(" —— 荷载分项系数；", False)
            .InsertLineString("", False)

            WriteSpace(4, False)
            .InsertString(" 　　f", False)
            WriteDownNote("y", False)
            .InsertString(" —— 锚杆钢筋抗拉强度设计值(kPa).", False)
            .InsertLineString("", False)

            WriteSpace(4, False)
            .InsertString(" 　　G", False)
            WriteDownNote("0", False)
            .InsertString(" —— 不稳定块体的自重(kN).", False)
            .InsertLineString("", False)

            Dim c As Single, shsjx As Single, fsjg As Single, H1 As Single, jiaodu As Single, fsgtk As Single
            Dim wbx As Single, fsjgqw As Single, S1 As Single, S2 As Single, fai As Single, G0 As Single
            Dim shcztk As Single, bianju2 As Single, hhh As Single, hy0g2 As Single, Aw As Single
            Dim fW As Single, Nsfy As Single, Nsfv As Single


            Input(nFileNum, shsjx)
            Input(nFileNum, hy0g2)
            Input(nFileNum, H1)
            Input(nFileNum, c)
            Input(nFileNum, fai)
            Input(nFileNum, G0)

            WriteSpace(4, False)
            .SelColor = RGB(255, 0, 0)

            .InsertString("所需钢筋面积 A", False)
            WriteDownNote("s", False)
            .SelColor = RGB(255, 0, 0)
            ' Tension area line: shsjx × hy0g2 × H1 / (c × fai) = G0.
            .InsertString(" ＝ " & Format(shsjx, "###0.00") & "×" & Format(hy0g2, "###0.00") & "×" & Format(H1, "###0.00"), False)
            .InsertString(" / (" & Format(c, "###0.00") & "×" & Format(fai, "###0.00"), False)
            .InsertString(") ＝ " & Format(G0, "###0.000") & " mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            .InsertString("1.加固受剪破坏的不稳定危岩块体，锚杆抗剪承载力应满足下式的要求：", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MP_Asfv.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(4, False)
            .InsertString("其中 f", False)
            WriteDownNote("v", False)
            .InsertString(" —— 锚杆钢筋抗剪强度设计值(kPa)；", False)
            .InsertLineString("", False)

            WriteSpace(9, False)
            PowerBmp.InsertLaDing(strPath, 18, False)
            WriteDownNote("v", False)
            .InsertString(" —— 锚杆抗剪工作条件系数，取0.6；；", False)
            .InsertLineString("", False)

            WriteSpace(9, False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            WriteDownNote("s", False)
            .InsertString(" —— 滑移面的内摩擦角(°)；", False)
            .InsertLineString("", False)

            WriteSpace(4, False)
            .InsertString(" 　　c", False)
            WriteDownNote("s", False)
            .InsertString(" —— 滑移面的粘聚力(kPa)；", False)
            .InsertLineString("", False)

            WriteSpace(4, False)
            .InsertString(" 　　A", False)
            .InsertString(" —— 滑移面的面积(m", False)
            WriteUpNote(2, False)
            .InsertString(")；", False)
            .InsertLineString("", False)

            WriteSpace(4, False)
            .InsertString("G", False)
            WriteDownNote("1", False)
            .InsertString(",G", False)
            WriteDownNote("2", False)
            .InsertString(" —— 分别为不稳定块体自重在平行和垂直于滑面方向的分力(kN).", False)
            .InsertLineString("", False)


            Input(nFileNum, shsjx)
            Input(nFileNum, hy0g2)
            Input(nFileNum, bianju2)
            Input(nFileNum, S1)
            Input(nFileNum, S2)
            Input(nFileNum, fsgtk)
            Input(nFileNum, jiaodu)
            Input(nFileNum, wbx)
            Input(nFileNum, shcztk)
            Input(nFileNum, fsjg)

            WriteSpace(4, False)
            .SelColor = RGB(255, 0, 0)
            .InsertString("所需钢筋面积 A", False)
            WriteDownNote("s", False)
            .SelColor = RGB(255, 0, 0)
            ' Shear area line: (shsjx × hy0g2 × bianju2 − (S1 × tg S2 ＋ fsgtk × jiaodu)) / (wbx ×
            ' shcztk) = fsjg.
            .InsertString(" ＝ (" & Format(shsjx, "###0.00") & "×" & Format(hy0g2, "###0.00") & "×" & Format(bianju2, "###0.00"), False)
            .InsertString(" － (" & Format(S1, "###0.00") & "×tg" & Format(S2, "###0.00") & "＋" & Format(fsgtk, "###0.00"), False)
            .InsertString("×" & Format(jiaodu, "###0.00") & ")) / (" & Format(wbx, "###0.00") & "×" & Format(shcztk, "###0.00"), False)
            .InsertString(") ＝ " & Format(fsjg, "###0.000") & " mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' After this step G0 holds the larger of the tension and shear areas.
            If G0 < fsjg Then
                G0 = fsjg
            End If

            Dim nMianJi As Single
            Dim PingFang As Short, f As Single
            Dim nfirst As Short


            nMianJi = 3.14159
            PingFang = 100
            f = 2.56

            nfirst = 3

            WriteSpace(4, False)
            .SelColor = RGB(255, 0, 0)
            .InsertString("所需钢筋根数 ＝ " & Format(G0, "###0.000") & " / (" & Format(nMianJi, "###0.0000"), False)
            .InsertString("×" & Format(PingFang, "###0.00") & "×" & Format(PingFang, "###0.00") & "/4 )", False)
            .InsertString(" ＝ " & Format(f, "###0.00") & ".", False)
            .InsertLineString("", False)


            WriteSpace(4, False)
            .SelColor = RGB(255, 0, 0)
            .InsertString("取整，即需要钢筋" & Format(nfirst, "###0") & "根。", False)
            .InsertLineString("", False)
            .InsertLineString("", False)

            WriteSpace(4, False)
            .InsertString("喷层对局部不稳定块体的抗拉承载力应按下式验算：", False)
            .InsertLineString("", False)

            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BP_MP_fthur.BMP", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(4, False)
            .InsertString("其中 f", False)
            WriteDownNote("t", False)
            .InsertString(" —— 喷射混凝土抗拉强度设计值(kPa)；", False)
            .InsertLineString("", False)

            WriteSpace(9, False)
            PowerBmp.InsertLaDing(strPath, 18, False)
            WriteDownNote("c", False)
            .InsertString(" —— 喷层工作条件系数，取0.6；", False)
            .InsertLineString("", False)

            WriteSpace(4, False)
            .InsertString(" 　　u", False)
            WriteDownNote("r", False)
            .InsertString(" —— 不稳定块体出露面的周边长度(m)；", False)
            .InsertLineString("", False)

            WriteSpace(4, False)
            .InsertString(" 　　h", False)
            .InsertString(" —— 喷层厚度(m)，当h>100mm时以100mm计算.", False)
            .InsertLineString("", False)


            ' The first three values are read again for the demand line. The remaining six feed
            ' the shotcrete capacity line, and Nsfv is the block demand.
            Input(nFileNum, shsjx)
            Input(nFileNum, hy0g2)
            Input(nFileNum, H1)
            Input(nFileNum, Aw)

            Input(nFileNum, hhh)
            Input(nFileNum, fW)
            Input(nFileNum, Nsfy)
            Input(nFileNum, fsjgqw)
            Input(nFileNum, Nsfv)

            WriteSpace(4, False)

            .InsertString("0.6", False)
            PowerBmp.InsertLaDing(strPath, 18, False)
            WriteDownNote("c", False)
            .InsertString("f", False)
            WriteDownNote("t", False)
            .InsertString("hu", False)
            WriteDownNote("r", False)
            ' Prints 0.6 × Aw × hhh × fW × Nsfy = fsjgqw as the shotcrete tensile capacity.
            .InsertString(" ＝ 0.6×" & Format(Aw, "###0.00") & "×" & Format(hhh, "###0.00") & "×" & Format(fW, "###0.00"), False)
            .InsertString("×" & Format(Nsfy, "###0.00") & " ＝ " & Format(fsjgqw, "###0.00") & " kN；", False)

            .InsertLineString("", False)

            WriteSpace(4, False)
            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("0", False)

            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("Q", False)
            .InsertString("G", False)
            WriteDownNote("0", False)
            .InsertString(" ＝ " & Format(shsjx, "###0.00") & "×" & Format(hy0g2, "###0.00") & "×" & Format(H1, "###0.00"), False)
            .InsertString(" ＝ " & Format(Nsfv, "###0.000") & " kN；", False)
            .InsertLineString("", False)


            WriteSpace(4, False)
            ' The capacity fsjgqw is compared with the demand Nsfv using >=, so equal values count
            ' as meeting the requirement.
            If fsjgqw >= Nsfv Then
                .InsertLineString("喷层对局部不稳定块体的抗拉承载力满足要求！", True)
            Else
                .InsertLineString("喷层对局部不稳定块体的抗拉承载力不满足要求", True)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints the bolt-and-shotcrete construction rules as fixed text. It reads nothing from the
    ''' file and leaves the cursor unchanged before WriteMaoPenBook closes it.
    ''' </summary>
    Private Sub WriteMaoPenConformation(ByRef nFileNum As Integer, ByRef strWork As String, ByRef strPath As String)
        With frmTestMyControl.MyRechTxt1
            .InsertString("1. 岩面护层可采用喷射混凝土层、现浇混凝土板或格构梁等型式。", False)
            .InsertLineString("", False)

            .InsertString("2. 系统锚杆的设置应满足下列要求：", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("a. 锚杆倾角宜为10°～20°；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("b. 锚杆布置宜采用菱形排列，也可采用行列式排列；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("c. 锚杆间距宜为1.25～3 m ，且不应大于锚杆长度的一半；对Ⅰ、Ⅱ类岩体边坡最大间距不得大于3 m，", False)
            .InsertLineString("", False)
            WriteSpace(15, False)
            .InsertString("对Ⅲ类岩体边坡最大间距不得大于2 m；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("d. 应采用全粘结锚杆。", False)
            .InsertLineString("", False)

            .InsertString("3. 局部锚杆的布置应满足下列要求：", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("a. 对受拉破坏的不稳定块体，锚杆应按有利于其抗拉的方向布置；", False)
            .InsertLineString("", False)

            WriteSpace(12, False)
            .InsertString("b. 对受剪破坏的不稳定块体，锚杆宜逆向不稳定块体滑动方向布置。", False)
            .InsertLineString("", False)

            .InsertString("4. 喷射混凝土的设计强度等级不应低于C20；喷射混凝土1d龄期的抗压强度不应低于5MPa。", False)
            .InsertLineString("", False)

            .InsertString("5. 喷射混凝土与岩面的粘结力，对整体状和块状岩体不应低于0.7MPa,对碎裂状岩体不应低于0.4MPa。", False)
            .InsertLineString("", False)

            .InsertString("6. 喷射混凝土面板厚度不应小于50mm，含水岩层的喷射混凝土面板厚度和钢筋网喷射混凝土面板厚度不应小于", False)
            .InsertLineString("", False)
            WriteSpace(11, False)
            .InsertString("100mm。Ⅲ类岩体边坡钢筋网喷射混凝土面板厚度和钢筋混凝土面板厚度不应小于150mm。钢筋直径宜为6～12mm,", False)
            .InsertLineString("", False)
            WriteSpace(11, False)
            .InsertString("钢筋间距宜为150～300mm，宜采用双层配筋，钢筋保护层厚度不应小于25mm。", False)
            .InsertLineString("", False)

            .InsertString("7. 永久性边坡的现浇板厚度宜为200mm，混凝土强度等级不应低于C20。应采用双层配筋，钢筋直径宜为8～14mm，", False)
            .InsertLineString("", False)
            WriteSpace(11, False)
            .InsertString("钢筋间距宜为200～300mm。面板与锚杆应有可靠连接。", False)
            .InsertLineString("", False)

            .InsertString("8. 面板宜沿边坡纵向每20～25m的长度分段设置竖向伸缩缝。", False)
            .InsertLineString("", False)

        End With
    End Sub
End Class
