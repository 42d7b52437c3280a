' Turns a sequential, comma-delimited text file of retaining-wall calculation inputs and results
' into a formatted calculation report, using the writing helpers inherited from ReportWriterBase.
' WriteJiSuanShu is the entry point and hands over to Write_Book. Write_Book opens the file, reads
' the header codes that choose the title and the design-basis sentence, then calls Write_All_Data
' and Write_Cal_Data in turn on the same open file number. Every field is read with Input in
' strict order, so each method must consume exactly the fields the producing program wrote, in
' that sequence, or every later value is misread. Tables are laid out as fixed-width text by
' padding each cell with spaces up to a column width.
Imports TXTextControl
Imports System.Drawing.Printing
Imports System.Windows.Forms


Public Class jkzh_ZW_Simple
    Inherits ReportWriterBase
    ''' <summary>
    ''' Picture-insertion helper shared by the whole report; Write_All_Data calls it beside two
    ''' table headers and in the legend, passing strPath through on each call.
    ''' </summary>
    Dim PowerBmp As New InsertBmp

    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        JSS_Title()
        Write_Book(strPath, strWork)
        ' The field is cleared only after Write_Book returns, because Write_All_Data still calls
        ' the helper while the report is being written.
        PowerBmp = Nothing
    End Sub

    Private Sub JSS_Title()
    End Sub

    ''' <summary>
    ''' The data file name is appended directly to strWork, so strWork must already end with a path
    ''' separator.
    ''' </summary>
    Public Sub Write_Book(ByRef strPath As String, ByRef strWork As String)
        Dim nFileNum As Integer
        Dim strItem As String
        Dim MsgType As Short
        Dim nDesignCal As Short
        Dim nDesignCode As Short
        Dim ArmType As Short
        Dim strFileName As String = strWork & "DangXXXX.TXT"

        ' FreeFile gives an unused file number. FileOpen sits outside the Try, so a failed open
        ' leaves nothing to close, while a read error after it still reaches FileClose.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strFileName, OpenMode.Input)
        Try
        ' The first three fields are header codes: MsgType picks the design-basis sentence, and
        ' nDesignCal with nDesignCode picks the title.
        Input(nFileNum, MsgType)
        Input(nFileNum, nDesignCal)
        Input(nFileNum, nDesignCode)
        ' nDesignCal 1 with code 0 and every unmatched combination share the same title. Code 1
        ' gives the sheet-pile title, and nDesignCal 2 gives the diaphragm-wall title whatever
        ' nDesignCode is; e.g. nDesignCal 3 falls to Else.
        If nDesignCal = 1 And nDesignCode = 0 Then
            WriteT1("排桩规范计算书")
        ElseIf nDesignCal = 1 And nDesignCode = 1 Then
            WriteT1("钢板桩规范计算书")
        ElseIf nDesignCal = 2 Then
            WriteT1("地下连续墙规范计算书")
        Else
            WriteT1("排桩规范计算书")

        End If

        SetDefault()
        WriteSpace(4)
        SetHead_2()
        WriteZWL("一、计算基本数据", True)
        SetDefault()
        WriteSpace(4)
        ' Values 0 to 5 and 8 each write one sentence. Any other MsgType writes none, and the
        ' section goes straight to the line break.
        If MsgType = 0 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-99)。", False)

        ElseIf MsgType = 1 Then
            WriteZW("本计算依据《上海基坑工程设计规程》(DBJ08-61-97)。", False)

        ElseIf MsgType = 2 Then
            WriteZW("本计算依据《浙江省标准建筑基坑工程技术规程》(J10036-2000)。", False)

        ElseIf MsgType = 3 Then
            WriteZW("本计算依据《深圳地区建筑基坑技术规程》(SJG05-96)。", False)
        ElseIf MsgType = 4 Then
            WriteZW("本计算依据《广东省建筑基坑支护工程技术规程》(DBJ/T15-20-97)。", False)
        ElseIf MsgType = 5 Then
            WriteZW("本计算依据《福建省标准:建筑地基基础技术规范》(征求意见稿)。", False)
        ElseIf MsgType = 8 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)

        End If
        WriteZWL("", True) '换行

        ' Must run before the next two reads, because Write_All_Data consumes the soil, level,
        ' support, slope and surcharge fields that lie between the header and these values.
        Write_All_Data(nFileNum, strPath)
        '将设计依据写入WORD文件
        Input(nFileNum, strItem)
        Input(nFileNum, ArmType)
        '桩墙截面配筋类型,顶双外单

        '标题
        SetHead_2()
        WriteZWL("二、计算结果", True)
        SetDefault()
        Write_Cal_Data(nFileNum) '将结果写入WORD文件
        Finally
            ' Runs on normal exit and on an exception, e.g. Input hitting the end of a file
            ' shorter than expected, so the file number is released either way.
            FileClose(nFileNum)
        End Try
    End Sub

    ' 将所有原始数据部分写入WORD文件
    Private Sub Write_All_Data(ByRef nFileNum As Integer, ByRef strPath As String)
        ' Writes the input-data section. Every Input below advances the shared file position, so
        ' the order of reads here fixes the layout the data file must follow.
        Dim strText As String
        Dim sName As String
        Dim nC As Single, nFaiA As Single
        Dim nH As Single, nGama As Single, nM As Single
        Dim BiaoGaoZ As Single, BiaoGaoJ As Single, BiaoGaoW As Single, BiaoGaoH As Single
        Dim ZhongYao As Short, qiangshen As Short
        Dim PileHLength As Single
        Dim temp_string As Short
        Dim temp_length As Short
        Dim K As Short
        Dim J As Short
        Dim nTotalD As Short, nTotalZDR As Short
        Dim nTotalKC As Short, nTotalKCLeiXing As Short

        WriteZWL("", True) '换行
        WriteSpace(4)
        WriteZW("1.地质勘探数据如下：", False)
        WriteZWL("", True) '换行
        ' The first field of this block lands in strText and is overwritten by the header loop, so
        ' reading it only advances the file. The next field is the soil layer count.
        Input(nFileNum, strText)
        Input(nFileNum, nTotalD)
        WriteSpace(4)
        WriteZW("———————————————————————————————————————————", False)
        WriteZWL("", True) '换行
        WriteSpace(4)
        ' Each J picks a caption and a column width, and the caption is then padded with spaces up
        ' to that width; e.g. J=1 "h(m)" is 4 characters with width 10, so 6 spaces follow.
        For J = 0 To 7 '8个
            If J = 0 Then
                strText = "序号"
                temp_length = 6
            ElseIf J = 1 Then
                strText = "h(m)"
                temp_length = 10
            ElseIf J = 2 Then
                ' A picture is inserted ahead of the unit caption for columns 2 and 4 only; the
                ' width adjustment below accounts for it.
                PowerBmp.InsertLaDing(strPath, 3, False)
                strText = "(kN/m3)"
                temp_length = 12
            ElseIf J = 3 Then
                strText = "C(kPa)"
                temp_length = 12
            ElseIf J = 4 Then
                PowerBmp.InsertLaDing(strPath, 5, False)
                strText = "(°)"
                temp_length = 12
            ElseIf J = 5 Then
                strText = "m(kN/m4)"
                temp_length = 12
            ElseIf J = 6 Then
                strText = "计算方法"
                temp_length = 12
            Else
                strText = "土类型"
                temp_length = 16
            End If
            temp_string = strText.Length
            ' The picture before the caption is counted as two characters; e.g. "(kN/m3)" is 7
            ' characters, plus 2 makes 9, so 12 - 9 = 3 spaces are written.
            If J = 2 Or J = 4 Then
                temp_string = temp_string + 2
            End If
            WriteZW(strText, False)
            ' When text is as wide as its column or wider, no padding is written and later columns
            ' shift right; nothing is truncated.
            If temp_length - temp_string > 0 Then
                WriteSpace(temp_length - temp_string)
            End If
        Next J
        WriteZWL("", True)
        SetDefault()
        ' One row per soil layer, eight fields each, read in this fixed order although the row
        ' prints them in another order, with the name last. The sixth field goes into BiaoGaoZ and
        ' is not shown. A count of 0 prints only the header and rules.
        For K = 1 To nTotalD
            Input(nFileNum, sName)
            Input(nFileNum, nH)
            Input(nFileNum, nGama)
            Input(nFileNum, nC)
            Input(nFileNum, nFaiA)
            Input(nFileNum, BiaoGaoZ)
            Input(nFileNum, nM)
            Input(nFileNum, ZhongYao)
            WriteSpace(4)
            For J = 0 To 7
                If J = 0 Then
                    ' "###0" always prints at least one digit, so row numbers show as "1", "2" and
                    ' so on.
                    strText = Format(K, "###0")
                    temp_length = 6
                ElseIf J = 1 Then
                    ' "###0.00" gives two decimals; e.g. 3.5 becomes "3.50", 4 characters, leaving
                    ' 6 spaces in width 10.
                    strText = Format(nH, "###0.00")
                    temp_length = 10
                ElseIf J = 2 Then
                    strText = Format(nGama, "###0.00")
                    temp_length = 12
                ElseIf J = 3 Then
                    strText = Format(nC, "###0.00")
                    temp_length = 12
                ElseIf J = 4 Then
                    strText = Format(nFaiA, "###0.00")
                    temp_length = 12
                ElseIf J = 5 Then
                    ' m is printed as a whole number; e.g. 2500.4 becomes "2500".
                    strText = Format(nM, "#####0")
                    temp_length = 12
                ElseIf J = 6 Then
                    ' Only ZhongYao = 1 chooses the separate water-soil caption; 0 and any other
                    ' value print the combined one.
                    If ZhongYao = 1 Then
                        strText = "水土分算"
                    Else
                        strText = "水土合算"
                    End If
                    temp_length = 12

                Else
                    ' The layer name is printed as read, and names longer than 16 characters push
                    ' the line past the table width.
                    strText = sName
                    temp_length = 16
                End If
                temp_string = strText.Length
                WriteZW(strText, False)
                If temp_length - temp_string > 0 Then
                    WriteSpace(temp_length - temp_string)
                End If
            Next J
            WriteZWL("", True)
        Next K

        WriteSpace(4)
        WriteZW("———————————————————————————————————————————", False)
        WriteZWL("", True) '换行
        WriteSpace(4)
        WriteZW("表中：h为土层厚度(m),", False)
        ' The legend repeats the same two pictures, in the same order, as the header columns.
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW("为土重度(kN/m3),C为内聚力(kPa),", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW("为内摩擦角(°)。", False)
        WriteZWL("", True)

        '基坑外侧水标高
        Input(nFileNum, BiaoGaoZ)
        Input(nFileNum, BiaoGaoJ)
        WriteSpace(4)
        WriteZW("基坑外侧水标高" & Format(BiaoGaoZ, "###0.00") & "m，", False)
        WriteZW("基坑内侧水标高" & Format(BiaoGaoJ, "###0.00") & "m。", False)
        WriteZWL("", True)

        WriteZWL("", True) '换行
        WriteSpace(4)
        WriteZW("2.基本计算参数：", False)
        WriteZWL("", True) '换行

        '地面标高
        Input(nFileNum, BiaoGaoZ)
        Input(nFileNum, BiaoGaoJ)
        WriteSpace(4)
        WriteZW("地面标高" & Format(BiaoGaoZ, "###0.00") & "m，", False)
        WriteZW("基坑坑底标高" & Format(BiaoGaoJ, "###0.00") & "m，", False)
        WriteZWL("", True)

        '支撑道数
        Input(nFileNum, nTotalKC)
        WriteSpace(4)
        WriteZW("支撑分别设置在标高", False)
        For J = 1 To nTotalKC '支撑标高
            Input(nFileNum, BiaoGaoZ)
            WriteZW(Format(BiaoGaoZ, "###0.00"), False)
            ' The list separator follows every level except the last, which takes the closing
            ' text. With nTotalKC = 0 no level is read and only the lead-in phrase prints.
            If J <> nTotalKC Then
                WriteZW("m、", False)

            Else
                WriteZW("m处，", False)
            End If

        Next J
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("计算标高分别为", False)
        ' One more calculation level is read than there are supports; e.g. 2 supports read three
        ' values, the first two followed by the separator and the third by the closing text.
        For J = 1 To nTotalKC + 1
            Input(nFileNum, BiaoGaoZ)
            WriteZW(Format(BiaoGaoZ, "###0.00"), False)
            If J <> nTotalKC + 1 Then
                WriteZW("m、", False)

            Else
                WriteZW("m处。", False)
            End If

        Next J

        WriteZWL("", True)
        WriteZWL("", True)

        ' A single field: the side-wall importance factor, printed with two decimals.
        Input(nFileNum, BiaoGaoZ)
        WriteSpace(4)
        WriteZW("侧壁重要性系数" & Format(BiaoGaoZ, "###0.00") & "。", False)
        WriteZWL("", True)

        '桩墙顶标高
        Input(nFileNum, BiaoGaoZ)
        Input(nFileNum, BiaoGaoJ)
        Input(nFileNum, PileHLength)
        WriteSpace(4)
        WriteZW("桩墙顶标高" & Format(BiaoGaoZ, "###0.00") & "m，", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("桩墙嵌入深度" & Format(BiaoGaoJ, "###0.00") & "m，", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("桩墙计算宽度" & Format(PileHLength, "###0.00") & "m。", False)
        WriteZWL("", True)

        WriteZWL("", True) '换行
        '浙江省规范要求放坡级数
        Input(nFileNum, qiangshen)
        WriteSpace(4)
        WriteZW("桩墙顶标高以上放坡级数为" & Format(qiangshen, "###0") & "级坡。", False)
        WriteZWL("", True) '换行

        WriteSpace(4)
        WriteZW("——————————————————————————", False)
        WriteZWL("", True) '换行
        WriteSpace(4)
        For J = 0 To 4 '5个

            If J = 0 Then
                strText = "序号"
                temp_length = 6
            ElseIf J = 1 Then
                strText = "坡高m"
                temp_length = 12
            ElseIf J = 2 Then
                strText = "坡宽m"
                temp_length = 12
            ElseIf J = 3 Then
                strText = "坡角°"
                temp_length = 12
            ElseIf J = 4 Then
                strText = "平台宽m"
                temp_length = 12
            End If
            temp_string = strText.Length
            WriteZW(strText, False)
            If temp_length - temp_string > 0 Then
                WriteSpace(temp_length - temp_string)
            End If
        Next J
        WriteZWL("", True)
        ' Each slope tier reads four values in column order: height, width, angle and platform
        ' width. A count of 0 leaves an empty table between the rules.
        For K = 1 To qiangshen
            Input(nFileNum, BiaoGaoZ)
            Input(nFileNum, BiaoGaoJ)
            Input(nFileNum, BiaoGaoW)
            Input(nFileNum, BiaoGaoH)
            WriteSpace(4)
            For J = 0 To 4
                If J = 0 Then
                    strText = Format(K, "###0")
                    temp_length = 6
                ElseIf J = 1 Then
                    strText = Format(BiaoGaoZ, "###0.00")
                    temp_length = 12
                ElseIf J = 2 Then
                    strText = Format(BiaoGaoJ, "###0.00")
                    temp_length = 12
                ElseIf J = 3 Then
                    strText = Format(BiaoGaoW, "###0.00")
                    temp_length = 12
                ElseIf J = 4 Then
                    strText = Format(BiaoGaoH, "###0.00")
                    temp_length = 12
                End If
                temp_string = strText.Length
                WriteZW(strText, False)
                If temp_length - temp_string > 0 Then
                    WriteSpace(temp_length - temp_string)
                End If
            Next J
            WriteZWL("", True)
        Next K
        WriteSpace(4)
        WriteZW("——————————————————————————", False)
        WriteZWL("", True) '换行
        WriteZWL("", True) '换行

        WriteSpace(4)
        WriteZW("3.地面超载：", False)
        WriteZWL("", True) '换行
        WriteSpace(4)
        WriteZW("—————————————————————————————————————————", False)
        WriteZWL("", True) '换行
        WriteSpace(4)
        For J = 0 To 6

            If J = 0 Then
                strText = "序号"
                temp_length = 6
            ElseIf J = 1 Then
                strText = "布置方式"
                temp_length = 12
            ElseIf J = 2 Then
                strText = "作用区域"
                temp_length = 12
            ElseIf J = 3 Then
                strText = "标高m"
                temp_length = 12
            ElseIf J = 4 Then
                strText = "荷载值kPa"
                temp_length = 12
            ElseIf J = 5 Then
                strText = "距基坑边线m"
                temp_length = 12
            ElseIf J = 6 Then
                strText = "作用宽度m"
                temp_length = 12
            End If
            temp_string = strText.Length
            WriteZW(strText, False)
            If temp_length - temp_string > 0 Then
                WriteSpace(temp_length - temp_string)
            End If
        Next J
        WriteZWL("", True)
        '地面超载:输入过程
        Input(nFileNum, qiangshen)

        ' The surcharge count was read just above. Each surcharge reads six fields: type, side,
        ' level, value, distance and width.
        For K = 1 To qiangshen
            Input(nFileNum, nTotalKCLeiXing)
            Input(nFileNum, nTotalZDR)
            Input(nFileNum, BiaoGaoZ)
            Input(nFileNum, BiaoGaoJ)
            Input(nFileNum, BiaoGaoW)
            Input(nFileNum, BiaoGaoH)
            WriteSpace(4)
            For J = 0 To 6

                If J = 0 Then
                    strText = Format(K, "###0")
                    temp_length = 6
                ElseIf J = 1 Then
                    ' Type 0 is labelled uniform, and any other value is labelled local.
                    If nTotalKCLeiXing = 0 Then
                        strText = "均布荷载"

                    Else
                        strText = "局部荷载"
                    End If
                    temp_length = 12
                ElseIf J = 2 Then
                    ' Side 0 is labelled outside the pit, and any other value inside.
                    If nTotalZDR = 0 Then
                        strText = "基坑外侧"

                    Else
                        strText = "基坑内侧"
                    End If
                    temp_length = 12
                ElseIf J = 3 Then
                    strText = Format(BiaoGaoZ, "###0.00")
                    temp_length = 12
                ElseIf J = 4 Then
                    strText = Format(BiaoGaoJ, "###0.00")
                    temp_length = 12
                ElseIf J = 5 Then
                    ' Distance and width print only when the type is exactly 1; otherwise "--" is
                    ' shown, although both values were still read so the file stays in step.
                    If nTotalKCLeiXing = 1 Then
                        strText = Format(BiaoGaoW, "###0.00")
                    Else
                        strText = "--"
                    End If
                    temp_length = 12
                ElseIf J = 6 Then
                    If nTotalKCLeiXing = 1 Then
                        strText = Format(BiaoGaoH, "###0.00")
                    Else
                        strText = "--"
                    End If
                    temp_length = 12
                End If
                temp_string = strText.Length
                WriteZW(strText, False)
                If temp_length - temp_string > 0 Then
                    WriteSpace(temp_length - temp_string)
                End If
            Next J
            WriteZWL("", True)
        Next K

        WriteSpace(4)
        WriteZW("—————————————————————————————————————————", False)
        WriteZWL("", True) '换行
        ' Only flag value 1 reads the conversion block; any other value means this method reads no
        ' further fields.
        Input(nFileNum, qiangshen)
        If qiangshen = 1 Then
            WriteSpace(4)
            WriteZW("将桩顶标高以上的土压力转换为均布荷载：", False)
            WriteZWL("", True)
            Input(nFileNum, nTotalKC)
            WriteSpace(4)
            WriteZW("Q=", False)
            ' Writes a sum of products, e.g. two terms print "Q=a×b+c×d", with a plus sign before
            ' every term after the first.
            For K = 1 To nTotalKC
                Input(nFileNum, BiaoGaoZ)
                Input(nFileNum, BiaoGaoW)
                If K <> 1 Then
                    WriteZW("+", False)
                End If
                WriteZW(Format(BiaoGaoZ, "###0.00"), False)
                WriteZW("×" & Format(BiaoGaoW, "###0.00"), False)
            Next K
            ' The total is read as its own field and printed after the equals sign; it is not
            ' computed from the terms.
            Input(nFileNum, BiaoGaoW)
            WriteZW("=" & Format(BiaoGaoW, "###0.00") & "kN/m", False)
            '数字2上标
            WriteUpNote("2")
            WriteZWL("", True)
        End If
        WriteZWL("", True)
    End Sub

    ''将结果写入WORD文件
    Private Sub Write_Cal_Data(ByRef nFileNum As Integer)
        ' Writes the results section: one row of wall forces, then a table of strut forces,
        ' reading every value in the order the file holds them.
        Dim temp_string As String
        Dim temp_length As Short
        Dim nLen As Short
        Dim J As Short
        Dim nTotalD As Object
        Dim nTotalCengShu As Short
        Dim blowz As Object
        Dim blowj As Object
        Dim beanz As Single
        Dim beanj As Object
        Dim nFaiA As Object
        Dim nGama As Single


        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True) '换行
        WriteSpace(4)


        ' Seven columns: method, maximum positive moment and its position, maximum negative moment
        ' and its position, shear and its position. E.g. the moment caption is 9 characters, so
        ' width 14 adds 5 spaces.
        For J = 0 To 6
            If J = 0 Then
                temp_string = "计算方法"
                temp_length = 10
            ElseIf J = 1 Then
                temp_string = "最大正弯矩kN.m"
                temp_length = 14
            ElseIf J = 2 Then
                temp_string = "位置(m)"
                temp_length = 8
            ElseIf J = 3 Then
                temp_string = "最大负弯矩kN.m"
                temp_length = 14
            ElseIf J = 4 Then
                temp_string = "位置(m)"
                temp_length = 8
            ElseIf J = 5 Then
                temp_string = "剪力(kN)"
                temp_length = 10
            Else 'J = 6
                temp_string = "位置(m)"
                temp_length = 8
            End If
            nLen = temp_string.Length
            WriteZW(temp_string, False)
            If temp_length - nLen > 0 Then
                WriteSpace(temp_length - nLen)
            End If
        Next J
        WriteZWL("", True)
        ' The six results are read in column order. Some land in Object and some in Single
        ' variables, and Format prints either with two decimals.
        Input(nFileNum, blowz)
        Input(nFileNum, blowj)
        Input(nFileNum, beanz)
        Input(nFileNum, beanj)
        Input(nFileNum, nFaiA)
        Input(nFileNum, nGama)
        WriteSpace(4)
        For J = 0 To 6
            If J = 0 Then
                ' A single row, labelled with the classic method name, carries all six values.
                temp_string = "经典法"
                temp_length = 10
            ElseIf J = 1 Then
                temp_string = Format(blowz, "###0.00")
                temp_length = 14

            ElseIf J = 2 Then
                temp_string = Format(blowj, "###0.00")
                temp_length = 8
            ElseIf J = 3 Then
                temp_string = Format(beanz, "###0.00")
                temp_length = 14
            ElseIf J = 4 Then
                temp_string = Format(beanj, "###0.00")
                temp_length = 8
            ElseIf J = 5 Then
                temp_string = Format(nFaiA, "###0.00")
                temp_length = 10
            Else 'J = 6
                temp_string = Format(nGama, "###0.00")
                temp_length = 8
            End If
            nLen = temp_string.Length
            WriteZW(temp_string, False)
            If temp_length - nLen > 0 Then
                WriteSpace(temp_length - nLen)
            End If
        Next J
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True) '换行
        WriteZWL("", True) '换行

        '支撑反力
        Input(nFileNum, nTotalCengShu)

        ' The strut count was read just above. The table lists strut number, level and internal
        ' force.
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True) '换行
        WriteSpace(4)

        '标题
        For J = 0 To 2
            If J = 0 Then
                temp_string = "支撑道号"
                temp_length = 10
            ElseIf J = 1 Then
                temp_string = "标高(m)"
                temp_length = 12
            ElseIf J = 2 Then
                temp_string = "支撑内力(kN)"
                temp_length = 14
            End If
            nLen = temp_string.Length
            WriteZW(temp_string, False)
            If temp_length - nLen > 0 Then
                WriteSpace(temp_length - nLen)
            End If
        Next J
        WriteZWL("", True)

        ' nTotalD counts the struts from 1 to nTotalCengShu. Each strut reads a level and then a
        ' force, reusing blowz and blowj; a count of 0 prints only the header.
        For nTotalD = 1 To nTotalCengShu
            Input(nFileNum, blowz)
            Input(nFileNum, blowj)
            WriteSpace(4)
            For J = 0 To 2
                If J = 0 Then
                    ' The number is wrapped in the ordinal text; e.g. strut 2 gives a 3-character
                    ' label, so width 10 adds 7 spaces.
                    temp_string = "第" & Format(nTotalD, "###0") & "道"
                    temp_length = 10
                ElseIf J = 1 Then
                    temp_string = Format(blowz, "###0.00")
                    temp_length = 12
                ElseIf J = 2 Then
                    temp_string = Format(blowj, "###0.00")
                    temp_length = 14
                End If
                nLen = temp_string.Length
                WriteZW(temp_string, False)
                If temp_length - nLen > 0 Then
                    WriteSpace(temp_length - nLen)
                End If
            Next J
            WriteZWL("", True)
        Next nTotalD

        ' This closing rule ends the report; Write_Book closes the file once this method returns.
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
    End Sub
End Class
