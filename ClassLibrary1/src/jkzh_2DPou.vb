' Builds the slope design calculation report by reading a text data file in a fixed order and
' writing headings, paragraphs, tables and images through the report helpers (WriteZW, WriteCellS
' and the like). WriteJiSuanShu writes the title, then Write_Book opens POUXXXX.TXT from the work
' folder and prints the standard selected by the file's first value. Write_Book then hands the
' same open file number to Write_All_Data and then to Write_Pou_Stablity, and each continues
' reading where the previous one stopped. Because each method consumes fields in sequence, the
' order of Input calls across these methods is the file format. The standard code is kept in
' GuiFanKind so that the stability section can pick its figures, and PowerBmp supplies symbol
' glyphs and bitmap figures until the report is finished.
Imports TXTextControl

Public Class jkzh_2DPou
    Inherits ReportWriterBase

    ''' <summary>
    ''' Image helper used for the symbol glyphs in the note under the soil table and for the two
    ''' stability figures; it is set to Nothing at the end of WriteJiSuanShu.
    ''' </summary>
    Private PowerBmp As New InsertBmp

    '地质规范信息:0:建规,1:上海,2:浙江,3:深圳,4:广东,5:福建,6:北京,8:建规2012
    Private GuiFanKind As Short

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The title is written first and then the body; PowerBmp is released only after Write_Book,
    ''' which needs it for images, has returned.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        JSS_Title()
        Write_Book(strPath, strWork)
        PowerBmp = Nothing
    End Sub

    Private Sub JSS_Title()
        WriteT1("放坡设计计算书")
        SetDefault()
    End Sub

    ''' <summary>
    ''' strWork is joined directly to the file name, so it must already end with a path separator;
    ''' strPath is the base folder for the bitmap files and is passed on to the section writers.
    ''' </summary>
    Public Sub Write_Book(ByRef strPath As String, ByRef strWork As String)
        '读取地质数据

        Dim BK_Name As String
        Dim nFileNum As Integer
        Dim j As Short

        BK_Name = strWork & "POUXXXX.TXT"


        ' FreeFile supplies a free file number, and the Try/Finally below closes the file even if
        ' a read fails partway through.
        nFileNum = FreeFile()
        FileOpen(nFileNum, BK_Name, OpenMode.Input)
        Try

        ' The first field is the standard code, numbered as in the GuiFanKind comment. Codes 0 to
        ' 6 and 8 each print a citation (code 1 prints two sentences); any other value, such as 7,
        ' prints nothing but is still stored.
        Input(nFileNum, j)
        WriteSpace(4)
        If j = 0 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf j = 1 Then
            WriteZW("《上海基坑工程设计规程》(DBJ08-61-97)地方标准没有土钉墙设计，", False)
            WriteZW("因此参照国家规范《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf j = 2 Then
            WriteZW("本计算依据《浙江省标准建筑基坑工程技术规程》(J10036-2000)。", False)
        ElseIf j = 3 Then
            WriteZW("本计算依据《深圳地区建筑基坑技术规程》(SJG05-96)。", False)
        ElseIf j = 4 Then
            WriteZW("本计算依据《广东省建筑基坑支护工程技术规程》(DBJ/T15-20-97)。", False)
        ElseIf j = 5 Then
            WriteZW("本计算依据《福建省标准:建筑地基基础技术规范》(征求意见稿)。", False)
        ElseIf j = 6 Then
            WriteZW("本计算依据《北京市标准:建筑基坑支护技术规程》", False)
        ElseIf j = 8 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)
        End If
        ' Stored so that Write_Pou_Stablity can choose the alternate figures when the code is 8.
        GuiFanKind = j
        WriteZWL("", True)

        SetHead_2()
        WriteZWL("一、基本计算参数", True)
        SetDefault()
        ' Write_All_Data reads the soil, water level, elevation, load and slope blocks;
        ' Write_Pou_Stablity must come after it because it reads the next fields from the same
        ' file position.
        Write_All_Data(nFileNum, strPath)

        SetHead_2()
        WriteZWL("二、整体稳定性的计算", True)
        SetDefault()
        Write_Pou_Stablity(nFileNum, strPath)
        WriteZWL("", True)
        Finally
        FileClose(nFileNum)
        End Try

    End Sub


    ''' <summary>
    ''' Plain-text variant of Write_All_Data that reads the same field sequence but lays out columns
    ''' with spaces instead of tables. Each cell is padded to width l by writing l minus the text
    ''' length in spaces, so "h(m)" (4 chars) in a 10-wide column gets 6 spaces. No padding is
    ''' written when the text is as long as the column or longer.
    ''' </summary>
    Private Sub Write_All_Data_BAK(ByRef nFileNum As Integer, ByRef strPath As String)
        '-----**************************************************
        ' 打印计算参数 
        '-----**************************************************
        Dim j As Short
        Dim i As Short
        Dim s_temp As String
        Dim h_temp As Single
        Dim gama As Single
        Dim C As Single
        Dim fai As Single
        Dim ST_temp As Single
        Dim SW_Temp As Single
        Dim P_temp As Short
        Dim L1 As Single
        Dim B1 As Single
        Dim fMethod As Short
        Dim nRow As Short
        Dim l As Short

        Dim L2, B2 As Single
        Dim n_font As Short
        Dim P_kind As Short
        Dim pd, hp, ap, dp As Single


        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("1.地质勘探数据如下：", False)
        WriteZWL("", True)

        Dim x As String
        ' The leading string of the soil block is read and then overwritten by each row's soil
        ' type; only nRow, the layer count, is used afterwards.
        Input(nFileNum, x)
        Input(nFileNum, nRow)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        ' The index i selects both the caption and the column width, giving widths 6, 10, 12, 12,
        ' 12, 12 and 16 for the seven columns.
        For i = 0 To 6
            If i = 0 Then
                s_temp = "序号"
                l = 6
            ElseIf i = 1 Then
                s_temp = "h(m)"
                l = 10
            ElseIf i = 2 Then
                '---------插入拉丁字母--------
                PowerBmp.InsertLaDing(strPath, 3, False)
                s_temp = "(kN/m3)"
                l = 12
            ElseIf i = 3 Then
                s_temp = "C(kPa)"
                l = 12
            ElseIf i = 4 Then
                PowerBmp.InsertLaDing(strPath, 5, False)
                s_temp = "(°)"
                l = 12
            ElseIf i = 5 Then
                s_temp = "计算方法"
                l = 12
            Else
                s_temp = "土类型"
                l = 16
            End If
            n_font = s_temp.Length
            ' Columns 2 and 4 get a glyph image before their text, which is counted as two extra
            ' characters to keep the padding aligned: "(kN/m3)" is 7 chars, counted as 9, so a
            ' 12-wide column gets 3 spaces.
            If i = 2 Or i = 4 Then n_font = n_font + 2

            WriteZW(s_temp, False)
            If l - n_font > 0 Then WriteSpace(l - n_font)
        Next i
        WriteZWL("", True)

        SetDefault()

        ' Each soil row holds eight fields in this order; the two read into ST_temp and SW_Temp
        ' are not printed but must still be read to keep the file position right.
        For j = 1 To nRow
            Input(nFileNum, x)
            Input(nFileNum, h_temp)
            Input(nFileNum, gama)
            Input(nFileNum, C)
            Input(nFileNum, fai)
            Input(nFileNum, ST_temp)
            Input(nFileNum, SW_Temp)
            Input(nFileNum, fMethod)

            WriteSpace(4)

            For i = 0 To 6
                If i = 0 Then
                    ' Row numbers use "###0" and values use "###0.00", which gives two decimals,
                    ' so 1.5 is printed as "1.50".
                    s_temp = Format(j, "###0")
                    l = 6
                ElseIf i = 1 Then
                    s_temp = Format(h_temp, "###0.00")
                    l = 10
                ElseIf i = 2 Then
                    s_temp = Format(gama, "###0.00")
                    l = 12
                ElseIf i = 3 Then
                    s_temp = Format(C, "###0.00")
                    l = 12
                ElseIf i = 4 Then
                    s_temp = Format(fai, "###0.00")
                    l = 12
                ElseIf i = 5 Then
                    ' Only a method code of 1 prints the separate water-soil calculation; every
                    ' other value prints the combined one.
                    If fMethod = 1 Then
                        s_temp = "水土分算"
                    Else
                        s_temp = "水土合算"
                    End If
                    l = 12
                Else
                    s_temp = x
                    l = 16
                End If
                n_font = s_temp.Length

                WriteZW(s_temp, False)
                If l - n_font > 0 Then WriteSpace(l - n_font)
            Next i

            WriteZWL("", True)
        Next j


        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("表中：h为土层厚度(m),", False)
        '---------插入拉丁字母--------
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW("为土重度(kN/m3),C为内聚力(kPa),", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW("为内摩擦角(°)。", False)
        WriteZWL("", True)

        ' The soil temporaries are reused here for the outside and inside water elevations that
        ' follow the soil rows.
        Input(nFileNum, ST_temp)
        Input(nFileNum, SW_Temp)
        WriteSpace(4)
        WriteZW("基坑外侧水标高" & Format(ST_temp, "###0.00") & "m，", False)
        WriteZW("基坑内侧水标高" & Format(SW_Temp, "###0.00") & "m。", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("2.基本计算参数：", False)
        WriteZWL("", True)
        ' The next pair is the ground elevation and the pit-bottom elevation, read again into the
        ' same temporaries.
        Input(nFileNum, ST_temp)
        Input(nFileNum, SW_Temp)
        WriteSpace(4)
        WriteZW("地面标高" & Format(ST_temp, "###0.00") & "m，", False)
        WriteZW("基坑坑底标高" & Format(SW_Temp, "###0.00") & "m。", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("3.地面超载：", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        For i = 0 To 6
            If i = 0 Then
                s_temp = "序号"
                l = 6
            ElseIf i = 1 Then
                s_temp = "布置方式"
                l = 12
            ElseIf i = 2 Then
                s_temp = "作用区域"
                l = 12
            ElseIf i = 3 Then
                s_temp = "标高m"
                l = 12
            ElseIf i = 4 Then
                s_temp = "荷载值kPa"
                l = 12
            ElseIf i = 5 Then
                s_temp = "距基坑边线m"
                l = 12
            ElseIf i = 6 Then
                s_temp = "作用宽度m"
                l = 12
            End If
            n_font = s_temp.Length

            WriteZW(s_temp, False)
            If l - n_font > 0 Then WriteSpace(l - n_font)
        Next i
        WriteZWL("", True)

        ' The load block is a count followed by six fields per load. A P_kind of 0 is printed as a
        ' uniform load and any other value as a local load, while the distance and width columns
        ' show L2 and B2 only when P_kind is exactly 1 and show "--" otherwise.
        Input(nFileNum, nRow)
        For j = 1 To nRow
            Input(nFileNum, P_kind)
            Input(nFileNum, P_temp)
            Input(nFileNum, L1)
            Input(nFileNum, B1)
            Input(nFileNum, L2)
            Input(nFileNum, B2)

            WriteSpace(4)

            For i = 0 To 6
                If i = 0 Then
                    s_temp = Format(j, "###0")
                    l = 6
                ElseIf i = 1 Then
                    If P_kind = 0 Then
                        s_temp = "均布荷载"
                    Else
                        s_temp = "局部荷载"
                    End If
                    l = 12
                ElseIf i = 2 Then
                    ' Area code 0 is printed as outside the pit and any other value as inside.
                    If P_temp = 0 Then
                        s_temp = "基坑外侧"
                    Else
                        s_temp = "基坑内侧"
                    End If
                    l = 12
                ElseIf i = 3 Then
                    s_temp = Format(L1, "###0.00")
                    l = 12
                ElseIf i = 4 Then
                    s_temp = Format(B1, "###0.00")
                    l = 12
                ElseIf i = 5 Then
                    If P_kind = 1 Then
                        s_temp = Format(L2, "###0.00")
                    Else
                        s_temp = "--"
                    End If
                    l = 12
                ElseIf i = 6 Then
                    If P_kind = 1 Then
                        s_temp = Format(B2, "###0.00")
                    Else
                        s_temp = "--"
                    End If
                    l = 12
                End If
                n_font = s_temp.Length

                WriteZW(s_temp, False)
                If l - n_font > 0 Then WriteSpace(l - n_font)
            Next i
            WriteZWL("", True)
        Next j

        WriteSpace(4)
        WriteZW("—————————————————————————————————————————", False)
        WriteZWL("", True)
        WriteZWL("", True)


        WriteSpace(4)
        WriteZW("4.放坡参数：", False)
        WriteZWL("", True)
        ' The slope block is the stage count followed by four values per stage: height, width,
        ' angle and berm width.
        Input(nFileNum, nRow)
        WriteSpace(4)
        WriteZW("放坡级数为" & Format(nRow, "###0") & "级坡。", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("——————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        For i = 0 To 4
            If i = 0 Then
                s_temp = "序号"
                l = 6
            ElseIf i = 1 Then
                s_temp = "坡高m"
                l = 12
            ElseIf i = 2 Then
                s_temp = "坡宽m"
                l = 12
            ElseIf i = 3 Then
                s_temp = "坡角°"
                l = 12
            ElseIf i = 4 Then
                s_temp = "平台宽m"
                l = 12
            End If
            n_font = s_temp.Length

            WriteZW(s_temp, False)
            If l - n_font > 0 Then WriteSpace(l - n_font)
        Next i
        WriteZWL("", True)

        For j = 1 To nRow
            Input(nFileNum, pd)
            Input(nFileNum, hp)
            Input(nFileNum, ap)
            Input(nFileNum, dp)
            WriteSpace(4)

            For i = 0 To 4
                If i = 0 Then
                    s_temp = Format(j, "###0")
                    l = 6
                ElseIf i = 1 Then
                    s_temp = Format(pd, "###0.00")
                    l = 12
                ElseIf i = 2 Then
                    s_temp = Format(hp, "###0.00")
                    l = 12
                ElseIf i = 3 Then
                    s_temp = Format(ap, "###0.00")
                    l = 12
                ElseIf i = 4 Then
                    s_temp = Format(dp, "###0.00")
                    l = 12
                End If
                n_font = s_temp.Length

                WriteZW(s_temp, False)
                If l - n_font > 0 Then WriteSpace(l - n_font)
            Next i
            WriteZWL("", True)
        Next j

        WriteSpace(4)
        WriteZW("——————————————————————————", False)
        WriteZWL("", True)

    End Sub


    ''' <summary>
    ''' Table-based version of the parameter section, which reads the file in the same order as
    ''' Write_All_Data_BAK and writes three tables with ids 10, 11 and 12. Each table has nRow+1
    ''' rows because row 1 is the header, so data row i goes into table row i+1.
    ''' </summary>
    Private Sub Write_All_Data(ByRef nFileNum As Integer, ByRef strPath As String)
        '-----**************************************************
        ' 打印计算参数 
        '-----**************************************************
        Dim i As Short
        Dim nRow As Short
        Dim nTableNum As Integer


        WriteSpace(4)
        WriteZW("1.地质勘探数据如下：", False)
        WriteZWL("", True)

        Dim x As String
        ' The leading string is read and discarded because x is reused for the soil types; nRow
        ' then gives the number of soil layers.
        Input(nFileNum, x)
        Input(nFileNum, nRow)

        ' The header font is set before the table is created and the header cells are written; the
        ' SetFont call after the headers switches the settings back before the data rows are
        ' filled.
        SetFont(False, System.Drawing.Color.Black, 12, False, 3, 0, True)
        nTableNum = 10
        ' With nRow = 3 the table gets 4 rows and 7 columns; SetTabPos and SetTabColWidth both
        ' receive 800, for the table position and for the first (index) column.
        InsertTable(nTableNum, nRow + 1, 7)
        Call SetTabPos(nTableNum, 800)
        Dim nCol As Short = 1600
        Call SetTabColWidth(nTableNum, 1, 800)
        For i = 1 To 7
        Next
        Call WriteCellS(nTableNum, 1, 1, "序号")
        Call WriteCellS(nTableNum, 1, 2, "土层厚h(m)")
        Call WriteCellS(nTableNum, 1, 3, "重度γ(kN/m3)")
        Call WriteCellS(nTableNum, 1, 4, "黏聚力C(kPa)")
        Call WriteCellS(nTableNum, 1, 5, "内摩擦角φ(°)")
        Call WriteCellS(nTableNum, 1, 6, "计算方法")
        Call WriteCellS(nTableNum, 1, 7, "土类型")
        SetFont(True, System.Drawing.Color.Black, -1, False, 0, 0, False)

        Dim gama As Single
        Dim h As Single
        Dim C As Single, fai As Single, ST_temp As Single, SW_Temp As Single, fMethod As Short
        Dim x1 As String, x2 As String, x4 As String
        ' Each layer has, in order, the soil type name, thickness, unit weight, cohesion, friction
        ' angle, two values read into ST_temp/SW_Temp that are not shown, and the method code; all
        ' eight must be read in this order.
        For i = 1 To nRow
            Input(nFileNum, x)
            Input(nFileNum, h)
            Input(nFileNum, gama)
            Input(nFileNum, C)
            Input(nFileNum, fai)
            Input(nFileNum, ST_temp)
            Input(nFileNum, SW_Temp)
            Input(nFileNum, fMethod)

            ' Method code 1 is shown as the separate water-soil calculation and any other value as
            ' combined.
            If fMethod = 1 Then
                x1 = "水土分算"
            Else
                x1 = "水土合算"
            End If
            ' Numeric values are passed to WriteCellS unformatted, so how they appear is decided
            ' inside WriteCellS.
            Call WriteCellS(nTableNum, i + 1, 1, i)
            Call WriteCellS(nTableNum, i + 1, 2, h)
            Call WriteCellS(nTableNum, i + 1, 3, gama)
            Call WriteCellS(nTableNum, i + 1, 4, C)
            Call WriteCellS(nTableNum, i + 1, 5, fai)
            Call WriteCellS(nTableNum, i + 1, 6, x1)
            Call WriteCellS(nTableNum, i + 1, 7, x)

        Next

        WriteZWL("", True)
        WriteSpace(4)
        ' The note depends on the PowerBmp glyphs placed between these strings to show the symbols
        ' that the phrases define.
        WriteZW("表中：h为土层厚度(m),", False)
        '---------插入拉丁字母--------
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW("为土重度(kN/m3),C为内聚力(kPa),", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW("为内摩擦角(°)。", False)
        WriteZWL("", True)

        ' The soil rows are followed by the outside and inside water elevations and then by the
        ' ground and pit-bottom elevations; the soil temporaries are reused for both pairs.
        Input(nFileNum, ST_temp)
        Input(nFileNum, SW_Temp)
        WriteSpace(4)
        WriteZW("基坑外侧水标高" & Format(ST_temp, "###0.00") & "m，", False)
        WriteZW("基坑内侧水标高" & Format(SW_Temp, "###0.00") & "m。", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("2.基本计算参数：", False)
        WriteZWL("", True)
        Input(nFileNum, ST_temp)
        Input(nFileNum, SW_Temp)
        WriteSpace(4)
        WriteZW("地面标高" & Format(ST_temp, "###0.00") & "m，", False)
        WriteZW("基坑坑底标高" & Format(SW_Temp, "###0.00") & "m。", False)
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("3.地面荷载：", False)
        WriteZWL("", True)

        ' The load block is the number of loads, followed by six values for each load.
        Input(nFileNum, nRow)

        SetFont(False, System.Drawing.Color.Black, 12, False, 3, 0, True)
        nTableNum = 11
        InsertTable(nTableNum, nRow + 1, 7)
        Call SetTabPos(nTableNum, 800)
        nCol = 1600
        Call SetTabColWidth(nTableNum, 1, 800)
        For i = 1 To 7
        Next
        Call WriteCellS(nTableNum, 1, 1, "序号")
        Call WriteCellS(nTableNum, 1, 2, "布置方式")
        Call WriteCellS(nTableNum, 1, 3, "作用区域")
        Call WriteCellS(nTableNum, 1, 4, "标高(m)")
        Call WriteCellS(nTableNum, 1, 5, "荷载值(kPa)")
        Call WriteCellS(nTableNum, 1, 6, "距基坑边线(m)")
        Call WriteCellS(nTableNum, 1, 7, "作用宽度(m)")
        SetFont(True, System.Drawing.Color.Black, -1, False, 0, 0, False)

        Dim P_kind As Short, P_temp As Short, L1 As Single, B1 As Single, L2 As Single, B2 As Single
        Dim x5 As String

        For i = 1 To nRow
            Input(nFileNum, P_kind)
            Input(nFileNum, P_temp)
            Input(nFileNum, L1)
            Input(nFileNum, B1)
            Input(nFileNum, L2)
            Input(nFileNum, B2)
            ' A uniform load (P_kind 0) has no distance or width, so those cells show "--"; any
            ' other kind prints L2 and B2 with two decimals.
            If P_kind = 0 Then
                x1 = "均布荷载"
                x4 = "--"
                x5 = "--"
            Else
                x1 = "局部荷载"
                x4 = Format(L2, "###0.00")
                x5 = Format(B2, "###0.00")
            End If

            ' Area code 0 is shown as outside the pit and anything else as inside.
            If P_temp = 0 Then
                x2 = "基坑外侧"
            Else
                x2 = "基坑内侧"
            End If

            Call WriteCellS(nTableNum, i + 1, 1, i)
            Call WriteCellS(nTableNum, i + 1, 2, x1)
            Call WriteCellS(nTableNum, i + 1, 3, x2)
            Call WriteCellS(nTableNum, i + 1, 4, L1)
            Call WriteCellS(nTableNum, i + 1, 5, B1)
            Call WriteCellS(nTableNum, i + 1, 6, x4)
            Call WriteCellS(nTableNum, i + 1, 7, x5)

        Next
        WriteZWL("", True)


        WriteSpace(4)
        WriteZW("4.放坡参数：", False)
        WriteZWL("", True)
        ' The slope stage count is printed in the sentence and also sizes table 12 as count+1 rows
        ' by 5 columns.
        Input(nFileNum, nRow)
        WriteSpace(4)
        WriteZW("放坡级数为" & Format(nRow, "###0") & "级坡。", False)
        WriteZWL("", True)

        SetFont(False, System.Drawing.Color.Black, 12, False, 3, 0, True)
        nTableNum = 12
        InsertTable(nTableNum, nRow + 1, 5)
        Call SetTabPos(nTableNum, 800)
        nCol = 1600
        Call SetTabColWidth(nTableNum, 1, 800)
        For i = 1 To 7
        Next
        Call WriteCellS(nTableNum, 1, 1, "序号")
        Call WriteCellS(nTableNum, 1, 2, "坡高(m)")
        Call WriteCellS(nTableNum, 1, 3, "坡宽(m)")
        Call WriteCellS(nTableNum, 1, 4, "坡角(°)")
        Call WriteCellS(nTableNum, 1, 5, "平台宽(m)")
        SetFont(True, System.Drawing.Color.Black, -1, False, 0, 0, False)

        Dim pd As Single, hp As Single, ap As Single, dp As Single
        ' Each stage has four values in file order: height, width, angle and berm width.
        For i = 1 To nRow
            Input(nFileNum, pd)
            Input(nFileNum, hp)
            Input(nFileNum, ap)
            Input(nFileNum, dp)
            Call WriteCellS(nTableNum, i + 1, 1, i)
            Call WriteCellS(nTableNum, i + 1, 2, pd)
            Call WriteCellS(nTableNum, i + 1, 3, hp)
            Call WriteCellS(nTableNum, i + 1, 4, ap)
            Call WriteCellS(nTableNum, i + 1, 5, dp)
        Next
        WriteZWL("", True)

    End Sub


    ''' <summary>
    ''' Writes the overall stability section, made up of two figures, a results table with id 13 and
    ''' the conclusion lines, all read from the file position left by Write_All_Data.
    ''' </summary>
    Private Sub Write_Pou_Stablity(ByRef nFileNum As Integer, ByRef strPath As String)
        '-----***************************************-----
        ' 内力打印
        '-----***************************************-----
        Dim i As Short
        Dim L1 As String, L2 As String
        Dim nTableNum As Integer
        Dim xxx As String
        Dim fanhui As Short

        ' GuiFanKind 8 selects the alternate pair of figure files; the paths are appended to
        ' strPath, so strPath must end with a separator.
        If GuiFanKind = 8 Then '2012年规范
            L1 = "BMP\SOILNA9.1.BMP"
            L2 = "BMP\SOILNA10.1.BMP"
        Else
            L1 = "BMP\SOILNA9.BMP"
            L2 = "BMP\SOILNA10.BMP"
        End If

        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strPath & L1, 100, 100, True, False)
        WriteSpace(4)
        PowerBmp.Pow_InsertBmpFile(strPath & L2, 100, 100, True, False)

        '-------
        WriteZWL("", True)
        SetDefault()

        ' fanhui is the number of calculation steps and sizes the table as fanhui+2 rows, with
        ' column names in row 1 and units in row 2, so step i goes in row i+2. For example, 3
        ' steps give a 5-row table with results in rows 3 to 5.
        Input(nFileNum, fanhui) '计算结果个数
        SetFont(False, System.Drawing.Color.Black, 12, False, 3, 0, True)
        nTableNum = 13
        InsertTable(nTableNum, fanhui + 2, 9)
        Call SetTabPos(nTableNum, 800)
        Dim nCol As Short = 1600
        For i = 1 To 7
        Next

        Call WriteCellS(nTableNum, 1, 1, "计算步数")
        Call WriteCellS(nTableNum, 1, 2, "滑动体土重")
        Call WriteCellS(nTableNum, 1, 3, "土体抗滑力矩")
        Call WriteCellS(nTableNum, 1, 4, "土体滑动力矩")
        Call WriteCellS(nTableNum, 1, 5, "安全系数")
        Call WriteCellS(nTableNum, 1, 6, "滑裂角")
        Call WriteCellS(nTableNum, 1, 7, "圆心X")
        Call WriteCellS(nTableNum, 1, 8, "圆心Y")
        Call WriteCellS(nTableNum, 1, 9, "半径R")
        Call WriteCellS(nTableNum, 2, 2, "kN/m")
        Call WriteCellS(nTableNum, 2, 3, "kN.m/m")
        Call WriteCellS(nTableNum, 2, 4, "kN.m/m")
        Call WriteCellS(nTableNum, 2, 6, "度")
        Call WriteCellS(nTableNum, 2, 7, "m")
        Call WriteCellS(nTableNum, 2, 8, "m")
        Call WriteCellS(nTableNum, 2, 9, "m")
        SetFont(True, System.Drawing.Color.Black, -1, False, 0, 0, False)

        Dim SYT_temp As Single
        Dim KH_temp As Single
        Dim R_temp As Single
        Dim xo_temp As Single
        Dim yo_temp As Single
        Dim xx As Short

        ' The file holds two passes of step records. The first has five fields per step and fills
        ' columns 1 to 4 from the step number and three of its values, and the second has six
        ' fields per step and fills columns 5 to 9 of the same rows. Both passes must therefore
        ' list the same number of steps in the same order.
        For i = 1 To fanhui
            Input(nFileNum, xx)
            Input(nFileNum, SYT_temp)
            Input(nFileNum, KH_temp)
            Input(nFileNum, xo_temp)
            Input(nFileNum, yo_temp)
            ' The step label is built from the integer step number, so 2 gives 第2步.
            Call WriteCellS(nTableNum, i + 2, 1, "第" & Format(xx, "###0") & "步")
            Call WriteCellS(nTableNum, i + 2, 2, SYT_temp)
            Call WriteCellS(nTableNum, i + 2, 3, KH_temp)
            Call WriteCellS(nTableNum, i + 2, 4, yo_temp)
        Next
        For i = 1 To fanhui
            Input(nFileNum, xx)
            Input(nFileNum, SYT_temp)
            Input(nFileNum, KH_temp)
            Input(nFileNum, xo_temp)
            Input(nFileNum, yo_temp)
            Input(nFileNum, R_temp)
            Call WriteCellS(nTableNum, i + 2, 5, SYT_temp)
            Call WriteCellS(nTableNum, i + 2, 6, KH_temp)
            Call WriteCellS(nTableNum, i + 2, 7, xo_temp)

            Call WriteCellS(nTableNum, i + 2, 8, yo_temp)
            Call WriteCellS(nTableNum, i + 2, 9, R_temp)
        Next
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("计算结论如下：", False)
        WriteZWL("", True)

        ' A second count follows for the conclusion lines, each a string written as its own
        ' indented paragraph; a count of 0 leaves only the heading written above.
        Input(nFileNum, fanhui) '计算结果个数
        For i = 1 To fanhui
            Input(nFileNum, xxx)
            WriteSpace(4)
            WriteZW(xxx, False)
            WriteZWL("", True)
        Next i

        WriteZWL("", True)

    End Sub
End Class
