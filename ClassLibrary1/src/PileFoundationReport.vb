''' <summary>
''' Turns one sequential text file of precomputed pile-foundation results into a formatted
''' calculation report. WriteJiSuanShu writes the title and then calls Write_Book, which opens the
''' file and hands its file number to each Write_* section method in a fixed order. Each section
''' reads its own values with Input and prints them as tables or formula text, so the call order and
''' the read order inside each method must match the file layout exactly. None of the results are
''' computed here: every total and check flag is read from the file and printed next to the terms it
''' came from. The shared PowerBmp object inserts the pictures and symbol glyphs.
''' </summary>
Public Class PileFoundationReport
    Inherits ReportWriterBase

    '---------------------------------------------
    '插入图形的模块
    Private PowerBmp As New InsertBmp
    '---------------------------------------------

    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        '计算书所有要写的模块都放在这里
        JSS_Title()
        ' Write_Book uses PowerBmp for pictures and symbols, so it must finish before the field is
        ' cleared on the next line.
        Write_Book(strPath, strWork)
        ' After this the field is Nothing, so any further call that inserts an image through this
        ' instance has no inserter to use.
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' Writes the level-one report title and must run before Write_Book so the title heads the
    ''' document.
    ''' </summary>
    Private Sub JSS_Title()
        WriteT1("塔吊桩基础稳定性计算书")
    End Sub
    ''' <summary>
    ''' Opens the results file from the work folder and writes the report's four numbered chapters.
    ''' strWork is the folder prefix for the data file and the pressure picture. strPath is passed
    ''' on for symbol glyphs and the fixed BMP pictures.
    ''' </summary>
    Public Sub Write_Book(ByRef strPath As String, ByRef strWork As String)
        Dim mystr As String
        Dim mytxtJiSuanFanFa As Short
        Dim I As Integer
        Dim StrPiaoTi As String

        ' strWork is joined directly to the file name, so it must already end with a path
        ' separator.
        StrPiaoTi = strWork & "DangXXXX.TXT"

        ' FreeFile gives an unused file number. The Finally block closes that number even when a
        ' read or write fails partway through.
        I = FreeFile()
        FileOpen(I, StrPiaoTi, OpenMode.Input)
        Try

        Input(I, mytxtJiSuanFanFa)
        ' 以下说明计算依据
        WriteSpace(4)
        ' The first value in the file picks which design-basis sentence is printed. Only codes 0,
        ' 1, 2, 3 and 8 print a sentence, and any other code leaves just the two blank lines that
        ' follow.
        If mytxtJiSuanFanFa = 0 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf mytxtJiSuanFanFa = 1 Then
            WriteZW("本计算依据《上海基坑工程设计规程》(DBJ08-61-97)。", False)
        ElseIf mytxtJiSuanFanFa = 2 Then
            WriteZW("本计算依据《浙江省标准建筑基坑工程技术规程》(J10036-2000)。", False)
        ElseIf mytxtJiSuanFanFa = 3 Then
            WriteZW("本计算依据《深圳地区建筑基坑技术规程》(SJG05-96)。", False)
        ElseIf mytxtJiSuanFanFa = 8 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)
        End If
        WriteZWL("", True)
        WriteZWL("", True)

        ' Each chapter heading uses the same pattern: switch to heading style, write the text, end
        ' the line, then restore the default style so body text is not printed as a heading.
        SetHead_2()
        WriteZW("一、基本计算参数", False)
        WriteZWL("", True)
        SetDefault()

        '输出原始数据信息
        Write_All_Data(I, strPath)

        SetHead_2()
        WriteZW("二、桩侧面土压力计算", False)
        WriteZWL("", True)
        SetDefault()

        'Ea,Ep图形输出
        mystr = strWork & "TUPRESS" & Format(1, "###0") & ".WMF"

        WriteZWL("", True)
        WriteSpace(32)
        ' The picture name is the work folder plus "TUPRESS1.WMF", because Format(1, "###0") gives
        ' "1". The picture is inserted after 32 spaces of indent, and the caption below uses the
        ' same indent.
        PowerBmp.Pow_InsertBmpFile(mystr, 100, 100, True, False)

        SetDefault()
        WriteSpace(32)
        WriteZW("主动、被动水土压力图", False)
        WriteZWL("", True)

        WriteZWL("", True)

        ' These calls read consecutive blocks of the same open file. Reordering them, or skipping
        ' one, would make every later Input read the wrong values.
        Write_Ea_Press(I, strPath)
        Write_Ep_Press(I, strPath)
        SetHead_2()
        WriteZW("三、桩侧面土压力产生的弯矩计算", False)
        WriteZWL("", True)
        SetDefault()
        Write_WanJu_Zhu(I, strPath)
        Write_WanJu_Bei(I, strPath)
        Write_WanJu_Mao(I, strPath)
        SetHead_2()
        WriteZW("四、基础稳定性计算", False)
        WriteZWL("", True)
        SetDefault()
        ' The stability block is the last data in the file. Closing happens in Finally whether or
        ' not this read succeeds.
        Write_Stablity_Cal(I, strPath)

        Finally
        ' Releases the file number taken from FreeFile so that later reports can reuse it.
        FileClose(I)
        End Try
    End Sub
    ''' <summary>
    ''' Reads and prints the soil-layer table, the excavation depth, the surcharge table and,
    ''' optionally, the conversion of soil above the pile top into a line load. The values are read
    ''' in this fixed sequence from the shared file position.
    ''' </summary>
    Private Sub Write_All_Data(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim mystr As String
        Dim mytuceng As String
        Dim mytu As Object
        Dim C, fDaoChu, L, h As Object
        Dim fBeiShu As Single
        Dim fStep As Object
        Dim fKuanDu As Single
        Dim nStr As Short
        Dim J As Object
        Dim mystrlen, LL As Short
        Dim iZaiHe As Object
        Dim nRowLie As Short
        Dim nSjInteger As Object

        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("1.地质勘探数据如下：", False)
        WriteZWL("", True)

        ' The first string of this block is read only to move the file past it. The next value
        ' gives the number of soil-layer rows.
        Input(nFileNum, mystr)
        '这一段是找各参数的总长度，以便能确定各参数的位置
        Input(nFileNum, nStr)
        WriteSpace(4)

        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)

        ' Prints the seven column headers. Each one is padded with spaces up to its column width
        ' LL. For example, "序号" has length 2 and width 6, so 4 spaces follow it.
        For J = 0 To 6

            If J = 0 Then
                mystr = "序号"
                LL = 6
            ElseIf J = 1 Then
                mystr = "h(m)"
                LL = 10
            ElseIf J = 2 Then
                PowerBmp.InsertLaDing(strPath, 3, False)
                mystr = "(kN/m3)"
                LL = 12
            ElseIf J = 3 Then
                mystr = "C(kPa)"
                LL = 12
            ElseIf J = 4 Then
                PowerBmp.InsertLaDing(strPath, 5, False)
                mystr = "(℃)"
                LL = 12
            ElseIf J = 5 Then
                mystr = "计算方法"
                LL = 12
            Else
                mystr = "土类型"
                LL = 16
            End If

            mystrlen = mystr.Length

            ' Columns 2 and 4 start with a glyph inserted by InsertLaDing, and that glyph is
            ' counted as two characters of width. For example, "(kN/m3)" has length 7, counted as
            ' 9, so 12 − 9 = 3 spaces are added.
            If J = 2 Or J = 4 Then mystrlen = mystrlen + 2
            WriteZW(mystr, False)
            If LL - mystrlen > 0 Then WriteSpace(LL - mystrlen)

        Next J
        WriteZWL("", True)
        SetDefault()

        ' Each soil-layer row reads six values in this order: layer name, thickness, unit weight,
        ' cohesion, friction angle and calculation-method flag. The row number printed is the loop
        ' counter, not a value from the file.
        For J = 1 To nStr
            Input(nFileNum, mytuceng)
            Input(nFileNum, h)
            Input(nFileNum, L)
            Input(nFileNum, C)
            Input(nFileNum, fBeiShu)
            Input(nFileNum, iZaiHe)
            WriteSpace(4)

            ' In this row loop the variable roles are swapped compared with the header loop. Here
            ' mystrlen holds the column width and LL holds the text length, so each cell is padded
            ' by width minus length.
            For nRowLie = 0 To 6
                If nRowLie = 0 Then
                    mystr = Format(J, "###0")
                    mystrlen = 6
                ElseIf nRowLie = 1 Then
                    mystr = Format(h, "###0.00")
                    mystrlen = 10
                ElseIf nRowLie = 2 Then
                    mystr = Format(L, "###0.00")
                    mystrlen = 12
                ElseIf nRowLie = 3 Then
                    mystr = Format(C, "###0.00")
                    mystrlen = 12
                ElseIf nRowLie = 4 Then
                    mystr = Format(fBeiShu, "###0.00")
                    mystrlen = 12
                ElseIf nRowLie = 5 Then
                    ' Only a flag of exactly 1 prints the separate water-and-soil method. Any
                    ' other value prints the combined method.
                    If iZaiHe = 1 Then
                        mystr = "水土分算"
                    Else
                        mystr = "水土合算"
                    End If
                    mystrlen = 12
                Else
                    mystr = mytuceng
                    mystrlen = 16
                End If
                LL = mystr.Length
                WriteZW(mystr, False)
                If mystrlen - LL > 0 Then WriteSpace(mystrlen - LL)

            Next nRowLie
            WriteZWL("", True)
        Next J
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)

        WriteZW("表中：h为土层厚度(m),", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW("为土重度(kN/m3),C为内聚力(kPa),", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW("为内摩擦角(℃)", False)
        WriteZWL("", True)

        WriteZWL("", True)
        ' 输入基坑开挖深度
        Input(nFileNum, mytu)
        WriteSpace(4)
        ' The excavation depth read just before this is printed with two decimals. For example, a
        ' value of 5 prints as "5.00m".
        WriteZW("2.基坑挖土深度" & Format(mytu, "###0.00") & "m。", False)
        WriteZWL("", True)
        WriteZWL("", True)
        '输入地面超载
        WriteSpace(4)
        WriteZW("3.地面超载：", False)
        WriteZWL("", True)  'Col =5  LL 16
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        For J = 0 To 4

            If J = 0 Then
                mystr = "序号"
                LL = 6
            ElseIf J = 1 Then
                mystr = "布置方式"
                LL = 16
            ElseIf J = 2 Then
                mystr = "荷载值kPa"
                LL = 16
            ElseIf J = 3 Then
                mystr = "距基坑边线m"
                LL = 16
            ElseIf J = 4 Then
                mystr = "作用宽度m"
                LL = 16
            End If

            mystrlen = mystr.Length
            WriteZW(mystr, False)
            If LL - mystrlen > 0 Then WriteSpace(LL - mystrlen)

        Next J
        WriteZWL("", True)
        ' The count of surcharge rows comes next in the file. A count of zero prints the table
        ' header and closing rule with no rows.
        Input(nFileNum, nStr)
        For J = 1 To nStr
            Input(nFileNum, nSjInteger)
            Input(nFileNum, fStep)
            Input(nFileNum, fDaoChu)
            Input(nFileNum, fKuanDu)
            WriteSpace(4)
            '开始写*列的循环

            For nRowLie = 0 To 4
                If nRowLie = 0 Then
                    mystr = Format(J, "###0")
                    mystrlen = 6
                ElseIf nRowLie = 1 Then
                    ' A type value of 0 is labelled as a uniform load and any other value as a
                    ' local load. The distance and width columns, however, show numbers only when
                    ' the type is exactly 1 and "--" otherwise.
                    If nSjInteger = 0 Then
                        mystr = "均布荷载"
                    Else
                        mystr = "局部荷载"
                    End If
                    mystrlen = 16
                ElseIf nRowLie = 2 Then
                    mystr = Format(fStep, "###0.00")
                    mystrlen = 16
                ElseIf nRowLie = 3 Then
                    ' All four values of the row have already been read whatever the type, so
                    ' printing "--" here does not change the file position.
                    If nSjInteger = 1 Then
                        mystr = Format(fDaoChu, "###0.00")
                    Else
                        mystr = "--"
                    End If
                    mystrlen = 16
                ElseIf nRowLie = 4 Then

                    If nSjInteger = 1 Then
                        mystr = Format(fKuanDu, "###0.00")
                    Else
                        mystr = "--"
                    End If
                    mystrlen = 16

                End If

                LL = mystr.Length
                WriteZW(mystr, False)
                If mystrlen - LL > 0 Then WriteSpace(mystrlen - LL)

            Next nRowLie

            WriteZWL("", True)
        Next J
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        ' A flag of 1 means a conversion block follows. Any other value means the file contains
        ' nothing for it, so nothing more is read.
        Input(nFileNum, nSjInteger)
        If nSjInteger = 1 Then

            WriteSpace(4)
            WriteZW("将桩顶标高以上的土压力转换为均布荷载：", False)
            WriteZWL("", True)

            Input(nFileNum, nStr)
            WriteSpace(4)
            WriteZW("Q=", False)
            ' Prints each pair as value×value, joined by "+". With pairs (18, 2) and (19, 1.5) the
            ' line reads "Q=18.00×2.00+19.00×1.50", and the printed total is then read from the
            ' file, not summed here.
            For J = 1 To nStr
                Input(nFileNum, C)
                Input(nFileNum, fDaoChu)
                If J <> 1 Then WriteZW("+", False)
                WriteZW(Format(C, "###0.00"), False)
                WriteZW("×" & Format(fDaoChu, "###0.00"), False)
            Next
            Input(nFileNum, fDaoChu)
            WriteZW("=" & Format(fDaoChu, "###0.00") & "kN/m", False)
            WriteUpNote("2")

            WriteZWL("", True)

        End If
        WriteZWL("", True)
    End Sub
    ''' <summary>
    ''' Prints the active-pressure formula for the top and the bottom of each layer. The terms,
    ''' surcharge, water term and final value are all read from the file.
    ''' </summary>
    Private Sub Write_Ea_Press(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim mystr As String
        Dim Kai, CaiQ, mso_value, mSoKan, Ka, I, nCai As Object
        Dim fJaoHua, fChuNeiLi As Single
        Dim N, M, nLoop As Short
        Dim AEceng, ji As Object
        Dim aEc2 As Short
        Dim bExtr As Object
        Dim BB As Single
        Dim mser As Object
        Dim mser2 As Single


        WriteZWL("", True)

        WriteSpace(4)
        SetBlackBold()
        WriteZW("1.作用在桩的主动土压力分布：", False)
        WriteZWL("", True)
        SetDefault()

        ' Skips the block's label string, then reads the layer count.
        Input(nFileNum, mystr)
        Input(nFileNum, aEc2)

        ' Each layer begins with its top and bottom elevations. Two pressure records follow, the
        ' first for the top of the layer and the second for the bottom.
        For AEceng = 1 To aEc2
            Input(nFileNum, mser)
            Input(nFileNum, mser2)
            WriteSpace(4)
            WriteZW("第" & Format(AEceng, "###0") & "层土上部标高", False)
            WriteZW(Format(mser, "###0.00") & "m，下部标高", False)
            WriteZW(Format(mser2, "###0.00") & "m", False)
            WriteZWL("", True)

            ' A record holds ten fixed fields. The last of them, I, gives how many
            ' weight×thickness pairs follow, and the record ends with the computed pressure.
            For ji = 1 To 2

                Input(nFileNum, N)
                Input(nFileNum, Ka)
                Input(nFileNum, CaiQ)
                Input(nFileNum, nCai)
                Input(nFileNum, fChuNeiLi)
                Input(nFileNum, mso_value)
                Input(nFileNum, mSoKan)
                Input(nFileNum, Kai)
                Input(nFileNum, fJaoHua)
                Input(nFileNum, I)

                WriteSpace(8)
                WriteZW("E", False)
                If ji = 1 Then
                    WriteDownNote("a" & Format(AEceng, "###0") & "上")
                Else
                    WriteDownNote("a" & Format(AEceng, "###0") & "下")
                End If

                WriteZW(" = (", False)
                M = 1

                For nLoop = 1 To CShort(I)
                    Input(nFileNum, BB)
                    Input(nFileNum, bExtr)
                    If nLoop <> 1 Then WriteZW("+", False)
                    WriteZW(Format(bExtr, "###0.00") & "×", False)
                    WriteZW(Format(BB, "###0.00"), False)
                    M = M + 1
                    ' M starts at 1 and grows by one per term, so the line wraps after every fifth
                    ' term. Continuation lines are indented by 12 spaces.
                    If M > 5 Then
                        WriteZWL("", True) '换行
                        WriteSpace(12)
                        M = 1
                    End If
                Next

                ' The surcharge term is printed only when the two surcharge parts add up to more
                ' than 0.01, which leaves out zero or near-zero loads.
                If mso_value + mSoKan > 0.01 Then
                    WriteZW("+" & Format(mso_value + mSoKan, "###0.00"), False)
                End If

                WriteZW(")×tg", False)
                WriteUpNote("2")
                WriteZW("(45-" & Format(fJaoHua, "###0.00") & "/2)", False)

                WriteZW("-2×" & Format(Kai, "###0.00") & "×tg", False)
                WriteZW("(45-" & Format(fJaoHua, "###0.00") & "/2)", False)

                ' When the flag is 1, a water-pressure term is appended using the value read into
                ' CaiQ. The tenth of that value multiplied by 10.0 is printed, so for example 30
                ' prints as "3.00×10.0".
                If N = 1 Then
                    WriteZW("+" & Format(CaiQ / 10, "###0.00"), False)
                    WriteZW("×10.0", False)
                    WriteZW("-" & Format(fChuNeiLi, "###0.00"), False)
                    WriteZW("×10.0×tg", False)
                    WriteUpNote("2")

                    WriteZW("(45-" & Format(nCai, "###0.00") & "/2)", False)
                End If

                WriteZWL("", True) '换行
                '计算公式

                Input(nFileNum, bExtr)

                WriteSpace(12)
                WriteZW(" = " & Format(bExtr, "###0.00") & "kN/m", False)
                WriteUpNote("2")
                ' A negative pressure is still printed at its value but marked as taken as zero.
                ' The value itself is not changed here.
                If bExtr < 0 Then WriteZW("(取0.0)", False)

                WriteZWL("", True) '换行

            Next

        Next
    End Sub
    ''' <summary>
    ''' Mirrors Write_Ep's active counterpart for the passive side. The signs inside the formula are
    ''' reversed, and the record layout is shorter and in a different order.
    ''' </summary>
    Private Sub Write_Ep_Press(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim mystr As String
        Dim cExcs As Single
        Dim aExcs, LL2, fChuNeiLi, Kai, CaiQ As Object
        Dim fJaoHua As Single
        Dim C As Single
        Dim mso_value, mSoKan, ji, I As Object
        Dim pceng, AepX As Object
        Dim aEpc2 As Short
        Dim L, N, nLoop As Short

        WriteZWL("", True)

        Input(nFileNum, mystr)
        ' pceng is added to the loop index so that passive layers continue the numbering. For
        ' example, pceng = 3 makes the first passive layer print as layer 4.
        Input(nFileNum, pceng)
        Input(nFileNum, aEpc2)

        WriteSpace(4)
        SetBlackBold()
        WriteZW("2.作用在桩的被动土压力分布：", False)
        WriteZWL("", True)
        SetDefault()
        For AepX = 1 To aEpc2
            Input(nFileNum, LL2)
            Input(nFileNum, C)

            WriteSpace(4)
            WriteZW("第" & Format(pceng + AepX, "###0") & "层土上部标高", False)
            WriteZW(Format(LL2, "###0.00") & "m，下部标高", False)
            WriteZW(Format(C, "###0.00") & "m", False)
            WriteZWL("", True)

            ' A passive record reads eight fields before its pairs, starting with the water flag
            ' L. This order differs from the active record, so the two readers cannot share code
            ' without changing the file layout.
            For ji = 1 To 2

                Input(nFileNum, L)
                Input(nFileNum, fChuNeiLi)
                Input(nFileNum, CaiQ)
                Input(nFileNum, mso_value)
                Input(nFileNum, mSoKan)
                Input(nFileNum, Kai)
                Input(nFileNum, fJaoHua)
                Input(nFileNum, I)


                WriteSpace(8)
                WriteZW("E", False)
                If ji = 1 Then
                    WriteDownNote("p" & Format(pceng + AepX, "###0") & "上")
                Else
                    WriteDownNote("p" & Format(pceng + AepX, "###0") & "下")
                End If

                WriteZW(" = (", False)
                N = 1

                For nLoop = 1 To CShort(I)
                    Input(nFileNum, cExcs)
                    Input(nFileNum, aExcs)
                    If nLoop <> 1 Then WriteZW("+", False)
                    WriteZW(Format(aExcs, "###0.00") & "×", False)
                    WriteZW(Format(cExcs, "###0.00"), False)
                    N = N + 1
                    If N > 5 Then
                        WriteZWL("", True) '换行
                        WriteSpace(12)
                        N = 1
                    End If
                Next

                ' With the water flag set, the water term is subtracted inside the parentheses and
                ' then added again after the cohesion term.
                If L = 1 Then
                    WriteZW("-" & Format(CaiQ / 10, "###0.00"), False)
                    WriteZW("×10.0", False)
                End If

                If mso_value + mSoKan > 0.01 Then
                    WriteZW("+" & Format(mso_value + mSoKan, "###0.00"), False)
                End If

                WriteZW(")×tg", False)
                WriteUpNote("2")
                WriteZW("(45+" & Format(fJaoHua, "###0.00") & "/2)", False)

                WriteZW("+2×" & Format(Kai, "###0.00") & "×tg", False)
                WriteZW("(45+" & Format(fJaoHua, "###0.00") & "/2)", False)

                If L = 1 Then
                    WriteZW("+" & Format(CaiQ / 10, "###0.00"), False)
                    WriteZW("×10.0", False)
                End If

                WriteZWL("", True) '换行
                '计算公式

                Input(nFileNum, aExcs)

                WriteSpace(12)
                WriteZW(" = " & Format(aExcs, "###0.00") & "kN/m", False)
                WriteUpNote("2")
                If aExcs < 0 Then WriteZW("(取0.0)", False)

                WriteZWL("", True) '换行

            Next

        Next
        WriteZWL("", True)
    End Sub

    ''' <summary>
    ''' Prints the moment of active pressure about the pile's lowest point. Each row splits a
    ''' trapezoid into a rectangle and a triangle, and the totals are read from the file.
    ''' </summary>
    Private Sub Write_WanJu_Zhu(ByRef nFileNum As Integer, ByRef strPath As String)

        Dim BB, aExcs, C, AExcs2 As Object
        Dim aLQ As Single
        Dim I As Short
        Dim pshubi As Single
        Dim mystr As String
        Dim L As Object
        Dim nRow As Short

        WriteZWL("", True)

        Input(nFileNum, mystr)
        Input(nFileNum, nRow)

        WriteSpace(4)
        SetBlackBold()
        WriteZW("1.主土压力对桩最低点的力矩(梯形转为矩形与三角形计算)：", False)
        WriteZWL("", True)
        SetDefault()
        WriteSpace(8)
        WriteZW("M", False)
        WriteDownNote("a")
        WriteZW(" = ", False)

        ' Each row reads four values: top pressure, bottom pressure, layer thickness and lever
        ' offset. With values 10, 20, 2 and 1 the row prints
        ' "10.00×2.00×3.00+(20.00-10.00)×2.00/2×[1.00+2.00/3.0]".
        For I = 1 To nRow
            Input(nFileNum, aExcs)
            Input(nFileNum, BB)
            Input(nFileNum, C)
            Input(nFileNum, aLQ)
            ' Rows after the first are indented 13 spaces so they line up under the text after
            ' "M_a = ".
            If I <> 1 Then WriteSpace(13)
            WriteZW(Format(aExcs, "###0.00") & "×", False)
            WriteZW(Format(C, "###0.00") & "×", False)
            WriteZW(Format(C + aLQ, "###0.00") & "+(", False)

            WriteZW(Format(BB, "###0.00") & "-", False)
            WriteZW(Format(aExcs, "###0.00") & ")×", False)
            WriteZW(Format(C, "###0.00") & "/2×[", False)

            WriteZW(Format(aLQ, "###0.00") & "+", False)
            WriteZW(Format(C, "###0.00") & "/3.0]", False)

            If I <> nRow Then WriteZW("+", False)
            WriteZWL("", True)
        Next
        ' This is the per-metre total. Next come the pile diameter, the per-metre moment and their
        ' product for the full pile width.
        Input(nFileNum, pshubi)

        WriteSpace(10)
        WriteZW(" = " & Format(pshubi, "###0.00") & "kN.m/m", False)

        WriteZWL("", True)

        Input(nFileNum, AExcs2)
        Input(nFileNum, L)
        Input(nFileNum, pshubi)
        WriteSpace(8)
        WriteZW("考虑到桩的直径作为计算宽度，D = " & Format(AExcs2, "###0.00") & "m。", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("M", False)
        WriteDownNote("a")
        WriteZW(" = ", False)
        WriteZW(Format(AExcs2, "###0.00") & "×", False)
        WriteZW(Format(L, "###0.00") & "=", False)
        WriteZW(Format(pshubi, "###0.00") & "kN.m", False)
        WriteZWL("", True)
        WriteZWL("", True)
    End Sub
    ''' <summary>
    ''' Same layout as the active moment, applied to the passive pressure rows and totals, with the
    ''' subscript p.
    ''' </summary>
    Private Sub Write_WanJu_Bei(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim C, AExcs2 As Object
        Dim I As Short
        Dim pshubi As Single
        Dim mystr As String
        Dim bExtr, aExcs, L As Single
        Dim cExcs As Object
        Dim nRow As Short
        WriteZWL("", True)
        Input(nFileNum, mystr)
        Input(nFileNum, nRow)

        WriteSpace(4)
        SetBlackBold()
        WriteZW("2.被动土压力对桩最低点的力矩(梯形转为矩形与三角形计算)：", False)
        WriteZWL("", True)
        SetDefault()
        WriteSpace(8)
        WriteZW("M", False)
        WriteDownNote("p")
        WriteZW(" = ", False)
        ' The row fields are read in the same order as in Write_WanJu_Zhu: top pressure, bottom
        ' pressure, thickness and lever offset.
        For I = 1 To nRow
            Input(nFileNum, bExtr)
            Input(nFileNum, aExcs)
            Input(nFileNum, cExcs)
            Input(nFileNum, L)
            If I <> 1 Then WriteSpace(13)
            WriteZW(Format(bExtr, "###0.00") & "×", False)
            WriteZW(Format(cExcs, "###0.00") & "×", False)
            WriteZW(Format(cExcs + L, "###0.00") & "+(", False)
            WriteZW(Format(aExcs, "###0.00") & "-", False)
            WriteZW(Format(bExtr, "###0.00") & ")×", False)
            WriteZW(Format(cExcs, "###0.00") & "/2×[", False)
            WriteZW(Format(L, "###0.00") & "+", False)
            WriteZW(Format(cExcs, "###0.00") & "/3.0]", False)

            If I <> nRow Then WriteZW("+", False)
            WriteZWL("", True)
        Next
        Input(nFileNum, pshubi)

        WriteSpace(10)
        WriteZW(" = " & Format(pshubi, "###0.00") & "kN.m/m", False)
        WriteZWL("", True)
        ' The diameter, the per-metre moment and the product are read in the same order as on the
        ' active side.
        Input(nFileNum, AExcs2)
        Input(nFileNum, C)
        Input(nFileNum, pshubi)


        WriteSpace(8)
        WriteZW("考虑到桩的直径作为计算宽度，D = " & Format(AExcs2, "###0.00") & "m。", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("M", False)
        WriteDownNote("p")
        WriteZW(" = ", False)
        WriteZW(Format(AExcs2, "###0.00") & "×", False)
        WriteZW(Format(C, "###0.00") & "=", False)
        WriteZW(Format(pshubi, "###0.00") & "kN.m", False)
        WriteZWL("", True)
        WriteZWL("", True)
    End Sub
    ''' <summary>
    ''' Prints the moment contributed by supports as a sum of force×lever terms, or a fixed sentence
    ''' when there are no supports.
    ''' </summary>
    Private Sub Write_WanJu_Mao(ByRef nFileNum As Integer, ByRef strPath As String)

        Dim BB, aExcs As Object
        Dim I As Short
        Dim pshubi As Single
        Dim mystr As String
        Dim nRow As Short

        WriteZWL("", True)

        Input(nFileNum, mystr)
        Input(nFileNum, nRow)
        ' The total is read before the row count is tested. This keeps the file position correct
        ' even when the count is zero and no rows follow.
        Input(nFileNum, pshubi)

        WriteSpace(4)
        SetBlackBold()
        WriteZW("3.支撑力矩：", False)
        WriteZWL("", True)
        SetDefault()

        ' A zero count prints only the no-support sentence and reads no pairs.
        If nRow = 0 Then
            WriteSpace(4)
            WriteZW("没有布置支撑，力矩为0.0kN.m。", False)
            WriteZWL("", True)

        Else


            WriteSpace(8)
            WriteZW("M", False)
            WriteDownNote("m")
            WriteZW(" = ", False)
            ' Each pair is printed as value×value, joined by "+". The total printed after the
            ' terms comes from the earlier read, not from summing here.
            For I = 1 To nRow
                Input(nFileNum, BB)
                Input(nFileNum, aExcs)
                If I <> 1 Then WriteZW("+", False)
                WriteZW(Format(BB, "###0.00") & "×", False)
                WriteZW(Format(aExcs, "###0.00"), False)

            Next

            WriteZW(" = " & Format(pshubi, "###0.00") & "kN.m", False)
            WriteZWL("", True)
        End If
        WriteZWL("", True)


    End Sub
    ''' <summary>
    ''' Writes the fixed explanation text and two reference pictures. It then prints the left-side
    ''' and right-side moment sums and the pass or fail conclusion, all read from the file.
    ''' </summary>
    Private Sub Write_Stablity_Cal(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim L, AExcs2, AExcs As Object
        Dim iCheck As Short
        Dim pshubi As Single

        WriteSpace(12)
        WriteZW("桩式塔吊基础设置在深基坑旁边，除承受上部倾覆力矩 M", False)
        WriteDownNote("0")
        WriteZW("外，还要承受基坑两侧", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("主动土压力和被动土压力产生的力矩，在必要时候还要增加锚杆或内支撑。", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("塔吊基础的稳定性计算参照排桩的计算，计算简单图和计算公式如下：", False)
        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(16)
        ' These pictures come from the BMP subfolder under strPath, unlike the pressure picture,
        ' which comes from the work folder.
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\TADI_1.BMP", 100, 100, True, False)
        SetDefault()
        WriteSpace(24)
        WriteZW("塔吊基础的稳定性计算简图", False)
        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(16)
        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\TADI_2.BMP", 100, 100, True, False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("其中安全系数 K 根据当地实际情况取值。", False)
        WriteZWL("", True)

        ' The left side is printed as two moments and their sum, in the order the file stores
        ' them.
        Input(nFileNum, AExcs)
        Input(nFileNum, AExcs2)
        Input(nFileNum, pshubi)
        WriteSpace(8)
        WriteZW("经过计算得到上式左边的弯矩和为", False)
        WriteZW(Format(AExcs, "###0.00") & "+", False)
        WriteZW(Format(AExcs2, "###0.00"), False)
        WriteZW("=" & Format(pshubi, "###0.00") & "kN.m", False)
        WriteZWL("", True)

        ' The right side reads four values and prints them as a factor times the sum of two
        ' moments, followed by the stored result.
        Input(nFileNum, AExcs)
        Input(nFileNum, AExcs2)
        Input(nFileNum, L)
        Input(nFileNum, pshubi)
        WriteSpace(8)
        WriteZW("           上式右边的弯矩和为", False)
        WriteZW(Format(AExcs, "###0.00") & "×(", False)
        WriteZW(Format(AExcs2, "###0.00") & "+", False)
        WriteZW(Format(L, "###0.00"), False)

        WriteZW(")=" & Format(pshubi, "###0.00") & "kN.m", False)
        WriteZWL("", True)
        ' Red styling covers only the conclusion line. SetDefault afterwards keeps it from
        ' spreading to anything written later.
        SetRed_Color()

        Input(nFileNum, iCheck)

        WriteSpace(8)
        ' Only a check flag of exactly 1 prints the satisfied conclusion. Every other value prints
        ' the not-satisfied conclusion.
        If iCheck = 1 Then
            WriteZW("结论：桩式塔吊基础稳定性计算满足要求!", False)
        Else
            WriteZW("结论：桩式塔吊基础稳定性计算不满足要求!", False)
        End If
        WriteZWL("", True)
        SetDefault()
        WriteZWL("", True)

    End Sub


End Class
