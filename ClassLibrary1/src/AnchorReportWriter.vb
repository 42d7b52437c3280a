' Builds an anchor-rod calculation report by reading a results file named DangXXXX.TXT from the
' work folder field by field and writing headings, fixed-width tables, formula images and formula
' lines through the inherited Write* helpers. WriteJiSuanShu writes the title and then calls
' Write_Book. Write_Book opens the file, stores the guideline code, lets Write_All_Data print the
' input summary, and calls Write_LaMao1 once per anchor stage. All three read one shared file
' handle in strict sequence, so each Input must match the file layout exactly; adding or dropping
' a read shifts every later value. Most results are printed as read, and only total length, steel
' area and bar count are computed here.
Imports TXTextControl

''' <summary>
''' Draws its text and layout calls (WriteZW, WriteZWL, WriteSpace, SetDefault, SetHead_2,
''' WriteUpNote, WriteDownNote) from ReportWriterBase and its images from one InsertBmp instance.
''' </summary>
Public Class AnchorReportWriter
    Inherits ReportWriterBase

    ''' <summary>
    ''' Inserts every picture in the report: inline symbols through InsertLaDing and formula bitmaps
    ''' through Pow_InsertBmpFile. WriteJiSuanShu sets it to Nothing at the end, so once a report is
    ''' finished this instance cannot insert images again.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    ''' <summary>
    ''' Holds the guideline code read as the first field of the results file in Write_Book.
    ''' Write_LaMao1 reads it to choose between the code-3 formula branch and the general branch,
    ''' and to pick the free-length image, so Write_Book must run before Write_LaMao1.
    ''' </summary>
    Private CurGuiFan As Integer
    ''' <summary>
    ''' Entry point for a full report, running title first and then body, because the title must
    ''' come first in the document. strPath is the folder that holds the BMP subfolder, and strWork
    ''' is the folder that holds the results file. Both are joined to file names without a
    ''' separator, so each must already end with one.
    ''' </summary>
    Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        Call JSS_Title()
        Call Write_Book(strPath, strWork)
        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' Writes the report title, then calls SetDefault. The same SetDefault call follows each
    ''' heading and formula image in this class.
    ''' </summary>
    Private Sub JSS_Title()
        '标题
        Call WriteT1("锚杆计算书")
        Call SetDefault()

    End Sub

    ''' <summary>
    ''' Opens the results file and prints the guideline statement. It then hands the open file
    ''' number to Write_All_Data and to Write_LaMao1 in file order, so the reads in those methods
    ''' continue from exactly where the previous one stopped.
    ''' </summary>
    Public Sub Write_Book(ByRef strPath As String, ByRef strWork As String)
        Dim strTemp As String
        Dim Temp_Int As Short
        Dim nFileNum As Integer
        Dim LaMao_Num As Short
        Dim i As Short
        Dim strFile As String

        ' Plain concatenation, so strWork must end with a path separator, for example "C:\work\"
        ' gives "C:\work\DangXXXX.TXT".
        strFile = strWork & "DangXXXX.TXT"
        nFileNum = FreeFile()
        FileOpen(nFileNum, strFile, OpenMode.Input)
        ' The Finally block closes the file even when a read fails partway, for example when the
        ' file is shorter than the layout expects or a field does not convert to the target type.
        ' The exception still propagates to the caller.
        Try

        ' The first field is the guideline code. It is copied both to the shared
        ' MdiPublic.m_JKGuiFan and to CurGuiFan, which Write_LaMao1 checks later.
        Input(nFileNum, Temp_Int)
        MdiPublic.m_JKGuiFan = Temp_Int
        CurGuiFan = Temp_Int
        Call WriteSpace(4)
        ' Codes 0 to 5 and 8 each print one basis sentence. Any other code prints no basis
        ' sentence, and the report continues.
        If Temp_Int = 0 Then
            Call WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf Temp_Int = 1 Then
            Call WriteZW("本计算依据《上海基坑工程设计规程》(DBJ08-61-97)。", False)
        ElseIf Temp_Int = 2 Then
            Call WriteZW("本计算依据《浙江省标准建筑基坑工程技术规程》(J10036-2000)。", False)
        ElseIf Temp_Int = 3 Then
            Call WriteZW("本计算依据《深圳地区建筑基坑技术规程》(SJG05-2009)。", False)
        ElseIf Temp_Int = 4 Then
            Call WriteZW("本计算依据《广东省建筑基坑支护工程技术规程》(DBJ/T15-20-97)。", False)
        ElseIf Temp_Int = 5 Then
            Call WriteZW("本计算依据《福建省标准:建筑地基基础技术规范》(征求意见稿)。", False)
        ElseIf Temp_Int = 8 Then
            Call WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)
        End If
        Call WriteZWL("", True)

        '显示地质数据:
        Call Write_All_Data(nFileNum, strPath)

        '开始计算 共有几组排桩:
        Input(nFileNum, strTemp)
        ' The string field read just before this is skipped. This count sets the stage loop. The
        ' loop runs from 1 to LaMao_Num - 1, so a count of 3 writes stages 1 and 2, and a count of
        ' 1 or less writes no stage.
        Input(nFileNum, LaMao_Num)
        For i = 1 To LaMao_Num - 1
            Call Write_LaMao1(nFileNum, i, strPath)

        Next i
        Finally
        FileClose(nFileNum)
        End Try

    End Sub

    ''' <summary>
    ''' Prints four sections (soil layers, water and elevations, surcharges, and anchor design
    ''' parameters) entirely from the file. It reuses a few Single variables for unrelated values,
    ''' so a variable name says nothing about what a field means. Only the read position decides
    ''' that.
    ''' </summary>
    Private Sub Write_All_Data(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim strData As String
        Dim strTu As String
        Dim TuGangDu As Single
        Dim TuChongDu As Single
        Dim TuLeixing As Single
        Dim WaterOut As Single
        Dim WaterIn As Single
        Dim DiMian As Single
        Dim KengDi As Single
        Dim ZhuZhiang As Single
        Dim ZhuNan As Single
        Dim CZGH As Short
        Dim Row As Short
        Dim Col As Short
        Dim Temp_Short As Short
        Dim TuceNum As Short
        Dim LaMao_H As Single
        Dim i As Short
        Dim Len_Wid As Short
        Dim FS_Wid As Short
        Dim Angle As Single
        Dim JuangJing As Single

        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("1.地质勘探数据如下：", False)
        Call WriteZWL("", True)

        ' The first field of this block is read into strData and then overwritten by the header
        ' loop, so only its position matters. TuceNum is the number of soil-layer rows that
        ' follow.
        Input(nFileNum, strData)
        Input(nFileNum, TuceNum)

        Call WriteSpace(4)
        Call WriteZW("————————————————————————————————————————————", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        ' Each header cell is written and then padded with spaces up to its column width, so the
        ' data rows below line up under it. The widths here must match the widths used in the data
        ' loop.
        For Row = 0 To 7
            If Row = 0 Then
                strData = "序号"
                Len_Wid = 6
            ElseIf Row = 1 Then
                strData = "h(m)"
                Len_Wid = 10
            ElseIf Row = 2 Then
                ' The symbol image goes in before the unit text, so this header cell is the image
                ' followed by "(kN/m3)".
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                strData = "(kN/m3)"
                Len_Wid = 12
            ElseIf Row = 3 Then
                strData = "C(kPa)"
                Len_Wid = 12
            ElseIf Row = 4 Then
                '画φ
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                strData = "(°)"
                Len_Wid = 10
            ElseIf Row = 5 Then
                strData = "极限摩阻力(kPa)"
                Len_Wid = 17
            ElseIf Row = 6 Then
                strData = "计算方法"
                Len_Wid = 12
            Else
                strData = "土类型"
                Len_Wid = 16

            End If
            FS_Wid = strData.Length
            ' Adds 2 to the measured length to allow for the inserted symbol image in columns 2
            ' and 4. For example, "(kN/m3)" has length 7, plus 2 gives 9, and padding to 12 adds 3
            ' spaces.
            If Row = 2 Or Row = 4 Then FS_Wid = FS_Wid + 2
            Call WriteZW(strData, False)
            ' Pads only when the text is shorter than the column. For example, "h(m)" in a 10-wide
            ' column gets 6 spaces. Text at or over the width gets no padding, which pushes later
            ' cells right.
            If Len_Wid - FS_Wid > 0 Then Call WriteSpace(Len_Wid - FS_Wid)
        Next Row
        Call WriteZWL("", True)
        SetDefault()


        '开始填表
        For i = 1 To TuceNum
            ' Eight fields per layer, in file order: name, then five numbers, then one more
            ' number, then a method flag. The number read into WaterIn is consumed but not
            ' printed, which keeps the next layer's fields aligned.
            Input(nFileNum, strTu)
            Input(nFileNum, DiMian)
            Input(nFileNum, TuChongDu)
            Input(nFileNum, TuGangDu)
            Input(nFileNum, TuLeixing)
            Input(nFileNum, WaterOut)
            Input(nFileNum, WaterIn)
            Input(nFileNum, Temp_Short)
            Call WriteSpace(4)

            ' Columns take the values by read position, not by variable name. The 2nd to 6th
            ' numbers read go under h, unit weight, C, friction angle and ultimate friction in
            ' that order, and the name goes last.
            For Col = 0 To 7
                If Col = 0 Then
                    strData = Format(i, "###0")
                    Len_Wid = 6
                ElseIf Col = 1 Then
                    strData = Format(DiMian, "###0.00")
                    Len_Wid = 10
                ElseIf Col = 2 Then
                    strData = Format(TuChongDu, "###0.00")
                    Len_Wid = 12
                ElseIf Col = 3 Then
                    strData = Format(TuGangDu, "###0.00")
                    Len_Wid = 12
                ElseIf Col = 4 Then
                    strData = Format(TuLeixing, "###0.00")
                    Len_Wid = 12
                ElseIf Col = 5 Then
                    strData = Format(WaterOut, "###0.00")
                    Len_Wid = 13
                ElseIf Col = 6 Then
                    ' A flag of 1 prints separate water and soil calculation (水土分算). Every other
                    ' value prints combined calculation (水土合算).
                    If Temp_Short = 1 Then
                        strData = "水土分算"
                    Else
                        strData = "水土合算"
                    End If
                    Len_Wid = 12
                Else
                    strData = strTu
                    Len_Wid = 16
                End If
                FS_Wid = strData.Length
                Call WriteZW(strData, False)
                If Len_Wid - FS_Wid > 0 Then Call WriteSpace(Len_Wid - FS_Wid)
            Next Col
            Call WriteZWL("", True)
        Next i
        Call WriteSpace(4)
        Call WriteZW("————————————————————————————————————————————", False)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        Call WriteZW("表中：h为土层厚度(m),", False)
        Call PowerBmp.InsertLaDing(strPath, 3, False)
        Call WriteZW("为土重度(kN/m3),C为内聚力(kPa),", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        Call WriteZW("为内摩擦角(°)。", False)
        Call WriteZWL("", True)

        Call WriteZWL("", True)
        ' The next two fields are the outside and inside water levels. WaterOut and WaterIn are
        ' reused here only as temporaries.
        Input(nFileNum, WaterOut)
        Input(nFileNum, WaterIn)

        Call WriteSpace(4)
        Call WriteZW("基坑外侧水标高" & Format(WaterOut, "###0.00") & "m，", False)
        Call WriteZW("基坑内侧水标高" & Format(WaterIn, "###0.00") & "m。", False)
        Call WriteZWL("", True)

        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("2.基本计算参数：", False)
        Call WriteZWL("", True)
        ' Reused again: this pair is the ground elevation followed by the pit-bottom elevation.
        Input(nFileNum, WaterOut)
        Input(nFileNum, WaterIn)

        Call WriteSpace(4)
        Call WriteZW("地面标高" & Format(WaterOut, "###0.00") & "m，", False)
        Call WriteZW("基坑坑底标高" & Format(WaterIn, "###0.00") & "m，", False)
        Call WriteZWL("", True)

        '显示内撑标高:
        Input(nFileNum, TuceNum)
        Call WriteSpace(4)
        Call WriteZW("支撑分别设置在标高", False)
        ' Elevations are joined with "m、" and the last one ends with "m处，". For example, a count
        ' of 2 with values -2 and -5 prints "-2.00m、-5.00m处，". A count of 0 leaves the sentence
        ' without any elevation.
        For i = 1 To TuceNum
            Input(nFileNum, WaterOut)
            Call WriteZW(Format(WaterOut, "###0.00"), False)
            If i <> TuceNum Then
                Call WriteZW("m、", False)
            Else
                Call WriteZW("m处，", False)
            End If
        Next i
        Call WriteZWL("", True)

        Call WriteSpace(4)
        Call WriteZW("计算标高分别为", False)
        ' Reads one more value than the support count. With 2 supports, three calculation
        ' elevations are read and the last ends with "m处。".
        For i = 1 To TuceNum + 1
            Input(nFileNum, WaterOut)

            Call WriteZW(Format(WaterOut, "###0.00"), False)
            If i <> TuceNum + 1 Then '显示 m、
                Call WriteZW("m、", False)
            Else      '显示一个m
                Call WriteZW("m处。", False)
            End If
        Next i
        Call WriteZWL("", True)


        ' One field: the side-wall importance coefficient, printed to two decimals.
        Input(nFileNum, WaterOut)
        Call WriteSpace(4)
        Call WriteZW("侧壁重要性系数" & Format(WaterOut, "###0.00") & "。", False)
        Call WriteZWL("", True)

        '超载:
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("3.地面超载：", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("—————————————————————————————————————————", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        ' Header for the surcharge table. All seven columns are 12 wide except the 6-wide index
        ' column.
        For Row = 0 To 6
            If Row = 0 Then
                strData = "序号"
                Len_Wid = 6
            ElseIf Row = 1 Then
                strData = "布置方式"
                Len_Wid = 12
            ElseIf Row = 2 Then
                strData = "作用区域"
                Len_Wid = 12
            ElseIf Row = 3 Then
                strData = "标高m"
                Len_Wid = 12
            ElseIf Row = 4 Then
                strData = "荷载值kPa"
                Len_Wid = 12
            ElseIf Row = 5 Then
                strData = "距基坑边线m"
                Len_Wid = 12
            ElseIf Row = 6 Then
                strData = "作用宽度m"
                Len_Wid = 12
            End If
            FS_Wid = strData.Length
            Call WriteZW(strData, False)
            If Len_Wid - FS_Wid > 0 Then Call WriteSpace(Len_Wid - FS_Wid)
        Next Row
        Call WriteZWL("", True)


        ' CZGH is the surcharge count. Each surcharge has six fields: type, side, elevation, load,
        ' distance and width.
        Input(nFileNum, CZGH)
        For Row = 1 To CZGH
            Input(nFileNum, Temp_Short)
            Input(nFileNum, Col)
            Input(nFileNum, KengDi)
            Input(nFileNum, ZhuZhiang)
            Input(nFileNum, ZhuNan)
            Input(nFileNum, JuangJing)
            Call WriteSpace(4)

            For i = 0 To 6
                If i = 0 Then
                    strData = Format(Row, "###0")
                    Len_Wid = 6
                ElseIf i = 1 Then
                    ' Type 0 is labelled a uniform load, and every other type is labelled a local
                    ' load.
                    If Temp_Short = 0 Then
                        strData = "均布荷载"
                    Else
                        strData = "局部荷载"
                    End If
                    Len_Wid = 12

                ElseIf i = 2 Then
                    ' Side 0 is outside the pit, and every other value is inside. Col is borrowed
                    ' as a plain value holder here.
                    If Col = 0 Then
                        strData = "基坑外侧"
                    Else
                        strData = "基坑内侧"

                    End If
                    Len_Wid = 12
                ElseIf i = 3 Then
                    strData = Format(KengDi, "###0.00")
                    Len_Wid = 12
                ElseIf i = 4 Then
                    strData = Format(ZhuZhiang, "###0.00")
                    Len_Wid = 12

                ElseIf i = 5 Then
                    ' Distance and width are printed only for type 1. Other types show "--",
                    ' although both fields are still read.
                    If Temp_Short = 1 Then
                        strData = Format(ZhuNan, "###0.00")
                    Else
                        strData = "--"
                    End If
                    Len_Wid = 12

                ElseIf i = 6 Then
                    If Temp_Short = 1 Then
                        strData = Format(JuangJing, "###0.00")
                    Else
                        strData = "--"
                    End If
                    Len_Wid = 12

                End If
                FS_Wid = strData.Length
                Call WriteZW(strData, False)
                If Len_Wid - FS_Wid > 0 Then Call WriteSpace(Len_Wid - FS_Wid)
            Next i
            Call WriteZWL("", True)
        Next Row
        Call WriteSpace(4)
        Call WriteZW("—————————————————————————————————————————", False)
        Call WriteZWL("", True)

        ' A flag of 1 means the file contains the conversion of soil above the pile top into a
        ' uniform load. With any other flag, no further fields are read for this part.
        Input(nFileNum, Temp_Short)
        If Temp_Short = 1 Then
            Call WriteSpace(4)
            Call WriteZW("将桩顶标高以上的土压力转换为均布荷载：", False)
            Call WriteZWL("", True)

            Input(nFileNum, CZGH)
            Call WriteSpace(4)
            Call WriteZW("Q=", False)
            ' Each term pair is printed as "a×b" and joined with "+". For example, pairs (18, 2)
            ' and (19, 1.5) print "Q=18.00×2.00+19.00×1.50".
            For Row = 1 To CZGH
                Input(nFileNum, ZhuZhiang)
                Input(nFileNum, KengDi)
                If Row <> 1 Then
                    Call WriteZW("+", False)
                End If
                Call WriteZW(Format(ZhuZhiang, "###0.00"), False)
                Call WriteZW("×" & Format(KengDi, "###0.00"), False)
            Next Row
            ' The total after "=" is read from the file, not summed here, so it must already agree
            ' with the printed terms.
            Input(nFileNum, KengDi)
            Call WriteZW("=" & Format(KengDi, "###0.00") & "kN/m", False)
            Call WriteUpNote("2")
            Call WriteZWL("", True)

        End If

        '锚杆设计参数:
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("4.锚杆设计参数：", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("————————————————————————————————————————————————————", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)


        ' Header for the anchor design table. Columns 5, 6 and 7 are wider (14, 13 and 13) to fit
        ' their longer headings.
        For Row = 0 To 8
            If Row = 0 Then
                strData = "序号"
                Len_Wid = 6
            ElseIf Row = 1 Then
                strData = "水平拉力(kN)"
                Len_Wid = 12
            ElseIf Row = 2 Then
                strData = "标高(m)"
                Len_Wid = 12
            ElseIf Row = 3 Then
                strData = "锚孔直径(m)"
                Len_Wid = 12
            ElseIf Row = 4 Then
                strData = "锚固角度(°)"
                Len_Wid = 12
            ElseIf Row = 5 Then
                strData = "锚杆间距(m)"
                Len_Wid = 14
            ElseIf Row = 6 Then
                strData = "锚杆材料"
                Len_Wid = 13
            ElseIf Row = 7 Then
                strData = "杆体直径(mm)"
                Len_Wid = 13
            ElseIf Row = 8 Then
                strData = "安全系数"
                Len_Wid = 12
            End If
            FS_Wid = strData.Length
            Call WriteZW(strData, False)
            If Len_Wid - FS_Wid > 0 Then Call WriteSpace(Len_Wid - FS_Wid)
        Next Row
        Call WriteZWL("", True)
        '开始:
        Input(nFileNum, CZGH)
        ' Eight fields per anchor, read in this order. Angle is the 6th value read but fills the
        ' last column under the safety-factor heading, while TuGangDu fills the rod-diameter
        ' column.
        For Row = 1 To CZGH
            Input(nFileNum, DiMian)
            Input(nFileNum, KengDi)
            Input(nFileNum, LaMao_H)
            Input(nFileNum, ZhuNan)
            Input(nFileNum, TuChongDu)
            Input(nFileNum, Angle)
            Input(nFileNum, Temp_Short)
            Input(nFileNum, TuGangDu)
            Call WriteSpace(4)

            For i = 0 To 8
                If i = 0 Then
                    strData = Format(Row, "###0")
                    Len_Wid = 6
                ElseIf i = 1 Then
                    strData = Format(DiMian, "###0.00")
                    Len_Wid = 12

                ElseIf i = 2 Then
                    strData = Format(KengDi, "###0.00")
                    Len_Wid = 12

                ElseIf i = 3 Then
                    strData = Format(LaMao_H, "###0.00")
                    Len_Wid = 12

                ElseIf i = 4 Then
                    strData = Format(ZhuNan, "###0.00")
                    Len_Wid = 12

                ElseIf i = 5 Then
                    strData = Format(TuChongDu, "###0.00")
                    Len_Wid = 12

                ElseIf i = 6 Then
                    ' Material codes 1 to 4 map to strand 1860, HRB335, HRB400 and RRB400.
                    ' Write_LaMao1 uses the same codes for strength values.
                    If Temp_Short = 1 Then
                        strData = "钢绞线1860"
                    ElseIf Temp_Short = 2 Then
                        strData = "HRB335"
                    ElseIf Temp_Short = 3 Then
                        strData = "HRB400"
                    ElseIf Temp_Short = 4 Then
                        strData = "RRB400"
                    End If
                    Len_Wid = 15

                ElseIf i = 7 Then
                    strData = Format(TuGangDu, "###0.00")
                    Len_Wid = 12
                ElseIf i = 8 Then
                    strData = Format(Angle, "###0.00")
                    Len_Wid = 12
                End If
                FS_Wid = strData.Length
                Call WriteZW(strData, False)
                If Len_Wid - FS_Wid > 0 Then Call WriteSpace(Len_Wid - FS_Wid)
            Next i
            Call WriteZWL("", True)
        Next Row
        Call WriteSpace(4)
        Call WriteZW("————————————————————————————————————————————————————", False)
        Call WriteZWL("", True)
    End Sub

    ''' <summary>
    ''' Writes one anchor stage. It labels the stage and skips the earth-pressure records that come
    ''' first. Then it takes one of two branches on CurGuiFan, each reading its own fixed sequence
    ''' of fields and printing the design force, anchorage length, free length, total length and rod
    ''' sizing. Text and images differ by branch, and so does the rod-area formula: code 3 applies a
    ''' 1.6 factor, and the other branch does not.
    ''' </summary>
    Private Sub Write_LaMao1(ByRef nFileNum As Integer, ByRef nStep As Short, ByRef strPath As String)

        Dim i As Short
        Dim ElGd As Short
        Dim TaplLD As Short
        Dim Temp_Short As Short
        Dim Temp_Single As Single


        Dim DYTu1 As Single
        Dim DYTu2 As Single
        Dim ZhuJu As Single
        Dim LaMao_H As Single
        Dim LaliJG As Single
        Dim AngleLM As Single
        Dim ZhuNan As Single
        Dim shang As Single
        Dim Xia As Single
        Dim JiSuan As Single
        Dim JieGuo As Single
        Dim DL_Aa As Single


        Dim GuJZhi As Single
        Dim GangJLM As Single
        Dim LmLd As Single
        Dim fptk As Single
        Dim AsGJ As Single
        Dim N_Value As Short
        Dim TgSize As Single
        Dim LiXJ_1 As Single
        ' Per-layer bond strength and segment length for the anchorage formula. Indices 1 to
        ' TaplLD are used, so the file's segment count must not exceed 50.
        Dim DisR(50) As Single
        Dim BdjT(50) As Single
        Dim strTu As String
        Dim JuangJing As Single
        Dim TuChongDu As Single
        Dim TuGangDu As Single


        Dim strPic As String


        ' Code 3 uses its own free-length formula image, and every other code uses the JGJ120-2012
        ' image. Both branches below insert strPic.
        If CurGuiFan = 3 Then
            strPic = "BMP\SzLM2.BMP"
        Else
            strPic = "BMP\JGJ2012_4.7.5.BMP"
        End If

        ' Turns stage numbers 1 to 10 into Chinese ordinal section prefixes. For example, stage 2
        ' gives "二、第二阶段," followed by "第2层拉锚的计算：".
        If nStep = 1 Then
            strTu = "一、第一阶段,"
        ElseIf nStep = 2 Then
            strTu = "二、第二阶段,"
        ElseIf nStep = 3 Then
            strTu = "三、第三阶段,"
        ElseIf nStep = 4 Then
            strTu = "四、第四阶段,"
        ElseIf nStep = 5 Then
            strTu = "五、第五阶段,"
        ElseIf nStep = 6 Then
            strTu = "六、第六阶段,"
        ElseIf nStep = 7 Then
            strTu = "七、第七阶段,"
        ElseIf nStep = 8 Then
            strTu = "八、第八阶段,"
        ElseIf nStep = 9 Then
            strTu = "九、第九阶段,"
        ElseIf nStep = 10 Then
            strTu = "十、第十阶段,"
        End If

        Call WriteZWL("", True)
        Call SetHead_2()
        Call WriteZW(strTu & "第", False)

        Call WriteZW(Format(nStep, "###0") & "层拉锚的计算：", False)
        Call WriteZWL("", True)
        Call SetDefault()

        ' The four header fields and the three following blocks are read only to advance the file
        ' to the anchor results. Nothing from them is printed. Each block is a count, that many
        ' value pairs, and then two more values.
        Input(nFileNum, LaMao_H)
        Input(nFileNum, LaliJG)
        Input(nFileNum, LiXJ_1)
        Input(nFileNum, DYTu2)
        For i = 1 To 3 '下层,中层,上层,均布荷载地面
            Call SetDefault()
            TaplLD = 1
            Input(nFileNum, ElGd)   '下层,中层,上层,均布荷载地面
            For Temp_Short = 1 To ElGd '按标高填表
                Input(nFileNum, Xia)
                Input(nFileNum, LiXJ_1)
            Next Temp_Short
            Input(nFileNum, Xia)
            Input(nFileNum, shang)
        Next i

        ' Code 3 (the SJG05-2009 guideline in Write_Book) takes this branch. Every other code
        ' takes the Else branch with the 1.25 design-force factor.
        If CurGuiFan = 3 Then
            Call WriteSpace(4)
            Input(nFileNum, JiSuan)
            Input(nFileNum, DYTu1)
            Input(nFileNum, DYTu2)
            ' Td is kept in GuJZhi because later reads overwrite JiSuan's neighbours. The
            ' anchorage line and the steel area both use this saved value.
            GuJZhi = JiSuan
            Call WriteZW("1.锚杆轴向拉力设计值：", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            strTu = "Td=" & Format(JiSuan, "###0.0") & "(kN)"
            Call WriteZW(strTu, False)
            Call WriteZWL("", True)

            Call WriteZWL("", True)
            Call WriteSpace(4)
            ' These three fields are read but not printed in this branch. They only keep the file
            ' position in step.
            Input(nFileNum, Xia)
            Input(nFileNum, shang)
            Input(nFileNum, JieGuo)
            Call WriteZW("2.锚杆锚固段长度计算公式", False)
            Call WriteZWL("", True)
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SzLM1.BMP", 100, 100, True, False)
            Call SetDefault()
            Input(nFileNum, Xia)
            Input(nFileNum, shang)

            ' Nine parameters. Among them, TuChongDu is printed as the safety factor K and used as
            ' the divisor in the anchorage line, and TuGangDu is the anchor diameter in that line.
            Input(nFileNum, ZhuJu)
            Input(nFileNum, LaMao_H)
            Input(nFileNum, GangJLM)
            Input(nFileNum, ZhuNan)
            Input(nFileNum, TuChongDu)
            Input(nFileNum, AngleLM)
            Input(nFileNum, TuGangDu)

            Input(nFileNum, DL_Aa)
            Input(nFileNum, JieGuo)
            Call WriteSpace(4)
            Call WriteZW("式中 Td-锚杆轴向拉力设计值；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call WriteZW("K-锚杆锚固体的抗拔安全系数，根据工程的安全等级一、二、三级，分别取1.8、1.6、1.4；本次计算中取" & Format(TuChongDu, "###0.00") & "；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call WriteZW("Lm-锚杆锚固段长度；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call WriteZW("Li-锚杆在第i层土层中的锚固段长度；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call WriteZW("Dm-锚固体直径；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call WriteZW("q", False)
            Call WriteDownNote("sik")
            Call WriteZW("-锚固段注浆体与第 层土层间的极限粘结强度标准值，应通过试验确定。当无试验资料时可按表10.2.7选用。", False)
            Call WriteZWL("", True)

            Call WriteSpace(4)

            ' JieGuo is the computed anchorage length. JuangJing takes a copy so the 6 m minimum
            ' below can change the value used for the total while the printed Lm keeps the
            ' computed figure.
            Input(nFileNum, JieGuo)
            JuangJing = JieGuo
            Input(nFileNum, TaplLD)
            ' Reads TaplLD pairs of (bond strength, segment length), one pair per soil layer
            ' crossed by the anchorage.
            For Temp_Short = 1 To TaplLD
                Input(nFileNum, BdjT(Temp_Short))
                Input(nFileNum, DisR(Temp_Short))
            Next Temp_Short
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("锚杆锚固段长度的计算过程：", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            Call WriteZW("假定锚固段初始长度为一个大值,如100m，再按二分法原理快速逼近真解", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            strTu = Format(JieGuo, "####0.00")
            Call WriteZW("计算出的锚固段长度Lm= " & strTu & " m", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            Call WriteZW("按土层分段验算锚固长度所提供的锚固力如下: ", False)
            Call WriteZWL("", True)

            Call WriteSpace(8)

            ' Builds the check line term by term. For example, diameter 0.15 with pairs (60, 3.5)
            ' and (80, 2) becomes "Lm= 3.1415927 x0.15 x(60.00x3.50+80.00x2.00+" before the
            ' trailing "+" is trimmed.
            strTu = "Lm= 3.1415927 x" & Format(TuGangDu, "###0.00") & " x("
            For Temp_Short = 1 To TaplLD
                strTu = strTu & Format(BdjT(Temp_Short), "####0.00") & "x" & Format(DisR(Temp_Short), "###0.00") & "+"
            Next Temp_Short
            ' Drops the last character, the trailing "+". If TaplLD is 0, the character removed is
            ' the "(" instead.
            strTu = Microsoft.VisualBasic.Left(strTu, Len(strTu) - 1)
            strTu = strTu & ")/" & Format(TuChongDu, "###0.00")
            strTu = strTu & "≈" & Format(GuJZhi, "####0.00") & "(kN)"
            strTu = strTu & " =T"
            Call WriteZW(strTu, False)
            Call WriteDownNote("d")
            Call WriteZWL("", True)

            ' Applies the 6 m minimum only to JuangJing. For example, a computed 4.80 m still
            ' prints as Lm=4.80, but the total length uses 6.00.
            If JieGuo < 6 Then
                Call WriteSpace(8)
                Call WriteZW("按照深圳规程构造要求，锚杆锚固段长度小于6m时取6m。", False)
                Call WriteZWL("", True)
                JuangJing = 6
            End If
            Call WriteZWL("", True)

            Call WriteSpace(4)

            Call WriteZW("3.锚杆自由段长度计算公式", False)
            Call WriteZWL("", True)
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & strPic, 100, 100, True, False)
            Call SetDefault()
            Call WriteSpace(4)
            Call WriteZW("式中  L", False)
            Call WriteDownNote("f")
            Call WriteZW("-锚杆自由段长度；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call WriteZW("h-基坑开挖深度；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call WriteZW("d-土压力零点至基坑底面的深度；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call WriteZW("a-锚杆开孔位置至地面的高度；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            Call WriteZW("-土层内摩擦角标准值；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call PowerBmp.InsertLaDing(strPath, 1, False)
            Call WriteZW("-锚杆与水平方向的夹角。", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)

            ' Of these four fields, Xia, LmLd and JieGuo fill the printed free-length formula, and
            ' shang is read but not printed.
            Input(nFileNum, Xia)
            Input(nFileNum, shang)
            Input(nFileNum, JieGuo)
            Input(nFileNum, LmLd)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("锚杆自由段长度的计算：", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            Call WriteZW("L", False)
            Call WriteDownNote("f")
            ' Printed as Lf = Xia×sin(45°−LmLd/2)/sin(45°+LmLd/2+JieGuo)+1.0. The angles are
            ' written as text with a degree superscript, and nothing is evaluated here.
            Call WriteZW("=" & Format(Xia, "###0.00"), False)
            Call WriteZW("×sin(45", False)
            Call WriteUpNote("o")
            Call WriteZW("-" & Format(LmLd, "###0.00"), False)
            Call WriteUpNote("o")
            Call WriteZW("/2)/sin(45", False)
            Call WriteUpNote("o")
            Call WriteZW("+" & Format(LmLd, "###0.00"), False)
            Call WriteUpNote("o")
            Call WriteZW("/2+" & Format(JieGuo, "###0.00"), False)
            Call WriteUpNote("o")
            Call WriteZW(")+1.0", False)
            ' The free-length result comes from the file. Temp_Single keeps it so the 5 m minimum
            ' can replace it for the total.
            Input(nFileNum, JieGuo)
            Temp_Single = JieGuo
            Call WriteZW("=" & Format(JieGuo, "###0.00") & "m", False)
            Call WriteZWL("", True)

            ' For example, a read value of 3.80 is still printed as 3.80 m, but Temp_Single
            ' becomes 5 for the total.
            If JieGuo < 5 Then
                Call WriteSpace(8)
                Call WriteZW("按照国家规程构造要求，锚杆自由段长度小于5m时取5m。", False)
                Temp_Single = 5
                Call WriteZWL("", True)
            End If

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("4.锚杆总长度计算公式", False)
            Call WriteZWL("", True)
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LM5.BMP", 100, 100, True, False)
            Call SetDefault()
            Call WriteZWL("", True)

            ' These three fields only keep the file position in step. The clamped Xia and shang
            ' are not used later in this branch.
            Input(nFileNum, Xia)
            Input(nFileNum, shang)
            Input(nFileNum, JieGuo)
            If Xia < 4 Then Xia = 4
            If shang < 5 Then shang = 5
            Call WriteSpace(4)
            Call WriteZW("锚杆总长度的计算：", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            ' The total is computed here as free length plus anchorage length after both minimums.
            ' For example, 4.2 → 5.00 plus 4.8 → 6.00 prints "L=5.00+6.00=11.00m".
            Call WriteZW("L=" & Format(Temp_Single, "###0.00") & "+", False)
            Call WriteZW(Format(JuangJing, "###0.00"), False)
            Call WriteZW("=" & Format(Temp_Single + JuangJing, "###0.00") & "m", False)
            Call WriteZWL("", True)

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("5.锚杆杆体计算公式", False)
            Call WriteZWL("", True)
            Call WriteSpace(16)
            ' The material code from the file chooses the rod formula image (SzLM3 for code 1,
            ' SzLM4 otherwise), the strength label and the strength value below.
            Input(nFileNum, Temp_Short)

            If Temp_Short = 1 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SzLM3.BMP", 100, 100, True, False)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SzLM4.BMP", 100, 100, True, False)
            End If
            Call SetDefault()

            Call WriteSpace(4)
            Call WriteZW("式中 A-锚杆杆体截面面积；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call WriteZW("Kt-锚杆杆体的抗拉安全系数，取1.6；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call WriteZW("Td-锚杆轴向拉力设计值；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            If Temp_Short = 1 Then
                Call WriteZW("f", False)
                Call WriteDownNote("ptk")
                Call WriteZW("-钢绞线的抗拉强度标准值；", False)
            Else
                Call WriteZW("f", False)
                Call WriteDownNote("yk")
                Call WriteZW("-钢筋的抗拉强度标准值；", False)
            End If
            Call WriteZWL("", True)

            Call WriteSpace(4)
            ' Strength in N/mm² by material code: 1320 for strand and 300, 360, 360 for the bar
            ' grades. Codes 1 to 4 are the only ones given a value.
            If Temp_Short = 1 Then
                fptk = 1320
            ElseIf Temp_Short = 2 Then
                fptk = 300
            ElseIf Temp_Short = 3 Then
                fptk = 360
            ElseIf Temp_Short = 4 Then
                fptk = 360
            End If

            Input(nFileNum, TgSize)
            Call WriteSpace(4)
            ' As = 1.6 × Td × 1000 / strength, with Td converted from kN to N. For example, Td 200
            ' kN with strand gives 1.6×200000/1320 = 242.42 mm².
            strTu = "所需钢筋面积As =1.6×" & Format(GuJZhi * 1000, "#########0.00") & "/" & Format(fptk, "####0.00") & " = "
            strTu = strTu & Format(1.6 * GuJZhi * 1000 / fptk, "####0.00") & " mm"
            Call WriteZW(strTu, False)
            Call WriteUpNote("2")
            Call WriteZWL("", True)
            Call WriteSpace(8)
            DL_Aa = 1.6 * GuJZhi * 1000 / fptk
            If Temp_Short = 1 Then
                ' Strand diameters 9, 12 and 15 are matched with a 0.001 tolerance, because TgSize
                ' is a Single, and each maps to a fixed area per strand. For example, 15 gives
                ' 137.44 mm², so 242.42/137.44 = 1.76 strands.
                If Math.Abs(TgSize - 9) < 0.001 Then
                    AsGJ = 49.48
                ElseIf Math.Abs(TgSize - 12) < 0.001 Then
                    AsGJ = 87.96
                ElseIf Math.Abs(TgSize - 15) < 0.001 Then
                    AsGJ = 137.44
                End If
                strTu = "所需钢绞线根数 = " & Format(DL_Aa, "#####0.00") & "/" & Format(AsGJ, "####0.00") & " = "
                strTu = strTu & Format(DL_Aa / AsGJ, "####0.00")
            Else
                ' For bars, the area of one bar is π/4·d². For example, d = 25 mm gives about
                ' 490.87 mm², so 242.42 mm² needs 0.49 bars.
                strTu = "所需钢筋根数 = " & Format(DL_Aa, "#####0.00") & "/(3.14159266 / 4. ×" & Format(TgSize, "####0.00") & " x " & Format(TgSize, "####0.00") & ") = "
                strTu = strTu & Format(DL_Aa / (3.14159266 / 4# * TgSize * TgSize), "####0.00")
            End If
            Call WriteZW(strTu, False)
            Call WriteZWL("", True)

            Call WriteSpace(8)
            If Temp_Short = 1 Then
                ' Adding 0.999 before Int rounds up unless the fraction is below 0.001. For
                ' example, 1.76 → Int(2.76) = 2, while an exact 2.0 → Int(2.999) = 2.
                N_Value = Microsoft.VisualBasic.Int(DL_Aa / AsGJ + 0.999)
            Else
                N_Value = Microsoft.VisualBasic.Int(DL_Aa / (3.14159266 / 4# * TgSize * TgSize) + 0.999)
            End If
            ' A count that rounds to 0, when the required area is tiny compared with one rod, is
            ' raised to one rod.
            If N_Value = 0 Then N_Value = 1
            strTu = "取整，即" & Format(N_Value, "#####") & "根"
            Call WriteZW(strTu, False)
            Call WriteZWL("", True)
        Else

            ' In this branch Td is printed as 1.25 × coefficient × support force. The text states
            ' the 1.25 factor, which is not applied in code.
            Call WriteZW("参照规范要求，锚杆的水平拉力设计值取支点水平计算力乘以侧壁重要系数的1.25倍。", False)
            Call WriteZWL("", True)
            Call WriteSpace(16)
            Input(nFileNum, JiSuan)
            Input(nFileNum, DYTu1)
            Input(nFileNum, DYTu2)
            ' The three fields are the support force, the coefficient and the result. For example,
            ' "Td= 1.25 x 1.0 x 120.00 =150.00", where 150.00 is read from the file rather than
            ' multiplied here.
            strTu = "Td= 1.25 x " & Format(DYTu1, "###0.0") & " x " & Format(JiSuan, "###0.00")
            strTu = strTu & " =" & Format(DYTu2, "###0.00")
            Call WriteZW(strTu, False)
            Call WriteZWL("", True)

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("1.锚杆轴向受拉承载力设计值计算公式", False)
            Call WriteZWL("", True)
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LM1.BMP", 100, 100, True, False)
            Call SetDefault()
            Input(nFileNum, Xia)
            Input(nFileNum, shang)
            Input(nFileNum, JieGuo)
            ' Nu, the axial design force, is saved in GuJZhi. The anchorage check line and the
            ' steel area in this branch use it instead of Td.
            GuJZhi = JieGuo


            Call WriteSpace(4)
            Call WriteZW("其中 N", False)
            Call WriteDownNote("u")
            Call WriteZW("为锚杆轴向受拉承载力设计值(kN)；", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW(" 　　T", False)
            Call WriteDownNote("d")
            Call WriteZW("为锚杆水平拉力设计值，取" & Format(Xia, "###0.00") & "kN；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call PowerBmp.InsertLaDing(strPath, 4, False)
            Call WriteZW("为锚杆与水平面的倾角，，取" & Format(shang, "###0.00") & "。", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("经过计算得到锚杆设计的轴向拉力计算值", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            Call WriteZW("N", False)
            Call WriteDownNote("u")
            ' Printed as Nu = Td/cos(angle)=result, all three values read from the file. For
            ' example, 150.00/cos15.00° would need a file result of about 155.29.
            Call WriteZW("=" & Format(Xia, "###0.00"), False)
            Call WriteZW("/cos" & Format(shang, "###0.00"), False)
            Call WriteUpNote("o")
            Call WriteZW("=" & Format(JieGuo, "###0.00") & "kN", False)
            Call WriteZWL("", True)

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("2.锚杆锚固段长度计算公式", False)
            Call WriteZWL("", True)
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LM2.BMP", 100, 100, True, False)
            Call SetDefault()

            Input(nFileNum, Xia)
            Input(nFileNum, shang)
            Input(nFileNum, ZhuJu)
            Input(nFileNum, LaMao_H)
            Input(nFileNum, GangJLM)
            Input(nFileNum, ZhuNan)
            Input(nFileNum, TuChongDu)
            Input(nFileNum, AngleLM)
            Input(nFileNum, TuGangDu)
            Input(nFileNum, DL_Aa)
            Input(nFileNum, JieGuo)
            Call WriteSpace(4)

            ' The diameter is stored in metres and printed in millimetres. For example, 0.15
            ' prints as 150mm. The check line below uses the metre value.
            Call WriteZW("其中 d为锚固段直径，计算中取" & Format(TuGangDu * 1000, "###0") & "mm；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call PowerBmp.InsertLaDing(strPath, 3, False)
            Call WriteDownNote("s")
            Call WriteZW("为锚杆轴向受拉抗力分项系数，计算中取" & Format(TuChongDu, "###0.00") & "；", False)
            Call WriteZWL("", True)
            Call WriteSpace(9)
            Call WriteZW("q", False)
            Call WriteDownNote("sik")
            Call WriteZW("为锚杆穿过土层与锚固体的极限摩阻力标准值", False)
            Call WriteZWL("", True)

            Call WriteSpace(4)
            ' Same split as the code-3 branch: the printed Lm stays as read, and JuangJing carries
            ' the length used for the total.
            Input(nFileNum, JieGuo)
            JuangJing = JieGuo
            Input(nFileNum, TaplLD)

            For Temp_Short = 1 To TaplLD
                Input(nFileNum, BdjT(Temp_Short))
                Input(nFileNum, DisR(Temp_Short))
            Next Temp_Short
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("锚杆锚固段长度的计算过程：", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            Call WriteZW("假定锚固段初始长度为一个大值,如100m，再按二分法原理快速逼近真解", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            strTu = Format(JieGuo, "####0.00")
            Call WriteZW("计算出的锚固段长度Lm= " & strTu & " m", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            Call WriteZW("按土层分段验算锚固长度所提供的锚固力如下: ", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            ' Same construction and trailing-"+" trim as the code-3 branch. Here the line ends
            ' with "kN =Nu" and shows GuJZhi, which holds Nu.
            strTu = "Lm= 3.1415927 x" & Format(TuGangDu, "###0.00") & " x("
            For Temp_Short = 1 To TaplLD
                strTu = strTu & Format(BdjT(Temp_Short), "####0.00") & "x" & Format(DisR(Temp_Short), "###0.00") & "+"
            Next Temp_Short
            strTu = Microsoft.VisualBasic.Left(strTu, Len(strTu) - 1)
            strTu = strTu & ")/" & Format(TuChongDu, "###0.00")
            strTu = strTu & "≈" & Format(GuJZhi, "####0.00") & " kN"
            strTu = strTu & " =N"
            Call WriteZW(strTu, False)
            Call WriteDownNote("u")

            Call WriteZWL("", True)
            ' The minimum in this branch is 4 m. For example, a computed 3.20 m prints as Lm=3.20,
            ' but the total length uses 4.00.
            If JieGuo < 4 Then
                Call WriteSpace(8)
                Call WriteZW("按照国家规程构造要求，锚杆锚固段长度小于4m时取4m。", False)
                Call WriteZWL("", True)
                JuangJing = 4
            End If

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("3.锚杆自由段长度计算公式", False)
            Call WriteZWL("", True)
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & strPic, 100, 100, True, False)

            Call SetDefault()
            Call WriteSpace(4)
            Call WriteZW("其中 L", False)
            Call WriteDownNote("t")
            Call WriteZW("为锚杆锚固点与土压力强度零点间的距离。", False)
            Call WriteZWL("", True)

            ' None of these four fields is printed in this branch. They only keep the file
            ' position in step before the free-length result.
            Input(nFileNum, Xia)
            Input(nFileNum, shang)
            Input(nFileNum, JieGuo)
            Input(nFileNum, LmLd)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("锚杆自由段长度的计算：", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            Call WriteZW("L", False)
            Call WriteDownNote("f")
            ' The free-length result is read and printed directly, without a formula line, and
            ' kept in Temp_Single for the 5 m minimum.
            Input(nFileNum, JieGuo)
            Temp_Single = JieGuo
            Call WriteZW("=" & Format(JieGuo, "###0.00") & "m", False)
            Call WriteZWL("", True)

            If JieGuo < 5 Then
                Call WriteSpace(8)
                Call WriteZW("按照国家规程构造要求，锚杆自由段长度小于5m时取5m。", False)
                Temp_Single = 5
                Call WriteZWL("", True)
            End If

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("4.锚杆总长度计算公式", False)
            Call WriteZWL("", True)
            Call WriteSpace(16)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LM5.BMP", 100, 100, True, False)
            Call SetDefault()
            Call WriteZWL("", True)

            Input(nFileNum, Xia)
            Input(nFileNum, shang)
            Input(nFileNum, JieGuo)

            If Xia < 4 Then Xia = 4
            If shang < 5 Then shang = 5
            Call WriteSpace(4)
            Call WriteZW("锚杆总长度的计算：", False)
            Call WriteZWL("", True)
            Call WriteSpace(8)
            ' Computed the same way as the code-3 branch. For example, a free length of 4.5 → 5.00
            ' plus an anchorage of 3.2 → 4.00 prints "L=5.00+4.00=9.00m".
            Call WriteZW("L=" & Format(Temp_Single, "###0.00") & "+", False)
            Call WriteZW(Format(JuangJing, "###0.00"), False)
            Call WriteZW("=" & Format(Temp_Single + JuangJing, "###0.00") & "m", False)
            Call WriteZWL("", True)

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("5.锚杆杆体计算公式", False)
            Call WriteZWL("", True)
            Call WriteSpace(16)
            ' Code 1 (strand) shows LM6 and other codes show LM3. The same code selects the
            ' strength value below.
            Input(nFileNum, Temp_Short)
            If Temp_Short = 1 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LM6.BMP", 100, 100, True, False)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\LM3.BMP", 100, 100, True, False)
            End If
            Call SetDefault()

            If Temp_Short = 1 Then
                fptk = 1320
            ElseIf Temp_Short = 2 Then
                fptk = 300
            ElseIf Temp_Short = 3 Then
                fptk = 360
            ElseIf Temp_Short = 4 Then
                fptk = 360
            End If
            Call WriteSpace(8)
            Input(nFileNum, TgSize)

            ' This branch has no 1.6 factor: As = Nu × 1000 / strength. For example, Nu 155.29 kN
            ' with strength 360 gives 431.36 mm².
            strTu = "所需钢筋面积As = " & Format(GuJZhi * 1000, "#########0.00") & "/" & Format(fptk, "####0.00") & " = "
            strTu = strTu & Format(GuJZhi * 1000 / fptk, "####0.00") & " mm"
            Call WriteZW(strTu, False)
            Call WriteUpNote("2")
            Call WriteZWL("", True)
            Call WriteSpace(8)
            DL_Aa = GuJZhi * 1000 / fptk

            If Temp_Short = 1 Then
                If Math.Abs(TgSize - 9) < 0.001 Then
                    AsGJ = 49.48
                ElseIf Math.Abs(TgSize - 12) < 0.001 Then
                    AsGJ = 87.96
                ElseIf Math.Abs(TgSize - 15) < 0.001 Then
                    AsGJ = 137.44
                End If
                strTu = "所需钢绞线根数 = " & Format(DL_Aa, "#####0.00") & "/" & Format(AsGJ, "####0.00") & " = "
                strTu = strTu & Format(DL_Aa / AsGJ, "####0.00")
            Else
                strTu = "所需钢筋根数 = " & Format(DL_Aa, "#####0.00") & "/(3.14159266 / 4. x " & Format(TgSize, "####0.00") & " x " & Format(TgSize, "####0.00") & ") = "
                strTu = strTu & Format(DL_Aa / (3.14159266 / 4# * TgSize * TgSize), "####0.00")
            End If
            Call WriteZW(strTu, False)
            Call WriteZWL("", True)

            Call WriteSpace(8)
            If Temp_Short = 1 Then
                ' Same round-up as the code-3 branch. For example, 431.36 mm² with 20 mm bars
                ' (314.16 mm² each) gives 1.37 → Int(2.37) = 2 bars.
                N_Value = Microsoft.VisualBasic.Int(DL_Aa / AsGJ + 0.999)
            Else
                N_Value = Microsoft.VisualBasic.Int(DL_Aa / (3.14159266 / 4# * TgSize * TgSize) + 0.999)
            End If
            If N_Value = 0 Then N_Value = 1
            strTu = "取整，即" & Format(N_Value, "#####") & "根"
            Call WriteZW(strTu, False)
            Call WriteZWL("", True)
        End If

    End Sub

End Class
