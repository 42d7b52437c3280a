''' <summary>
''' Turns a precomputed foundation-pit retaining-wall analysis, stored as a sequential text file,
''' into a formatted calculation report. WriteJiSuanShu drives Write_Book, which opens the data file
''' and calls the section writers in a fixed order. Each writer reads its own slice of the file with
''' Input and prints formulas and results through the inherited WriteZW, WriteZWL, WriteSpace,
''' WriteUpNote and WriteDownNote helpers. Almost every printed number, totals included, comes from
''' the file rather than being computed here, so the report reproduces an analysis done elsewhere.
''' The open file number and its read position tie the methods together: each method must consume
''' exactly the values its section holds, in the order they were written, or every later section
''' reads misaligned data.
''' </summary>
Public Class Jkzh_2DWall
    Inherits ReportWriterBase

    ''' <summary>
    ''' Inserts external content into the report. Write_All_Data calls InsertLaDing to place an item
    ''' before two table headings and two legend entries, and Write_Book calls Pow_InsertBmpFile for
    ''' each stage's diagram. WriteJiSuanShu sets it to Nothing once the report is written.
    ''' </summary>
    Private PowerBmp As New InsertBmp

    ''' <summary>
    ''' Entry point. It writes the title section, which has no body, and then the whole report from
    ''' the data file found under the strWork prefix. strPath is passed down only to the
    ''' InsertLaDing calls. Both strings are ByRef, but neither method reassigns them.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String) '写基坑支护的计算过程
        JSS_Title()
        Write_Book(strPath, strWork)

        ' After this the field is Nothing, and Write_Book and Write_All_Data both call through
        ' PowerBmp. So Write_Book must not run again on this instance; use a new Jkzh_2DWall for
        ' each report.
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' Has no body, so the first heading in the report is the one Write_Book picks from the data
    ''' file.
    ''' </summary>
    Private Sub JSS_Title() '标题
    End Sub
    ''' <summary>
    ''' Reads the data file from top to bottom and writes the report in the same order. First come
    ''' the title and reference sentence, then the input data, then one block per excavation stage.
    ''' Each stage block holds the pressure diagram, active and passive pressures, the zero-pressure
    ''' point, the resultant and moment above D, the embedment and support results, and the maximum
    ''' moments. The order of calls mirrors the file layout, so reordering any call breaks every
    ''' later read.
    ''' </summary>
    Public Sub Write_Book(ByRef strPath As String, ByRef strWork As String)

        Dim Card As String
        Dim strTemp As String
        Dim nCode As Short, nYesNo As Short, nStep As Short
        Dim nFileNum As Integer
        Dim nStepNum As Short
        Dim strFileName As String

        ' strWork is used as a raw prefix, not combined as a path, so a directory value needs its
        ' trailing separator. The stage diagrams below are looked up with the same prefix.
        strFileName = strWork + "DangXXXX.TXT"
        ' FreeFile supplies an unused file number, and the file is opened for sequential Input,
        ' which returns the separated values in the order they were written. The Finally block
        ' closes the file even if a read or write throws partway through.
        nFileNum = FreeFile()

        FileOpen(nFileNum, strFileName, OpenMode.Input)
        Try
        ' The three header values (standard selector, step and design/check flag, going by their
        ' labels) only choose the title and the reference sentence.
        Input(nFileNum, nCode) '排桩规范号
        Input(nFileNum, nStep) '第几步
        Input(nFileNum, nYesNo) '设计与验算
        ' Title choice: step 1 with flag 0 gives the row-pile title and step 1 with flag 1 the
        ' steel-sheet-pile title. Step 2 gives the diaphragm-wall title whatever the flag. Any
        ' other combination, for example step 3, falls back to the row-pile title.
        If nStep = 1 And nYesNo = 0 Then '排桩设计
            WriteT1("排桩规范计算书")
        ElseIf nStep = 1 And nYesNo = 1 Then '钢板桩设计
            WriteT1("钢板桩规范计算书")
        ElseIf nStep = 2 Then '地下连续墙
            WriteT1("地下连续墙规范计算书")
        Else  '默认排桩设计
            WriteT1("排桩规范计算书")
        End If
        WriteSpace(4)
        ' Prints a sentence naming the design standard for selector values 0 to 5 and 8. Any other
        ' value writes no sentence, and the report continues straight to the blank line.
        If nCode = 0 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf nCode = 1 Then
            WriteZW("本计算依据《上海基坑工程设计规程》(DBJ08-61-97)。", False)
        ElseIf nCode = 2 Then
            WriteZW("本计算依据《浙江省标准建筑基坑工程技术规程》(J10036-2000)。", False)
        ElseIf nCode = 3 Then
            WriteZW("本计算依据《深圳地区建筑基坑技术规程》(SJG05-96)。", False)
        ElseIf nCode = 4 Then
            WriteZW("本计算依据《广东省建筑基坑支护工程技术规程》(DBJ/T15-20-97)。", False)
        ElseIf nCode = 5 Then
            WriteZW("本计算依据《福建省标准:建筑地基基础技术规范》(征求意见稿)。", False)
        ElseIf nCode = 8 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)
        End If
        WriteZWL("", True)


        '3.已知数据
        Write_All_Data(nFileNum, strPath)

        ' After the input-data chapter come a marker string and the number of excavation stages. A
        ' count of 0 skips the loop and leaves only the input data in the report.
        Input(nFileNum, Card)
        Input(nFileNum, nStepNum)   '一共有几步

        ' nStep, read above from the header, is reused here as the stage counter, so the header
        ' value is not available inside the loop. Stage 1 is the one treated as a cantilever
        ' below.
        For nStep = 1 To nStepNum

            SetHead_2()
            ' The stage heading comes first because it consumes the stage's depth and, from stage
            ' 2 on, its support list, which precede the pressure data in the file.
            Write_BaseValue(nFileNum, nStep)
            SetDefault()
            ' The stage diagram is an existing WMF under the same prefix. "###0" prints the stage
            ' number without padding, so stage 3 looks for strWork + "TUPRESS3.WMF".
            strFileName = strWork + "TUPRESS" + Format(nStep, "###0") + ".WMF"


            WriteZWL("", True)
            WriteSpace(32)
            ' Inserted after a 32-space indent with both size arguments 100, followed by a caption
            ' naming this stage's combined active and passive water and soil pressure diagram.
            PowerBmp.Pow_InsertBmpFile(strFileName, 100, 100, True, False)
            SetDefault()
            WriteZWL("", True)
            WriteZW("第" + Format(nStep, "###0") + "阶段主动、被动水土压力合力图", False)
            WriteZWL("", True)
            WriteZWL("", True)
            SetDefault()

            '1.主动土压力
            Write_Ea_Press(nFileNum, strPath)


            '2.被动土压力
            Write_Ep_Press(nFileNum, strPath)

            '3.土压力0点计算
            Write_P0_Press(nFileNum, strPath)

            '4.0点处土压力对0点的力矩M0
            Write_PressTu(nFileNum, strPath)


            '5.基坑平衡计算
            Write_WanJu1(nFileNum, strPath)

            ' Only stage 1 is written as a cantilever pile through Write_YY; every later stage
            ' uses the braced form through Write_EE. The two methods read different layouts, so
            ' stage 1 in the file must hold the cantilever block and every other stage the braced
            ' block.
            If nStep = 1 Then
                Write_YY(nFileNum, strPath)    '悬臂桩计算
            Else
                Write_EE(nFileNum, strPath)    '内撑式桩计算
            End If

            '6.最大弯矩的计算
            Write_Wmax(nFileNum, strPath)
        Next nStep
        Finally
        FileClose(nFileNum)
        End Try


    End Sub
    ''' <summary>
    ''' Writes the input-data chapter. It covers the soil-layer table, water levels, ground and pit
    ''' elevations, support and calculation elevations, importance factor, pile parameters, slope
    ''' table, surcharge table and an optional slope-to-load conversion. Each table starts with a
    ''' count read from the file, and its loop reads exactly that many rows, so counts and rows must
    ''' agree.
    ''' </summary>
    Private Sub Write_All_Data(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim str As String, sF As String
        Dim C As Object, Fai As Object, Qi As Object, Hd As Object
        Dim Mv As Single
        Dim Ze As Object, nPl As Object, QW As Object, K As Object, M As Object
        Dim i As Short, tr As Short
        Dim nGeoType As Object
        Dim nArea As Short, nType As Short
        Dim StrW As Short

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("1.地质勘探数据如下：", False)
        WriteZWL("", True)

        Input(nFileNum, str)
        '1)输入土层数据
        Input(nFileNum, nType)    '类型
        WriteSpace(4)
        WriteZW("———————————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)

        ' Headings are laid out in fixed-width columns: each label is followed by tr minus its
        ' length in spaces, and a label longer than its column gets no padding. For example,
        ' "C(kPa)" has length 6 in a 12-wide column, so 6 spaces follow it.
        For M = 0 To 7
            If M = 0 Then
                sF = "序号"
                tr = 6
            ElseIf M = 1 Then
                sF = "h(m)"
                tr = 10
            ElseIf M = 2 Then
                PowerBmp.InsertLaDing(strPath, 3, False)
                sF = "(kN/m3)"
                tr = 12
            ElseIf M = 3 Then
                sF = "C(kPa)"
                tr = 12
            ElseIf M = 4 Then
                PowerBmp.InsertLaDing(strPath, 5, False)
                sF = "(°)"
                tr = 12
            ElseIf M = 5 Then
                sF = "m(kN/m4)"
                tr = 12
            ElseIf M = 6 Then
                sF = "计算方法"
                tr = 12
            Else
                sF = "土类型"
                tr = 16
            End If
            StrW = sF.Length
            ' Columns 2 and 4 begin with the item InsertLaDing places before the unit text, and
            ' the code counts two extra columns for it. So "(kN/m3)" counts as 9 and gets 3 spaces
            ' of padding in its 12-wide column.
            If M = 2 Or M = 4 Then
                StrW = StrW + 2
            End If

            WriteZW(sF, False)
            If tr - StrW > 0 Then
                WriteSpace(tr - StrW)
            End If
        Next M
        WriteZWL("", True)
        SetDefault()


        ' One row per soil layer. Each row reads eight values in fixed order before anything is
        ' printed: name, thickness, unit weight, cohesion, friction angle, a value read into Ze, m
        ' value and method flag. The name read first is printed last, in the soil-type column.
        For M = 1 To nType
            Input(nFileNum, str)
            Input(nFileNum, Hd)  '层厚
            Input(nFileNum, Qi)  '重度
            Input(nFileNum, C)
            Input(nFileNum, Fai)  '内摩擦角
            Input(nFileNum, Ze)
            Input(nFileNum, Mv)  'm值
            Input(nFileNum, nGeoType)  '计算方法
            WriteSpace(4)
            For i = 0 To 7
                If i = 0 Then
                    ' Numbers use "###0.00", which gives two decimals without grouping, so 18.456
                    ' prints as 18.46. The m value uses "#####0" and prints as a whole number.
                    sF = Format(M, "###0")
                    tr = 6
                ElseIf i = 1 Then
                    sF = Format(Hd, "###0.00")
                    tr = 10
                ElseIf i = 2 Then
                    sF = Format(Qi, "###0.00")
                    tr = 12
                ElseIf i = 3 Then
                    sF = Format(C, "###0.00")
                    tr = 12
                ElseIf i = 4 Then
                    sF = Format(Fai, "###0.00")
                    tr = 12
                ElseIf i = 5 Then
                    sF = Format(Mv, "#####0")
                    tr = 12
                ElseIf i = 6 Then
                    ' Method flag 1 prints separate water-and-soil calculation; any other value, 0
                    ' included, prints combined calculation.
                    If nGeoType = 1 Then
                        sF = "水土分算"
                    Else
                        sF = "水土合算"
                    End If
                    tr = 12
                Else
                    sF = str
                    tr = 16
                End If
                StrW = sF.Length
                WriteZW(sF, False)
                If tr - StrW > 0 Then
                    WriteSpace(tr - StrW)
                End If
            Next i
            WriteZWL("", True)

        Next M
        '3)基本计算参数
        '3.1)水位标高
        WriteSpace(4)
        WriteZW("———————————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("表中：h为土层厚度(m),", False)
        ' The legend repeats the same two InsertLaDing items used in the headings, before the
        ' unit-weight and friction-angle explanations.
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW("为土重度(kN/m3),C为内聚力(kPa),", False)


        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW("为内摩擦角(°)。", False)
        WriteZWL("", True)


        ' Water levels outside and inside the pit, and after them the ground and pit-bottom
        ' elevations. Ze and nPl are reused as scratch variables for each pair, so only the order
        ' of the reads matters.
        Input(nFileNum, Ze)
        Input(nFileNum, nPl)
        WriteSpace(4)
        WriteZW("基坑外侧水标高" + Format(Ze, "###0.00") + "m，", False)
        WriteZW("基坑内侧水标高" + Format(nPl, "###0.00") + "m。", False)
        WriteZWL("", True)
        WriteZWL("", True)


        '3.2)基本计算参数
        WriteSpace(4)
        WriteZW("2.基本计算参数：", False)
        WriteZWL("", True)


        Input(nFileNum, Ze)
        Input(nFileNum, nPl)            '标高
        WriteSpace(4)
        WriteZW("地面标高" + Format(Ze, "###0.00") + "m，", False)
        WriteZW("基坑坑底标高" + Format(nPl, "###0.00") + "m，", False)
        WriteZWL("", True)
        ' nType is reused as the support count. Support elevations are joined with "m、" and the
        ' last one ends with "m处，". With a count of 0 the loop does not run, and the sentence ends
        ' after its opening words.
        Input(nFileNum, nType)        '支撑数
        WriteSpace(4)
        WriteZW("支撑分别设置在标高", False)
        For i = 1 To nType
            Input(nFileNum, Ze)              '支撑标高
            WriteZW(Format(Ze, "###0.00"), False)
            If i <> nType Then
                WriteZW("m、", False)
            Else
                WriteZW("m处，", False)
            End If
        Next i
        WriteZWL("", True)
        '计算标高
        WriteSpace(4)
        WriteZW("计算标高分别为", False)

        ' One more calculation elevation is read than there are supports, so two supports give
        ' three calculation elevations. The file must hold exactly nType + 1 values here.
        For i = 1 To nType + 1

            Input(nFileNum, Ze)              '计算标高
            WriteZW(Format(Ze, "###0.00"), False)
            If i <> nType + 1 Then
                WriteZW("m、", False)
            Else
                WriteZW("m处。", False)
            End If
        Next i

        WriteZWL("", True)
        WriteZWL("", True)
        '重要性系数
        Input(nFileNum, Ze)
        WriteSpace(4)
        WriteZW("侧壁重要性系数" + Format(Ze, "###0.00") + "。", False)
        WriteZWL("", True)
        '排桩的计算参数
        Input(nFileNum, Ze)
        Input(nFileNum, nPl)
        Input(nFileNum, QW)
        WriteSpace(4)
        WriteZW("桩墙顶标高" + Format(Ze, "###0.00") + "m，", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("桩墙嵌入深度" + Format(nPl, "###0.00") + "m，", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("桩墙计算宽度" + Format(QW, "###0.00") + "m。", False)
        WriteZWL("", True)
        WriteZWL("", True)
        '放坡参数
        Input(nFileNum, nType)  '放坡次数
        WriteSpace(4)
        WriteZW("桩墙顶标高以上放坡级数为" + Format(nType, "###0") + "级坡。", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("——————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        For M = 0 To 4
            If M = 0 Then
                sF = "序号"
                tr = 6
            ElseIf M = 1 Then
                sF = "坡高m"
                tr = 12
            ElseIf M = 2 Then
                sF = "坡宽m"
                tr = 12
            ElseIf M = 3 Then
                sF = "坡角°"
                tr = 12
            ElseIf M = 4 Then
                sF = "平台宽m"
                tr = 12
            End If
            StrW = sF.Length
            WriteZW(sF, False)
            If tr - StrW > 0 Then
                WriteSpace(tr - StrW)
            End If
        Next M
        WriteZWL("", True)


        For M = 1 To nType
            Input(nFileNum, Ze)              '坡高
            Input(nFileNum, nPl)             '坡宽
            Input(nFileNum, QW)             '坡角
            Input(nFileNum, K)   '平台宽
            WriteSpace(4)
            For i = 0 To 4
                If i = 0 Then
                    sF = Format(M, "###0")
                    tr = 6
                ElseIf i = 1 Then
                    sF = Format(Ze, "###0.00")
                    tr = 12
                ElseIf i = 2 Then
                    sF = Format(nPl, "###0.00")
                    tr = 12
                ElseIf i = 3 Then
                    sF = Format(QW, "###0.00")
                    tr = 12
                ElseIf i = 4 Then
                    sF = Format(K, "###0.00")
                    tr = 12
                End If
                StrW = sF.Length
                WriteZW(sF, False)
                If tr - StrW > 0 Then
                    WriteSpace(tr - StrW)
                End If
            Next i
            WriteZWL("", True)

        Next M
        WriteSpace(4)
        WriteZW("——————————————————————————", False)
        WriteZWL("", True)
        WriteZWL("", True)
        '地面超载
        WriteSpace(4)
        WriteZW("3.地面超载：", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        For M = 0 To 6
            If M = 0 Then
                sF = "序号"
                tr = 6
            ElseIf M = 1 Then
                sF = "布置方式"
                tr = 12
            ElseIf M = 2 Then
                sF = "作用区域"
                tr = 12
            ElseIf M = 3 Then
                sF = "标高m"
                tr = 12
            ElseIf M = 4 Then
                sF = "荷载值kPa"
                tr = 12
            ElseIf M = 5 Then
                sF = "距基坑边线m"
                tr = 12
            ElseIf M = 6 Then
                sF = "作用宽度m"
                tr = 12
            End If
            StrW = sF.Length
            WriteZW(sF, False)
            If tr - StrW > 0 Then
                WriteSpace(tr - StrW)
            End If
        Next M
        WriteZWL("", True)
        ' Surcharge count, then six values per load: layout flag, side flag, elevation, magnitude,
        ' distance to the pit edge and width.
        Input(nFileNum, nType)

        For M = 1 To nType
            Input(nFileNum, nGeoType)              '布置方式
            Input(nFileNum, nArea)             '作用区域
            Input(nFileNum, Ze)   '标高
            Input(nFileNum, nPl)  '荷载值
            Input(nFileNum, QW)   '距基坑边线
            Input(nFileNum, K)    '作用宽度
            WriteSpace(4)
            For i = 0 To 6
                If i = 0 Then
                    sF = Format(M, "###0")
                    tr = 6
                ElseIf i = 1 Then
                    ' Layout 0 prints as a uniform load; any other value prints as a local load.
                    ' Side 0 is outside the pit; anything else is inside.
                    If nGeoType = 0 Then
                        sF = "均布荷载"
                    Else
                        sF = "局部荷载"
                    End If
                    tr = 12
                ElseIf i = 2 Then
                    If nArea = 0 Then
                        sF = "基坑外侧"
                    Else
                        sF = "基坑内侧"
                    End If
                    tr = 12
                ElseIf i = 3 Then
                    sF = Format(Ze, "###0.00")
                    tr = 12
                ElseIf i = 4 Then
                    sF = Format(nPl, "###0.00")
                    tr = 12
                ElseIf i = 5 Then
                    ' Distance and width are printed only when the layout flag is exactly 1.
                    ' Otherwise "--" fills both columns, though the values are still read so the
                    ' stream stays aligned.
                    If nGeoType = 1 Then
                        sF = Format(QW, "###0.00")
                    Else
                        sF = "--"
                    End If
                    tr = 12
                ElseIf i = 6 Then
                    If nGeoType = 1 Then
                        sF = Format(K, "###0.00")
                    Else
                        sF = "--"
                    End If

                    tr = 12
                End If
                StrW = sF.Length
                WriteZW(sF, False)
                If tr - StrW > 0 Then
                    WriteSpace(tr - StrW)
                End If
            Next i
            WriteZWL("", True)
        Next M
        WriteSpace(4)
        WriteZW("—————————————————————————————————————————", False)
        WriteZWL("", True)
        ' Flag 1 adds the conversion of soil above the pile top into a trapezoidal local load. It
        ' reads a term count, prints each term as Qi×Ze joined by "+", and then prints the total.
        ' Any other flag skips both the text and its reads.
        Input(nFileNum, nGeoType)
        If nGeoType = 1 Then
            WriteSpace(4)
            WriteZW("将桩顶标高以上的土压力转换为均布荷载，根据放坡高度坡度为梯形局部荷载：", False)
            WriteZWL("", True)
            Input(nFileNum, nType)
            WriteSpace(4)
            WriteZW("Q=", False)
            For M = 1 To nType
                Input(nFileNum, Qi)   '间距
                Input(nFileNum, Ze)  '梯形宽
                If M <> 1 Then
                    WriteZW("+", False)
                End If

                WriteZW(Format(Qi, "###0.00"), False)
                WriteZW("×" + Format(Ze, "###0.00"), False)
            Next M
            ' The total is read, not summed here, so the printed equation balances only if the
            ' file agrees. For example, 1.50×4.00+2.00×3.00 is followed by "=12.00kN/m²" only when
            ' the file holds 12.00.
            Input(nFileNum, Ze)
            WriteZW("=" + Format(Ze, "###0.00") + "kN/m", False)
            WriteUpNote("2")
            WriteZWL("", True)
        End If

        WriteZWL("", True)

    End Sub
    ''' <summary>
    ''' Writes the stage heading. It reads a marker string and the excavation depth. For stages
    ''' after the first it also reads a support count and that many support elevations, so the file
    ''' layout differs between stage 1 and later stages.
    ''' </summary>
    Private Sub Write_BaseValue(ByRef nFileNum As Integer, ByRef nStep As Short)

        Dim strTemp As String
        Dim nTemp As Short
        Dim i As Short

        ' Ordinal headings exist for stages 1 to 10 only. For stage 11 or later strTemp stays
        ' Nothing, which VB string concatenation treats as empty, so the heading starts directly
        ' with the depth text.
        If nStep = 1 Then
            strTemp = "一、第一阶段,"
        ElseIf nStep = 2 Then
            strTemp = "二、第二阶段,"
        ElseIf nStep = 3 Then
            strTemp = "三、第三阶段,"
        ElseIf nStep = 4 Then
            strTemp = "四、第四阶段,"
        ElseIf nStep = 5 Then
            strTemp = "五、第五阶段,"
        ElseIf nStep = 6 Then
            strTemp = "六、第六阶段,"
        ElseIf nStep = 7 Then
            strTemp = "七、第七阶段,"
        ElseIf nStep = 8 Then
            strTemp = "八、第八阶段,"
        ElseIf nStep = 9 Then
            strTemp = "九、第九阶段,"
        ElseIf nStep = 10 Then
            strTemp = "十、第十阶段,"
        End If
        WriteZWL("", True)
        Dim sF As String, Ze As Single
        Input(nFileNum, sF)
        Input(nFileNum, Ze)

        WriteZW(strTemp + "挖土深" + Format(Ze, "###0.00") + "m，", False)
        ' Stage 1 is described as a cantilever and reads no support data. Later stages list their
        ' support elevations in the same "m、" and "m处，" style used in the input data.
        If nStep = 1 Then
            WriteZW("挡土桩(墙)呈悬臂状,计算过程如下：", False)
            WriteZWL("", True)
        Else
            Input(nFileNum, nTemp)
            WriteZW("支撑分别设置在标高", False)
            For i = 1 To nTemp
                Input(nFileNum, Ze)              '支撑标高
                WriteZW(Format(Ze, "###0.00"), False)
                If i <> nTemp Then
                    WriteZW("m、", False)
                Else
                    WriteZW("m处，", False)
                End If
            Next
            WriteZW("计算过程如下：", False)
            WriteZWL("", True)
        End If


    End Sub

    ''' <summary>
    ''' Writes the active earth pressure at the top and bottom of each layer for this stage. For
    ''' each end it reads the formula inputs and prints the expression: the weight×thickness terms
    ''' plus surcharge, times tg²(45−yv/2), minus the cohesion term, plus optional extra terms. It
    ''' then reads the computed value and prints it. The only arithmetic here is dividing and
    ''' clamping that read result.
    ''' </summary>
    Private Sub Write_Ea_Press(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim i As Short, nPost As Short, tr As Short, nLayer As Short
        Dim yv As Single, nPl As Single, K As Single, yj As Single, QW As Single
        Dim M As Object, j As Object, Qi As Object, Ze As Object, C As Object, nvLayerFrom As Object
        Dim Qiu As Object, nFileType As Object, Fj As Object, Zw As Object, yv1 As Object, Fy As Object
        Dim str As String

        WriteZWL("", True)
        WriteSpace(4)
        SetBlackBold()
        WriteZW("1.作用在桩(墙)的主动土压力分布：", False)
        WriteZWL("", True)
        SetDefault()
        Input(nFileNum, str)
        Input(nFileNum, nLayer)
        For M = 1 To nLayer
            Input(nFileNum, Fy)
            Input(nFileNum, QW)
            WriteSpace(4)
            WriteZW("第" + Format(M, "###0") + "层土上部标高", False)
            WriteZW(Format(Fy, "###0.00") + "m，下部标高", False)
            WriteZW(Format(QW, "###0.00") + "m", False)
            WriteZWL("", True)
            ' j = 1 is the layer top (subscript 上) and j = 2 the bottom (下), so each layer holds
            ' two record blocks of the same shape, in that order.
            For j = 1 To 2
                'Ea值
                Input(nFileNum, nPost)
                Input(nFileNum, nFileType)
                Input(nFileNum, Zw)
                Input(nFileNum, yv1)
                Input(nFileNum, K)
                Input(nFileNum, Fj)
                Input(nFileNum, Qiu)
                Input(nFileNum, Qi)
                Input(nFileNum, yv)
                Input(nFileNum, C)
                Input(nFileNum, yj)
                Input(nFileNum, nvLayerFrom)  '几层荷载
                WriteSpace(8)
                WriteZW("E", False)
                If j = 1 Then
                    WriteDownNote("a" + Format(M, "###0") + "上")
                Else
                    WriteDownNote("a" + Format(M, "###0") + "下")
                End If
                WriteZW(" = (", False)
                ' i counts the terms on the current line. It starts at 1, and a line break with a
                ' 12-space indent follows every fifth pair, so seven pairs print as five on the
                ' first line and two on the next.
                i = 1
                For tr = 1 To nvLayerFrom
                    Input(nFileNum, nPl)  '间距
                    Input(nFileNum, Ze)  '梯形宽
                    If tr <> 1 Then
                        WriteZW("+", False)
                    End If
                    WriteZW(Format(Ze, "###0.00") + "×", False)
                    WriteZW(Format(nPl, "###0.00"), False)
                    i = i + 1
                    If i > 5 Then
                        WriteZWL("", True)
                        WriteSpace(12)
                        i = 1
                    End If
                Next tr
                ' The sum Fj + Qiu is shown only when it exceeds 0.01, which keeps a zero
                ' surcharge out of the expression.
                If (Fj + Qiu) > 0.01 Then
                    WriteZW("+" + Format(Fj + Qiu, "###0.00"), False)
                End If

                WriteZW(")×" + "tg", False)
                WriteUpNote("2")
                WriteZW("(45-" + Format(yv, "###0.00") + "/2)", False)
                WriteZW("-2×" + Format(Qi, "###0.00") + "×" + "tg", False)
                WriteZW("(45-" + Format(yv, "###0.00") + "/2)", False)
                ' nPost = 1 appends C×(Zw/10.0)×10.0 minus C×K×10.0×tg²(45−yv1/2). Printing Zw
                ' divided by 10.0 and then ×10.0 keeps the shown product equal to C×Zw.
                If nPost = 1 Then
                    WriteZW("+" + Format(C, "###0.00"), False)
                    WriteZW("×" + Format(Zw / 10.0, "###0.00"), False)
                    WriteZW("×10.0", False)
                    WriteZW("-" + Format(C, "###0.00"), False)
                    WriteZW("×" + Format(K, "###0.00"), False)
                    WriteZW("×10.0" + "×" + "tg", False)
                    WriteUpNote("2")
                    WriteZW("(45-" + Format(yv1, "###0.00") + "/2)", False)
                End If

                WriteZWL("", True)

                ' The file holds the factored value. The result line shows it divided by yj, with
                ' unit kN/m².
                Input(nFileNum, Ze)
                WriteSpace(12)
                WriteZW(" = " + Format(Ze / yj, "###0.00") + "kN/m", False)
                WriteUpNote("2")
                If Ze < 0.0 Then
                    WriteZW("(取0.0)", False)
                End If
                WriteZWL("", True)
                ' A negative value is flagged with "(取0.0)" and set to zero only after the first
                ' result line has printed it. So with Ze = −5 and yj = 1.2, the first line shows
                ' −4.17, and the factor line, when shown, reads 0.00×1.20=0.00.
                If Ze < 0.0 Then
                    Ze = 0.0
                End If
                ' The factor line appears only when yj lies outside 0.99 to 1.01, that is, when yj
                ' is not effectively 1. It shows value/yj × yj = value.
                If yj < 0.99 Or yj > 1.01 Then
                    WriteSpace(8)
                    WriteZW("E", False)
                    If j = 1 Then
                        WriteDownNote("a" + Format(M, "###0") + "上")
                    Else
                        WriteDownNote("a" + Format(M, "###0") + "下")
                    End If
                    WriteZW("=" + Format(Ze / yj, "###0.00"), False)
                    WriteZW("×" + Format(yj, "###0.00"), False)
                    WriteZW("=" + Format(Ze, "###0.00") + "kN/m", False)
                    WriteZWL("", True)
                End If

            Next j

        Next M

    End Sub

    ''' <summary>
    ''' Passive counterpart of Write_Ea_Press, with the same two ends per layer. It uses
    ''' tg²(45+yv/2) and a +2×Qi×tg term, and reads ten scalars per end instead of twelve. The
    ''' printed layer index is nYesNo + M rather than M.
    ''' </summary>
    Private Sub Write_Ep_Press(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim i As Short, nPost As Short, tr As Short, nLayer As Short
        Dim yv As Single, nPl As Single, yj As Single, QW As Single
        Dim M As Object, j As Object, Qi As Object, Ze As Object, C As Object, nvLayerFrom As Object, nYesNo As Object
        Dim Qiu As Object, nFileType As Object, Fj As Object, Zw As Object, Fy As Object
        Dim str As String

        WriteZWL("", True)
        Input(nFileNum, str)
        ' Offset added to every printed layer number and subscript. With nYesNo = 3, the first
        ' passive layer is labelled 第4层 and its pressures Ep4上 and Ep4下.
        Input(nFileNum, nYesNo)
        Input(nFileNum, nLayer)
        WriteSpace(4)
        SetBlackBold()
        WriteZW("2.作用在桩(墙)的被动土压力分布：", False)
        WriteZWL("", True)
        SetDefault()
        For M = 1 To nLayer

            Input(nFileNum, Fy)
            Input(nFileNum, QW)

            WriteSpace(4)
            WriteZW("第" + Format(nYesNo + M, "###0") + "层土上部标高", False)
            WriteZW(Format(Fy, "###0.00") + "m，下部标高", False)
            WriteZW(Format(QW, "###0.00") + "m", False)
            WriteZWL("", True)

            For j = 1 To 2
                ' Ten values per end in fixed order, again ending with the count of
                ' weight×thickness pairs read in the loop below.
                Input(nFileNum, nPost)
                Input(nFileNum, nFileType)
                Input(nFileNum, Zw)
                Input(nFileNum, Fj)
                Input(nFileNum, Qiu)
                Input(nFileNum, Qi)
                Input(nFileNum, yv)
                Input(nFileNum, C)
                Input(nFileNum, yj)
                Input(nFileNum, nvLayerFrom)
                WriteSpace(8)
                WriteZW("E", False)
                If j = 1 Then
                    WriteDownNote("p" + Format(nYesNo + M, "###0") + "上")
                Else
                    WriteDownNote("p" + Format(nYesNo + M, "###0") + "下")
                End If
                WriteZW(" = (", False)
                i = 1
                For tr = 1 To nvLayerFrom
                    Input(nFileNum, nPl)  '间距
                    Input(nFileNum, Ze)  '梯形宽
                    If tr <> 1 Then
                        WriteZW("+", False)
                    End If
                    WriteZW(Format(Ze, "###0.00") + "×", False)
                    WriteZW(Format(nPl, "###0.00"), False)
                    i = i + 1
                    If i > 5 Then
                        WriteZWL("", True)
                        WriteSpace(12)
                        i = 1
                    End If
                Next tr
                ' For nPost = 1 the C×Zw term appears twice: subtracted inside the parentheses
                ' before the surcharge, and added again after the tg terms. Both use the same
                ' Zw/10.0 ×10.0 printing as the active section.
                If nPost = 1 Then
                    WriteZW("-" + Format(C, "###0.00"), False)
                    WriteZW("×" + Format(Zw / 10.0, "###0.00"), False)
                    WriteZW("×10.0", False)
                End If

                If (Fj + Qiu) > 0.01 Then
                    WriteZW("+" + Format(Fj + Qiu, "###0.00"), False)
                End If
                WriteZW(")×" + "tg", False)
                WriteUpNote("2")
                WriteZW("(45+" + Format(yv, "###0.00") + "/2)", False)
                WriteZW("+2×" + Format(Qi, "###0.00") + "×" + "tg", False)
                WriteZW("(45+" + Format(yv, "###0.00") + "/2)", False)
                If nPost = 1 Then
                    WriteZW("+" + Format(C, "###0.00"), False)
                    WriteZW("×" + Format(Zw / 10.0, "###0.00"), False)
                    WriteZW("×10.0", False)
                End If


                WriteZWL("", True)

                ' Result handling matches the active side: the value is printed divided by yj,
                ' negative values are flagged and zeroed, and the factor line appears only when yj
                ' is outside 0.99 to 1.01.
                Input(nFileNum, Ze)
                WriteSpace(12)
                WriteZW(" = " + Format(Ze / yj, "###0.00") + "kN/m", False)
                WriteUpNote("2")
                If Ze < 0.0 Then
                    WriteZW("(取0.0)", False)
                End If
                WriteZWL("", True)
                If Ze < 0.0 Then
                    Ze = 0.0
                End If
                If yj < 0.99 Or yj > 1.01 Then
                    WriteSpace(8)
                    WriteZW("E", False)
                    If j = 1 Then
                        WriteDownNote("p" + Format(nYesNo + M, "###0") + "上")
                    Else
                        WriteDownNote("p" + Format(nYesNo + M, "###0") + "下")
                    End If
                    WriteZW("=" + Format(Ze / yj, "###0.00"), False)
                    WriteZW("×" + Format(yj, "###0.00"), False)
                    WriteZW("=" + Format(Ze, "###0.00") + "kN/m", False)
                    WriteZWL("", True)
                End If

            Next j

        Next M
    End Sub

    ''' <summary>
    ''' Writes section 3, the depth d below the pit bottom at which the net pressure is zero. It
    ''' prints the net pressure coefficient B from four pressure values and a divisor, then d as a
    ''' sum of per-layer terms. It finally reports an adjusted d if the file flags one. Every
    ''' number, B and d included, is read from the file.
    ''' </summary>
    Private Sub Write_P0_Press(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim j As Short
        Dim C As Single, Qiu As Single, t As Single
        Dim QW As Object, yj As Object, K As Object, yv As Object, Qi As Object, nPl As Object, Ze As Object
        Dim nBigZero As Short, nLayerFrom As Short, str As String

        WriteZWL("", True)
        WriteSpace(4)
        SetBlackBold()
        WriteZW("3.土压力为零点距离坑底距离d的计算：", False)
        WriteZWL("", True)
        SetDefault()
        Input(nFileNum, str)
        Input(nFileNum, Qi)
        Input(nFileNum, Ze)
        Input(nFileNum, nPl)
        Input(nFileNum, yv)
        Input(nFileNum, K)
        Input(nFileNum, C)
        WriteSpace(4)
        WriteZW("桩的被动、主动土压力差值系数为：", False)
        WriteZWL("", True)
        WriteSpace(8)
        ' B = ((Qi − Ze) − (nPl − yv)) / K, printed with unit kN/m³. For example, 60, 20, 30, 10
        ' and 4 print as ((60−20)−(30−10))/4 = 5.00, but 5.00 appears only because C holds it.
        WriteZW("B = ((", False)
        WriteZW(Format(Qi, "###0.00") + "-", False)
        WriteZW(Format(Ze, "###0.00") + ")-(", False)
        WriteZW(Format(nPl, "###0.00") + "-", False)
        WriteZW(Format(yv, "###0.00") + "))/", False)
        WriteZW(Format(K, "###0.00") + "=", False)
        WriteZW(Format(C, "###0.00") + "kN/m", False)
        WriteUpNote("3")
        WriteZWL("", True)
        Input(nFileNum, nLayerFrom)

        WriteSpace(8)
        WriteZW("d = ", False)
        ' One term per layer: flag 1 prints QW alone, and any other flag prints (yj − Qiu)/QW.
        ' Terms are joined by "+" and followed by the total t from the file.
        For j = 1 To nLayerFrom
            Input(nFileNum, nBigZero)
            Input(nFileNum, QW)
            Input(nFileNum, yj)
            Input(nFileNum, Qiu)
            If nBigZero = 1 Then
                WriteZW(Format(QW, "###0.00"), False)
            Else
                WriteZW("(" + Format(yj, "###0.00") + "-", False)
                WriteZW(Format(Qiu, "###0.00") + ")/", False)
                WriteZW(Format(QW, "###0.00"), False)
            End If
            If j <> nLayerFrom Then
                WriteZW("+", False)
            End If
        Next j
        Input(nFileNum, t)
        WriteZW(" = " + Format(t, "###0.00") + "m", False)

        WriteZWL("", True)
        ' The flag and the adjusted depth are always read to keep the stream aligned, but the
        ' adjustment sentence is printed only when the flag is 1.
        Input(nFileNum, nBigZero) '土压力为零点是否在调整之下
        Input(nFileNum, t)
        If nBigZero = 1 Then
            WriteSpace(8)
            WriteZW("土压力为0点指定调整为坑底以下d = " + Format(t, "###0.00") + "m。", False)
            WriteZWL("", True)
        End If


    End Sub
    ''' <summary>
    ''' Writes the moment Ma of the pressures above D about D, splitting each trapezoidal slice into
    ''' a rectangle and a triangle. Each slice reads a type code and six values, and the expression
    ''' prints one slice per line with continuation lines indented 13 spaces. The total is read from
    ''' the file. Write_Book calls this after Write_PressTu, which matches the file order.
    ''' </summary>
    Private Sub Write_WanJu1(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim j As Short, M As Short
        Dim QW As Object, yj As Object, yv As Object
        Dim C As Single, K As Single, Qiu As Single, t As Single
        Dim nLayerFrom As Short, str As String

        WriteZWL("", True)
        Input(nFileNum, str)
        Input(nFileNum, nLayerFrom)
        WriteSpace(4)
        WriteZW("D点以上土压力对D点的力矩(梯形转为矩形与三角形计算)：", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("M", False)
        WriteDownNote("a")
        WriteZW(" = ", False)
        For j = 1 To nLayerFrom
            Input(nFileNum, M)  '矩形或三角形
            Input(nFileNum, yj)
            Input(nFileNum, C)
            Input(nFileNum, QW)
            Input(nFileNum, Qiu)
            Input(nFileNum, yv)
            Input(nFileNum, K)
            ' Type 1 is a rectangle yj×yv×(K + yv/2), left out when yj is at most 0.001, plus a
            ' triangle (QW − yj)×yv/2×(K + yv/3). With yj = 10, QW = 16, yv = 2 and K = 3, that is
            ' 10×2×4 = 80 plus 6×1×3.67 ≈ 22, about 102.
            If M = 1 Then
                If j <> 1 Then
                    WriteSpace(13)
                End If
                If yj > 0.001 Then
                    WriteZW(Format(yj, "###0.00") + "×", False)
                    WriteZW(Format(yv, "###0.00") + "×(", False)
                    WriteZW(Format(K, "###0.00") + "+", False)
                    WriteZW(Format(yv, "###0.00") + "/2.0)+", False)
                End If

                WriteZW("(" + Format(QW, "###0.00") + "-", False)
                WriteZW(Format(yj, "###0.00") + ")×", False)
                WriteZW(Format(yv, "###0.00") + "/2.0×(", False)
                WriteZW(Format(K, "###0.00") + "+", False)
                WriteZW(Format(yv, "###0.00") + "/3.0)", False)
                If j <> nLayerFrom Then
                    WriteZW("+", False)
                End If
            ElseIf M = 2 Then
                If j <> 1 Then
                    WriteSpace(13)
                End If
                WriteZW("(" + Format(yj, "###0.00") + "-", False)
                WriteZW(Format(C, "###0.00") + ")×", False)
                WriteZW(Format(yv, "###0.00") + "×(", False)
                WriteZW(Format(K, "###0.00") + "+", False)
                WriteZW(Format(yv, "###0.00") + "/2.0)+(", False)
                WriteZW(Format(QW, "###0.00") + "-", False)
                WriteZW(Format(Qiu, "###0.00") + "-", False)
                WriteZW(Format(yj, "###0.00") + "+", False)
                WriteZW(Format(C, "###0.00") + ")×", False)
                WriteZW(Format(yv, "###0.00") + "/2.0×(", False)
                WriteZW(Format(K, "###0.00") + "+", False)
                WriteZW(Format(yv, "###0.00") + "/3.0)", False)
                If j <> nLayerFrom Then
                    WriteZW("+", False)
                End If
            ElseIf M = 3 Then
                If j <> 1 Then
                    WriteSpace(13)
                End If
                WriteZW("(" + Format(yj, "###0.00") + "-", False)
                WriteZW(Format(C, "###0.00") + ")×", False)
                WriteZW(Format(yv, "###0.00") + "/2.0×(", False)
                WriteZW(Format(K, "###0.00") + "+", False)
                WriteZW(Format(QW, "###0.00") + "-", False)
                WriteZW(Format(yv, "###0.00") + "/3.0)", False)
                If j <> nLayerFrom Then
                    WriteZW("+", False)
                End If
            End If
            WriteZWL("", True)
        Next j
        ' The total, in kN.m per metre of wall, is read after the last slice and not summed here.
        Input(nFileNum, t)
        WriteSpace(10)
        WriteZW(" = " + Format(t, "###0.00") + "kN.m/m", False)
        WriteZWL("", True)
    End Sub
    ''' <summary>
    ''' Writes section 4's resultant Ea of the pressures above D as one trapezoid area per slice:
    ''' type 1 is (yv + QW)×Qi/2, type 2 is (yv − C + QW − Qiu)×Qi/2, and type 3 is (yv − C)×Qi/2.
    ''' For example, type 1 with 5, 9 and 2 prints (5.00+9.00)×2.00/2.0, an area of 14. The total is
    ''' read from the file.
    ''' </summary>
    Private Sub Write_PressTu(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim i As Short, j As Short, C As Single, Qiu As Single, Ea As Single
        Dim nType As Object, yv As Object, QW As Object, Qi As Object
        Dim nvLayerFrom As Short, str As String

        WriteZWL("", True)
        Input(nFileNum, str)
        Input(nFileNum, nvLayerFrom)
        WriteSpace(4)
        SetBlackBold()
        WriteZW("4.D点以上土压力对D点的力矩与合力计算：", False)
        WriteZWL("", True)
        SetDefault()
        WriteSpace(4)
        WriteZW("D点以上土压力对桩(墙)土压力的合力：", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("E", False)
        WriteDownNote("a")
        WriteZW(" = ", False)
        For j = 1 To nvLayerFrom
            i = 0
            Input(nFileNum, nType)  '矩形或三角形
            Input(nFileNum, yv)
            Input(nFileNum, C)
            Input(nFileNum, QW)
            Input(nFileNum, Qiu)
            Input(nFileNum, Qi)
            ' A type-1 slice whose two pressures sum to 0.001 or less is left out of the
            ' expression entirely, including its indent and line break.
            If nType = 1 Then
                If (yv + QW) > 0.001 And j <> 1 Then
                    WriteSpace(13)
                End If
                If (yv + QW) > 0.001 Then
                    WriteZW("(" + Format(yv, "###0.00") + "+", False)
                    WriteZW(Format(QW, "###0.00") + ")×", False)
                    WriteZW(Format(Qi, "###0.00") + "/2.0", False)
                    If j <> nvLayerFrom Then
                        WriteZW("+", False)
                    End If
                    i = 1
                End If
            ElseIf nType = 2 Then
                If j <> 1 Then
                    WriteSpace(13)
                End If
                WriteZW("(" + Format(yv, "###0.00") + "-", False)
                WriteZW(Format(C, "###0.00") + "+", False)
                WriteZW(Format(QW, "###0.00") + "-", False)
                WriteZW(Format(Qiu, "###0.00") + ")×", False)
                WriteZW(Format(Qi, "###0.00") + "/2.0", False)
                If j <> nvLayerFrom Then
                    WriteZW("+", False)
                End If
                i = 1
            ElseIf nType = 3 Then
                If j <> 1 Then
                    WriteSpace(13)
                End If
                WriteZW("(" + Format(yv, "###0.00") + "-", False)
                WriteZW(Format(C, "###0.00") + ")×", False)
                WriteZW(Format(Qi, "###0.00") + "/2.0", False)
                If j <> nvLayerFrom Then
                    WriteZW("+", False)
                End If
                i = 1
            End If
            ' i records whether this slice wrote anything, so skipped slices and unknown type
            ' codes leave no empty line.
            If i = 1 Then
                WriteZWL("", True)
            End If
        Next j
        Input(nFileNum, Ea)
        WriteSpace(10)
        WriteZW(" = " + Format(Ea, "###0.00") + "kN/m", False)
        WriteZWL("", True)
    End Sub

    ''' <summary>
    ''' Writes the cantilever embedment for stage 1. It prints the distance y of Ea from D, then
    ''' branches on a code from the file. Codes 0, 2, 3, 4 and 5 print required lengths. Code 1
    ''' prints the full derivation: pressures at D, the four coefficients of a quartic in t, its
    ''' root and the total length. Any other code writes only the y line. Each branch reads a
    ''' different layout, so the code must match the file.
    ''' </summary>
    Private Sub Write_YY(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim d As Single, C3 As Single, yv2 As Single, Fy1 As Single, Ea2 As Single, yv As Single, h As Single
        Dim y2 As Single, yj As Single, Ze As Single, y As Single
        Dim C As Object, Fj As Object, C2 As Object, K1 As Object, QW As Object, yv1 As Object, C1 As Object, Qiu As Object
        Dim Fy As Object, Ea1 As Object, Ep As Object, Cn As Object, Ea As Object
        Dim b As Object, a As Object, t As Object, K As Object, y1 As Object, Cw As Object
        Dim j As Short, i As Short, ny As Short, nType As Short
        Dim Qianru As Object, nHow As Object, Qa As Object, Qb As Object, nvLayerFrom As Object, Qi As Object, Cu As Object
        Dim str As String

        WriteZWL("", True)
        Input(nFileNum, str)
        WriteSpace(4)
        SetBlackBold()
        WriteZW("5.悬臂桩嵌入D点以下距离t的计算：", False)
        WriteZWL("", True)
        SetDefault()
        WriteSpace(4)
        WriteZW("合力E", False)
        WriteDownNote("a")
        WriteZW("到D点的距离：", False)
        WriteZWL("", True)
        ' y is moment divided by resultant, for example 102.00/30.00 = 3.40 m. The quotient is
        ' read from the file, not computed.
        Input(nFileNum, Qianru)
        Input(nFileNum, Ea)
        Input(nFileNum, y)
        WriteSpace(8)
        WriteZW("y = ", False)
        WriteZW(Format(Qianru, "###0.00") + "/" + Format(Ea, "###0.00"), False)
        WriteZW(" = " + Format(y, "###0.00") + "m", False)
        WriteZWL("", True)
        Input(nFileNum, nType)  '规范
        If nType = 0 Then
            Input(nFileNum, d)
            WriteSpace(4)
            WriteZW("根据规范条得到桩(墙)需要的总长度为", False)
            WriteZW(Format(d, "###0.00") + "m", False)
            WriteZWL("", True)
            Input(nFileNum, i)
            Input(nFileNum, K)
            Input(nFileNum, y1)
            Input(nFileNum, y2)
            ' Minimum-embedment rule: when i is below 2 and the depth y1 is less than 0.3×K, the
            ' length is y2 + 0.3×K, computed here. With y2 = 8 and K = 10, this prints
            ' 8.00+0.3×10.00=11.00m.
            If i < 2 And y1 < 0.3 * K Then
                WriteSpace(4)
                WriteZW("考虑到规范的要求当桩埋深小于0.3倍的基坑深度时,桩埋深取0.3倍基坑深度：", False)
                WriteZWL("", True)
                WriteSpace(8)
                WriteZW("L = " + Format(y2, "###0.00") + "+0.3×", False)
                WriteZW(Format(K, "###0.00") + "=", False)
                WriteZW(Format(y2 + 0.3 * K, "###0.00") + "m", False)
                WriteZWL("", True)
            End If
        ElseIf nType = 2 Then
            Input(nFileNum, d)
            WriteSpace(4)
            WriteZW("根据规范B.0.2条得到桩(墙)需要的入土深度为", False)
            WriteZW(Format(d, "###0.00") + "m", False)
            WriteZWL("", True)
            Input(nFileNum, i)
            Input(nFileNum, K)
            Input(nFileNum, y1)
            Input(nFileNum, y2)
            WriteSpace(4)
            WriteZW("根据规范C.0.2.5条得到桩(墙)需要的入土深度为", False)
            WriteZW("(1.1~1.3)×" + Format(y1, "###0.00") + "=", False)
            WriteZW(Format(1.1 * y1, "###0.00") + "m~", False)
            WriteZW(Format(1.3 * y1, "###0.00") + "m", False)
            WriteZWL("", True)

            WriteSpace(4)
            WriteZW("根据规范C.0.2.5条得到桩(墙)需要的总长度为", False)
            WriteZW(Format(y2 + 1.1 * y1, "###0.00") + "m~", False)
            WriteZW(Format(y2 + 1.3 * y1, "###0.00") + "m", False)
            WriteZWL("", True)

        ElseIf nType = 3 Then
            ' Codes 3 and 4 read the same five values and print the depth y1 and the total y2 + d
            ' + 1.2×y1, computed here. For y2 = 8, d = 0.5 and y1 = 4 that is 13.30. Only code 3's
            ' text cites clause numbers.
            Input(nFileNum, d)
            Input(nFileNum, i)
            Input(nFileNum, K)
            Input(nFileNum, y1)
            Input(nFileNum, y2)
            WriteSpace(4)
            WriteZW("根据规范6.2.7-1条得到桩(墙)需要的D点以下深度为", False)
            WriteZW(Format(y1, "###0.00") + "m", False)
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("根据规范6.2.7-2条得到桩(墙)需要的总长度为", False)
            WriteZW(Format(y2 + d + 1.2 * y1, "###0.00") + "m", False)
            WriteZWL("", True)
        ElseIf nType = 4 Then

            Input(nFileNum, d)
            Input(nFileNum, i)
            Input(nFileNum, K)
            Input(nFileNum, y1)
            Input(nFileNum, y2)
            WriteSpace(4)
            WriteZW("桩(墙)需要的D点以下深度为", False)
            WriteZW(Format(y1, "###0.00") + "m", False)
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("桩(墙)需要的总长度为", False)
            WriteZW(Format(y2 + d + 1.2 * y1, "###0.00") + "m", False)
            WriteZWL("", True)

        ElseIf nType = 5 Then
            ' Code 5 matches code 0 except that its sentences cite no clause: a total length from
            ' the file and the same 0.3×K minimum-embedment check.
            Input(nFileNum, d)
            WriteSpace(4)
            WriteZW("桩(墙)需要的总长度为", False)
            WriteZW(Format(d, "###0.00") + "m", False)
            WriteZWL("", True)
            Input(nFileNum, i)
            Input(nFileNum, K)
            Input(nFileNum, y1)
            Input(nFileNum, y2)
            If i < 2 And y1 < 0.3 * K Then
                WriteSpace(4)
                WriteZW("当桩埋深小于0.3倍的基坑深度时,桩埋深取0.3倍基坑深度：", False)
                WriteZWL("", True)
                WriteSpace(8)
                WriteZW("L = " + Format(y2, "###0.00") + "+0.3×", False)
                WriteZW(Format(K, "###0.00") + "=", False)
                WriteZW(Format(y2 + 0.3 * K, "###0.00") + "m", False)
                WriteZWL("", True)
            End If
        ElseIf nType = 1 Then
            ' Code 1 writes the active and then the passive pressure at D without surface load.
            ' Each is printed like the layer pressures in Write_Ea_Press and Write_Ep_Press but
            ' from its own record, and the quartic follows.
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("D点处桩(墙)的主动土压力(不计地面荷载)：", False)
            WriteZWL("", True)
            Input(nFileNum, ny)
            Input(nFileNum, nvLayerFrom)
            Input(nFileNum, Qi)
            Input(nFileNum, Cu)
            Input(nFileNum, Ze)
            Input(nFileNum, Qa)
            Input(nFileNum, Qb)
            Input(nFileNum, Cn)
            Input(nFileNum, yv)
            Input(nFileNum, Cw)
            Input(nFileNum, yj)
            Input(nFileNum, nHow)
            WriteSpace(8)
            WriteZW("E", False)
            WriteDownNote("aD")
            WriteZW(" = (", False)
            ' i notes whether any term was printed. If there are no weight×thickness pairs and the
            ' surcharge is 0.01 or less, "0.0" is written so the parentheses are not empty, giving
            ' (0.0)×tg²(45−yv/2).
            i = 0
            For j = 1 To nHow
                Input(nFileNum, y1)
                Input(nFileNum, K)
                If j <> 1 Then
                    WriteZW("+", False)
                End If
                WriteZW(Format(K, "###0.00") + "×", False)
                WriteZW(Format(y1, "###0.00"), False)
                i = 1
            Next j
            If (Qa + Qb) > 0.01 Then
                WriteZW("+" + Format(Qa + Qb, "###0.00"), False)
                i = 1
            End If
            If i = 0 Then
                WriteZW("0.0", False)
            End If
            WriteZW(")×" + "tg", False)
            WriteUpNote("2")
            WriteZW("(45-" + Format(yv, "###0.00") + "/2)", False)
            WriteZW("-2×" + Format(Cn, "###0.00") + "×" + "tg", False)
            WriteZW("(45-" + Format(yv, "###0.00") + "/2)", False)
            If ny = 1 Then
                WriteZW("+" + Format(Cw, "###0.00"), False)
                WriteZW("×" + Format(Qi / 10.0, "###0.00"), False)
                WriteZW("×10.0", False)
                WriteZW("-" + Format(Cw, "###0.00"), False)
                WriteZW("×" + Format(Ze, "###0.00"), False)
                WriteZW("×10.0" + "×" + "tg", False)
                WriteUpNote("2")
                WriteZW("(45-" + Format(Cu, "###0.00") + "/2)", False)
            End If
            WriteZWL("", True)

            ' K is reused for the computed active pressure at D. It is printed divided by yj,
            ' flagged and set to zero when negative, and shown with its factor only when yj is
            ' outside 0.99 to 1.01.
            Input(nFileNum, K)
            WriteSpace(11)
            WriteZW(" = " + Format(K / yj, "###0.00") + "kN/m", False)
            If K < 0.0 Then
                WriteZW("(取0.0kN/m)", False)
            End If

            WriteZWL("", True)
            If K < 0.0 Then
                K = 0.0
            End If
            If yj < 0.99 Or yj > 1.01 Then
                WriteSpace(8)
                WriteZW("E", False)
                WriteDownNote("aD")
                WriteZW("=" + Format(K / yj, "###0.00"), False)
                WriteZW("×" + Format(yj, "###0.00"), False)
                WriteZW("=" + Format(K, "###0.00") + "kN/m", False)
                WriteZWL("", True)
            End If
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("D点处桩(墙)的被动土压力(不计地面荷载)：", False)
            WriteZWL("", True)
            ' The passive record at D has ten values before its pairs, two fewer than the active
            ' record. The Cw×Qi term appears both inside and after the parentheses, as in
            ' Write_Ep_Press.
            Input(nFileNum, ny)
            Input(nFileNum, nvLayerFrom)
            Input(nFileNum, Qi)
            Input(nFileNum, Qa)
            Input(nFileNum, Qb)
            Input(nFileNum, Cn)
            Input(nFileNum, yv)
            Input(nFileNum, Cw)
            Input(nFileNum, yj)
            Input(nFileNum, nHow)
            WriteSpace(8)
            WriteZW("E", False)
            WriteDownNote("pD")
            WriteZW(" = (", False)
            i = 0
            For j = 1 To nHow
                Input(nFileNum, y1)
                Input(nFileNum, K)
                ' Here i marks that the first term is done, so "+" is written before every term
                ' except the first.
                If i = 1 Then
                    WriteZW("+", False)
                Else
                    i = 1
                End If
                WriteZW(Format(K, "###0.00") + "×", False)
                WriteZW(Format(y1, "###0.00"), False)
            Next j
            If ny = 1 Then
                WriteZW("-" + Format(Cw, "###0.00"), False)
                WriteZW("×" + Format(Qi / 10.0, "###0.00"), False)
                WriteZW("×10.0", False)
            End If
            If (Qa + Qb) > 0.01 Then
                WriteZW("+" + Format(Qa + Qb, "###0.00"), False)
            End If
            WriteZW(")×" + "tg", False)
            WriteUpNote("2")
            WriteZW("(45+" + Format(yv, "###0.00") + "/2)", False)
            WriteZW("+2×" + Format(Cn, "###0.00") + "×" + "tg", False)
            WriteZW("(45+" + Format(yv, "###0.00") + "/2)", False)
            If ny = 1 Then
                WriteZW("+" + Format(Cw, "###0.00"), False)
                WriteZW("×" + Format(Qi / 10.0, "###0.00"), False)
                WriteZW("×10.0", False)
            End If


            WriteZWL("", True)

            Input(nFileNum, K)
            WriteSpace(11)
            WriteZW(" = " + Format(K / yj, "###0.00") + "kN/m", False)
            If K < 0.0 Then
                WriteZW("(取0.0kN/m)", False)
            End If
            WriteZWL("", True)
            If K < 0.0 Then
                K = 0.0
            End If
            If yj < 0.99 Or yj > 1.01 Then
                WriteSpace(8)
                WriteZW("E", False)
                WriteDownNote("pD")
                WriteZW("=" + Format(K / yj, "###0.00"), False)
                WriteZW("×" + Format(yj, "###0.00"), False)
                WriteZW("=" + Format(K, "###0.00") + "kN/m", False)
                WriteZWL("", True)
            End If
            WriteZWL("", True)
            ' Sixteen values feed the quartic coefficients and its root d. Unlike most of the
            ' report, the coefficients are computed here from these values and printed both as a
            ' formula and as a result.
            Input(nFileNum, Ep)
            Input(nFileNum, Ea1)
            Input(nFileNum, Ea2)
            Input(nFileNum, Fy)
            Input(nFileNum, Fy1)
            Input(nFileNum, yv1)
            Input(nFileNum, Qiu)
            Input(nFileNum, QW)
            Input(nFileNum, C1)
            Input(nFileNum, yv2)
            Input(nFileNum, Fj)
            Input(nFileNum, K1)
            Input(nFileNum, C)
            Input(nFileNum, C2)
            Input(nFileNum, C3)
            Input(nFileNum, d)
            WriteSpace(4)
            WriteZW("距离t联立方程的系数分别为：", False)
            WriteZWL("", True)
            WriteSpace(8)
            WriteZW("C", False)
            WriteDownNote("3")
            WriteZW(" = (" + Format(Ep, "###0.00") + "-", False)
            WriteZW(Format(Ea1, "###0.00") + ")/", False)
            WriteZW(Format(Ea2, "###0.00"), False)
            ' C3 = (Ep − Ea1)/Ea2, held in t; for example, (50 − 20)/10 = 3.00.
            t = (Ep - Ea1) / Ea2
            WriteZW(" = " + Format(t, "###0.00"), False)
            WriteZWL("", True)
            WriteSpace(8)
            WriteZW("C", False)
            WriteDownNote("2")
            WriteZW(" = -8×" + Format(Fy, "###0.00") + "/", False)
            WriteZW(Format(Fy1, "###0.00"), False)
            ' C2 = −8×Fy/Fy1, held in a; Fy = 3 and Fy1 = 2 give −12.00.
            a = -8 * Fy / Fy1
            WriteZW(" = " + Format(a, "###0.00"), False)
            WriteZWL("", True)
            WriteSpace(8)
            WriteZW("C", False)
            WriteDownNote("1")
            WriteZW(" = -6×" + Format(yv1, "###0.00") + "×(2×", False)
            WriteZW(Format(Qiu, "###0.00") + "×", False)
            WriteZW(Format(QW, "###0.00") + "+", False)
            WriteZW(Format(C1, "###0.00") + "-", False)
            WriteZW(Format(yv2, "###0.00") + ")/", False)
            WriteZW(Format(QW, "###0.00"), False)
            WriteUpNote("2")
            ' C1 = −6×yv1×(2×Qiu×QW + C1 − yv2)/QW², held in b. The printed formula shows one
            ' division by QW with a squared superscript, which matches the two divisions in the
            ' code.
            b = -(6.0 * yv1 * (2 * Qiu * QW + C1 - yv2) / QW / QW)
            WriteZW(" = " + Format(b, "###0.00"), False)
            WriteZWL("", True)
            WriteSpace(8)
            WriteZW("C", False)
            WriteDownNote("0")
            WriteZW(" = -(6×" + Format(Fj, "###0.00") + "×", False)
            WriteZW(Format(K1, "###0.00") + "×(", False)
            WriteZW(Format(C2, "###0.00") + "-", False)
            WriteZW(Format(C3, "###0.00") + ")+4×", False)
            WriteZW(Format(Fj, "###0.00"), False)
            WriteUpNote("2")
            WriteZW(")/" + Format(C, "###0.00"), False)
            WriteUpNote("2")

            ' C0 is divided by C twice, as the printed formula shows.
            h = -(6.0 * Fj * K1 * (C2 - C3) + 4 * Fj * Fj) / C / C

            WriteZW(" = " + Format(h, "###0.00"), False)
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("一元四次方程为：", False)
            WriteZWL("", True)
            WriteZWL("", True)
            WriteSpace(8)
            WriteZW("t", False)
            WriteUpNote("4")
            ' Only positive coefficients get an explicit "+", while negative ones carry the minus
            ' sign that Format produces. So C3 = 3 and C2 = −12 print as t⁴+3.00t³-12.00t².
            If t > 0 Then
                WriteZW("+", False)
            End If
            WriteZW(Format(t, "###0.00"), False)
            WriteZW("t", False)
            WriteUpNote("3")
            If a > 0 Then
                WriteZW("+", False)
            End If
            WriteZW(Format(a, "###0.00"), False)
            WriteZW("t", False)
            WriteUpNote("2")
            If b > 0 Then
                WriteZW("+", False)
            End If
            WriteZW(Format(b, "###0.00"), False)
            WriteZW("t", False)

            If h > 0 Then
                WriteZW("+", False)
            End If
            WriteZW(Format(h, "###0.00") + " = 0.0", False)
            WriteZWL("", True)
            WriteZWL("", True)
            WriteSpace(4)
            ' The root d is read from the file; the quartic is only displayed, not solved here.
            WriteZW("解一元四次方程，得 t = " + Format(d, "###0.00") + "m", False)
            WriteZWL("", True)


            ' h, b, a, t and K are reused for the total-length line L = h + b + a×t = K. All five
            ' come from the file, so the printed sum is not recomputed.
            Input(nFileNum, h)
            Input(nFileNum, b)
            Input(nFileNum, a)
            Input(nFileNum, t)
            Input(nFileNum, K)
            WriteSpace(4)
            WriteZW("桩(墙)需要的总长度为:", False)
            WriteZWL("", True)
            WriteSpace(8)
            WriteZW("L = " + Format(h, "###0.00") + "+", False)
            WriteZW(Format(b, "###0.00") + "+", False)
            WriteZW(Format(a, "###0.00") + "×", False)
            WriteZW(Format(t, "###0.00") + " = ", False)
            WriteZW(Format(K, "###0.00") + "m", False)

            WriteZWL("", True)
        End If
    End Sub

    ''' <summary>
    ''' Writes the embedment for braced stages. It lists the support forces, each support's distance
    ''' to D, the last support's reaction and the assumed reaction at D. It then branches on a code
    ''' (0, 2, 3 and 4 print lengths; 1 prints the derivation) and ends with forces multiplied by
    ''' the calculation width. Only those products and the 0.2, 0.3, 1.1, 1.2 and 1.3 multiples are
    ''' computed; every other value is read.
    ''' </summary>
    Private Sub Write_EE(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim z As Single, y As Single, QW As Single, h As Single, t As Single
        Dim Ea As Object, Ze As Object, yv As Object, yv2 As Object, yv1 As Object
        Dim b As Object, a As Object, K As Object, Pi As Object, Cu As Object, j As Object, Qi As Object
        Dim nPl As Short, ny As Short, nvLayerFrom As Short, str As String

        WriteZWL("", True)
        Input(nFileNum, str)
        Input(nFileNum, nvLayerFrom)
        Input(nFileNum, yv)
        Input(nFileNum, QW)
        WriteSpace(4)
        SetBlackBold()
        WriteZW("5.桩(墙)嵌入D点以下距离t的计算：", False)
        WriteZWL("", True)
        SetDefault()
        ' With n supports, forces are listed for supports 1 to n−1 only, and the text says each
        ' uses the value from stage j+1. With one support this loop does not run.
        For j = 1 To nvLayerFrom - 1
            WriteSpace(4)
            WriteZW("第" + Format(j, "###0"), False)
            WriteZW("层支撑力取第" + Format(j + 1, "###0") + "阶段的值：", False)
            WriteZWL("", True)
            WriteSpace(8)
            WriteZW("E", False)
            WriteDownNote(Format(j, "###0"))
            Input(nFileNum, Pi)
            WriteZW(" = " + Format(Pi, "###0.00") + "kN/m", False)
            WriteZWL("", True)
        Next j
        ' Distances a1 to an from each support to D, one per support including the last.
        For j = 1 To nvLayerFrom
            WriteSpace(4)
            WriteZW("第" + Format(j, "###0"), False)
            WriteZW("层支撑到D点距离：", False)
            WriteZWL("", True)
            WriteSpace(8)
            WriteZW("a", False)
            WriteDownNote(Format(j, "###0"))
            Input(nFileNum, Pi)
            WriteZW(" = " + Format(Pi, "###0.00") + "m", False)
            WriteZWL("", True)


        Next j
        WriteSpace(4)
        WriteZW("第" + Format(nvLayerFrom, "###0"), False)
        WriteZW("层支撑反力：", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("E", False)
        WriteDownNote(Format(nvLayerFrom, "###0"))
        WriteZW(" = ", False)
        ' The last support's reaction is printed as a first value minus the sum of Ej×aj over the
        ' earlier supports, divided by a further value. The parentheses appear only when there is
        ' an earlier support, so a single support prints just X/Y.
        If nvLayerFrom <> 1 Then
            WriteZW("(", False)
        End If
        Input(nFileNum, Pi)
        WriteZW(Format(Pi, "###0.00"), False)

        For j = 1 To nvLayerFrom - 1
            Input(nFileNum, Pi)
            Input(nFileNum, Cu)
            WriteZW("-", False)
            WriteZW(Format(Pi, "###0.00") + "×", False)
            WriteZW(Format(Cu, "###0.00"), False)
        Next j
        If nvLayerFrom <> 1 Then
            WriteZW(")", False)
        End If
        Input(nFileNum, Pi)
        WriteZW("/" + Format(Pi, "###0.00"), False)

        Input(nFileNum, Pi)
        WriteZW(" = " + Format(Pi, "###0.00") + "kN/m", False)

        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("假设支座D点的支撑反力：", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("E", False)
        WriteDownNote("D")
        WriteZW(" = ", False)
        ' ED is printed as a first value minus all n support forces, followed by the result from
        ' the file; with two supports, for example, 120 − 40 − 50 = 30.
        Input(nFileNum, Pi)
        WriteZW(Format(Pi, "###0.00"), False)
        For j = 1 To nvLayerFrom
            Input(nFileNum, Pi)
            WriteZW("-", False)
            WriteZW(Format(Pi, "###0.00"), False)
        Next j
        WriteZW(" = ", False)
        Input(nFileNum, Pi)
        WriteZW(Format(Pi, "###0.00") + "kN/m", False)

        WriteZWL("", True)
        ' Any code other than 0 to 4 writes nothing in this part. Codes 3 and 4 start with an
        ' extra value z that enters the total.
        Input(nFileNum, ny)
        If ny = 0 Then
            Input(nFileNum, Pi)
            WriteSpace(4)
            WriteZW("根据规范得到桩(墙)需要的总长度为", False)
            WriteZW(Format(Pi, "###0.00") + "m", False)
            WriteZWL("", True)
            Input(nFileNum, nPl)
            Input(nFileNum, Pi)
            Input(nFileNum, Cu)
            Input(nFileNum, t)
            ' Minimum embedment: the floor is 0.3×Pi when nPl is below 2 and 0.2×Pi otherwise, and
            ' it applies only when Cu is smaller than the floor. For example, nPl = 2, Pi = 10, Cu
            ' = 1.5 and t = 8 print 8.00+0.2×10.00=10.00m.
            If nPl < 2 And Cu < 0.3 * Pi Then
                WriteSpace(4)
                WriteZW("考虑到规范的要求当桩埋深小于0.3倍的基坑深度时,桩埋深取0.3倍基坑深度：", False)
                WriteZWL("", True)
                WriteSpace(8)
                WriteZW("L = " + Format(t, "###0.00") + "+0.3×", False)
                WriteZW(Format(Pi, "###0.00") + "=", False)
                WriteZW(Format(t + 0.3 * Pi, "###0.00") + "m", False)
                WriteZWL("", True)

            ElseIf nPl >= 2 And Cu < 0.2 * Pi Then
                WriteSpace(4)
                WriteZW("考虑到规范的要求当桩埋深小于0.2倍的基坑深度时,桩埋深取0.2倍基坑深度：", False)
                WriteZWL("", True)
                WriteSpace(8)
                WriteZW("L = " + Format(t, "###0.00") + "+0.2×", False)
                WriteZW(Format(Pi, "###0.00") + "=", False)
                WriteZW(Format(t + 0.2 * Pi, "###0.00") + "m", False)
                WriteZWL("", True)
            End If

        ElseIf ny = 2 Then
            ' Code 2 prints the depth from the file, then 1.1 to 1.3 times Cu and the total t plus
            ' that range, all computed here.
            Input(nFileNum, Pi)
            WriteSpace(4)
            WriteZW("根据规范C.0.2.4条得到桩(墙)需要的入土深度为", False)
            WriteZW(Format(Pi, "###0.00") + "m", False)
            WriteZWL("", True)
            Input(nFileNum, nPl)
            Input(nFileNum, Pi)
            Input(nFileNum, Cu)
            Input(nFileNum, t)
            WriteSpace(4)
            WriteZW("根据规范C.0.2.5条得到桩(墙)需要的入土深度为", False)
            WriteZW("(1.1~1.3)×" + Format(Cu, "###0.00") + "=", False)
            WriteZW(Format(1.1 * Cu, "###0.00") + "m~", False)
            WriteZW(Format(1.3 * Cu, "###0.00") + "m", False)
            WriteZWL("", True)

            WriteSpace(4)
            WriteZW("根据规范C.0.2.5条得到桩(墙)需要的总长度为", False)
            WriteZW(Format(t + 1.1 * Cu, "###0.00") + "m~", False)
            WriteZW(Format(t + 1.3 * Cu, "###0.00") + "m", False)
            WriteZWL("", True)

        ElseIf ny = 3 Then
            ' Codes 3 and 4 print the total t + z + 1.2×Cu, computed here; for example, 8 + 0.5 +
            ' 1.2×4 = 13.30. Only code 3 cites clause numbers.
            Input(nFileNum, z)
            Input(nFileNum, nPl)
            Input(nFileNum, Pi)
            Input(nFileNum, Cu)
            Input(nFileNum, t)
            WriteSpace(4)
            WriteZW("根据规范6.2.7-1条得到桩(墙)需要的D点以下深度为", False)
            WriteZW(Format(Cu, "###0.00") + "m", False)
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("根据规范6.2.7-2条得到桩(墙)需要的总长度为", False)
            WriteZW(Format(t + z + 1.2 * Cu, "###0.00") + "m", False)
            WriteZWL("", True)
        ElseIf ny = 4 Then
            Input(nFileNum, z)
            Input(nFileNum, nPl)
            Input(nFileNum, Pi)
            Input(nFileNum, Cu)
            Input(nFileNum, t)
            WriteSpace(4)
            WriteZW("桩(墙)需要的D点以下深度为", False)
            WriteZW(Format(Cu, "###0.00") + "m", False)
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("桩(墙)需要的总长度为", False)
            WriteZW(Format(t + z + 1.2 * Cu, "###0.00") + "m", False)
            WriteZWL("", True)

        ElseIf ny = 1 Then
            ' Code 1 prints the net pressure coefficient B for the layer at D, in the same form as
            ' in Write_P0_Press, and then t as a square root.
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("第" + Format(nvLayerFrom, "###0"), False)
            WriteZW("层土的力学指标--桩的被动、主动土压力差值系数为：", False)
            WriteZWL("", True)
            Input(nFileNum, yv1)
            Input(nFileNum, yv2)
            Input(nFileNum, Ze)
            Input(nFileNum, Ea)
            Input(nFileNum, Qi)
            Input(nFileNum, y)
            WriteSpace(8)
            WriteZW("B = ((", False)
            WriteZW(Format(yv1, "###0.00") + "-", False)
            WriteZW(Format(yv2, "###0.00") + ")-(", False)
            WriteZW(Format(Ze, "###0.00") + "-", False)
            WriteZW(Format(Ea, "###0.00") + "))/", False)
            WriteZW(Format(Qi, "###0.00") + "=", False)
            WriteZW(Format(y, "###0.00") + "kN/m", False)
            WriteUpNote("3")
            WriteZWL("", True)
            Input(nFileNum, Pi)
            Input(nFileNum, Cu)
            WriteSpace(4)
            WriteZW("桩(墙)嵌入D点以下的深度：", False)
            WriteZWL("", True)
            WriteSpace(8)
            WriteZW("t = (", False)
            ' Factor 6 is printed for a single support and 2 for several, giving t =
            ' (6×Pi/Cu)^(1/2) or (2×Pi/Cu)^(1/2). The result itself is read from the file.
            If nvLayerFrom = 1 Then
                WriteZW("6×", False)
            Else
                WriteZW("2×", False)
            End If
            WriteZW(Format(Pi, "###0.00") + "/", False)
            WriteZW(Format(Cu, "###0.00") + ")", False)
            WriteUpNote("1/2")
            Input(nFileNum, Pi)
            WriteZW(" = " + Format(Pi, "###0.00") + "m", False)
            WriteZWL("", True)
            ' Same total-length line as in Write_YY, L = h + b + a×K, with all five values from
            ' the file.
            Input(nFileNum, h)
            Input(nFileNum, b)
            Input(nFileNum, a)
            Input(nFileNum, K)
            Input(nFileNum, Pi)
            WriteSpace(4)
            WriteZW("桩(墙)需要的总长度为:", False)
            WriteZWL("", True)
            WriteSpace(8)
            WriteZW("L = " + Format(h, "###0.00") + "+", False)
            WriteZW(Format(b, "###0.00") + "+", False)
            WriteZW(Format(a, "###0.00") + "×", False)
            WriteZW(Format(K, "###0.00") + " = ", False)
            WriteZW(Format(Pi, "###0.00") + "m", False)
            WriteZWL("", True)
        End If
        ' The calculation width is read after the branch, and each force per metre is multiplied
        ' by it here. A width of 1.20 and 50.00 kN/m print 1.20×50.00=60.00kN.
        Input(nFileNum, Pi)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("考虑到桩(墙)的计算宽度为" + Format(Pi, "###0.00") + "m", False)
        WriteZWL("", True)
        ' One product per support, then one for ED, each reading its per-metre force from the
        ' file. Unlike the first force listing, this loop covers all n supports.
        For j = 1 To nvLayerFrom
            WriteSpace(12)
            Input(nFileNum, Cu)
            WriteZW("E", False)
            WriteDownNote(Format(j, "###0"))
            WriteZW("=" + Format(Pi, "###0.00"), False)
            WriteZW("×" + Format(Cu, "###0.00"), False)
            WriteZW("=" + Format(Pi * Cu, "###0.00") + "kN", False)
            WriteZWL("", True)
        Next j
        WriteSpace(12)
        Input(nFileNum, Cu)
        WriteZW("E", False)
        WriteDownNote("D")
        WriteZW("=" + Format(Pi, "###0.00"), False)
        WriteZW("×" + Format(Cu, "###0.00"), False)
        WriteZW("=" + Format(Pi * Cu, "###0.00") + "kN", False)
        WriteZWL("", True)
    End Sub
    ''' <summary>
    ''' Writes section 6: the maximum positive and negative bending moments and the elevations where
    ''' they occur. They are printed first per metre of wall, then multiplied by the calculation
    ''' width read after them.
    ''' </summary>
    Private Sub Write_Wmax(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim F As Object, z As Object, z1 As Object, z2 As Object
        Dim z4 As Single, str As String

        WriteZWL("", True)
        Input(nFileNum, str)
        WriteSpace(4)
        SetBlackBold()
        WriteZW("6.最大弯矩的计算：", False)
        WriteZWL("", True)
        SetDefault()
        WriteZWL("", True)
        Input(nFileNum, z)
        Input(nFileNum, z1)
        Input(nFileNum, z2)
        Input(nFileNum, z4)
        WriteSpace(4)
        WriteZW("而经过积分运算得到", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("最大正弯矩", False)
        WriteZW("M", False)
        WriteDownNote("umax")
        WriteZW("= " + Format(z, "###0.00") + "kN.m/m，", False)
        WriteZW("发生在标高" + Format(z1, "###0.00") + "m处；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("最大负弯矩", False)
        WriteZW("M", False)
        WriteDownNote("dmax")
        WriteZW("= " + Format(z2, "###0.00") + "kN.m/m，", False)
        WriteZW("发生在标高" + Format(z4, "###0.00") + "m处。", False)
        WriteZWL("", True)
        ' The width is read after the four moment values, and the products F×z and F×z2 are
        ' computed here. A width of 1.20 and 85.00 kN.m/m give 102.00 kN.m.
        Input(nFileNum, F)

        '考虑宽度
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("考虑到桩(墙)的计算宽度为" + Format(F, "###0.00") + "m", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("最大正弯矩", False)
        WriteZW("M", False)
        WriteDownNote("umax")
        WriteZW("=" + Format(F, "###0.00") + "×", False)
        WriteZW(Format(z, "###0.00"), False)
        WriteZW("=" + Format(F * z, "###0.00") + "kN.m，", False)
        WriteZW("发生在标高" + Format(z1, "###0.00") + "m处；", False)
        WriteZWL("", True)
        WriteSpace(8)
        WriteZW("最大负弯矩", False)
        WriteZW("M", False)
        WriteDownNote("dmax")
        WriteZW("=" + Format(F, "###0.00") + "×", False)
        WriteZW(Format(z2, "###0.00"), False)
        WriteZW("=" + Format(F * z2, "###0.00") + "kN.m，", False)
        WriteZW("发生在标高" + Format(z4, "###0.00") + "m处；", False)
        WriteZWL("", True)
    End Sub

End Class
