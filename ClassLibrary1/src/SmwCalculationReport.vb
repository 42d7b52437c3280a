''' <summary>
''' Writes the SMW method calculation book by reading a text data file value by value and emitting
''' headings, tables and check verdicts through the writing helpers of ReportWriterBase.
''' WriteJiSuanShu writes the title and then calls Write_Book, which opens the data file under the
''' work folder, writes the code basis, and passes the open file number first to Write_All_Data and
''' then to Write_SMW_CalResult. Both readers consume the file strictly in sequence with Input, so
''' the order and count of every read must match the file's layout; one missing or extra read shifts
''' every later value. The PowerBmp field inserts small pictures into the output named by strPath
''' and is shared by all sections.
''' </summary>
Public Class SmwCalculationReport
    Inherits ReportWriterBase
    ' *********************************************************************************************
    ' SMW工法计算
    Dim PowerBmp As New InsertBmp

    ''' <summary>
    ''' Entry point: the title is written first so it heads the book. Both arguments pass straight
    ''' through to Write_Book, where strWork prefixes the data file name and strPath is handed to
    ''' picture insertion.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)

        JSS_Title()                                          ' 显示计算书的标题
        Write_Book(strPath, strWork)                         ' 显示计算结果

        ' Clears the picture helper once the book is done; after this line the instance cannot
        ' write another book, because Write_All_Data calls PowerBmp.InsertLaDing without
        ' re-creating it.
        PowerBmp = Nothing
    End Sub

    ' ********************************************************************************************
    ' 以下是私有函数
    ' ********************************************************************************************

    '标题
    ' *******************************************************************
    Private Sub JSS_Title()
        WriteT1("SMW工法计算书")                ' 显示"计算书"三个字
    End Sub

    ' *********************************************************************************************
    Public Sub Write_Book(ByRef strPath As String, ByRef strWork As String)

        Dim filenum As Integer
        Dim strwj As String

        ' Selector for the earth pressure code basis, the first value in the data file.
        Dim nTuPyJSDeng As Short

        ' The file name is appended directly to strWork, so when strWork names a folder it must
        ' already end with a path separator.
        strwj = strWork & "DangXXXX.TXT"
        ' FreeFile hands out an unused file number, which stays in use until FileClose in the
        ' Finally block.
        filenum = FreeFile()
        ' Opened before the Try, so a failure to open the file propagates without reaching
        ' FileClose.
        FileOpen(filenum, strwj, OpenMode.Input)    ' 打开数据文件
        Try

        WriteSpace(4)
        WriteZW("SMW工法的相关验算按上海规范和设计手册，", False)
        ' The selector is read after the opening sentence fragment is written; that fragment ends
        ' without a line break, and the selector chooses the sentence on the next line.
        Input(filenum, nTuPyJSDeng)

        WriteZWL("", True)
        WriteSpace(4)

        ' Only 0, 1, 2, 3 and 8 have a sentence; any other value leaves the line empty, and
        ' reading continues unchanged.
        If nTuPyJSDeng = 0 Then
            WriteZW("土压力计算依据《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf nTuPyJSDeng = 1 Then
            WriteZW("土压力计算依据《上海市标准 基坑工程设计规程》(DBJ08-61-97)。", False)
        ElseIf nTuPyJSDeng = 2 Then
            WriteZW("土压力计算依据《浙江省标准 建筑基坑工程技术规程》(J10036-2000)。", False)
        ElseIf nTuPyJSDeng = 3 Then
            WriteZW("土压力计算依据《深圳地区建筑基坑技术规程》(SJG05-96)。", False)
        ElseIf nTuPyJSDeng = 8 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)
        End If

        WriteZWL("", True)

        ' Order matters: Write_All_Data consumes the input-data block and leaves the file
        ' positioned at the results block that Write_SMW_CalResult reads.
        Write_All_Data(filenum, strPath)
        Write_SMW_CalResult(filenum, strPath)
        Finally
        ' Runs even when an Input call throws on short or malformed data, so the file number is
        ' always released.
        FileClose(filenum)
        End Try

    End Sub

    ' **********************************************************************
    ' 写各种原始数据
    Private Sub Write_All_Data(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim i As Short
        ' Late-bound loop variable, used as the column index in header loops and as the 1-based
        ' row number in data loops.
        Dim m As Object
        Dim PuTongYanTu As String

        Dim TuLaYaLi As Single

        Dim ShuiTuFF As Object
        Dim p3 As Object, p2 As Object
        Dim dfld As Object
        Dim SugOrCir As String

        Dim mLen As Short
        Dim MAX_LEN As Short
        Dim qinshu As Short

        Dim dfBzGaoCheng As Object
        Dim dfBzGaoCheng_N As Object

        Dim dFuZaiCong As Object
        Dim dFuZaiYaLiZhi As Object
        Dim dZuoYongKuan As Single

        Dim KengYaLiPai As Single

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("1.地质勘探数据如下：", False)
        WriteZWL("", True)
        ' Consumes the first value of this block; PuTongYanTu is then reused as cell text, so the
        ' value read here is not printed.
        Input(nFileNum, PuTongYanTu)

        ' Number of soil layers; one seven-value record per layer is read after the header row.
        Input(nFileNum, qinshu)

        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        ' Header row: each cell is written and then padded with trailing spaces to MAX_LEN, giving
        ' left-aligned columns. Example: "序号" has length 2 and MAX_LEN 6, so 4 spaces follow.
        For m = 0 To 6
            If m = 0 Then
                PuTongYanTu = "序号"
                MAX_LEN = 6
            ElseIf m = 1 Then
                PuTongYanTu = "h(m)"
                MAX_LEN = 10
            ElseIf m = 2 Then
                ' A picture is inserted ahead of this column's unit text; the same two pictures
                ' (arguments 3 and 5) reappear in the legend under the table.
                PowerBmp.InsertLaDing(strPath, 3, False)
                PuTongYanTu = "(kN/m3)"
                MAX_LEN = 12
            ElseIf m = 3 Then
                PuTongYanTu = "C(kPa)"
                MAX_LEN = 12
            ElseIf m = 4 Then
                PowerBmp.InsertLaDing(strPath, 5, False)
                PuTongYanTu = "(°)"
                MAX_LEN = 12
            ElseIf m = 5 Then
                PuTongYanTu = "M值"
                MAX_LEN = 11
            ElseIf m = 6 Then
                PuTongYanTu = "计算方法"
                MAX_LEN = 12
            Else
                PuTongYanTu = "土类型"
                MAX_LEN = 16
            End If
            mLen = PuTongYanTu.Length()
            ' The two header cells that begin with an inserted picture count two extra columns for
            ' it. Example: "(kN/m3)" has length 7, is treated as 9, and gets 3 spaces to reach 12.
            If m = 2 Or m = 4 Then
                mLen = mLen + 2
            End If
            WriteZW(PuTongYanTu, False)
            ' A cell at or over its width gets no padding, so an overlong value pushes the rest of
            ' the row to the right.
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
        Next m

        WriteZWL("", True)
        SetDefault()
        For m = 1 To qinshu
            ' Each layer record is read in this fixed order: a string, thickness, the value under
            ' the first picture column, cohesion, the value under the second picture column, M
            ' value, then the water–soil flag. All seven are read per layer so the next layer
            ' starts at the right value.
            Input(nFileNum, SugOrCir)
            Input(nFileNum, p2)
            Input(nFileNum, dfld)
            Input(nFileNum, p3)
            Input(nFileNum, dfBzGaoCheng)
            Input(nFileNum, TuLaYaLi)
            Input(nFileNum, ShuiTuFF)

            WriteSpace(4)
            For i = 0 To 6
                If i = 0 Then
                    ' Row cells reuse the header widths so values line up. Example: a thickness of
                    ' 3.5 formats as "3.50", length 4, followed by 6 spaces to width 10.
                    PuTongYanTu = Format(m, "###0")
                    MAX_LEN = 6
                ElseIf i = 1 Then
                    PuTongYanTu = Format(p2, "###0.00")
                    MAX_LEN = 10
                ElseIf i = 2 Then
                    PuTongYanTu = Format(dfld, "###0.00")
                    MAX_LEN = 12
                ElseIf i = 3 Then
                    PuTongYanTu = Format(p3, "###0.00")
                    MAX_LEN = 12
                ElseIf i = 4 Then
                    PuTongYanTu = Format(dfBzGaoCheng, "###0.00")
                    MAX_LEN = 12
                ElseIf i = 5 Then
                    PuTongYanTu = Format(TuLaYaLi, "###0.0")
                    MAX_LEN = 11
                ElseIf i = 6 Then
                    ' Flag 0 prints as separate water and soil calculation; any other value prints
                    ' as combined.
                    If ShuiTuFF = 0 Then
                        PuTongYanTu = "水土分算"
                    Else
                        PuTongYanTu = "水土合算"
                    End If
                    MAX_LEN = 12
                Else
                    PuTongYanTu = SugOrCir
                    MAX_LEN = 16
                End If
                mLen = PuTongYanTu.Length()
                WriteZW(PuTongYanTu, False)
                If MAX_LEN - mLen > 0 Then
                    WriteSpace(MAX_LEN - mLen)
                End If
            Next i
            WriteZWL("", True)
        Next m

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

        ' Base elevation; dfBzGaoCheng_N then serves as the read buffer for every elevation in
        ' this section.
        Input(nFileNum, dfBzGaoCheng_N)

        WriteSpace(4)
        WriteZW("2.基底标高为" & Format(dfBzGaoCheng_N, "###0.00") & "m，", False)

        WriteZWL("", True)
        ' Support count; the support loop reads that many elevations and the calculation loop
        ' reads one more. Example: qinshu = 2 reads 2 support elevations, then 3 calculation
        ' elevations.
        Input(nFileNum, qinshu)
        WriteSpace(4)
        WriteZW("支撑分别设置在标高", False)
        For i = 1 To qinshu
            Input(nFileNum, dfBzGaoCheng_N)
            WriteZW(Format(dfBzGaoCheng_N, "###0.00"), False)
            ' Separator rule: "m、" goes between items and "m处，" after the last, so the list reads
            ' as one sentence. With qinshu = 0, only the prefix is written and no elevation is
            ' read here.
            If i <> qinshu Then
                WriteZW("m、", False)
            Else
                WriteZW("m处，", False)
            End If
        Next i

        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("计算标高分别为", False)
        ' Runs at least once even with no supports, so at least one calculation elevation is
        ' always read.
        For i = 1 To qinshu + 1
            Input(nFileNum, dfBzGaoCheng_N)
            WriteZW(Format(dfBzGaoCheng_N, "###0.00"), False)
            If i <> qinshu + 1 Then
                WriteZW("m、", False)
            Else
                WriteZW("m处，", False)
            End If
        Next i

        WriteZWL("", True)

        ' 地面超载
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("3.地面超载：", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        ' Surcharge header with six columns, padded the same way as the soil table.
        For m = 0 To 5
            If m = 0 Then
                PuTongYanTu = "序号"
                MAX_LEN = 6
            ElseIf m = 1 Then
                PuTongYanTu = "布置方式"
                MAX_LEN = 12
            ElseIf m = 2 Then
                PuTongYanTu = "作用标高m"
                MAX_LEN = 12
            ElseIf m = 3 Then
                PuTongYanTu = "荷载值kPa"
                MAX_LEN = 12
            ElseIf m = 4 Then
                PuTongYanTu = "距基坑边线m"
                MAX_LEN = 16
            ElseIf m = 5 Then
                PuTongYanTu = "作用宽度m"
                MAX_LEN = 14
            End If
            mLen = PuTongYanTu.Length()
            WriteZW(PuTongYanTu, False)
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
        Next m

        WriteZWL("", True)
        ' Number of surcharges, each a five-value record read in the order below; qinshu and
        ' ShuiTuFF are reused as the count and the load type.
        Input(nFileNum, qinshu)
        For m = 1 To qinshu
            Input(nFileNum, ShuiTuFF)
            Input(nFileNum, dFuZaiYaLiZhi)
            Input(nFileNum, dfBzGaoCheng_N)
            Input(nFileNum, dFuZaiCong)
            Input(nFileNum, dZuoYongKuan)

            WriteSpace(4)
            For i = 0 To 5
                If i = 0 Then
                    PuTongYanTu = Format(m, "###0")
                    MAX_LEN = 6
                ElseIf i = 1 Then
                    ' Type 0 is labelled uniform load, any other type local load.
                    If ShuiTuFF = 0 Then
                        PuTongYanTu = "均布荷载"
                    Else
                        PuTongYanTu = "局部荷载"
                    End If
                    MAX_LEN = 12
                ElseIf i = 2 Then
                    PuTongYanTu = Format(dFuZaiYaLiZhi, "###0.00")
                    MAX_LEN = 12
                ElseIf i = 3 Then
                    PuTongYanTu = Format(dfBzGaoCheng_N, "###0.00")
                    MAX_LEN = 12
                ElseIf i = 4 Then
                    ' Distance and width are shown only when the type is exactly 1; type 0 or any
                    ' other value prints "--", although both values were still read.
                    If ShuiTuFF = 1 Then
                        PuTongYanTu = Format(dFuZaiCong, "###0.00")
                    Else
                        PuTongYanTu = "--"
                    End If
                    MAX_LEN = 16
                ElseIf i = 5 Then
                    If ShuiTuFF = 1 Then
                        PuTongYanTu = Format(dZuoYongKuan, "###0.00")
                    Else
                        PuTongYanTu = "--"
                    End If
                    MAX_LEN = 14
                End If
                mLen = PuTongYanTu.Length()
                WriteZW(PuTongYanTu, False)
                If MAX_LEN - mLen > 0 Then
                    WriteSpace(MAX_LEN - mLen)
                End If
            Next i
            WriteZWL("", True)
        Next m

        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)

        WriteZWL("", True)
        WriteZWL("", True)

        ' Importance factor of the pit side wall, read as Single.
        Input(nFileNum, KengYaLiPai)
        WriteSpace(4)
        WriteZW("基坑侧壁重要性系数为", False)
        PuTongYanTu = Format(KengYaLiPai, "###0.00")
        WriteZW(PuTongYanTu, False)
        ' Single cannot hold 1.1 exactly, so equality is tested within 0.001. Example: 1.1 gives
        ' grade one and 1.0 gives grade two; any other value, such as 0.9, falls to grade three.
        If Math.Abs(KengYaLiPai - 1.1) < 0.001 Then
            PuTongYanTu = ",为一级基坑"
        ElseIf Math.Abs(KengYaLiPai - 1.0) < 0.001 Then
            PuTongYanTu = ",为二级基坑"
        Else
            PuTongYanTu = ",为三级基坑"
        End If
        WriteZW(PuTongYanTu, False)
    End Sub

    ' **********************************************************************
    ' 写计算结果
    Private Sub Write_SMW_CalResult(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim PuTongYanTu As String
        Dim mLen As Object
        Dim MAX_LEN As Short
        ' Late-bound loop counter, used as the support number or the case number in the tables
        ' below.
        Dim GongKuangShu As Object

        Dim dZHLJBH As Object
        Dim dfPi As Object
        Dim SMW_xingshi As Object

        Dim dfHGLJRSSD As Object        ' 根据围护墙底地基承载力的抗隆起验算得型钢入土深度
        Dim dfGFGJRSSD As Object        ' 根据基坑底部土体的抗隆起验算得型钢入土深度
        Dim dfGLJ As Object             ' 根据抗倾覆稳定性验算得型钢入土深度
        Dim dfXGKBCD As Object          ' 考虑型钢回收时型钢的最大可拔出长度
        Dim dfXGHLM As Object           ' 型钢实际取的入土深度
        Dim dfSNTBCSD As Object         ' 根据抗渗流或抗管涌验算得水泥土桩的入土深度
        Dim dfGXHSDHH As Object         ' 基底土的抗承压水稳定性验算结果
        Dim dfSNTRTSD As Single         ' 水泥土桩的入土深度
        Dim dfBC_Sign As Single         ' 水泥土桩实际取的入土深度

        Dim dfl2 As Object
        Dim dfBw As Object
        Dim dfBf As Object              ' 挡土墙的厚度
        Dim dfG As Object
        Dim dfDe2 As Object
        Dim dfe As Object
        Dim dE As Single                ' 截面组合刚度
        Dim dfhj As Object
        Dim dfq As Object
        Dim dfTaou As Single            ' 水泥土的qu28

        Dim nzcgcs As Short
        Dim dfGdz As Object             ' 支点水平间距
        Dim dfGjd As Object             ' 支点倾角
        Dim dfGDJ As Object             ' 支点刚度
        Dim dfGNJL As Single            ' 预加力

        Dim dYaLiZhi As Single          ' 支点力    单位kN

        Dim dGKSDWY As Object           ' 工况时的桩顶位移
        Dim dGKZDLB As Object           ' 工况时的最大位移
        Dim dGKZDZW As Object           ' 工况时的最大正弯矩
        Dim dGKZDFW As Object           ' 工况时的最大负弯矩
        Dim dGKZDZJL As Object          ' 工况时的最大正剪力
        Dim dGKZDFJL As Single          ' 工况时的最大负剪力

        Dim nTempData As Object
        Dim nGk_Num_Out As Object

        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(4)

        ' Section layout code 0–6. It is reused below to choose between the continuous and
        ' intermittent shear checks and to pick the stiffness note.
        Input(nFileNum, SMW_xingshi)
        If SMW_xingshi = 0 Then
            PuTongYanTu = "SMW截面型式为:双排全位满堂"
        ElseIf SMW_xingshi = 1 Then
            PuTongYanTu = "SMW截面型式为:双排全位1隔1"
        ElseIf SMW_xingshi = 2 Then
            PuTongYanTu = "SMW截面型式为:双排全位1隔2"
        ElseIf SMW_xingshi = 3 Then
            PuTongYanTu = "SMW截面型式为:双排半位满堂"
        ElseIf SMW_xingshi = 4 Then
            PuTongYanTu = "SMW截面型式为:双排半位1隔1"
        ElseIf SMW_xingshi = 5 Then
            PuTongYanTu = "SMW截面型式为:单排满堂"
        ElseIf SMW_xingshi = 6 Then
            PuTongYanTu = "SMW截面型式为:单排1隔1"
        End If
        WriteZW(PuTongYanTu, False)

        WriteZWL("", True)
        WriteZWL("", True)

        SetHead_2()
        WriteZW("设计计算", False)
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("一、支护墙入土深度的确定", False)
        SetDefault()

        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("1.H型钢的入土深度Dh", False)
        WriteZWL("", True)
        WriteSpace(4)

        ' Eight depth results are read at once in this fixed order, even though dfSNTBCSD and
        ' dfGXHSDHH are printed only in the cement pile part further on.
        Input(nFileNum, dfHGLJRSSD)
        Input(nFileNum, dfGFGJRSSD)
        Input(nFileNum, dfSNTBCSD)
        Input(nFileNum, dfGXHSDHH)
        Input(nFileNum, dfGLJ)
        Input(nFileNum, dfXGKBCD)
        Input(nFileNum, dfXGHLM)
        Input(nFileNum, dfBC_Sign)

        WriteZW("根据围护墙底地基承载力的抗隆起验算，型钢的最小入土深度为：", False)
        PuTongYanTu = Format(dfHGLJRSSD, "###0.0")
        WriteZW(PuTongYanTu & " m", False)

        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("根据基坑底部土体的抗隆起验算，型钢的最小入土深度为：", False)
        PuTongYanTu = Format(dfGFGJRSSD, "###0.0")
        WriteZW(PuTongYanTu & " m", False)

        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("根据抗倾覆稳定性验算，型钢的最小入土深度为：", False)
        PuTongYanTu = Format(dfGLJ, "###0.0")
        WriteZW(PuTongYanTu & " m", False)

        ' 999 marks the no-recovery case: any value more than 0.001 away from it is printed as the
        ' maximum extractable length.
        If Math.Abs(dfXGKBCD - 999) > 0.001 Then
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("考虑型钢回收，型钢的最大可拔出长度为：", False)
            PuTongYanTu = Format(dfXGKBCD, "###0.0")
            WriteZW(PuTongYanTu & " m", False)
        Else
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("不考虑型钢回收！", False)
        End If


        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("所以，型钢的入土深度Dh应取：", False)

        ' The computed Dh is the largest of the three minimum depths; the extractable length is
        ' shown but does not enter this maximum. Example: 8.2, 9.5 and 7.0 give Dh = 9.5.
        dfPi = MaxValue(dfHGLJRSSD, dfGFGJRSSD)
        dfPi = MaxValue(dfPi, dfGLJ)

        PuTongYanTu = Format(dfPi, "###0.0")
        WriteZW(PuTongYanTu & "m", False)

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("实际取：", False)
        ' The adopted depth comes from the file, not from dfPi, so the report shows the computed
        ' and adopted values side by side.
        PuTongYanTu = Format(dfXGHLM, "###0.0")
        WriteZW(PuTongYanTu & "m", False)

        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("2.水泥土桩的入土深度Dc", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("根据围护墙底部土体的抗渗流或抗管涌验算，水泥土桩的最小入土深度为：", False)
        PuTongYanTu = Format(dfSNTBCSD, "###0.0")
        WriteZW(PuTongYanTu & " m", False)

        ' The confined-water check result is coded as 1 for pass and -1 for fail; any other value
        ' means the check was not run.
        If Math.Abs(dfGXHSDHH - 1) < 0.001 Then
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("基底土的抗承压水稳定性验算，合格！", False)
        ElseIf Math.Abs(dfGXHSDHH + 1) < 0.001 Then
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("基底土的抗承压水稳定性验算，不合格！", False)
        Else
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("不验算基底土的抗承压水稳定性！", False)
        End If

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("水泥土桩的入土深度必须大于或等于型钢的入土深度", False)

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("所以，水泥土桩的入土深度Dc取：", False)
        ' Dc is the larger of the seepage depth and Dh, so cement piles reach at least as deep as
        ' the steel. Example: seepage 8.0 and Dh 9.5 give Dc = 9.5.
        dfSNTRTSD = dfSNTBCSD
        dfSNTRTSD = MaxValue(dfSNTRTSD, dfPi)

        PuTongYanTu = Format(dfSNTRTSD, "###0.0")
        WriteZW(PuTongYanTu & "m", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("实际取：", False)
        PuTongYanTu = Format(dfBC_Sign, "###0.0")
        WriteZW(PuTongYanTu & "m", False)

        WriteZWL("", True)
        WriteZWL("", True)
        WriteZWL("", True)

        SetHead_2()
        WriteZW("二、挡土墙厚度Bc的确定", False)
        SetDefault()

        ' Four values for the spacing check: dZHLJBH is the L used in the formulas below, dfl2 is
        ' printed as Bc, and then come dfe and dfBw.
        Input(nFileNum, dZHLJBH)
        Input(nFileNum, dfl2)
        Input(nFileNum, dfe)
        Input(nFileNum, dfBw)

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("经计算得Bc=", False)
        PuTongYanTu = Format(dfl2, "###0.0")
        WriteZW(PuTongYanTu & " (m)", False)

        WriteZWL("", True)
        WriteZWL("", True)

        SetHead_2()
        WriteZW("三、强度验算", False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("1.型钢净间距的确定", False)
        WriteZWL("", True)
        WriteSpace(4)

        ' Passes when L does not exceed dfl2 + dfe + 2*dfBw. Example: 0.30 + 0.20 + 2×0.05 = 0.60,
        ' so L = 0.60 passes and L = 0.65 does not. Both branches print the same breakdown and
        ' differ only in the sign and the verdict.
        If dZHLJBH <= dfl2 + dfe + 2 * dfBw Then
            WriteZW("l2=", False)
            PuTongYanTu = Format(dZHLJBH, "###0.0")
            WriteZW(PuTongYanTu & "<=", False)
            WriteZW("Bc+h+2e", False)

            WriteZWL("", True)
            WriteSpace(11)
            WriteZW("=", False)
            PuTongYanTu = Format(dfl2, "###0.0")
            WriteZW(PuTongYanTu & "+", False)
            PuTongYanTu = Format(dfe, "###0.0")
            WriteZW(PuTongYanTu & "+", False)
            PuTongYanTu = Format(2 * dfBw, "###0.0")
            WriteZW(PuTongYanTu, False)

            WriteZWL("", True)
            WriteSpace(11)
            WriteZW("=", False)
            PuTongYanTu = Format(dfl2 + dfe + 2 * dfBw, "###0.0")
            WriteZW(PuTongYanTu, False)

            WriteZWL("", True)
            WriteSpace(4)
            WriteZWL("型钢净间距合格!", True)
        Else
            WriteZW("l2=", False)
            PuTongYanTu = Format(dZHLJBH, "###0.0")
            WriteZW(PuTongYanTu & ">=", False)
            WriteZW("Bc+h+2e", False)

            WriteZWL("", True)
            WriteSpace(11)
            WriteZW("=", False)
            PuTongYanTu = Format(dfl2, "###0.0")
            WriteZW(PuTongYanTu & "+", False)
            PuTongYanTu = Format(dfe, "###0.0")
            WriteZW(PuTongYanTu & "+", False)
            PuTongYanTu = Format(2 * dfBw, "###0.0")
            WriteZW(PuTongYanTu, False)

            WriteZWL("", True)
            WriteSpace(11)
            WriteZW("=", False)
            PuTongYanTu = Format(dfl2 + dfe + 2 * dfBw, "###0.0")
            WriteZW(PuTongYanTu, False)

            WriteZWL("", True)
            WriteSpace(4)
            WriteZWL("型钢净间距不合格！", True)
        End If

        ' Six values for the strength checks are read here whatever the layout, so the stiffness
        ' value that follows stays aligned.
        Input(nFileNum, dfG)
        Input(nFileNum, dfq)
        Input(nFileNum, dfhj)
        Input(nFileNum, dfDe2)
        Input(nFileNum, dfBf)
        Input(nFileNum, dfTaou)

        SetDefault()
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("2.水泥土强度校核", False)
        WriteZWL("", True)
        WriteSpace(4)
        ' Codes 0, 3 and 5 are continuous steel layouts; every other code, including one outside
        ' 0–6, gets the intermittent sentence.
        If SMW_xingshi = 0 Or SMW_xingshi = 3 Or SMW_xingshi = 5 Then
            WriteZW("型钢连续布置,仅需验算型钢翼缘边的水泥土抗剪强度,取深度1m为计算单元", False)
        Else
            WriteZW("型钢间隔布置,先验算型钢翼缘边的水泥土抗剪强度,取深度1m为计算单元", False)
        End If
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("tao1=q×L", False)
        WriteDownNote("2")
        WriteZW("/(2×de1)", False)

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("    =", False)
        PuTongYanTu = Format(dfq, "###0.00")
        WriteZW(PuTongYanTu & "×", False)
        PuTongYanTu = Format(dZHLJBH, "###0.00")
        WriteZW(PuTongYanTu & "/", False)
        PuTongYanTu = Format(dfhj, "###0.00")
        WriteZW(PuTongYanTu, False)

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("    =", False)
        ' tao1 is computed as q·L/(2·hj). Example: q = 50, L = 0.6 and hj = 0.3 give 50×0.6/0.6 =
        ' 50.
        PuTongYanTu = Format((dfq * dZHLJBH / (2 * dfhj)), "###0.00")
        WriteZW(PuTongYanTu, False)

        WriteZWL("", True)
        WriteSpace(4)
        PuTongYanTu = Format((dfTaou), "###0.00")
        WriteZW("taos=qu28/6=" & PuTongYanTu & "/6", False)
        PuTongYanTu = Format((dfTaou / 6), "###0.00")
        WriteZW("=" & PuTongYanTu, False)

        WriteZWL("", True)
        WriteSpace(4)
        ' The allowable shear is qu28/6; with qu28 = 600 that is 100, so tao1 = 50 passes. The
        ' verdict uses the unrounded expressions, not the formatted text.
        If (dfq * dZHLJBH / (2 * dfhj)) <= (dfTaou / 6) Then
            WriteZW("tao1<=taos,验算合格！", False)
        Else
            WriteZW("tao1>taos,验算不合格！", False)
        End If

        ' Only the intermittent codes 1, 2, 4 and 6 get the lap-joint check; a code outside 0–6
        ' skips it.
        If SMW_xingshi = 1 Or SMW_xingshi = 2 Or SMW_xingshi = 4 Or SMW_xingshi = 6 Then
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("再验算水泥土搭接处的抗剪强度", False)

            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("taox=q×L", False)
            WriteDownNote("3")
            WriteZW("/de2", False)

            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("    =", False)
            PuTongYanTu = Format(dfq, "###0.00")
            WriteZW(PuTongYanTu & "×", False)
            PuTongYanTu = Format(dfG, "###0.00")
            WriteZW(PuTongYanTu & "/", False)
            PuTongYanTu = Format(dfDe2, "###0.00")
            WriteZW(PuTongYanTu, False)

            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("    =", False)
            ' taox = q·G/de2. Example: q = 50, G = 0.4 and de2 = 0.25 give 80, which passes
            ' against 100.
            PuTongYanTu = Format((dfq * dfG / dfDe2), "###0.00")
            WriteZW(PuTongYanTu, False)

            WriteZWL("", True)
            WriteSpace(4)
            PuTongYanTu = Format((dfTaou / 6), "###0.00")
            WriteZW("taos=" & PuTongYanTu, False)

            WriteZWL("", True)
            WriteSpace(4)
            If (dfq * dfG / dfDe2) <= (dfTaou / 6) Then
                WriteZW("taox<=taos,验算合格！", False)
            Else
                WriteZW("taox>taos,验算不合格！", False)
            End If
        End If

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("另外，在侧压力作用下，在水泥土内形成一抛物线承载拱，要验算拱的轴力强度", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("sigma=q×L", False)
        WriteDownNote("2")
        WriteZW("/Bf", False)

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("     =", False)
        PuTongYanTu = Format(dfq, "###0.00")
        WriteZW(PuTongYanTu & "×", False)
        PuTongYanTu = Format(dZHLJBH, "###0.00")
        WriteZW(PuTongYanTu & "/", False)
        PuTongYanTu = Format(dfBf, "###0.00")
        WriteZW(PuTongYanTu, False)

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("     =", False)
        ' Arch axial stress is q·L/Bf, checked against qu28/2. Example: q = 50, L = 0.6 and Bf =
        ' 0.5 give 60, under 300 for qu28 = 600.
        PuTongYanTu = Format((dfq * dZHLJBH / dfBf), "###0.00")
        WriteZW(PuTongYanTu, False)

        WriteZWL("", True)
        WriteSpace(4)
        PuTongYanTu = Format((dfTaou), "###0.00")
        WriteZW("fc=qu28/2=" & PuTongYanTu & "/2", False)
        PuTongYanTu = Format((dfTaou / 2), "###0.00")
        WriteZW("=" & PuTongYanTu, False)
        WriteZWL("", True)
        WriteSpace(4)
        If (dfq * dZHLJBH / dfBf) <= (dfTaou / 2) Then
            WriteZW("sigma<=fc,验算合格！", False)
        Else
            WriteZW("sigma>fc,验算不合格！", False)
        End If

        WriteZWL("", True)
        WriteZWL("", True)
        SetHead_2()
        WriteZW("四、截面组合刚度", False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(4)

        ' The combined stiffness EI is read and formatted before the note is chosen, so the
        ' printed number is the same for every layout.
        Input(nFileNum, dE)
        PuTongYanTu = Format(dE, "###0.0")
        ' Codes 0–2 get the double-row full-position note and 5–6 the single-row note; 3, 4 or any
        ' other code falls to the half-position note.
        If SMW_xingshi = 0 Or SMW_xingshi = 1 Or SMW_xingshi = 2 Then
            WriteZW("双排水泥土桩全位布置，只考虑型钢的刚度", False)
        ElseIf SMW_xingshi = 5 Or SMW_xingshi = 6 Then
            WriteZW("单排水泥土桩全位布置，只考虑型钢的刚度", False)
        Else
            WriteZW("双排水泥土桩半位布置，既考虑型钢的刚度，又考虑水泥土的作用", False)
        End If
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("经计算，刚度(EI)值为：" & PuTongYanTu & " kN-m2", False)

        WriteZWL("", True)
        WriteZWL("", True)
        SetHead_2()
        WriteZW("五、内力及位移计算", False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("采用m法计算", False)

        WriteZWL("", True)
        WriteSpace(4)
        ' Number of support levels. It sizes the support table, the force matrix and the
        ' maximum-force list, so every read in those loops depends on it.
        Input(nFileNum, nzcgcs)
        ' With the "###" pattern, a count of 0 formats as an empty string.
        PuTongYanTu = Format(nzcgcs, "###")
        WriteZW("共" & PuTongYanTu & "层支点，支点计算数据如下：", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW(" 序号       水平间距(m)       倾角(度)       刚度(kN/m)       预加力(kN)", False)
        ' Four values per support: spacing, angle, stiffness and preload. They are printed
        ' left-aligned in widths 12, 16, 14, 18 and 16, counting the number column.
        For GongKuangShu = 1 To nzcgcs
            WriteZWL("", True)
            WriteSpace(6)
            Input(nFileNum, dfGdz)
            Input(nFileNum, dfGjd)
            Input(nFileNum, dfGDJ)
            Input(nFileNum, dfGNJL)

            For nTempData = 0 To 4
                If nTempData = 0 Then
                    PuTongYanTu = Format(GongKuangShu, "###0")
                    MAX_LEN = 12
                ElseIf nTempData = 1 Then
                    PuTongYanTu = Format(dfGdz, "###0.00")
                    MAX_LEN = 16
                ElseIf nTempData = 2 Then
                    PuTongYanTu = Format(dfGjd, "###0.00")
                    MAX_LEN = 14
                ElseIf nTempData = 3 Then
                    PuTongYanTu = Format(dfGDJ, "###0.0")
                    MAX_LEN = 18
                ElseIf nTempData = 4 Then
                    PuTongYanTu = Format(dfGNJL, "###0.0")
                    MAX_LEN = 16
                End If
                mLen = PuTongYanTu.Length()
                WriteZW(PuTongYanTu, False)
                If MAX_LEN - mLen > 0 Then
                    WriteSpace(MAX_LEN - mLen)
                End If
            Next nTempData
        Next GongKuangShu
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)

        ' Number of calculation cases: the force matrix has this many columns, and the per-case
        ' table has this many rows.
        Input(nFileNum, nGk_Num_Out)            ' 共计算的工况数目
        WriteZWL("", True)
        WriteSpace(4)
        PuTongYanTu = Format(nGk_Num_Out, "###0")
        WriteZW("共计算" & PuTongYanTu & "个工况,各支点在各个工况中的支点力如下(单位为kN)：", False)

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)

        ' The force matrix is read row by row, all cases for support 1 and then all for support 2,
        ' nzcgcs × nGk_Num_Out values in total. Cells are right-aligned by padding before the
        ' text. Example: "123.45" has length 6, so 3 spaces precede it in width 9.
        For GongKuangShu = 1 To nzcgcs
            WriteZWL("", True)
            WriteSpace(4)
            MAX_LEN = 3
            PuTongYanTu = Format(GongKuangShu, "###0")
            mLen = PuTongYanTu.Length()
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
            WriteZW(PuTongYanTu, False)
            For nTempData = 1 To nGk_Num_Out
                Input(nFileNum, dYaLiZhi)
                MAX_LEN = 9
                PuTongYanTu = Format(dYaLiZhi, "###0.00")
                mLen = PuTongYanTu.Length()
                If MAX_LEN - mLen > 0 Then
                    WriteSpace(MAX_LEN - mLen)
                End If
                WriteZW(PuTongYanTu, False)
            Next nTempData
        Next GongKuangShu
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("全部工况下各支点的最大轴力如下(单位为kN)：", False)
        ' One maximum axial force per support, right-aligned in width 15.
        For GongKuangShu = 1 To nzcgcs
            WriteZWL("", True)
            WriteSpace(4)
            MAX_LEN = 3
            PuTongYanTu = Format(GongKuangShu, "###0")
            mLen = PuTongYanTu.Length()
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
            WriteZW(PuTongYanTu, False)
            Input(nFileNum, dYaLiZhi)
            MAX_LEN = 15
            PuTongYanTu = Format(dYaLiZhi, "###0.00")
            mLen = PuTongYanTu.Length()
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
            WriteZW(PuTongYanTu, False)
        Next GongKuangShu


        WriteZWL("", True)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("各工况的最大内力位移如下：", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW(" 工况号 桩顶位移 最大位移 最大正弯矩  最大负弯矩  最大正剪力  最大负剪力", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("          (mm)    (mm)    (kN-m)     (kN-m)      (kN)       (kN)", False)

        ' Six values per case, in the order top displacement, maximum displacement, positive and
        ' negative moment, positive and negative shear. Displacements use two decimals in widths
        ' 10 and 8; forces use one decimal in width 11.
        For GongKuangShu = 1 To nGk_Num_Out
            WriteZWL("", True)
            WriteSpace(4)
            MAX_LEN = 4
            PuTongYanTu = Format(GongKuangShu, "###0")
            mLen = PuTongYanTu.Length()
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
            WriteZW(PuTongYanTu, False)

            Input(nFileNum, dGKSDWY)
            Input(nFileNum, dGKZDLB)
            Input(nFileNum, dGKZDZW)
            Input(nFileNum, dGKZDFW)
            Input(nFileNum, dGKZDZJL)
            Input(nFileNum, dGKZDFJL)

            MAX_LEN = 10
            PuTongYanTu = Format(dGKSDWY, "###0.00")
            mLen = PuTongYanTu.Length()
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
            WriteZW(PuTongYanTu, False)

            MAX_LEN = 8
            PuTongYanTu = Format(dGKZDLB, "###0.00")
            mLen = PuTongYanTu.Length()
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
            WriteZW(PuTongYanTu, False)

            MAX_LEN = 11
            PuTongYanTu = Format(dGKZDZW, "###0.0")
            mLen = PuTongYanTu.Length()
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
            WriteZW(PuTongYanTu, False)

            MAX_LEN = 11
            PuTongYanTu = Format(dGKZDFW, "###0.0")
            mLen = PuTongYanTu.Length()
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
            WriteZW(PuTongYanTu, False)

            MAX_LEN = 11
            PuTongYanTu = Format(dGKZDZJL, "###0.0")
            mLen = PuTongYanTu.Length()
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
            WriteZW(PuTongYanTu, False)

            MAX_LEN = 11
            PuTongYanTu = Format(dGKZDFJL, "###0.0")
            mLen = PuTongYanTu.Length()
            If MAX_LEN - mLen > 0 Then
                WriteSpace(MAX_LEN - mLen)
            End If
            WriteZW(PuTongYanTu, False)
        Next GongKuangShu

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("全部工况下的最大内力位移如下：", False)
        ' The overall maxima follow in the same six-value order and are the last values this
        ' report reads.
        Input(nFileNum, dGKSDWY)
        Input(nFileNum, dGKZDLB)
        Input(nFileNum, dGKZDZW)
        Input(nFileNum, dGKZDFW)
        Input(nFileNum, dGKZDZJL)
        Input(nFileNum, dGKZDFJL)

        WriteZWL("", True)
        WriteSpace(4)
        PuTongYanTu = Format(dGKSDWY, "###0.00")
        WriteZW("最大桩(墙)顶部位移为：", False)
        ' Each maximum is right-aligned to width 7 before its unit, after a label that carries its
        ' own trailing spaces.
        MAX_LEN = 7
        mLen = PuTongYanTu.Length()
        If MAX_LEN - mLen > 0 Then
            WriteSpace(MAX_LEN - mLen)
        End If
        WriteZW(PuTongYanTu & " mm", False)

        WriteZWL("", True)
        WriteSpace(4)
        PuTongYanTu = Format(dGKZDLB, "###0.00")
        WriteZW("最大桩(墙)位移为：    ", False)
        MAX_LEN = 7
        mLen = PuTongYanTu.Length()
        If MAX_LEN - mLen > 0 Then
            WriteSpace(MAX_LEN - mLen)
        End If
        WriteZW(PuTongYanTu & " mm", False)

        WriteZWL("", True)
        WriteSpace(4)
        PuTongYanTu = Format(dGKZDZW, "###0.00")
        WriteZW("最大正弯矩为：        ", False)
        MAX_LEN = 7
        mLen = PuTongYanTu.Length()
        If MAX_LEN - mLen > 0 Then
            WriteSpace(MAX_LEN - mLen)
        End If
        WriteZW(PuTongYanTu & " kN-m", False)

        WriteZWL("", True)
        WriteSpace(4)
        PuTongYanTu = Format(dGKZDFW, "###0.00")
        WriteZW("最大负弯矩为：        ", False)
        MAX_LEN = 7
        mLen = PuTongYanTu.Length()
        If MAX_LEN - mLen > 0 Then
            WriteSpace(MAX_LEN - mLen)
        End If
        WriteZW(PuTongYanTu & " kN-m", False)

        WriteZWL("", True)
        WriteSpace(4)
        PuTongYanTu = Format(dGKZDZJL, "###0.00")
        WriteZW("最大正剪力为：        ", False)
        MAX_LEN = 7
        mLen = PuTongYanTu.Length()
        If MAX_LEN - mLen > 0 Then
            WriteSpace(MAX_LEN - mLen)
        End If
        WriteZW(PuTongYanTu & " kN", False)

        WriteZWL("", True)
        WriteSpace(4)
        PuTongYanTu = Format(dGKZDFJL, "###0.00")
        WriteZW("最大负剪力为：        ", False)
        MAX_LEN = 7
        mLen = PuTongYanTu.Length()
        If MAX_LEN - mLen > 0 Then
            WriteSpace(MAX_LEN - mLen)
        End If
        WriteZW(PuTongYanTu & " kN", False)

    End Sub
    ''' <summary>
    ''' Returns the larger of two Single values, boxed as Object. The callers' Object arguments are
    ''' converted to Single on the call, and a tie returns X2, which equals X1.
    ''' </summary>
    Private Function MaxValue(ByVal X1 As Single, ByVal X2 As Single) As Object
        ' 返回最大值

        If X1 > X2 Then
            MaxValue = X1
        Else
            MaxValue = X2
        End If

    End Function

End Class
