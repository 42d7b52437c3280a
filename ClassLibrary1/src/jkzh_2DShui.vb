' Writes a cement-soil wall calculation report (水泥土墙计算书) by reading a sequential text file of
' precomputed values and emitting formatted Chinese text through the inherited writer methods.
' WriteJiSuanShu writes the title and then calls Write_Book. Write_Book opens "ShuiXXXX.TXT" in
' the work folder, reads a code that selects the design standard, and writes the sections for that
' standard. All section writers share one file number and read with sequential Input, so the order
' of calls must match the order of values in the file. Write_All_Data always consumes the
' basic-parameter block first. PowerBmp inserts content into the output at strPath while the table
' headers and legends are written.
Partial Public Class jkzh_2DShui
    Inherits ReportWriterBase

    ''' <summary>
    ''' Used by the header and legend code in Write_All_Data, and set to Nothing once a report has
    ''' been written.
    ''' </summary>
    Dim PowerBmp As New InsertBmp

    ''' <summary>
    ''' Writes the title and then the body in that order, so the title heading comes before the
    ''' standard's basis sentence. Neither ByRef argument is reassigned here.
    ''' </summary>
    Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        JSS_Title()
        Write_Book(strPath, strWork)
        PowerBmp = Nothing
    End Sub


    ''' <summary>
    ''' Writes the level-1 title, then calls SetDefault so the body text that follows returns to
    ''' default formatting.
    ''' </summary>
    Private Sub JSS_Title()
        WriteT1("水泥土墙计算书")
        SetDefault()
    End Sub


    Sub Write_Book(ByRef strPath As String, ByRef strWork As String)
        Dim strText As String
        Dim FileNum As Integer
        Dim nFengDuan As Short

        ' strWork is concatenated without a separator, so it must already end with a path
        ' separator for the file to be found inside that folder.
        strText = strWork & "ShuiXXXX.TXT"
        ' FreeFile returns an unused file number. That number is passed to every section writer,
        ' and all of them read from the same stream.
        FileNum = FreeFile()
        FileOpen(FileNum, strText, OpenMode.Input)
        ' The Finally block closes the file even if an Input call fails partway through a section.
        ' The exception still propagates to the caller.
        Try
        ' The first value in the file is the standard code. Codes 0–5 and 8 each get a basis
        ' sentence and a branch below. Any other value gets only the basic data and the general
        ' pressure section.
        Input(FileNum, nFengDuan)

        WriteSpace(4)
        If nFengDuan = 0 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf nFengDuan = 1 Then
            WriteZW("本计算依据《上海基坑工程设计规程》(DBJ08-61-97)。", False)
        ElseIf nFengDuan = 2 Then
            WriteZW("本计算依据《浙江省标准建筑基坑工程技术规程》(J10036-2000)。", False)
        ElseIf nFengDuan = 3 Then
            WriteZW("本计算依据《深圳地区建筑基坑技术规程》(SJG05-96)。", False)
        ElseIf nFengDuan = 4 Then
            WriteZW("本计算依据《广东省建筑基坑支护工程技术规程》(DBJ/T15-20-97)。", False)
        ElseIf nFengDuan = 5 Then
            WriteZW("本计算依据《福建省标准:建筑地基基础技术规范》(征求意见稿)。", False)
        ElseIf nFengDuan = 8 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)
        End If
        WriteZWL("", True)
        WriteZWL("", True)

        SetHead_2()
        WriteZWL("一、基本计算参数", True)
        SetDefault()
        ' Must run before any section writer, because it consumes the basic-parameter block that
        ' sits directly after the standard code in the file.
        Write_All_Data(FileNum, strPath)

        ' Every code except 1 (Shanghai) gets the general pressure section as section 二, so their
        ' branches below start numbering at 三. The four pressure writers read their blocks in this
        ' fixed order.
        If nFengDuan <> 1 Then
            SetHead_2()
            WriteZWL("二、水土压力的计算", True)
            SetDefault()
            Write_Ea_Press(FileNum, strPath)
            Write_Ep_Press(FileNum, strPath)
            Write_All_Press(FileNum, strPath)
            Write_All_WanJu(FileNum, strPath)
            WriteZWL("", True)
        End If


        ' Within each branch, the writers are called in the same order their data blocks appear in
        ' the file. Reordering the sections would make later writers read the wrong values.
        If nFengDuan = 0 Then
            WriteZWL("", True)
            SetHead_2()
            WriteZWL("三、整体稳定性计算 [规范5.1.1条]", True)
            SetDefault()
            ' The overall-stability section only points to the slip-line drawing and reads nothing
            ' from the file. That is why it can sit between file-reading sections without
            ' affecting alignment.
            WriteSpace(8)
            WriteZW("见水泥土墙计算滑移线图。", False)

            WriteZWL("", True)
            WriteZWL("", True)

            SetHead_2()
            WriteZWL("四、抗渗透稳定性计算 [规范5.1.2条]", True)
            SetDefault()
            Write_ShenTou_GJ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("五、水泥土墙体厚度计算 [规范5.2条]", True)
            SetDefault()
            Write_HouDu_GJ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("六、正截面承载力验算 [规范5.3条]", True)
            SetDefault()
            Write_JieMian_GJ(FileNum, strPath)
        ElseIf nFengDuan = 1 Then '\\\\\\\\\\\\\ 上海标准
            SetHead_2()
            WriteZWL("二、主动土和被动土压力计算 [规范6.2.2条]", True)
            SetDefault()
            Write_Press_SH(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("三、整体稳定性计算 [规范6.2.3条]", True)
            SetDefault()
            WriteSpace(8)
            WriteZW("见水泥土墙计算滑移线图。", False)

            WriteZWL("", True)
            WriteZWL("", True)
            SetHead_2()
            WriteZWL("四、滑移稳定性计算 [规范6.2.4条]", True)
            SetDefault()
            Write_HuaDong_SH(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("五、倾覆稳定性计算 [规范6.2.6条]", True)
            SetDefault()
            Write_QingFu_SH(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("六、格构式栅状截面计算 [规范6.2.7条]", True)
            SetDefault()
            Write_JieMian_SH(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("七、基底地基承载力验算 [规范6.2.8条]", True)
            SetDefault()
            Write_JieForce_SH(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("八、墙顶位移的计算  [规范6.2.9条]", True)
            SetDefault()
            Write_MoveXY_SH(FileNum, strPath)
        ElseIf nFengDuan = 2 Then '\\\\\\\\\\\\\\ 浙江省标准
            SetHead_2()
            WriteZWL("三、倾覆稳定性计算 [规范8.2.3条]", True)
            SetDefault()
            Write_QingFu_ZJ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("四、滑移稳定性计算 [规范8.2.4条]", True)
            SetDefault()
            Write_HuaDong_ZJ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("五、整体稳定性计算 [规范8.2.5条]", True)
            SetDefault()
            WriteSpace(8)
            WriteZW("见水泥土墙计算滑移线图。", False)

            WriteZWL("", True)
            WriteZWL("", True)
            SetHead_2()
            WriteZWL("六、抗隆起稳定性计算 [规范8.2.6条]", True)
            SetDefault()
            Write_Stability_ZJ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("七、基底地基承载力验算 [规范8.2.8条~8.2.10条]", True)
            SetDefault()
            Write_JieMian_ZJ(FileNum, strPath)
        ElseIf nFengDuan = 3 Then ' \\\\\\\\\\\\\\\\\\  深圳标准
            SetHead_2()
            WriteZWL("三、滑动稳定的计算 [规范10.2.6.1条]", True)
            SetDefault()
            ' The Shenzhen sliding and overturning writers receive only the file number and not
            ' strPath.
            Write_HuaDong_SZ(FileNum)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("四、倾覆稳定性计算 [规范10.2.6.2条]", True)
            SetDefault()
            Write_QingFu_SZ(FileNum)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("五、整体稳定性计算 [规范10.2.6.3条]", True)
            SetDefault()
            WriteSpace(8)
            WriteZW("见水泥土墙计算滑移线图。", False)

            WriteZWL("", True)
            WriteZWL("", True)
            SetHead_2()
            WriteZWL("六、抗隆起稳定性计算 [规范10.2.6.4条]", True)
            SetDefault()
            Write_Stability_SZ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("七、格构式栅状截面计算 [规范10.2.9条]", True)
            SetDefault()
            Write_JieMian_SZ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("八、基底地基承载力验算 [规范10.2.10条]", True)
            SetDefault()
            Write_Force_SZ(FileNum, strPath)


            WriteZWL("", True)
            SetHead_2()
            WriteZWL("九、墙顶位移的计算  [规范10.2.11条]", True)
            SetDefault()
            Write_MoveXY_SZ(FileNum, strPath)

        ElseIf nFengDuan = 4 Then
            SetHead_2()
            WriteZWL("三、滑动稳定的计算 [6.2.6条]", True)
            SetDefault()
            Write_HuaDong_GD(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("四、倾覆稳定性计算 [6.2.7条]", True)
            SetDefault()
            Write_QingFu_GD(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("五、截面正应力验算 [规范6.2.8条]", True)
            SetDefault()
            Write_JieForce_GD(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("六、地基承载力计算 [规范6.2.9~6.2.10条]", True)
            SetDefault()
            Write_EarthForce_GD(FileNum, strPath)

            SetHead_2()
            WriteZWL("七、整体稳定性计算 [规范6.2.11条]", True)
            SetDefault()
            WriteSpace(8)
            WriteZW("见水泥土墙计算滑移线图。", False)

            WriteZWL("", True)
            WriteZWL("", True)
            SetHead_2()
            WriteZWL("八、抗隆起稳定性计算 [规范6.2.11条]", True)
            SetDefault()
            Write_LongQi_GD(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("九、抗管涌计算 [规范6.2.11条]", True)
            SetDefault()
            Write_GuanYong_GD(FileNum, strPath)
        ElseIf nFengDuan = 5 Then '\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\\  福建
            SetHead_2()
            WriteZWL("三、倾覆稳定性计算 [规范2.2.2.1条]", True)
            SetDefault()
            Write_QingFu_FJ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("四、滑移稳定性计算 [规范2.2.2.2条]", True)
            SetDefault()
            Write_HuaDong_FJ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("五、墙底承载力计算 [规范2.2.2.3条]", True)
            SetDefault()
            Write_WallForce_FJ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("六、墙身截面应力验算 [规范2.2.2.4条]", True)
            SetDefault()
            Write_Force_FJ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("七、整体稳定性计算 [规范2.2.2.5条]", True)
            SetDefault()
            WriteSpace(8)
            WriteZW("见水泥土墙计算滑移线图。", False)

            WriteZWL("", True)
            WriteZWL("", True)
            SetHead_2()
            WriteZWL("八、抗隆起稳定性计算 [规范2.2.2.6条]", True)
            SetDefault()
            Write_Stability_FJ(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("九、变形计算 [规范2.2.2.7条]", True)
            SetDefault()
            Write_BianXing_FJ(FileNum, strPath)
        ElseIf nFengDuan = 8 Then '\\\\\\\\\\\\ 新规范6.1.1～6.1.4
            SetHead_2()
            WriteZWL("三、倾覆稳定性计算 [规范6.1.2条]", True)
            SetDefault()
            Write_QingFu_ZJ_JGJ2012(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("四、滑移稳定性计算 [规范6.1.1条]", True)
            SetDefault()
            Write_HuaDong_ZJ_JGJ2012(FileNum, strPath)

            WriteZWL("", True)
            SetHead_2()
            WriteZWL("五、整体稳定性计算 [规范6.1.3条]", True)
            SetDefault()
            WriteSpace(8)
            WriteZW("见水泥土墙计算滑移线图。", False)

            WriteZWL("", True)
            WriteZWL("", True)
            SetHead_2()
            WriteZWL("六、抗隆起稳定性计算 [规范6.1.4条]", True)
            SetDefault()
            Write_Stability_ZJ_JGJ2012(FileNum, strPath)

        End If

        ' Two blank lines close the report body for every code before the file is closed.
        WriteZWL("", True)
        WriteZWL("", True)

        Finally
        FileClose(FileNum)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the basic-parameter block in a fixed order: one leading string, the soil layers, water
    ''' levels, ground and pit-bottom elevations, importance factor, wall geometry, base friction,
    ''' grid perimeter, slopes, surcharges and an optional load conversion. The scratch variables
    ''' fH, fCs, fAway and fFai are reused for unrelated values from one read to the next.
    ''' </summary>
    Private Sub Write_All_Data(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim strText As String
        Dim strTuType As String
        Dim fHeight, fGama, fC, fFai As Single
        Dim fAway, fH, fCs As Single
        Dim I, J, nLong, nWidth As Short
        Dim nTuNum As Short, nYL As Short, nWork As Short, nID As Short

        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("1.地质勘探数据如下：", False)
        WriteZWL("", True)

        ' This field must be consumed so that the layer count that follows is read from the right
        ' position. strText is reassigned before anything prints it.
        Input(nFileNum, strText)

        Input(nFileNum, nTuNum)

        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)

        WriteSpace(4)
        ' Each header cell is written and then padded with spaces up to its width nLong. For
        ' example, "h(m)" has length 4 in a width of 10, so 6 spaces follow it. A text longer than
        ' its width gets no padding.
        For I = 0 To 6
            If I = 0 Then
                strText = "序号"
                nLong = 6
            ElseIf I = 1 Then
                strText = "h(m)"
                nLong = 10
            ElseIf I = 2 Then
                PowerBmp.InsertLaDing(strPath, 3, False)
                strText = "(kN/m3)"
                nLong = 12
            ElseIf I = 3 Then
                strText = "C(kPa)"
                nLong = 12
            ElseIf I = 4 Then
                PowerBmp.InsertLaDing(strPath, 5, False)
                strText = "(°)"
                nLong = 12
            ElseIf I = 5 Then
                strText = "计算方法"
                nLong = 12
            Else
                strText = "土类型"
                nLong = 16
            End If

            nYL = CShort(strText.Length)
            ' For columns 2 and 4, InsertLaDing places content before the text, so 2 is added to
            ' the counted length. For example, "(kN/m3)" has length 7, counts as 9, and is padded
            ' with 3 spaces to reach 12.
            If I = 2 Or I = 4 Then
                nYL = nYL + 2
            End If

            WriteZW(strText, False)
            If nLong - nYL > 0 Then
                WriteSpace(nLong - nYL)
            End If
        Next I
        WriteZWL("", True)

        SetDefault()
        ' Each layer record holds eight values in this order, and all eight are read so the next
        ' record starts aligned. The four numeric values printed go to columns 1–4 in read order,
        ' so the variable names do not match the column headers.
        For I = 1 To nTuNum
            Input(nFileNum, strTuType)
            Input(nFileNum, fFai)
            Input(nFileNum, fHeight)
            Input(nFileNum, fC)
            Input(nFileNum, fGama)
            Input(nFileNum, fCs)
            Input(nFileNum, fH)
            Input(nFileNum, nID)

            WriteSpace(4)
            For J = 0 To 6
                If J = 0 Then
                    ' The row number comes from the loop counter, not from the file, so rows are
                    ' always numbered 1 to nTuNum.
                    strText = Format(I, "###0")
                    nLong = 6
                ElseIf J = 1 Then
                    strText = Format(fFai, "###0.00")
                    nLong = 10
                ElseIf J = 2 Then
                    strText = Format(fHeight, "###0.00")
                    nLong = 12
                ElseIf J = 3 Then
                    strText = Format(fC, "###0.00")
                    nLong = 12
                ElseIf J = 4 Then
                    strText = Format(fGama, "###0.00")
                    nLong = 12
                ElseIf J = 5 Then
                    ' nID equal to 1 prints 水土分算. Any other value, including 0, prints 水土合算.
                    If nID = 1 Then
                        strText = "水土分算"
                    Else
                        strText = "水土合算"
                    End If
                    nLong = 12
                Else
                    strText = strTuType
                    nLong = 16
                End If

                nYL = CShort(strText.Length)
                WriteZW(strText, False)
                If nLong - nYL > 0 Then
                    WriteSpace(nLong - nYL)
                End If

            Next J

            WriteZWL("", True)
        Next I

        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("表中：h为土层厚度(m),", False)
        PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW("为土重度(kN/m3),C为内聚力(kPa),", False)
        PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW("为内摩擦角(°)。", False)
        WriteZWL("", True)

        ' fH and fCs are reused here for the outside and inside water levels. The layer values
        ' they held are no longer needed.
        Input(nFileNum, fH)
        Input(nFileNum, fCs)
        WriteSpace(4)
        WriteZW("基坑外侧水标高" & Format(fH, "###0.00") & "m，", False)
        WriteZW("基坑内侧水标高" & Format(fCs, "###0.00") & "m。", False)
        WriteZWL("", True)

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("2.基本计算参数：", False)
        WriteZWL("", True)

        Input(nFileNum, fH)
        Input(nFileNum, fCs)
        WriteSpace(4)
        WriteZW("地面标高" & Format(fH, "###0.00") & "m，", False)
        WriteZW("基坑坑底标高" & Format(fCs, "###0.00") & "m，", False)
        WriteZWL("", True)

        WriteZWL("", True)
        Input(nFileNum, fH)
        WriteSpace(4)
        WriteZW("侧壁重要性系数" & Format(fH, "###0.00") & "。", False)
        WriteZWL("", True)

        ' Four values in order: wall-top elevation, total wall height, top width and bottom width.
        ' fAway and fFai are reused as scratch for the two widths.
        Input(nFileNum, fH)
        Input(nFileNum, fCs)
        Input(nFileNum, fAway)
        Input(nFileNum, fFai)
        WriteSpace(4)
        WriteZW("墙顶标高" & Format(fH, "###0.00") & "m，", False)
        WriteZW("墙体总高度" & Format(fCs, "###0.00") & "m，", False)
        WriteZW("顶部宽" & Format(fAway, "###0.00") & "m，", False)
        WriteZW("底部宽" & Format(fFai, "###0.00") & "m。", False)
        WriteZWL("", True)

        WriteZWL("", True)
        WriteSpace(4)
        Input(nFileNum, fH)
        ' A friction coefficient below 0.001, including 0, means it is determined automatically
        ' from the base soil layer. For example, 0.0 prints the automatic sentence, while 0.35
        ' prints "0.35".
        If fH < 0.001 Then
            WriteZW("水泥土墙底的摩擦系数根据墙底土层自动判断计算。", False)
        Else
            WriteZW("水泥土墙底的摩擦系数" & Format(fH, "###0.00") & "。", False)

        End If
        WriteZWL("", True)

        Input(nFileNum, fH)
        WriteSpace(4)
        WriteZW("水泥土墙截面呈格栅状布置时，每个格子周长" & Format(fH, "###0.00") & "m。", False)
        WriteZWL("", True)

        WriteZWL("", True)
        ' nTuNum is reused as the slope count. A count of 0 prints the header and rules with no
        ' rows, and no slope values are read.
        Input(nFileNum, nTuNum)
        WriteSpace(4)
        WriteZW("墙顶标高以上放坡级数为" & Format(nTuNum, "###0") & "级坡。", False)
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("——————————————————————————", False)
        WriteZWL("", True)

        WriteSpace(4)
        For I = 0 To 4
            If I = 0 Then
                strText = "序号"
                nLong = 6
            ElseIf I = 1 Then
                strText = "坡高m"
                nLong = 12
            ElseIf I = 2 Then
                strText = "坡宽m"
                nLong = 12
            ElseIf I = 3 Then
                strText = "坡角°"
                nLong = 12
            ElseIf I = 4 Then
                strText = "平台宽m"
                nLong = 12
            End If

            nYL = CShort(strText.Length)
            WriteZW(strText, False)
            If nLong - nYL > 0 Then
                WriteSpace(nLong - nYL)
            End If
        Next I
        WriteZWL("", True)

        ' Each slope reads four values: height, width, angle and platform width. They print in
        ' that order under the headers above.
        For I = 1 To nTuNum
            Input(nFileNum, fH)
            Input(nFileNum, fCs)
            Input(nFileNum, fAway)
            Input(nFileNum, fFai)
            WriteSpace(4)
            For J = 0 To 4
                If J = 0 Then
                    strText = Format(I, "###0")
                    nLong = 6
                ElseIf J = 1 Then
                    strText = Format(fH, "###0.00")
                    nLong = 12
                ElseIf J = 2 Then
                    strText = Format(fCs, "###0.00")
                    nLong = 12
                ElseIf J = 3 Then
                    strText = Format(fAway, "###0.00")
                    nLong = 12
                ElseIf J = 4 Then
                    strText = Format(fFai, "###0.00")
                    nLong = 12
                End If

                nYL = CShort(strText.Length)
                WriteZW(strText, False)
                If nLong - nYL > 0 Then
                    WriteSpace(nLong - nYL)
                End If
            Next J
            WriteZWL("", True)
        Next I
        WriteSpace(4)
        WriteZW("——————————————————————————", False)
        WriteZWL("", True)

        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("3.地面超载：", False)
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("—————————————————————————————————————————", False)
        WriteZWL("", True)

        WriteSpace(4)
        For I = 0 To 6
            If I = 0 Then
                strText = "序号"
                nLong = 6
            ElseIf I = 1 Then
                strText = "布置方式"
                nLong = 12
            ElseIf I = 2 Then
                strText = "作用区域"
                nLong = 12
            ElseIf I = 3 Then
                strText = "标高m"
                nLong = 12
            ElseIf I = 4 Then
                strText = "荷载值kPa"
                nLong = 12
            ElseIf I = 5 Then
                strText = "距基坑边线m"
                nLong = 12
            ElseIf I = 6 Then
                strText = "作用宽度m"
                nLong = 12
            End If

            nYL = CShort(strText.Length)
            WriteZW(strText, False)
            If nLong - nYL > 0 Then
                WriteSpace(nLong - nYL)
            End If
        Next I
        WriteZWL("", True)

        ' Each surcharge record reads six values: layout type, side, elevation, load, distance and
        ' width. All six are read even when distance and width print as "--", which keeps the next
        ' record aligned.
        Input(nFileNum, nTuNum)
        For I = 1 To nTuNum
            Input(nFileNum, nWork)
            Input(nFileNum, nID)
            Input(nFileNum, fH)
            Input(nFileNum, fCs)
            Input(nFileNum, fAway)
            Input(nFileNum, fFai)
            WriteSpace(4)
            For J = 0 To 6
                If J = 0 Then
                    strText = Format(I, "###0")
                    nLong = 6
                ElseIf J = 1 Then
                    ' nWork 0 labels the row as uniform load. Any other value labels it as local
                    ' load, but distance and width are shown only when nWork is exactly 1.
                    If nWork = 0 Then
                        strText = "均布荷载"
                    Else
                        strText = "局部荷载"
                    End If
                    nLong = 12
                ElseIf J = 2 Then
                    ' nID 0 means the load acts outside the pit. Any other value prints 基坑内侧.
                    If nID = 0 Then
                        strText = "基坑外侧"
                    Else
                        strText = "基坑内侧"
                    End If
                    nLong = 12
                ElseIf J = 3 Then
                    strText = Format(fH, "###0.00")
                    nLong = 12
                ElseIf J = 4 Then
                    strText = Format(fCs, "###0.00")
                    nLong = 12
                ElseIf J = 5 Then
                    If nWork = 1 Then
                        strText = Format(fAway, "###0.00")
                    Else
                        strText = "--"
                    End If
                    nLong = 12
                ElseIf J = 6 Then
                    If nWork = 1 Then
                        strText = Format(fFai, "###0.00")
                    Else
                        strText = "--"
                    End If
                    nLong = 12
                End If

                nYL = CShort(strText.Length)
                WriteZW(strText, False)
                If nLong - nYL > 0 Then
                    WriteSpace(nLong - nYL)
                End If
            Next J
            WriteZWL("", True)
        Next I
        WriteSpace(4)
        WriteZW("—————————————————————————————————————————", False)
        WriteZWL("", True)


        ' A flag of 1 means a conversion block follows: a term count, that many pairs, then the
        ' total. With any other flag none of these values are read.
        Input(nFileNum, nWork)
        If nWork = 1 Then
            WriteSpace(4)
            WriteZW("将桩顶标高以上的土压力转换为均布荷载：", False)
            WriteZWL("", True)
            ' nYL is reused as the term count, and it also bounds the loop below. A count of 0
            ' prints "Q=" directly followed by the total.
            Input(nFileNum, nYL)
            WriteSpace(4)
            WriteZW("Q=", False)
            For I = 1 To nYL
                Input(nFileNum, fCs)
                Input(nFileNum, fH)
                ' A "+" is written before every term except the first. For example, pairs (18,
                ' 1.5) and (19, 0.5) print "18.00×1.50+19.00×0.50".
                If I <> 1 Then
                    WriteZW("+", False)
                End If
                WriteZW(Format(fCs, "###0.00"), False)
                WriteZW("×" & Format(fH, "###0.00"), False)
            Next I
            ' The total is read from the file, not computed from the printed terms, so the result
            ' shown after "=" is whatever value the file holds.
            Input(nFileNum, fH)

            WriteZW("=" & Format(fH, "###0.00") & "kN/m", False)
            WriteUpNote("2")
            WriteZWL("", True)
        End If

        WriteZWL("", True)
    End Sub

End Class
