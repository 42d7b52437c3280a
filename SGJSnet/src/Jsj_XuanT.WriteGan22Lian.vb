' Reads a calculation result file one value at a time with VB's sequential Input and turns it into
' report text in the rich text control on frmTestMyControl, inserting formula bitmaps from the BMP
' folder under strPath. Subscripts are written with WriteDownNote and superscripts with
' WriteUpNote. Input always reads the next value in the file, so the order of Input calls in every
' writer, and the order in which WriteSengGan calls the other writers, must match the record
' layout exactly. Values that a branch does not print are still read so that later reads stay
' aligned. When a strength check fails, the writers set gblnOpt to False.
Imports stdole
Imports System.Math
Imports System.String

Partial Public Class Jsj_XuanT 'TJsjxt  悬挑梁的计算
    Inherits ClsBK
    ''' <summary>
    ''' Filled by WriteSengGan from the file together with ff2_strength; nothing shown here reads it
    ''' after that.
    ''' </summary>
    Private ff1_strength As Single
    ''' <summary>
    ''' Design compressive strength that WriteSengGan reads and WriteGanYa prints as [f], so
    ''' WriteSengGan must run before WriteGanYa within one report, or a stale or zero value is
    ''' printed.
    ''' </summary>
    Private ff2_strength As Single

    ''' <summary>
    ''' Writes the axial-force derivation for the horizontal beam with a rope, a strut, or both, and
    ''' then lists the per-member forces read from the file.
    ''' </summary>
    Private Sub WriteGan22Lian(ByVal nFileNum As Integer, ByVal strPath As String)
        ' dbly is the rope flag, dbls the strut flag, dbll the number of support points, and dbli
        ' the flag for the final warning; all four are read from the file.
        Dim dbli As Integer, dbls As Integer
        Dim dbll As Integer, dbly As Integer
        Dim sngR As Single
        Dim j As Integer

        With frmTestMyControl.MyRechTxt1

            ' The two flags are read before any branch. If neither matches one of the three cases
            ' (for example both are 0), no force lists are read, and the following Input of dbli
            ' takes the next value after the flags.
            Input(nFileNum, dbly)
            Input(nFileNum, dbls)

            ' Both members are present: the formula explains the split of each support force into
            ' rope and strut parts, and both force lists are printed.
            If dbly = 1 And dbls = 1 Then
                '钢绳和支杆共同采用
                .InsertString("水平钢梁的轴力R", False)
                WriteDownNote("AH", False)
                .InsertString("和拉钢绳的轴力R", False)
                WriteDownNote("Ui", False)
                .InsertString("、支杆的轴力R", False)
                WriteDownNote("Di", False)
                .InsertString("按照下面计算", False)
                .InsertLineString("", False)

                WriteSpace(4)
                ' Formula bitmap for the combined case. The indent of 4 spaces comes from
                ' WriteSpace above, and SetDefault afterwards restores the formatting for the text
                ' that follows.
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XU51.bmp", 100.0#, 100.0#, True, False)
                SetDefault(False)
                .InsertLineString("", False)
                .InsertString("其中R", False)
                WriteDownNote("Ui", False)
                .InsertString("cos", False)
                ' The glyph index passed to InsertLaDing stays 4 next to rope (U) terms and 1 next
                ' to strut (D) terms throughout this method, so each angle symbol in the printed
                ' formulas matches its member.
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
                ' Chr(32) adds one more space after the literal trailing space, which widens the
                ' gap before R.
                .InsertString("各支点的支撑力 " & Chr(32) & "R", False)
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

                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XU52.bmp", 100.0#, 100.0#, True, False)
                SetDefault(False)
                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XU53.bmp", 100.0#, 100.0#, True, False)
                SetDefault(False)
                .InsertString("按照以上公式计算得到由左至右各杆件力分别为", False)
                .InsertLineString("", False)
                ' The file holds dbll, then dbll rope forces, then dbll strut forces. For dbll =
                ' 3, six Single values follow the count. With dbll of 0 or less, neither loop
                ' runs.
                Input(nFileNum, dbll)
                For j = 1 To dbll
                    Input(nFileNum, sngR)
                    WriteSpace(4)
                    .InsertString("R", False)
                    ' Format(j, "###0") gives plain integers, so the labels read U1, U2, and so
                    ' on, numbered from left to right.
                    WriteDownNote("U" + Format(j, "###0"), False)
                    ' "###0.000" rounds to three decimals, for example 12.3456 prints as 12.346kN.
                    .InsertString("=" + Format(sngR, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                Next
                For j = 1 To dbll
                    Input(nFileNum, sngR)
                    WriteSpace(4)
                    .InsertString("R", False)
                    WriteDownNote("D" + Format(j, "###0"), False)
                    .InsertString("=" + Format(sngR, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                Next
            ElseIf dbly = 1 And dbls = 0 Then
                .InsertString("水平钢梁的轴力R", False)
                WriteDownNote("AH", False)
                .InsertString("和拉钢绳的轴力R", False)
                WriteDownNote("Ui", False)
                .InsertString("按照下面计算", False)
                .InsertLineString("", False)

                WriteSpace(4)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XU54.bmp", 100.0#, 100.0#, True, False)
                SetDefault(False)
                .InsertLineString("", False)
                .InsertString("其中R", False)
                WriteDownNote("Ui", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertString("为钢绳的拉力对水平杆产生的轴压力。", False)
                .InsertLineString("", False)
                .InsertString("各支点的支撑力 " & Chr(32) & "R", False)
                WriteDownNote("Ci", False)
                .InsertString("=R", False)
                WriteDownNote("Ui", False)
                .InsertString("sin", False)
                PowerBmp.InsertLaDing(strPath, 4, False)
                WriteDownNote("i", False)
                .InsertLineString("", False)
                .InsertString("按照以上公式计算得到由左至右各钢绳拉力分别为", False)
                .InsertLineString("", False)
                Input(nFileNum, dbll)
                For j = 1 To dbll
                    Input(nFileNum, sngR)
                    WriteSpace(4)
                    .InsertString("R", False)
                    WriteDownNote("U" + Format(j, "###0"), False)
                    .InsertString("=" + Format(sngR, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                Next
                ' The strut forces are still in the file in this case, so they are read and
                ' discarded to keep the position correct for dbli.
                For j = 1 To dbll
                    Input(nFileNum, sngR)
                Next
            ElseIf dbly = 0 And dbls = 1 Then
                .InsertString("水平钢梁的轴力R", False)
                WriteDownNote("AH", False)
                .InsertString("和支杆的轴力R", False)
                WriteDownNote("Di", False)
                .InsertString("按照下面计算", False)
                .InsertLineString("", False)

                ' This bitmap is indented with 16 spaces instead of 4, unlike the other two cases.
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_XU55.bmp", 100.0#, 100.0#, True, False)
                SetDefault(False)
                .InsertLineString("", False)
                .InsertString("其中R", False)
                WriteDownNote("Di", False)
                .InsertString("cos", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertString("为支杆的顶力对水平杆产生的轴拉力。", False)
                .InsertLineString("", False)
                .InsertString("各支点的支撑力 " & Chr(32) & "R", False)
                WriteDownNote("Ci", False)
                .InsertString("=R", False)
                WriteDownNote("Di", False)
                .InsertString("sin", False)
                PowerBmp.InsertLaDing(strPath, 1, False)
                WriteDownNote("i", False)
                .InsertLineString("", False)
                .InsertString("按照以上公式计算得到由左至右各支杆力分别为", False)
                .InsertLineString("", False)
                Input(nFileNum, dbll)
                For j = 1 To dbll
                    Input(nFileNum, sngR)
                Next
                For j = 1 To dbll
                    Input(nFileNum, sngR)
                    WriteSpace(4)
                    .InsertString("R", False)
                    WriteDownNote("D" + Format(j, "###0"), False)
                    .InsertString("=" + Format(sngR, "###0.000") + "kN", False)
                    .InsertLineString("", False)
                Next
            End If

            ' Read in every case after the force lists. The warning that the rope is in
            ' compression appears only when a rope exists and this flag is 1.
            Input(nFileNum, dbli)
            ' Green is set before the check, and SetDefault resets it whether or not the warning
            ' is written.
            SetGreen_Color(False)
            If dbly = 1 And dbli = 1 Then
                WriteW("钢丝绳出现受压力，支点的距离设计不合理!", False, True, False)
            End If
            SetDefault(False)
        End With

    End Sub

    ''' <summary>
    ''' Reads the governing maximum forces and member type, then prints the strength checks by
    ''' calling the member writers in the order their records appear in the file.
    ''' </summary>
    Private Sub WriteSengGan(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim dbln As Integer, dbli As Integer, dbll As Integer
        Dim sngR1 As Single, sngR2 As Single

        With frmTestMyControl.MyRechTxt1

            ' Seven values are always read first, in this fixed order: dbln (member type), dbll
            ' (rope or rod present), dbli (strut present), sngR1 (max tie force), sngR2 (max strut
            ' force), then the two strength fields.
            Input(nFileNum, dbln)
            Input(nFileNum, dbll)
            Input(nFileNum, dbli)

            ''钢绳强度计算
            Input(nFileNum, sngR1)
            Input(nFileNum, sngR2)
            ' These reads fill the class fields rather than locals, because WriteGanYa reads
            ' ff2_strength later.
            Input(nFileNum, ff1_strength)
            Input(nFileNum, ff2_strength)

            ' Tie and strut both exist, so both forces are printed on one line before the separate
            ' checks.
            If dbll = 1 And dbli = 1 Then
                .InsertString("拉绳或拉杆的轴力R", False)
                WriteDownNote("U", False)
                .InsertString("与支杆的轴力R", False)
                WriteDownNote("D", False)
                .InsertString("我们均取最大值进行计算，分别为R", False)
                WriteDownNote("U", False)
                .InsertString("=" + Format(sngR1, "###0.000") _
                + "kN，R", False)
                WriteDownNote("D", False)
                .InsertString("=" + Format(sngR2, "###0.000") + "kN", False)
                .InsertLineString("", False)
                ' dbln = 501 selects the wire rope route (rope capacity followed by
                ' WriteDiaoHuan); any other value selects the steel rod route (rod tension
                ' followed by a WriteHanFeng weld section).
                If dbln = 501 Then
                    ' Bold is set for the heading, and SetDefault follows before the body text is
                    ' written.
                    .SelBold = True
                    .InsertString("拉绳的强度计算：", False)
                    .InsertLineString("", False)
                    SetDefault(False)
                    WriteSengLa(nFileNum, strPath)
                    WriteDiaoHuan(nFileNum, strPath)
                Else
                    .SelBold = True
                    .InsertString("拉杆的强度计算：", False)
                    .InsertLineString("", False)
                    SetDefault(False)
                    WriteGanLa(nFileNum, strPath)
                    WriteHanFeng(nFileNum, strPath)
                End If
                ' The strut check and its WriteHanFeng section come after the tie output, so
                ' WriteHanFeng runs twice in the rod case, and each call reads its own record in
                ' turn.
                WriteGanYa(nFileNum, strPath)
                WriteHanFeng(nFileNum, strPath)

            ElseIf dbll = 1 And dbli = 0 Then
                .InsertString("拉绳或拉杆的轴力R", False)
                WriteDownNote("U", False)
                .InsertString("我们均取最大值进行计算，为R", False)
                WriteDownNote("U", False)
                .InsertString("=" + Format(sngR1, "###0.000") _
                + "kN   ", False)
                .InsertLineString("", False)
                If dbln = 501 Then
                    .SelBold = True
                    .InsertString("拉绳的强度计算：", False)
                    .InsertLineString("", False)
                    SetDefault(False)
                    WriteSengLa(nFileNum, strPath)
                    WriteDiaoHuan(nFileNum, strPath)
                Else
                    .SelBold = True
                    .InsertString("拉杆的强度计算：", False)
                    .InsertLineString("", False)
                    SetDefault(False)
                    WriteGanLa(nFileNum, strPath)
                    WriteHanFeng(nFileNum, strPath)
                End If

            ElseIf dbll = 0 And dbli = 1 Then
                .SelBold = True
                .InsertString("斜压支杆的强度计算：", False)
                .InsertLineString("", False)
                SetDefault(False)
                .InsertString("斜压支杆的轴力R", False)
                WriteDownNote("D", False)
                .InsertString("我们均取最大值进行计算，为R", False)
                WriteDownNote("D", False)
                .InsertString("=" + Format(sngR2, "###0.000") + "kN   ", False)
                .InsertLineString("", False)
                WriteGanYa(nFileNum, strPath)
                WriteHanFeng(nFileNum, strPath)

            End If

        End With
    End Sub

    ''' <summary>
    ''' Explains the allowable wire-rope tension formula, then prints the required breaking force
    ''' and the chosen rope line, all read from the file.
    ''' </summary>
    Private Sub WriteSengLa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sngR1 As Single, sngR2 As Single, sngR3 As Single, sngR4 As Single, strTemp As String
        strTemp = ""
        With frmTestMyControl.MyRechTxt1
            .InsertString("如果上面采用钢丝绳，钢丝绳的容许拉力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(16)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_SENG.bmp", 100.0#, 100.0#, True, False)
            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("其中[F", False)
            WriteDownNote("g", False)
            .InsertString("] —— 钢丝绳的容许拉力(kN)；", False)
            .InsertLineString("", False)
            .InsertString("     F", False)
            WriteDownNote("g", False)
            .InsertString(" —— 钢丝绳的钢丝破断拉力总和(kN)；", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            ' The same glyph index 1 is used here for the uneven load coefficient symbol shown in
            ' the formula bitmap.
            .InsertString(" —— 钢丝绳之间的荷载不均匀系数，对6×19、6×37、6×61钢丝绳分别取0.85、0.82和0.8；", False)
            .InsertLineString("", False)
            .InsertString("     K", False)
            .InsertString(" —— 钢丝绳使用安全系数。", False)
            .InsertLineString("", False)

            ' Read order is sngR1, sngR2, sngR3, sngR4, but the printed expression is sngR3 ×
            ' sngR1 / sngR4 = sngR2. The result is the file's value and is not computed here; for
            ' example 6, 10 and 0.85 print as 6.000×10.000/0.850= followed by whatever sngR2
            ' holds.
            Input(nFileNum, sngR1)
            Input(nFileNum, sngR2)
            Input(nFileNum, sngR3)
            Input(nFileNum, sngR4)
            .InsertString("选择拉钢丝绳的破断拉力要大于", False)
            .InsertString(Format(sngR3, "###0.000") + "×", False)
            .InsertString(Format(sngR1, "###0.000") + "/", False)
            .InsertString(Format(sngR4, "###0.000") + "=", False)
            .InsertString(Format(sngR2, "###0.000") + "kN。", False)
            '实际选择破断力位ask着重显示 红色
            .InsertLineString("", False)
            ' A whole text item is read into strTemp and highlighted in red as the selected rope.
            ' strTemp is initialised beforehand so it is assigned before Input.
            Input(nFileNum, strTemp)
            SetRed_Color(False)
            .InsertString(strTemp, False)
            .InsertLineString("", False)
            SetDefault(False)

        End With
    End Sub
    ''' <summary>
    ''' Prints the stability check of the diagonal compression member: one descriptive string, then
    ''' six Singles in the order N, φ, i, l, A, σ, then a pass flag.
    ''' </summary>
    Private Sub WriteGanYa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sngR As Single, dbli As Integer, strTemp As String
        strTemp = ""
        With frmTestMyControl.MyRechTxt1 '斜压杆 以 插销的钢管
            Input(nFileNum, strTemp)
            ' strTemp is inserted directly into the sentence, so the file text must read naturally
            ' after the word it follows.
            .InsertString("下面压杆以" + strTemp, False)
            .InsertString("计算，斜压杆的容许压力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(4)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_YA.BMP", 100.0#, 100.0#, True, False)
            SetDefault(False)
            '输出条件
            Input(nFileNum, sngR)
            .InsertString("其中  N —— 受压斜杆的轴心压力设计值，N = ", False)
            ' Every value in this method uses "###0.00" (two decimals) with its own unit. Only [f]
            ' further down uses one decimal.
            .InsertString(Format(sngR, "###0.00") + "kN；", False)
            .InsertLineString("", False)
            Input(nFileNum, sngR)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压斜杆的稳定系数,由长细比l/i", False)
            .InsertString("查表得到", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("= " + Format(sngR, "###0.00") + "；", False)
            .InsertLineString("", False)

            Input(nFileNum, sngR)
            .InsertString("      i —— 计算受压斜杆的截面回转半径，i = ", False)
            .InsertString(Format(sngR, "###0.00") + "cm；", False)
            .InsertLineString("", False)


            Input(nFileNum, sngR)
            .InsertString("      l", False)
            .InsertString(" —— 受最大压力斜杆计算长度，l = ", False)
            .InsertString(Format(sngR, "###0.00") + "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, sngR)
            .InsertString("      A", False)
            .InsertString(" —— 受压斜杆净截面面积，A =", False)
            .InsertString(Format(sngR, "###0.00") + "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            '输出计算结果
            Input(nFileNum, sngR)
            .InsertString("      ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 受压斜杆受压强度计算值，经计算得到结果是 ", False)
            .InsertString(Format(sngR, "###0.00") & " N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            SetDefault(False)
            ' [f] comes from the ff2_strength field and not from this record, so it shows whatever
            ' WriteSengGan last loaded.
            .InsertString("     [f] —— 受压斜杆抗压强度设计值，f = " + Format(ff2_strength, "###0.0") + "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            ' A flag of 1 prints the pass line. Any other value prints the failure and sets
            ' gblnOpt to False, so a single failure anywhere marks the whole result as not met.
            Input(nFileNum, dbli)
            If dbli = 1 Then
                WriteW("受压斜杆的稳定性计算σ< [f],满足要求! ", True, True, False)
            Else
                WriteW("受压斜杆的稳定性计算σ > [f],不满足要求! ", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Prints the tension check for the diagonal rod: a descriptive string, then N, A, σ and a pass
    ''' flag, four values after the string.
    ''' </summary>
    Private Sub WriteGanLa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim sngR As Single, dbli As Integer, strTemp As String
        strTemp = ""
        With frmTestMyControl.MyRechTxt1 '斜压杆 以 插销的钢管
            Input(nFileNum, strTemp)
            .InsertString("上面拉杆以" + strTemp, False)
            .InsertString("计算，斜拉杆的容许压力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(4)
            ' Unlike the compression check, this formula is written as inline text after the glyph
            ' rather than as a bitmap.
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=N/A < [f]", False)
            .InsertLineString("", False)

            SetDefault(False)
            '输出条件
            Input(nFileNum, sngR)
            .InsertString("其中  N —— 斜拉杆的轴心压力设计值，N = ", False)
            .InsertString(Format(sngR, "###0.00") + "kN；", False)
            .InsertLineString("", False)

            Input(nFileNum, sngR)
            .InsertString("      A", False)
            .InsertString(" —— 斜拉杆净截面面积，A =", False)
            .InsertString(Format(sngR, "###0.00") + "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            '输出计算结果
            Input(nFileNum, sngR)
            .InsertString("      ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 斜拉杆受拉强度计算值，经计算得到结果是 ", False)
            .InsertString(Format(sngR, "###0.00") & " N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            SetDefault(False)
            ' The design strength here is fixed text (215), not a field read from the file, so a
            ' change in material does not reach this line.
            .InsertString("     [f] —— 斜拉杆抗拉强度设计值，f = 215N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, dbli)
            If dbli = 1 Then
                WriteW("受拉斜杆的稳定性计算 σ < [f],满足要求!", True, True, False)
            Else
                WriteW("受拉斜杆的稳定性计算 σ > [f],不满足要求!", False, True, True)
                gblnOpt = False
            End If

            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub
    '对接焊缝的计算
    Private Sub WriteSlabMaoA(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim Sngarea As Single
        Dim sngN As Single
        Dim sngF As Single
        Dim sngA As Single
        Dim sngmaxt1 As Single, sngmaxt2 As Single '拉压
        Dim sngMaxts As Single
        Dim dbli As Integer, dbls As Integer
        Dim dblff As Single
        With frmTestMyControl.MyRechTxt1
            ' dbls is consumed here before any branch, so WriteSlabMaoB starts reading at the
            ' value after it.
            Input(nFileNum, dbls)
            '强度计算
            If dbls = 1 Or dbls = 2 Then
                WriteZWL_U_D("水平钢梁与楼板采用对接焊缝，弯矩和剪力共同作用的对接焊缝计算如下：", True, False)
                WriteZWL_U_D("对接焊缝在正应力与剪应力作用计算公式为", True, False)
                WriteSpace(16)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Han_01.BMP", 100.0#, 100.0#, True, False)
                SetDefault(False)
                '全部可以不满足，必须工具强度选择走向，反算
                Input(nFileNum, Sngarea)
                WriteZWL_U_D("经过计算得到满足上式的最小对接焊缝面积 A =" _
                    + Format(Sngarea, "###0") + "mm#2#；", True, False)

                ' Read order is N, F, A, σ, shear stress, total stress, strength. sngMaxts comes
                ' before sngmaxt2 in the file even though it is declared after it.
                Input(nFileNum, sngN)
                Input(nFileNum, sngF)
                Input(nFileNum, sngA)
                Input(nFileNum, sngmaxt1)
                Input(nFileNum, sngMaxts)
                Input(nFileNum, sngmaxt2)
                Input(nFileNum, dblff)
                ' N and F are stored in newtons and are divided by 1000 only for the kN display.
                WriteZWL_U_D("其中 N —— 对接焊缝轴向力，N=" + Format(sngN / 1000, "###0.000") + "kN；", True, False)
                WriteZWL_U_D("     F —— 对接焊缝切向力，F=" + Format(sngF / 1000, "###0.000") + "kN；", True, False)
                WriteZWL_U_D("     A —— 水平钢梁满焊的截面积，A=" + Format(sngA, "###0") + "mm#2#；", True, False)
                WriteZWL_U_D("     f&t& —— 对接焊缝的抗拉或抗压强度，取" + Format(dblff, "###0.0") + "N/mm#2#；", True, False)

                ' The ratio shows the raw values, but the result after "=" is read from the file.
                ' For example N = 50000 and A = 2000 print as 50000.00/2000.00 followed by the
                ' file's sngmaxt1.
                WriteZWL_U_D("经过计算得到焊缝正应力强度 σ = " + Format(sngN, "###0.00") + "/" + Format(sngA, "###0.00") + " = " + Format(sngmaxt1, "###0.00") + "N/mm#2#；", True, False)
                WriteZWL_U_D("            焊缝剪应力强度f = " + Format(sngF, "###0.00") + "/" + Format(sngA, "###0.00") + " = " + Format(sngMaxts, "###0.00") + "N/mm#2#；", True, False)
                WriteZWL_U_D("            焊缝总强度为" + Format(sngmaxt2, "###0.00") + "N/mm#2#；", True, False)

                ' Same pass convention as the member checks: 1 passes, and anything else fails and
                ' sets gblnOpt to False.
                Input(nFileNum, dbli)
                If dbli = 1 Then
                    WriteW("对接焊缝的强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                .InsertLineString("", False)
                SetDefault(False)

            Else
                ' The delegated writer is called from inside the With block, so its output is
                ' appended to the same rich text control.
                WriteSlabMaoB(nFileNum, strPath)
            End If
        End With
    End Sub
End Class
