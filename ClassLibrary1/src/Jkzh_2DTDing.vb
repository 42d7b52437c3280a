' Writes the soil-nail wall calculation report from a sequential text file of precomputed results
' and inserts formatted text, tables and images through the ReportWriterBase helpers and an
' InsertBmp instance. WriteJiSuanShu writes the title and calls Write_Book, which opens the data
' file once and passes its file number through the section writers. Each section writer reads
' exactly the values it prints, so the calls must run in the same order the file was written. The
' standard code read first picks which sections appear and is kept in GuiFanKind for the later
' stages. Material codes are collected into NailKind while the layout data is read, and the
' strength checks that follow look them up by layer.
Imports System.Drawing

Public Class Jkzh_2DTDing
    Inherits ReportWriterBase
    ''' <summary>
    ''' Image and symbol inserter shared by every section. InsertLaDing places an inline symbol
    ''' between text runs, and Pow_InsertBmpFile places a picture file that is resolved relative to
    ''' strPath.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Material code per reinforcement layer, filled by Write_TD_Data and read by Write_TD_Force
    ''' and Write_TD_Stablity. Index 0 is never written because the counter is incremented before
    ''' each store, so nails run from 1 upward. Anchors follow the nails and are stored as 100 plus
    ''' their own code, so nails and anchors together must fit in indices 1 to 30.
    ''' </summary>
    Dim NailKind(0 To 30) As Integer
    ''' <summary>
    ''' Nail count after Write_TD_Data has run. Write_TD_Force subtracts it from a combined layer
    ''' index to number anchors from 1.
    ''' </summary>
    Dim TotalNailNum As Short
    ''' <summary>
    ''' Standard code from the head of the data file, set in Write_Book before any section writer
    ''' runs. Write_TD_Force (code 5) and Write_TD_Stablity (code 8 and the 0/1/5/6/8 set) branch on
    ''' it.
    ''' </summary>
    Dim GuiFanKind As Short
    ''' <summary>
    ''' Entry point: title first, then the whole body from the file under strWork. Image files are
    ''' located under strPath.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        Call JSS_Title()
        Call Write_Book(strPath, strWork)
        ' The image helper is released once the report is written, so an instance writes one
        ' report only.
        PowerBmp = Nothing
    End Sub

    Private Sub JSS_Title()
        Call WriteT1("土钉墙设计计算书")
    End Sub
    ''' <summary>
    ''' Drives the report. It opens the data file, prints the basis sentence for the standard code,
    ''' then calls the section writers in the exact order their values appear in the file. Codes 0,
    ''' 1, 5, 6 and 8 produce three sections (parameters, nail pull-out, overall stability). Every
    ''' other code produces five sections, adding earth pressure and sliding/overturning before the
    ''' nail checks. Any of these readers fails if the file is shorter than the order expects, and
    ''' the Finally block still closes the file.
    ''' </summary>
    Public Sub Write_Book(ByRef strPath As String, ByRef strWork As String)
        Dim DataName As String
        Dim nFileNum As Integer
        Dim strGuiFan As Short
        ' strWork is joined directly to the file name, so it must already end with a path
        ' separator.
        DataName = strWork & "TDXXXX.TXT"
        ' FreeFile returns an unused file number, so this handle never collides with another open
        ' file.
        nFileNum = FreeFile()
        FileOpen(nFileNum, DataName, OpenMode.Input)
        ' Everything after the open is inside Try, so the file number is released even if a read
        ' or a write throws partway through.
        Try
        ' The first value in the file is the standard code, and it controls both the basis text
        ' and the section layout.
        Input(nFileNum, strGuiFan)
        Call WriteSpace(4)
        ' Code 7, or any value not listed, matches no branch, so no basis sentence is printed but
        ' the report still continues.
        If strGuiFan = 0 Then
            Call WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf strGuiFan = 1 Then
            Call WriteZW("《上海基坑工程设计规程》(DBJ08-61-97)地方标准没有土钉墙设计，", False)
            Call WriteZW("因此参照国家规范《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf strGuiFan = 2 Then
            Call WriteZW("本计算依据《浙江省标准建筑基坑工程技术规程》(J10036-2000)。", False)
        ElseIf strGuiFan = 3 Then
            Call WriteZW("本计算依据《深圳地区建筑基坑技术规程》(SJG05-96)。", False)
        ElseIf strGuiFan = 4 Then
            Call WriteZW("本计算依据《广东省建筑基坑支护工程技术规程》(DBJ/T15-20-97)。", False)
        ElseIf strGuiFan = 5 Then
            Call WriteZW("本计算依据《福建省标准:建筑地基基础技术规范》(征求意见稿)。", False)
        ElseIf strGuiFan = 6 Then
            Call WriteZW("本计算依据《北京市标准:建筑基坑支护技术规程》", False)
        ElseIf strGuiFan = 8 Then
            Call WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)
        End If
        ' Stored before any section writer runs, because Write_TD_Force and Write_TD_Stablity read
        ' GuiFanKind rather than taking it as a parameter.
        GuiFanKind = strGuiFan
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call SetHead_2()
        Call WriteZWL("一、基本计算参数", True)
        Call SetDefault()

        ' Write_All_Data must run before Write_TD_Data, and that must run before the force and
        ' stability writers. NailKind and TotalNailNum are only filled by Write_TD_Data, and the
        ' file cursor must be at each section's start.
        Call Write_All_Data(nFileNum, strPath)

        Call Write_TD_Data(nFileNum, strPath)

        ' The same set of codes is tested again inside Write_TD_Stablity to decide whether the
        ' per-layer maximum pull-out block is printed, so the two lists must be kept in step.
        If strGuiFan = 0 Or strGuiFan = 1 Or strGuiFan = 5 Or strGuiFan = 6 Or strGuiFan = 8 Then
            Call WriteZWL("", True)
            Call SetHead_2()
            Call WriteZWL("二、土钉(含锚杆)抗拉承载力的计算", True)
            Call SetDefault()

            Call Write_TD_Force(nFileNum, strPath)
            Call WriteZWL("", True)
            Call SetHead_2()
            Call WriteZWL("三、土钉墙整体稳定性的计算", True)
            Call SetDefault()
            Call Write_TD_Stablity(nFileNum, strPath)
        Else
            Call SetHead_2()
            Call WriteZWL("二、水土压力的计算", True)
            Call SetDefault()
            Call Write_Ea_Press(nFileNum, strPath)
            Call Write_All_Press(nFileNum, strPath)
            Call Write_All_WanJu(nFileNum, strPath)

            Call WriteZWL("", True)
            Call SetHead_2()
            Call WriteZWL("三、滑动稳定与倾覆稳定的计算", True)
            Call SetDefault()
            Call Write_HuaDong_Data(nFileNum)
            Call Write_QingFu_Data(nFileNum)

            Call WriteZWL("", True)
            Call SetHead_2()
            Call WriteZWL("四、土钉抗拔承载力的计算", True)
            Call SetDefault()
            Call Write_TD_Force(nFileNum, strPath)

            Call WriteZWL("", True)
            Call SetHead_2()
            Call WriteZWL("五、内部整体稳定性的计算", True)
            Call SetDefault()
            Call Write_TD_Stablity(nFileNum, strPath)
        End If

        Call WriteZWL("", True)

        Finally
        ' FileClose takes an array of file numbers, so the single handle is wrapped in a
        ' one-element array.
        Dim strm(0 To 0) As Integer
        strm(0) = nFileNum
        FileClose(strm)
        End Try
    End Sub
    ''' <summary>
    ''' Prints section 1: the soil layer table, the water levels, the ground and pit elevations, and
    ''' the surface load table. All of it comes straight from the file in this fixed order. Two Word
    ''' tables are built, identified by Position 10 and 11, each with a header row plus one row per
    ''' record.
    ''' </summary>
    Private Sub Write_All_Data(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim strTemp As String
        Dim STR_CLX As String
        Dim STR_JDTY As String
        Dim STR_JFFW As String
        Call WriteSpace(4)
        Call WriteZW("1.地质勘探数据如下：", False)
        Call WriteZWL("", True)

        Dim Floor As String
        ' A label string precedes the layer count in the file. It is read only to move past it.
        Input(nFileNum, Floor)

        Dim FLOOR_TU_BZ As String
        Dim FLOOR_HC, FLOOR_LCHH, FLOOR_JFCD, FLOOR_JDTY, FLOOR_RJZ As Object
        Dim FLOOR_SHUI_BZ As Single
        Dim STR_E, STR_D, STR_HC As Object
        Dim STR_LCHH As Single
        Dim HeadNum As Object
        Dim Position As Integer
        Dim FLOOR_KIND As Object
        Dim FLOOR_CLX As Short
        Dim L1 As Short
        ' Number of soil layers. With 0 layers the table has only its header row and the loop body
        ' never runs.
        Call Input(nFileNum, L1)

        Call setFont(False, Color.Black, 12, False, 3, 0, True)

        Position = 10
        ' L1 + 1 rows: row 1 holds the headers, and record n goes to row n + 1.
        Call InsertTable(Position, L1 + 1, 8)
        Call SetTabPos(Position, 800)
        Call SetTabColWidth(Position, 1, 800)
        Call WriteCellS(Position, 1, 1, "序号")
        Call WriteCellS(Position, 1, 2, "土层厚h(m)")
        Call WriteCellS(Position, 1, 3, "重度γ(kN/m3)")
        Call WriteCellS(Position, 1, 4, "黏聚力C(kPa)")
        Call WriteCellS(Position, 1, 5, "内摩擦角φ(°)")
        Call WriteCellS(Position, 1, 6, "极限摩阻(kPa)")
        Call WriteCellS(Position, 1, 7, "计算方法")
        Call WriteCellS(Position, 1, 8, "土类型")

        Call setFont(True, Color.Black, -1, False, 0, 0, False)
        ' Eight values are read per layer, but only seven columns are written. The name read first
        ' goes to the last column, and FLOOR_SHUI_BZ is read only to keep the cursor aligned.
        For HeadNum = 1 To L1
            Call Input(nFileNum, FLOOR_TU_BZ)
            Call Input(nFileNum, FLOOR_RJZ)
            Call Input(nFileNum, FLOOR_JDTY)
            Call Input(nFileNum, FLOOR_HC)
            Call Input(nFileNum, FLOOR_LCHH)
            Call Input(nFileNum, FLOOR_JFCD)
            Call Input(nFileNum, FLOOR_SHUI_BZ)
            Call Input(nFileNum, FLOOR_KIND)

            ' Layer method flag: 1 prints separate water/soil calculation, and any other value
            ' prints combined.
            If FLOOR_KIND = 1 Then
                strTemp = "水土分算"
            Else
                strTemp = "水土合算"
            End If

            Call WriteCellS(Position, HeadNum + 1, 1, HeadNum)
            Call WriteCellS(Position, HeadNum + 1, 2, FLOOR_RJZ)
            Call WriteCellS(Position, HeadNum + 1, 3, FLOOR_JDTY)
            Call WriteCellS(Position, HeadNum + 1, 4, FLOOR_HC)
            Call WriteCellS(Position, HeadNum + 1, 5, FLOOR_LCHH)
            Call WriteCellS(Position, HeadNum + 1, 6, FLOOR_JFCD)
            Call WriteCellS(Position, HeadNum + 1, 7, strTemp)
            Call WriteCellS(Position, HeadNum + 1, 8, FLOOR_TU_BZ)

        Next

        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("表中：h为土层厚度(m),", False)
        ' Symbols are inserted between the text runs so that the legend reads symbol-then-meaning.
        ' Index 3 precedes the unit-weight text, and index 5 is the large φ symbol.
        Call PowerBmp.InsertLaDing(strPath, 3, False)
        Call WriteZW("为土重度(kN/m3),C为内聚力(kPa),", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        Call WriteZW("为内摩擦角(°)。", False)
        Call WriteZWL("", True)
        ' Outside and inside water levels come next. Format "###0.00" always keeps two decimals,
        ' so 3.5 is printed as 3.50.
        Call Input(nFileNum, STR_E)
        Call Input(nFileNum, STR_D)
        Call WriteSpace(4)
        Call WriteZW("基坑外侧水标高" & Format(STR_E, "###0.00") & "m，", False)
        Call WriteZW("基坑内侧水标高" & Format(STR_D, "###0.00") & "m。", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        Call WriteZW("2.基本计算参数：", False)
        Call WriteZWL("", True)

        ' The same two variables are reused for ground elevation and pit bottom elevation, which
        ' are the next pair in the file.
        Call Input(nFileNum, STR_E)
        Call Input(nFileNum, STR_D)
        Call WriteSpace(4)
        Call WriteZW("地面标高" & Format(STR_E, "###0.00") & "m，", False)
        Call WriteZW("基坑坑底标高" & Format(STR_D, "###0.00") & "m。", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        Call WriteZW("3.地面荷载：", False)
        Call WriteZWL("", True)

        ' L1 is reused for the number of surface loads, which sets the row count of the second
        ' table.
        Call Input(nFileNum, L1)

        Call setFont(False, Color.Black, 12, False, 3, 0, True)

        ' Table 11 has seven columns. Position only identifies which inserted table the WriteCellS
        ' calls address.
        Position = 11
        Call InsertTable(Position, L1 + 1, 7)
        Call SetTabPos(Position, 800)
        Call SetTabColWidth(Position, 1, 800)
        Call WriteCellS(Position, 1, 1, "序号")

        Call WriteCellS(Position, 1, 2, "布置方式")
        Call WriteCellS(Position, 1, 3, "作用区域")
        Call WriteCellS(Position, 1, 4, "标高(m)")
        Call WriteCellS(Position, 1, 5, "荷载值(kPa)")
        Call WriteCellS(Position, 1, 6, "距基坑边线(m)")
        Call WriteCellS(Position, 1, 7, "作用宽度(m)")


        Call setFont(True, Color.Black, -1, False, 0, 0, False)
        For HeadNum = 1 To L1
            Call Input(nFileNum, FLOOR_KIND)
            Call Input(nFileNum, FLOOR_CLX)
            Call Input(nFileNum, STR_E)
            Call Input(nFileNum, STR_D)
            Call Input(nFileNum, STR_HC)
            Call Input(nFileNum, STR_LCHH)

            ' Kind 0 is a uniform load, and its distance and width columns show "--". Any other
            ' kind is a local load, and its two values are formatted. All six values are read
            ' either way, so the cursor stays aligned.
            If FLOOR_KIND = 0 Then
                strTemp = "均布荷载"
                STR_JDTY = "--"
                STR_JFFW = "--"
            Else
                strTemp = "局部荷载"
                STR_JDTY = Format(STR_HC, "###0.00")
                STR_JFFW = Format(STR_LCHH, "###0.00")
            End If

            ' Side flag 0 means the load acts outside the pit. Any other value prints inside.
            If FLOOR_CLX = 0 Then
                STR_CLX = "基坑外侧"
            Else
                STR_CLX = "基坑内侧"
            End If
            Call WriteCellS(Position, HeadNum + 1, 1, HeadNum)

            Call WriteCellS(Position, HeadNum + 1, 2, strTemp)
            Call WriteCellS(Position, HeadNum + 1, 3, STR_CLX)
            Call WriteCellS(Position, HeadNum + 1, 4, STR_E)
            Call WriteCellS(Position, HeadNum + 1, 5, STR_D)
            Call WriteCellS(Position, HeadNum + 1, 6, STR_JDTY)
            Call WriteCellS(Position, HeadNum + 1, 7, STR_JFFW)


        Next

        Call WriteZWL("", True)
    End Sub
    ''' <summary>
    ''' Prints section 4: the slope layout, the nail table, the optional inner and outer extra
    ''' supports and the optional anchor table. All are text-aligned columns padded with spaces.
    ''' While reading nails and anchors it records each layer's material code in NailKind and the
    ''' nail count in TotalNailNum, which Write_TD_Force and Write_TD_Stablity rely on later.
    ''' </summary>
    Private Sub Write_TD_Data(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim strTemp As String
        Dim Floor As String
        Dim Increment As Short
        Dim CurInc As Short
        Dim Position As Short
        Dim L1 As Short

        Dim Ni As Short
        Dim NN As Short
        Dim Nj As Short
        Dim Nk As Short
        Dim TD_N1 As Object

        ' A label string precedes this section in the file. It is read only to advance the cursor.
        Call Input(nFileNum, strTemp)
        Call WriteSpace(4)
        Call WriteZW("4.土钉墙布置数据：", False)
        Call WriteZWL("", True)

        Dim L_BO As Single
        Dim H_BO As Single
        Dim W_BO As Single
        Dim L_JC As Single
        Dim TD_KJ As Single
        Dim TD_CD As Single
        Dim TD_RSJ As Single
        Dim TD_SXJJ As Single
        Dim TD_SPJJ As Single
        Dim TD_CL As Single
        Dim I_L As Single
        Dim J_L As Single
        Dim JSJJ As Single
        Dim CZZJ As Single
        Dim XSCD As Single
        Dim FHXS As Single
        Dim KLL As Single
        Dim KIND As Single
        Dim SHL_L1 As Short
        ' Number of slope steps, and exactly that many rows of four values follow.
        Call Input(nFileNum, SHL_L1)
        Call WriteSpace(4)
        Call WriteZW("放坡级数为" & Format(SHL_L1, "###0") & "级坡。", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("——————————————————————————", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        ' Each column is padded to CurInc characters by counting Len, which counts a Chinese
        ' character as one. For example, "坡高m" has length 3, so 12 − 3 = 9 spaces follow it. Text
        ' longer than the width gets no padding.
        For Increment = 0 To 4
            If Increment = 0 Then
                Floor = "序号"
                CurInc = 6
            ElseIf Increment = 1 Then
                Floor = "坡高m"
                CurInc = 12
            ElseIf Increment = 2 Then
                Floor = "坡宽m"
                CurInc = 12
            ElseIf Increment = 3 Then
                Floor = "坡角°"
                CurInc = 12
            ElseIf Increment = 4 Then
                Floor = "平台宽m"
                CurInc = 12
            End If
            Position = Len(Floor)
            Call WriteZW(Floor, False)
            If CurInc - Position > 0 Then
                Call WriteSpace(CurInc - Position)
            End If
        Next
        Call WriteZWL("", True)

        ' The values are read as height, width, angle and platform width, and are printed in that
        ' same column order.
        For Ni = 1 To SHL_L1
            Call Input(nFileNum, H_BO)
            Call Input(nFileNum, W_BO)
            Call Input(nFileNum, L_JC)
            Call Input(nFileNum, L_BO)

            Call WriteSpace(4)
            For Increment = 0 To 4

                If Increment = 0 Then
                    Floor = Format(Ni, "###0")
                    CurInc = 6
                ElseIf Increment = 1 Then
                    Floor = Format(H_BO, "###0.00")
                    CurInc = 12
                ElseIf Increment = 2 Then
                    Floor = Format(W_BO, "###0.00")
                    CurInc = 12
                ElseIf Increment = 3 Then
                    Floor = Format(L_JC, "###0.00")
                    CurInc = 12
                ElseIf Increment = 4 Then
                    Floor = Format(L_BO, "###0.00")
                    CurInc = 12
                End If
                Position = Len(Floor)
                Call WriteZW(Floor, False)
                If CurInc - Position > 0 Then
                    Call WriteSpace(CurInc - Position)
                End If
            Next
            Call WriteZWL("", True)
        Next

        Call WriteSpace(4)
        Call WriteZW("——————————————————————————", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("土钉数据：", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("—————————————————————————————————————", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)

        ' Column widths here must match those used for the data rows below, or the columns drift.
        ' The data rows use 9 for horizontal spacing and 14 for material, so the two do not line
        ' up exactly.
        For Increment = 0 To 6
            If Increment = 0 Then
                Floor = "层号"
                CurInc = 6
            ElseIf Increment = 1 Then
                Floor = "孔径(mm)"
                CurInc = 10
            ElseIf Increment = 2 Then
                Floor = "长度(m)"
                CurInc = 10
            ElseIf Increment = 3 Then
                Floor = "入射角(度)"
                CurInc = 12
            ElseIf Increment = 4 Then
                Floor = "竖向间距(m)"
                CurInc = 12
            ElseIf Increment = 5 Then
                Floor = "水平间距(m)"
                CurInc = 12
            ElseIf Increment = 6 Then
                Floor = "材      料"
                CurInc = 12
            End If
            Position = Len(Floor)
            Call WriteZW(Floor, False)
            If CurInc - Position > 0 Then
                Call WriteSpace(CurInc - Position)
            End If
        Next
        Call WriteZWL("", True)

        ' Number of nail groups. Each group is preceded by its own nail count.
        Call Input(nFileNum, SHL_L1)
        ' NN counts nails across all groups and indexes NailKind. After the loop it equals the
        ' total number of nails.
        NN = 0
        For Ni = 1 To SHL_L1
            Call Input(nFileNum, L1)
            ' This is overwritten for every group. After the loop it holds the running total of
            ' nails across all groups.
            TotalNailNum = NN + L1
            For Nj = 1 To L1
                Call WriteSpace(4)
                Call Input(nFileNum, TD_N1)
                Call Input(nFileNum, TD_KJ)
                Call Input(nFileNum, TD_CD)
                Call Input(nFileNum, TD_RSJ)
                Call Input(nFileNum, TD_SXJJ)
                Call Input(nFileNum, TD_SPJJ)
                Call Input(nFileNum, TD_CL)

                ' NN is incremented before the store, so the first nail goes to NailKind(1).
                NN = NN + 1
                ' Adding 0.1 before Int absorbs float error in the stored code. For example, 2.95
                ' becomes Int(3.05) = 3, so a code written as 2.9999 still maps to 3.
                NailKind(NN) = Int(TD_CL + 0.1)
                For Nk = 0 To 6

                    If Nk = 0 Then
                        strTemp = Format(TD_N1, "###0")
                        CurInc = 6
                    ElseIf Nk = 1 Then
                        strTemp = Format(TD_KJ, "###0.00")
                        CurInc = 10
                    ElseIf Nk = 2 Then
                        strTemp = Format(TD_CD, "###0.00")
                        CurInc = 10
                    ElseIf Nk = 3 Then
                        strTemp = Format(TD_RSJ, "###0.00")
                        CurInc = 12
                    ElseIf Nk = 4 Then
                        strTemp = Format(TD_SXJJ, "###0.00")
                        CurInc = 12
                    ElseIf Nk = 5 Then
                        strTemp = Format(TD_SPJJ, "###0.00")
                        CurInc = 9
                    ElseIf Nk = 6 Then
                        ' For material codes 0 through 4, the φ symbol is inserted before the
                        ' name, so the printed name follows the symbol.
                        If Int(TD_CL + 0.1) >= 0 And Int(TD_CL + 0.1) <= 4 Then
                            Call PowerBmp.InsertLaDing(strPath, 5, False)
                        End If

                        ' The material column shows a name from GetNailMaterialName rather than
                        ' the number. A code with no name there leaves strTemp holding the
                        ' previous column's text.
                        Call GetNailMaterialName(Int(TD_CL + 0.1), strTemp)
                        CurInc = 14
                    End If

                    Position = Len(strTemp)
                    Call WriteZW(strTemp, False)
                    If CurInc - Position > 0 Then
                        Call WriteSpace(CurInc - Position)
                    End If
                Next
                Call WriteZWL("", True)
            Next
        Next
        Call WriteSpace(4)
        Call WriteZW("—————————————————————————————————————", False)
        Call WriteZWL("", True)
        ' Count of inner extra supports. When it is 0 the block is skipped, and no rows are
        ' expected in the file.
        Call Input(nFileNum, SHL_L1)
        If SHL_L1 > 0 Then
            Call WriteSpace(4)
            Call WriteZW("基坑内侧附加支撑数据：", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("————————————————————————————————————————————————————", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            For Increment = 0 To 8
                If Increment = 0 Then
                    Floor = "序号"
                    CurInc = 6
                ElseIf Increment = 1 Then
                    Floor = "横向间距(m)"
                    CurInc = 13
                ElseIf Increment = 2 Then
                    Floor = "纵向间距(m)"
                    CurInc = 13
                ElseIf Increment = 3 Then
                    Floor = "入射角(度)"
                    CurInc = 12
                ElseIf Increment = 4 Then
                    Floor = "钻孔直径(mm)"
                    CurInc = 14
                ElseIf Increment = 5 Then
                    Floor = "有效长度(m)"
                    CurInc = 13
                ElseIf Increment = 6 Then
                    Floor = "发挥系数"
                    CurInc = 10
                ElseIf Increment = 7 Then
                    Floor = "抗拉力(kN)"
                    CurInc = 13
                ElseIf Increment = 8 Then
                    Floor = "材     料"
                    CurInc = 14
                End If
                Position = Len(Floor)
                Call WriteZW(Floor, False)
                If CurInc - Position > 0 Then
                    Call WriteSpace(CurInc - Position)
                End If
            Next
            Call WriteZWL("", True)

            For Ni = 1 To SHL_L1
                Call WriteSpace(4)
                Call Input(nFileNum, TD_N1)
                Call Input(nFileNum, I_L)
                Call Input(nFileNum, J_L)
                Call Input(nFileNum, JSJJ)
                Call Input(nFileNum, CZZJ)
                Call Input(nFileNum, XSCD)
                Call Input(nFileNum, FHXS)
                Call Input(nFileNum, KLL)
                ' Nine values per support row, the last being the material code. These rows are
                ' not recorded in NailKind, so later strength checks cover only nails and anchors.
                Call Input(nFileNum, KIND)

                For Nj = 0 To 8
                    If Nj = 0 Then
                        Floor = Format(TD_N1, "###0")
                        CurInc = 6
                    ElseIf Nj = 1 Then
                        Floor = Format(I_L, "###0.00")
                        CurInc = 13
                    ElseIf Nj = 2 Then
                        Floor = Format(J_L, "###0.00")
                        CurInc = 13
                    ElseIf Nj = 3 Then
                        Floor = Format(JSJJ, "###0.00")
                        CurInc = 12
                    ElseIf Nj = 4 Then
                        Floor = Format(CZZJ, "###0.00")
                        CurInc = 14
                    ElseIf Nj = 5 Then
                        Floor = Format(XSCD, "###0.00")
                        CurInc = 13
                    ElseIf Nj = 6 Then
                        Floor = Format(FHXS, "###0.00")
                        CurInc = 10
                    ElseIf Nj = 7 Then
                        Floor = Format(KLL, "###0.00")
                        CurInc = 9
                    ElseIf Nj = 8 Then
                        If Int(KIND + 0.1) >= 0 And Int(KIND + 0.1) <= 4 Then
                            Call PowerBmp.InsertLaDing(strPath, 5, False)
                        End If

                        Call GetNailMaterialName(Int(KIND + 0.1), Floor)
                        CurInc = 14
                    End If
                    Position = Len(Floor)
                    Call WriteZW(Floor, False)
                    If CurInc - Position > 0 Then
                        Call WriteSpace(CurInc - Position)
                    End If
                Next
                Call WriteZWL("", True)
            Next

            Call WriteSpace(4)
            Call WriteZW("————————————————————————————————————————————————————", False)
        End If

        ' Count of outer extra supports, handled like the inner block: it prints only when the
        ' count is positive.
        Call Input(nFileNum, SHL_L1)
        If SHL_L1 > 0 Then

            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("基坑外侧附加支撑数据：", False)
            Call WriteZWL("", True)

            Call WriteSpace(4)
            Call WriteZW("————————————————————————————————————————————————————", False)
            Call WriteZWL("", True)

            Call WriteSpace(4)
            For Increment = 0 To 8
                If Increment = 0 Then
                    Floor = "序号"
                    CurInc = 6
                ElseIf Increment = 1 Then
                    Floor = "横向间距(m)"
                    CurInc = 13
                ElseIf Increment = 2 Then
                    Floor = "纵向间距(m)"
                    CurInc = 13
                ElseIf Increment = 3 Then
                    Floor = "入射角(度)"
                    CurInc = 12
                ElseIf Increment = 4 Then
                    Floor = "钻孔直径(mm)"
                    CurInc = 14
                ElseIf Increment = 5 Then
                    Floor = "有效长度(m)"
                    CurInc = 13
                ElseIf Increment = 6 Then
                    Floor = "发挥系数"
                    CurInc = 10
                ElseIf Increment = 7 Then
                    Floor = "抗拉力(kN)"
                    CurInc = 13
                ElseIf Increment = 8 Then
                    Floor = "材     料"
                    CurInc = 12
                End If
                Position = Len(Floor)
                Call WriteZW(Floor, False)
                If CurInc - Position > 0 Then
                    Call WriteSpace(CurInc - Position)
                End If
            Next
            Call WriteZWL("", True)

            For Ni = 1 To SHL_L1
                Call WriteSpace(4)
                Call Input(nFileNum, TD_N1)
                Call Input(nFileNum, I_L)
                Call Input(nFileNum, J_L)
                Call Input(nFileNum, JSJJ)
                Call Input(nFileNum, CZZJ)
                Call Input(nFileNum, XSCD)
                Call Input(nFileNum, FHXS)
                Call Input(nFileNum, KLL)
                Call Input(nFileNum, KIND)

                For Nj = 0 To 8
                    If Nj = 0 Then
                        Floor = Format(TD_N1, "###0")
                        CurInc = 6
                    ElseIf Nj = 1 Then
                        Floor = Format(I_L, "###0.00")
                        CurInc = 13
                    ElseIf Nj = 2 Then
                        Floor = Format(J_L, "###0.00")
                        CurInc = 13
                    ElseIf Nj = 3 Then
                        Floor = Format(JSJJ, "###0.00")
                        CurInc = 12
                    ElseIf Nj = 4 Then
                        Floor = Format(CZZJ, "###0.00")
                        CurInc = 14
                    ElseIf Nj = 5 Then
                        Floor = Format(XSCD, "###0.00")
                        CurInc = 13
                    ElseIf Nj = 6 Then
                        Floor = Format(FHXS, "###0.00")
                        CurInc = 10
                    ElseIf Nj = 7 Then
                        Floor = Format(KLL, "###0.00")
                        CurInc = 9
                    ElseIf Nj = 8 Then
                        If Int(KIND + 0.1) >= 0 And Int(KIND + 0.1) <= 4 Then
                            Call PowerBmp.InsertLaDing(strPath, 5, False)
                        End If

                        Call GetNailMaterialName(Int(KIND + 0.1), Floor)
                        CurInc = 14
                    End If
                    Position = Len(Floor)
                    Call WriteZW(Floor, False)
                    If CurInc - Position > 0 Then
                        Call WriteSpace(CurInc - Position)
                    End If
                Next
                Call WriteZWL("", True)
            Next

            Call WriteSpace(4)
            Call WriteZW("————————————————————————————————————————————————————", False)
        End If

        ' Count of anchors. Their material codes go into NailKind right after the nails.
        Call Input(nFileNum, SHL_L1)
        If SHL_L1 > 0 Then
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("土钉墙锚杆数据：", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("——————————————————————————————————————————————————————", False)
            Call WriteZWL("", True)

            Call WriteSpace(4)
            For Increment = 0 To 8
                If Increment = 0 Then
                    Floor = "序号"
                    CurInc = 6
                ElseIf Increment = 1 Then
                    Floor = "水平间距(m)"
                    CurInc = 13
                ElseIf Increment = 2 Then
                    Floor = "竖向间距(m)"
                    CurInc = 13
                ElseIf Increment = 3 Then
                    Floor = "入射角(度)"
                    CurInc = 12
                ElseIf Increment = 4 Then
                    Floor = "锚固体直径(mm)"
                    CurInc = 16
                ElseIf Increment = 5 Then
                    Floor = "锚固段长(m)"
                    CurInc = 13
                ElseIf Increment = 6 Then
                    Floor = "总长度(m)"
                    CurInc = 11
                ElseIf Increment = 7 Then
                    Floor = "抗拉力(kN)"
                    CurInc = 13
                ElseIf Increment = 8 Then
                    Floor = "材     料"
                    CurInc = 14
                End If
                Position = Len(Floor)
                Call WriteZW(Floor, False)
                If CurInc - Position > 0 Then
                    Call WriteSpace(CurInc - Position)
                End If
            Next
            Call WriteZWL("", True)

            For Ni = 1 To SHL_L1
                Call WriteSpace(4)
                Call Input(nFileNum, TD_N1)
                Call Input(nFileNum, I_L)
                Call Input(nFileNum, J_L)
                Call Input(nFileNum, JSJJ)
                Call Input(nFileNum, CZZJ)
                Call Input(nFileNum, XSCD)
                Call Input(nFileNum, FHXS)
                Call Input(nFileNum, KLL)
                Call Input(nFileNum, KIND)

                ' Anchors are stored at NN + Ni with 100 added, so later code can tell them apart
                ' (100 and above) and recover their own code by subtracting 100. For example, 5
                ' nails and an anchor with code 0 give NailKind(6) = 100.
                NailKind(NN + Ni) = 100 + Int(KIND + 0.1)
                For Nj = 0 To 8
                    If Nj = 0 Then
                        Floor = Format(TD_N1, "###0")
                        CurInc = 6
                    ElseIf Nj = 1 Then
                        Floor = Format(I_L, "###0.00")
                        CurInc = 13
                    ElseIf Nj = 2 Then
                        Floor = Format(J_L, "###0.00")
                        CurInc = 13
                    ElseIf Nj = 3 Then
                        Floor = Format(JSJJ, "###0.00")
                        CurInc = 12
                    ElseIf Nj = 4 Then
                        Floor = Format(CZZJ, "###0.00")
                        CurInc = 16
                    ElseIf Nj = 5 Then
                        Floor = Format(XSCD, "###0.00")
                        CurInc = 13
                    ElseIf Nj = 6 Then
                        Floor = Format(FHXS, "###0.00")
                        CurInc = 11
                    ElseIf Nj = 7 Then
                        Floor = Format(KLL, "###0.00")
                        CurInc = 9
                    ElseIf Nj = 8 Then
                        ' Anchor materials come from GetAnchorMaterialName, and no φ symbol is
                        ' inserted for them.
                        Call GetAnchorMaterialName(Int(KIND + 0.1), Floor)
                        CurInc = 14
                    End If
                    Position = Len(Floor)
                    Call WriteZW(Floor, False)
                    If CurInc - Position > 0 Then
                        Call WriteSpace(CurInc - Position)
                    End If
                Next
                Call WriteZWL("", True)
            Next

            Call WriteSpace(4)
            Call WriteZW("——————————————————————————————————————————————————————", False)
        End If
        Call WriteZWL("", True)
        Call WriteZWL("", True)
    End Sub

    ''' <summary>
    ''' Prints the active earth pressure at the top and bottom of each soil layer. Each value is
    ''' printed as an expanded formula: the sum of layer unit weight times thickness, optional
    ''' surcharge, tan² and cohesion terms, and, for pressure kind 1, groundwater terms. The final
    ''' value is read from the file rather than computed here. It is used only on the five-section
    ''' branch of Write_Book.
    ''' </summary>
    Private Sub Write_Ea_Press(ByRef nFileNum As Integer, ByRef strPath As String)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call SetBlackBold()
        Call WriteZW("1.作用在挡土面上的主动土压力分布：", False)
        Call WriteZWL("", True)
        Call SetDefault()
        Dim nowHC
        Dim nowXie_tang As Single
        Dim Press_pressout
        Dim Nowheight As Single
        Dim Press_PangChan
        Dim NowPosition As Single
        Dim nowHuSun As Single
        Dim Di
        Dim Press_WeiZhi As Short
        Dim Press_Kind As Short
        Dim Dj
        Dim Dk As Short
        Dim TH3
        Dim L2 As Short
        Dim nowSHD1, nowReserve, nowSHD5
        Dim strTemp As String
        Dim nowSHD2, nowWaterJD, nowSHD3
        Dim nowSHD4 As Single
        Dim nowCount
        ' A label string and then the layer count precede the data.
        Call Input(nFileNum, strTemp)
        Call Input(nFileNum, L2)
        For Di = 1 To L2
            Call Input(nFileNum, nowSHD3)
            Call Input(nFileNum, nowSHD4)
            Call WriteSpace(4)
            Call WriteZW("第" & Format(Di, "###0") & "层土上部标高", False)
            Call WriteZW(Format(nowSHD3, "###0.00") & "m，下部标高", False)
            Call WriteZW(Format(nowSHD4, "###0.00") & "m", False)
            Call WriteZWL("", True)

            ' Two records per layer: Dj = 1 is the layer top and Dj = 2 the bottom. Each carries
            ' twelve header values, then TH3 weight/thickness pairs, then the result.
            For Dj = 1 To 2
                Call Input(nFileNum, Press_Kind)
                Call Input(nFileNum, nowReserve)
                Call Input(nFileNum, nowSHD2)
                Call Input(nFileNum, nowWaterJD)
                Call Input(nFileNum, nowHuSun)
                Call Input(nFileNum, nowSHD5)
                Call Input(nFileNum, nowSHD1)
                Call Input(nFileNum, nowHC)
                Call Input(nFileNum, nowXie_tang)
                Call Input(nFileNum, Press_PangChan)
                Call Input(nFileNum, NowPosition)
                Call Input(nFileNum, TH3)

                Call WriteSpace(8)
                Call WriteZW("E", False)
                If Dj = 1 Then
                    Call WriteDownNote("a" & Format(Di, "###0") & "上")
                Else
                    Call WriteDownNote("a" & Format(Di, "###0") & "下")
                End If
                Call WriteZW(" = (", False)

                ' Starts at 1 and gains one per term. After the fifth term it reaches 6, so the
                ' formula wraps onto a new indented line every five terms.
                Press_WeiZhi = 1
                For Dk = 1 To TH3
                    Call Input(nFileNum, Nowheight)
                    Call Input(nFileNum, Press_pressout)

                    If Dk <> 1 Then
                        Call WriteZW("+", False)
                    End If
                    Call WriteZW(Format(Press_pressout, "###0.00") & "×", False)
                    Call WriteZW(Format(Nowheight, "###0.00"), False)
                    Press_WeiZhi = Press_WeiZhi + 1

                    If Press_WeiZhi > 5 Then
                        Call WriteZWL("", True)
                        Call WriteSpace(12)
                        Press_WeiZhi = 1
                    End If
                Next

                '加上埋深外荷载的作用
                If nowSHD5 + nowSHD1 > 0.01 Then
                    ' The surcharge term is shown only when the two parts together exceed 0.01, so
                    ' a combined value of 0.005 adds nothing to the formula.
                    Call WriteZW("+" & Format(nowSHD5 + nowSHD1, "###0.00"), False)
                End If

                Call WriteZW(")×tg", False)
                Call WriteUpNote("2")
                Call WriteZW("(45-" & Format(nowXie_tang, "###0.00") & "/2)", False)
                Call WriteZW("-2×" & Format(nowHC, "###0.00") & "×tg", False)
                Call WriteZW("(45-" & Format(nowXie_tang, "###0.00") & "/2)", False)

                ' Only pressure kind 1 prints the water-pressure and buoyancy terms. nowSHD2 is
                ' shown divided by 10 and then multiplied by 10.0, so the product shown equals
                ' nowSHD2.
                If Press_Kind = 1 Then
                    '第一次计算(水土合算或分算)加上地下水的作用
                    Call WriteZW("+" & Format(Press_PangChan, "###0.00"), False)
                    Call WriteZW("×" & Format(nowSHD2 / 10.0, "###0.00"), False)
                    Call WriteZW("×10.0", False)
                    Call WriteZW("-" & Format(Press_PangChan, "###0.00"), False)
                    Call WriteZW("×" & Format(nowHuSun, "###0.00"), False)
                    Call WriteZW("×10.0×tg", False)
                    Call WriteUpNote("2")
                    Call WriteZW("(45-" & Format(nowWaterJD, "###0.00") & "/2)", False)
                End If

                Call WriteZWL("", True)
                ' The layer's pressure value comes from the file.
                Call Input(nFileNum, nowCount)

                Call WriteSpace(12)
                ' The printed value is per unit of NowPosition. With nowCount = 30 and NowPosition
                ' = 1.5 it shows 20.00 here, and the line below shows 20.00 × 1.50 = 30.00.
                Call WriteZW(" = " & Format(nowCount / NowPosition, "###0.00") & "kN/m", False)
                Call WriteUpNote("2")
                If (nowCount < 0#) Then
                    Call WriteZW("(取0.0)", False)
                End If

                Call WriteZWL("", True)

                ' Negative pressure is clamped after its raw value and the "(取0.0)" note are
                ' printed. The scaled line below therefore shows 0.00 for such a layer.
                If (nowCount < 0#) Then
                    nowCount = 0#
                End If

                ' The scaling line is shown only when NowPosition differs from 1 by more than
                ' 0.01. Otherwise it would repeat the value above.
                If NowPosition < 0.99 Or NowPosition > 1.01 Then
                    Call WriteSpace(8)
                    Call WriteZW("E", False)
                    If Dj = 1 Then
                        Call WriteDownNote("a" & Format(Di, "###0") & "上")
                    Else
                        Call WriteDownNote("a" & Format(Di, "###0") & "下")
                    End If
                    Call WriteZW("=" & Format(nowCount / NowPosition, "###0.00"), False)
                    Call WriteZW("×" & Format(NowPosition, "###0.00"), False)
                    Call WriteZW("=" & Format(nowCount, "###0.00") & "kN/m", False)
                    Call WriteZWL("", True)
                End If
            Next
        Next
    End Sub
    '输入所有的主动土压力值(水土分算或水土合算)
    Private Sub Write_All_Press(ByRef nFileNum As Integer, ByRef strPath As String)

        ' Sums the layer pressure areas as trapezoids. Each term (top + bottom) × thickness / 2 is
        ' printed, for example (10.00+20.00)×2.00/2.0 gives 30. The total printed after "=" is the
        ' next value read from the file.
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call SetBlackBold()
        Call WriteZW("2.主动土压力合力：", False)
        Call WriteZWL("", True)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("E", False)
        Call WriteDownNote("A")
        Call WriteZW("=", False)

        Dim SHD2, SHD1
        Dim PJZ As Single
        Dim num As Short
        Dim TotalNum As Short
        Dim strTemp As String
        ' A label string and then the number of trapezoid terms.
        Call Input(nFileNum, strTemp)
        Call Input(nFileNum, TotalNum)
        For num = 1 To TotalNum
            Call Input(nFileNum, SHD1)
            Call Input(nFileNum, SHD2)
            Call Input(nFileNum, PJZ)

            If num <> 1 Then
                Call WriteZW("+", False)
            End If
            Call WriteZW("(" & Format(SHD1, "###0.00") & "+", False)
            Call WriteZW(Format(SHD2, "###0.00") & ")×", False)
            Call WriteZW(Format(PJZ, "###0.00") & "/2.0", False)
        Next

        Call WriteZW("=", False)
        ' The resultant is read from the file, not summed from the terms shown, so it reflects
        ' whatever the calculation stage wrote.
        Call Input(nFileNum, SHD1)
        Call WriteZW("" & Format(SHD1, "###0.00") & "kN/m", False)
        Call WriteZWL("", True)
    End Sub
    '输入墙的总的抗倾覆力矩
    Private Sub Write_All_WanJu(ByRef nFileNum As Integer, ByRef strPath As String)

        ' Prints the moment of the active pressure about the wall base. Each layer contributes a
        ' rectangle part and a triangle part, each printed with its lever arm. The total after "="
        ' is read from the file.
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call SetBlackBold()
        Call WriteZW("3.主动土压力对墙底的平衡力矩与力臂：", False)
        Call WriteZWL("", True)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("M", False)
        Call WriteDownNote("A")
        Call WriteZW("=", False)

        Dim strTemp As String
        Dim TotalNum As Short
        Dim num As Short
        Dim SHD1
        Dim SHD2 As Single
        Dim SHD3, SHD4
        Dim SHD5 As Single
        Call Input(nFileNum, strTemp)
        Call Input(nFileNum, TotalNum)
        For num = 1 To TotalNum
            Call Input(nFileNum, SHD1)
            Call Input(nFileNum, SHD2)
            Call Input(nFileNum, SHD3)
            Call Input(nFileNum, SHD4)
            Call Input(nFileNum, SHD5)

            If num <> 1 Then
                ' Continuation lines are indented 11 spaces so that "+" lines up under the start
                ' of the first term after "M_A=".
                Call WriteSpace(11)
                Call WriteZW("+", False)
            End If
            Call WriteZW(Format(SHD1, "###0.00") & "×", False)
            Call WriteZW(Format(SHD3, "###0.00") & "/2.0×", False)
            Call WriteZW(Format(SHD4, "###0.00") & "+(", False)
            Call WriteZW(Format(SHD2, "###0.00") & "-", False)
            Call WriteZW(Format(SHD1, "###0.00") & ")×", False)
            Call WriteZW(Format(SHD3, "###0.00") & "/2.0×", False)
            Call WriteZW(Format(SHD5, "###0.00"), False)

            Call WriteZWL("", True)
        Next
        ' SHD3 is reused for the total moment, which follows the last term in the file.
        Call Input(nFileNum, SHD3)
        Call WriteSpace(10)
        Call WriteZW("=" & Format(SHD3, "###0.00") & "kN.m/m", False)
        Call WriteZWL("", True)
    End Sub

    '输入抗滑动力
    Private Sub Write_HuaDong_Data(ByRef nFileNum As Integer)

        ' Prints the sliding check. It reads eight inputs, prints the influence depth and width,
        ' and recomputes the base friction angle with cohesion locally. It then prints the
        ' resisting force, the sliding force and the safety factor, each read from the file.
        Call WriteZWL("", True)
        Dim STR_V1, STR_TEMP2, STR_V2
        Dim STR_V3 As String
        Dim KND_H, KND_B, KND_D, KND_Q, KND_V1, KND_C, KND_KAPA
        Dim KND_F As Single
        ' The file order is depth h, width b, unit weight, surcharge, base friction angle,
        ' cohesion, the angle shown halved in the width formula, and φ.
        Call Input(nFileNum, KND_H)
        Call Input(nFileNum, KND_B)
        Call Input(nFileNum, KND_D)
        Call Input(nFileNum, KND_Q)
        Call Input(nFileNum, KND_V1)
        Call Input(nFileNum, KND_C)
        Call Input(nFileNum, KND_KAPA)
        Call Input(nFileNum, KND_F)

        Call WriteSpace(4)
        Call WriteZW("土作用深度取 h=", False)
        Call WriteZW(Format(KND_H, "###0.00") & "m；", False)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        ' The width formula shows tan(KAPA/2 − φ/2) with the numbers substituted. The value b
        ' itself comes from the file.
        Call WriteZW("土作用宽度取 b=h×tan(" & Format(KND_KAPA / 2.0, "###0.0"), False)
        Call WriteUpNote("o")
        Call WriteZW("-φ/2)=", False)
        STR_V1 = Format(KND_H, "###0.00")
        STR_TEMP2 = Format(KND_F, "###0.00")

        Call WriteZW(STR_V1 + "×tan(" + Format(KND_KAPA / 2.0, "###0.0"), False)
        Call WriteUpNote("o")
        Call WriteZW("-" + STR_TEMP2, False)
        Call WriteUpNote("o")
        Call WriteZW("/2)=", False)
        Call WriteZW(Format(KND_B, "###0.00") & "m；", False)
        Call SetDefault()
        Call WriteZWL("", True)

        Call WriteSpace(4)
        Call WriteZW("土体的自重取 G=", False)
        Call WriteZW(Format(KND_D, "###0.00") & "kN/m", False)
        Call WriteUpNote("3")
        Call WriteZW("；", False)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        Call WriteZW("地表的附加荷载 Q=", False)
        Call WriteZW(Format(KND_Q, "###0.00") & "kN/m", False)
        Call WriteUpNote("2")
        Call WriteZW("；", False)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        Call WriteZW("基坑底部摩擦角为", False)
        Call WriteZW(Format(KND_V1, "###0.0"), False)
        Call WriteUpNote("。")
        Call WriteZW("根据工程经验，考虑基底凝聚力C的作用,取", False)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        Call WriteZW("    φ", False)
        Call WriteDownNote("d")
        Call WriteZW("=arctg(tgφ+c/σ)=arctg(tgφ+c/γh)", False)
        Call SetDefault()
        Call WriteZWL("", True)

        Call WriteSpace(4)
        STR_V2 = Format(KND_C, "###0.0")
        STR_V3 = Format(KND_D, "###0.0")
        Call WriteZW("      =arctg(tg(" + STR_TEMP2, False)
        Call WriteUpNote("o")
        Call WriteZW(")+" + STR_V2 + "/(" + STR_V3 + "×" + STR_V1 + "))", False)
        Call WriteZWL("", True)
        ' The friction angle is increased by the cohesion term. For example, V1 = 20°, C = 10, D =
        ' 18 and H = 5 give atan(0.364 + 10/90) = atan(0.475), about 25.4°. This replaces
        ' KND_KAPA, so the later tg value uses the adjusted angle. The two conversions use
        ' slightly different π constants.
        KND_KAPA = Math.Atan(Math.Tan(KND_V1 / 180# * 3.14159266) + KND_C / (KND_D * KND_H))
        KND_KAPA = KND_KAPA / 3.1415926 * 180#
        STR_V1 = Format(KND_KAPA, "###0.0")

        Call WriteSpace(4)
        Call WriteZW("      =" + STR_V1, False)
        Call WriteUpNote("o")
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("摩擦角实际取为", False)
        Call WriteZW("" + STR_V1, False)
        Call WriteUpNote("o")
        Call WriteZWL("", True)

        Dim KND_LIMIT As Single
        ' KND_LIMIT is first the resisting force W and is then reused for the sliding force F.
        Call Input(nFileNum, KND_LIMIT)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("土钉墙的抗滑力为 ", False)
        Call WriteZWL("", True)

        Call WriteSpace(8)
        Call WriteZW("W=(", False)
        Call WriteZW(Format(KND_H, "###0.00") & "×", False)
        Call WriteZW(Format(KND_B, "###0.00") & "×", False)
        Call WriteZW(Format(KND_D, "###0.00") & "+", False)
        Call WriteZW(Format(KND_B, "###0.00") & "×", False)
        Call WriteZW(Format(KND_Q, "###0.00") & ")×tg", False)
        Call WriteZW(Format(KND_KAPA, "###0.0"), False)
        Call WriteUpNote("o")
        Call WriteZW("=" & Format(KND_LIMIT, "###0.00") & "kN/m", False)

        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("滑动力为", False)
        Call WriteZWL("", True)
        Call Input(nFileNum, KND_LIMIT)
        Call WriteSpace(8)
        Call WriteZW("F=" & Format(KND_LIMIT, "###0.00") & "kN/m", False)
        Call WriteZWL("", True)
        ' Three more values: numerator, denominator and ratio of the sliding safety factor. All
        ' three are printed as read, so K is not recomputed here.
        Call Input(nFileNum, KND_H)
        Call Input(nFileNum, KND_B)
        Call Input(nFileNum, KND_LIMIT)

        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("抗滑安全系数为", False)
        Call WriteZWL("", True)

        Call WriteSpace(8)
        Call WriteZW("K", False)
        Call WriteDownNote("h")
        Call WriteZW("=", False)
        Call WriteZW(Format(KND_H, "###0.00") & "/", False)
        Call WriteZW(Format(KND_B, "###0.00") & "=", False)
        Call WriteZW(Format(KND_LIMIT, "###0.00"), False)
        Call WriteZWL("", True)
    End Sub
    '输入抗倾覆力矩
    Private Sub Write_QingFu_Data(ByRef nFileNum As Integer)

        ' Prints the overturning check. The resisting moment is expanded from four inputs, then
        ' come the overturning moment and a three-value safety factor line. Every result is taken
        ' from the file.
        Dim nowB, nowD, nowF, nowQ
        Dim nowJianjiao As Single
        Dim nowC As Single
        Call WriteZWL("", True)
        Call Input(nFileNum, nowB)
        Call Input(nFileNum, nowD)
        Call Input(nFileNum, nowF)
        Call Input(nFileNum, nowQ)
        Call Input(nFileNum, nowJianjiao)
        Call Input(nFileNum, nowC)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("土钉墙的抗倾覆力矩为 ", False)
        Call WriteZWL("", True)

        Call WriteSpace(8)
        Call WriteZW("M", False)
        Call WriteDownNote("w")
        Call WriteZW("=(", False)
        Call WriteZW(Format(nowB, "###0.00") & "×", False)
        Call WriteZW(Format(nowD, "###0.00") & "×", False)
        Call WriteZW(Format(nowF, "###0.00") & "+", False)
        Call WriteZW(Format(nowD, "###0.00") & "×", False)
        Call WriteZW(Format(nowQ, "###0.00") & ")×", False)
        Call WriteZW(Format(nowD, "###0.00") & "/2.0=", False)
        Call WriteZW(Format(nowC, "###0.00") & "kN.m/m", False)

        Call WriteZWL("", True)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        Call WriteZW("倾覆力矩为", False)
        Call WriteZWL("", True)

        ' nowC is reused, first for the resisting moment and now for the overturning moment.
        Call Input(nFileNum, nowC)
        Call WriteSpace(8)
        Call WriteZW("M", False)
        Call WriteDownNote("o")
        Call WriteZW("=" & Format(nowC, "###0.00") & "kN.m/m", False)

        Call WriteZWL("", True)

        ' Numerator, denominator and ratio of the overturning safety factor, printed as read.
        Call Input(nFileNum, nowB)
        Call Input(nFileNum, nowD)
        Call Input(nFileNum, nowC)

        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("抗倾覆安全系数为", False)
        Call WriteZWL("", True)
        Call WriteSpace(8)
        Call WriteZW("K", False)
        Call WriteDownNote("h")
        Call WriteZW("=", False)
        Call WriteZW(Format(nowB, "###0.00") & "/", False)
        Call WriteZW(Format(nowD, "###0.00") & "=", False)
        Call WriteZW(Format(nowC, "###0.00"), False)
        Call WriteZWL("", True)
    End Sub

    '输入土钉抗拔力
    Private Sub Write_TD_Force(ByRef nFileNum As Integer, ByRef strPath As String)
        ' Prints nail and anchor pull-out results. Under code 5 it first prints the bearing and
        ' overturning checks. It then prints the local stability table, one row per layer, and
        ' computes each layer's design tension as 1.25 × γ0 × standard value. That tension is
        ' checked against the material strength chosen from NailKind. Rows are matched to NailKind
        ' by position, so the file must list nails first, then anchors, in the order Write_TD_Data
        ' stored them.
        Dim Di As Short
        Dim L1 As Short

        Dim TD_ZJJ As Single
        Dim TD_SPJJ As Single
        Dim TD_A As Single
        Dim TD_B As Single
        Dim TD_JDLD As Single
        Dim TD_RSJ As Single
        Dim TD_MAXTC As Short

        Dim TD_YXCD As Single
        Dim TD_KLCZL As Single
        Dim TD_BZZ As Single
        Dim TD_GAMA0 As Single
        Dim TD_XISHU As Single
        Dim TD_MAXZL As Single
        Dim TD_ZCD As Single

        Dim TD_C As Single
        Dim TD_D As Single
        Dim TD_E As Single

        Dim STR_HC As String
        Dim STR_LCHH As String
        Dim STR_FUKUAN As String
        Dim STR_JFCD As String
        Dim STR_FDZH As String
        Dim STR_RJZ As String
        Dim STR_JDTY As String
        Dim STR_ZDML As String
        Dim STR_CL As String

        Dim strPos As Short
        Dim Pi As Short
        Dim Pj As Short
        Dim NN As Short
        Dim TD_N1 As Short
        Dim TD_nMax As Short
        Dim TD_FY As Single
        Dim TD_AREA As Single

        Dim TD_NailNum(0 To 100) As Object
        Dim pd(0 To 100) As Single
        Dim Pi_3 As Single
        Dim TD_MAX_SAVE As Short

        ' Local π used only for the minimum-diameter formula.
        Pi_3 = 3.1415927
        ' Code 5 adds a bearing capacity check and an overturning check before the common part.
        ' Other codes skip these reads entirely, so the file carries these values only for code 5.
        If GuiFanKind = 5 Then
            Call Input(nFileNum, TD_ZJJ)
            Call Input(nFileNum, TD_SPJJ)
            Call Input(nFileNum, TD_A)
            Call Input(nFileNum, TD_MAXTC)
            Call Input(nFileNum, TD_B)
            Call Input(nFileNum, TD_JDLD)

            Call WriteSpace(4)
            Call WriteZW("土钉墙承载力验算：", False)
            Call WriteZWL("", True)

            STR_FUKUAN = Format(TD_ZJJ, "###0.0")
            Call WriteSpace(4)
            Call WriteZW("W=" & STR_FUKUAN & "(kPa)", False)
            Call WriteZWL("", True)

            STR_FUKUAN = Format(TD_SPJJ, "###0.0")
            STR_JFCD = Format(TD_A, "###0.0")
            Call WriteSpace(4)
            Call WriteZW("(fk+f)/2=" & STR_FUKUAN & "(kPa)", False)
            Call WriteZWL("", True)

            Call WriteSpace(4)
            Call WriteZW("fk-土钉墙坑底地基承载力标准值", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("f -坑底地基承载力标准值(经深度修正)", False)
            Call WriteZWL("", True)

            Call WriteSpace(4)
            Call WriteZW("W -坑底以上土重(含地面超载)", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            ' TD_MAXTC is a pass flag from the file: 1 prints the pass sentence. Any other value
            ' prints the fail sentence plus the distance and the extra vertical capacity still
            ' needed.
            If TD_MAXTC = 1 Then
                Call WriteZW("W>=(fk+f)/2,土钉墙承载力验算合格!", False)
            Else
                Call WriteZW("W<=(fk+f)/2,土钉墙承载力验算不合格!!", False)
                Call WriteZWL("", True)
                Call WriteSpace(4)
                STR_FUKUAN = Format(TD_B, "###0.0")
                STR_JFCD = Format(TD_JDLD, "###0.0")
                Call WriteZW("坡底至基坑底角距离 l=" & STR_FUKUAN & "(m)", False)
                Call WriteZWL("", True)
                Call WriteSpace(4)
                Call WriteZW("还需单位宽度竖向增强体竖向总承载力 Q=" & STR_JFCD & "(kN/m)", False)
            End If
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("土钉墙倾覆验算：", False)
            Call WriteZWL("", True)
            ' Layer count for the overturning table. The value read after it is overwritten inside
            ' the loop before it is displayed.
            Call Input(nFileNum, L1)
            Call Input(nFileNum, TD_ZJJ)
            STR_HC = Format(TD_ZJJ, "###0.0")
            ' Format with "###" prints 0 as an empty string, so zero layers shows nothing after
            ' the colon.
            STR_FUKUAN = Format(L1, "###")
            Call WriteSpace(4)
            Call WriteZW("土钉层数为:" & STR_FUKUAN, False)
            Call WriteZWL("", True)
            Call WriteSpace(4)
            Call WriteZW("土钉层号 极限抗拔力(kN) 倾角(o) 深度(m) 水平间距(m) 抗倾覆力矩(kN.m)", False)
            Call WriteZWL("", True)
            For Di = 1 To L1
                Call Input(nFileNum, TD_ZJJ)
                Call Input(nFileNum, TD_SPJJ)
                Call Input(nFileNum, TD_A)
                Call Input(nFileNum, TD_B)
                Call Input(nFileNum, TD_JDLD)
                Call WriteSpace(4)
                STR_JDTY = Format(Di, "###")
                STR_HC = Format(TD_ZJJ, "###0.00")
                STR_LCHH = Format(TD_SPJJ, "###0.00")
                STR_FUKUAN = Format(TD_A, "###0.00")
                STR_JFCD = Format(TD_B, "###0.00")
                STR_FDZH = Format(TD_JDLD, "###0.00")
                Call WriteZW(STR_JDTY & "        " & STR_HC & "          " & STR_LCHH & "    " & STR_FUKUAN & "      " & STR_JFCD & "      " & STR_FDZH, False)
                Call WriteZWL("", True)
            Next

            Call Input(nFileNum, TD_ZJJ)
            Call Input(nFileNum, TD_SPJJ)
            Call Input(nFileNum, TD_A)
            Call Input(nFileNum, TD_B)
            Call Input(nFileNum, TD_JDLD)

            Call WriteSpace(4)
            STR_HC = Format(TD_ZJJ, "###0.00")
            STR_LCHH = Format(TD_SPJJ, "###0.00")
            STR_FUKUAN = Format(TD_A, "###0.00")
            STR_JFCD = Format(TD_B, "###0.00")
            STR_FDZH = Format(TD_JDLD, "###0.00")
            ' The Q·l product is computed here from the two values read, for example 50 × 2 = 100.
            ' The other totals are printed as read.
            STR_RJZ = Format(TD_A * TD_B, "###0.00")
            Call WriteZW("土钉抗倾覆力矩为Mt=" & STR_HC & "(kN.m)", False)
            Call WriteZWL("", True)
            Call WriteZW("    地基承载力抵抗力矩为Mf=" & STR_LCHH & "(kN.m)", False)
            Call WriteZWL("", True)

            Call WriteZW("    基坑侧壁竖向增强体力矩为Q.l=" & STR_FUKUAN & "×" & STR_JFCD & "=" & STR_RJZ & "(kN.m)", False)
            Call WriteZWL("", True)
            Call WriteZW("    总的抗倾覆力矩Mrc=" & STR_FDZH & "(kN.m)", False)
            Call WriteZWL("", True)

            Call Input(nFileNum, TD_ZJJ)
            Call Input(nFileNum, TD_SPJJ)
            Call Input(nFileNum, TD_A)
            Call Input(nFileNum, TD_B)
            Call Input(nFileNum, TD_JDLD)
            Call Input(nFileNum, TD_RSJ)

            STR_HC = Format(TD_ZJJ, "###0.00")
            STR_LCHH = Format(TD_SPJJ, "###0.00")
            STR_FUKUAN = Format(TD_A, "###0.00")
            STR_JFCD = Format(TD_B, "###0.00")
            STR_FDZH = Format(TD_JDLD, "###0.00")
            STR_RJZ = Format(TD_RSJ, "###0.00")
            Call WriteZW("    主动土压力合力Ea=" & STR_HC & "(kN)", False)
            Call WriteZWL("", True)
            Call WriteZW("    主动土压力合力距坑底距离ha=" & STR_LCHH & "(m)", False)
            Call WriteZWL("", True)
            Call WriteZW("    重力倾覆力矩Mp=" & STR_FUKUAN & "(m)", False)
            Call WriteZWL("", True)
            Call WriteZW("    总的倾覆力矩Moc=(" & STR_HC & "×" & STR_LCHH & ")+" & STR_FUKUAN & "=" & STR_JFCD & "(kN.m)", False)
            Call WriteZWL("", True)

            Call WriteZW("    基坑侧壁重要性系数γ", False)
            Call WriteDownNote("o")
            Call WriteZW("= " & STR_FDZH, False)
            Call WriteZWL("", True)  '基坑侧壁重要性系数

            Call WriteZW("    基坑倾覆验算安全系数Ks=" & STR_RJZ, False)
            Call WriteZWL("", True)

            ' The verdict compares the read safety factor Ks with 1.2 × γ0. With γ0 = 1.0, Ks =
            ' 1.25 passes and 1.15 fails.
            If TD_RSJ >= 1.2 * TD_JDLD Then
                Call WriteZW("    Mt+Mf+Q.l≥1.2γ", False)
                Call WriteDownNote("o")
                Call WriteZW("(Ea.ha+Mp)，基坑倾覆验算合格!", False)
            Else
                Call WriteZW("    Mt+Mf+Q.l<1.2γ", False)
                Call WriteDownNote("o")
                Call WriteZW("(Ea.ha+Mp)，基坑倾覆验算不合格!!", False)
            End If

            Call WriteZWL("", True)
        End If

        ' This part runs for every standard code, regardless of the Fujian block above.
        Call WriteZW("    土钉墙局部稳定验算:", False)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        ' The picture is loaded from the BMP folder under strPath, so that folder must sit beside
        ' the path given to WriteJiSuanShu.
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SOILNA6.BMP", 100, 100, True, False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call SetDefault()

        Call WriteZW("—————————————————————————————————————", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        ' The header widths differ from the data row widths (12 against 10 for the fifth column),
        ' so the header and the rows do not line up exactly.
        For Pi = 0 To 5
            If Pi = 0 Then
                STR_JDTY = "层号"
                strPos = 6
            ElseIf Pi = 1 Then
                STR_JDTY = "有效长度(m)"
                strPos = 16
            ElseIf Pi = 2 Then
                STR_JDTY = "抗拉承载力(kN)"
                strPos = 16
            ElseIf Pi = 3 Then
                STR_JDTY = "受拉荷载标准值(kN)"
                strPos = 17
            ElseIf Pi = 4 Then
                STR_JDTY = " 初算总长度(m)"
                strPos = 12
            Else
                STR_JDTY = " 安全系数"
                strPos = 25
            End If
            NN = Len(STR_JDTY)
            Call WriteZW(STR_JDTY, False)
            If strPos - NN > 0 Then
                Call WriteSpace(strPos - NN)
            End If
        Next

        Call WriteZWL("", True)
        ' A label string, then the number of rows. The count is saved because TD_nMax must drive
        ' the strength loop below.
        Call Input(nFileNum, STR_JDTY)
        Call Input(nFileNum, TD_nMax)
        TD_MAX_SAVE = TD_nMax
        For Pi = 1 To TD_nMax
            Call WriteSpace(4)
            Call Input(nFileNum, TD_N1)
            Call Input(nFileNum, TD_YXCD)
            Call Input(nFileNum, TD_KLCZL)
            Call Input(nFileNum, TD_BZZ)
            Call Input(nFileNum, TD_GAMA0)
            Call Input(nFileNum, TD_XISHU)
            Call Input(nFileNum, TD_MAXZL)
            Call Input(nFileNum, TD_ZCD)
            ' Design tension in kN, as 1.25 × γ0 × the standard tension. For example, 20 kN with
            ' γ0 = 1.0 gives 25 kN. It is stored per row for the strength checks below.
            TD_NailNum(Pi) = TD_BZZ * 1.25 * TD_GAMA0

            For Pj = 0 To 5
                If Pj = 0 Then
                    STR_JDTY = Format(TD_N1, "###0")
                    strPos = 6
                ElseIf Pj = 1 Then
                    STR_JDTY = Format(TD_YXCD, "###0.00")
                    strPos = 16
                ElseIf Pj = 2 Then
                    STR_JDTY = Format(TD_KLCZL, "###0.00")
                    strPos = 16
                ElseIf Pj = 3 Then
                    STR_JDTY = Format(TD_BZZ, "###0.00")
                    strPos = 17
                ElseIf Pj = 4 Then
                    STR_JDTY = Format(TD_ZCD, "###0.00")
                    strPos = 10
                Else
                    STR_JDTY = Format(TD_KLCZL, "###0.00") & "/("
                    STR_JDTY = STR_JDTY & Format(TD_XISHU, "###0.00") & "×"
                    STR_JDTY = STR_JDTY & Format(TD_GAMA0, "###0.00") & "×"
                    STR_JDTY = STR_JDTY & Format(TD_BZZ, "###0.00") & ")=" & Format(TD_MAXZL, "###0.00")
                    ' The 0.999 threshold counts a factor that rounds to 1.00 as satisfied, for
                    ' example 0.9995.
                    If TD_MAXZL >= 0.999 Then
                        STR_JDTY = STR_JDTY & ">=1.0满足!"
                    Else
                        STR_JDTY = STR_JDTY & "<1.0不满足!"
                    End If
                    strPos = 25
                End If
                NN = Len(STR_JDTY)
                Call WriteZW(STR_JDTY, False)
                If strPos - NN > 0 Then
                    Call WriteSpace(strPos - NN)
                End If
            Next
            Call WriteZWL("", True)
        Next

        Call WriteSpace(4)
        Call WriteZW("—————————————————————————————————————", False)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        Call WriteZW("根据每根土钉受拉荷载设计值(=1.25×", False)
        Call PowerBmp.InsertLaDing(strPath, 3, False)
        Call WriteDownNote("0")
        Call WriteZW("×标准值),按照土钉材料，计算土钉或锚杆的强度(土钉或锚杆的层号按标高排序)：", False)

        ' Loops over the same rows as the table and reads the material from NailKind(Pi). Row
        ' order in the file must therefore match the order in which Write_TD_Data stored nails and
        ' anchors.
        For Pi = 1 To TD_MAX_SAVE
            Call WriteZWL("", True)

            Call WriteSpace(4)
            '如果为钢管
            If NailKind(Pi) >= 0 And NailKind(Pi) <= 7 Then
                ' Codes 0 to 7 are nail materials. The area and design strength come from the nail
                ' tables, and TD_FY from here is reused in the check below.
                Call GetNailMaterialName(NailKind(Pi), STR_CL)
                Call GetNailMaterialArea(NailKind(Pi), TD_AREA, TD_FY)
                STR_ZDML = Format(TD_FY, "###0.00")
                STR_JDTY = "第" & Format(Pi, "###0") & "层土钉的材料为:"
                Call WriteZW(STR_JDTY, False)
                If NailKind(Pi) >= 0 And NailKind(Pi) <= 4 Then
                    Call PowerBmp.InsertLaDing(strPath, 5, False) '加入大φ符号
                End If
                STR_JDTY = STR_CL & " 设计强度为" & STR_ZDML & "N/mm"
                Call WriteZW(STR_JDTY, False)
            Else
                '如果为锚杆
                Call GetAnchorMaterialName(NailKind(Pi) - 100, STR_CL)
                ' The anchor code is recovered by subtracting the 100 offset added in
                ' Write_TD_Data.
                Call GetAnchorMaterialFy(NailKind(Pi) - 100, TD_FY)
                STR_ZDML = Format(TD_FY, "###0.00")
                ' Anchor layers are renumbered from 1 by subtracting the nail count. With 5 nails,
                ' row 6 prints as anchor layer 1.
                STR_JDTY = "第" & Format(Pi - TotalNailNum, "###0") & "层锚杆的材料为:" & STR_CL & " 设计强度为" & STR_ZDML & "N/mm"
                Call WriteZW(STR_JDTY, False)
            End If
            Call WriteUpNote("2")
            Call SetDefault()
            Call WriteZWL("", True)

            Call WriteSpace(4)
            ' The design tension is converted from kN to N, to match strength in N/mm² times area
            ' in mm².
            STR_JDTY = Format(TD_NailNum(Pi) * 1000, "###0.00")
            ' Only codes 0 to 4 have a nonzero area, so only they get a direct capacity
            ' comparison. For example, 25000 N ≤ 489 × 205 = 100245 N is printed as feasible.
            If NailKind(Pi) <= 4 Then
                STR_ZDML = Format(TD_FY, "###0.00")
                STR_JFCD = Format(TD_AREA, "###0.00")
                STR_LCHH = Format(TD_FY * TD_AREA, "###0.00")

                If TD_NailNum(Pi) * 1000 <= TD_AREA * TD_FY Then
                    STR_JDTY = "土钉受拉荷载设计值=" & STR_JDTY & "(N)<=" & STR_ZDML & "×" & STR_JFCD & "=" & STR_LCHH & "(N)" & " 可行!"
                Else
                    STR_JDTY = "土钉受拉荷载设计值=" & STR_JDTY & "(N)>" & STR_ZDML & "×" & STR_JFCD & "=" & STR_LCHH & "(N)" & " 不可行!"
                End If
                Call WriteZW(STR_JDTY, False)
            ElseIf NailKind(Pi) >= 100 Then
                STR_JDTY = "锚杆受拉荷载设计值=" & STR_JDTY & "(N)"
                Call WriteZW(STR_JDTY, False)

                ' For anchor code 100 the required number of bars or strands is shown three ways.
                ' The load in N is divided by the design strength and then by each of three fixed
                ' divisors, and each count is followed by the φ symbol and its label. For example,
                ' 25000 / 1320 / 49.48 gives 0.38.
                If NailKind(Pi) = 100 Then
                    STR_JDTY = " 第" & Format(Pi - TotalNailNum, "###0") & "层锚杆的根数至少应取"
                    STR_JDTY = STR_JDTY & Format((TD_NailNum(Pi) * 1000) / TD_FY / 49.48, "###0.00") & "根"
                    Call WriteZW(STR_JDTY, False)
                    Call PowerBmp.InsertLaDing(strPath, 5, False) '加入大φ符号
                    STR_JDTY = "9或" & Format((TD_NailNum(Pi) * 1000) / TD_FY / 87.96, "###0.00") & "根"
                    Call WriteZW(STR_JDTY, False)
                    Call PowerBmp.InsertLaDing(strPath, 5, False) '加入大φ符号
                    STR_JDTY = "12或" & Format((TD_NailNum(Pi) * 1000) / TD_FY / 137.44, "###0.00") & "根"
                    Call WriteZW(STR_JDTY, False)
                    Call PowerBmp.InsertLaDing(strPath, 5, False) '加入大φ符号
                    Call WriteZW("15", False)
                Else
                    ' Minimum diameter from the area N / fy, as d = sqrt(4A/π). Adding 0.5 before
                    ' the "###0" rounding rounds it up in practice: 25000 N at 300 gives 10.30,
                    ' which becomes 10.80 and prints as 11.
                    pd(Pi) = Math.Sqrt(4 * TD_NailNum(Pi) * 1000 / TD_FY / Pi_3)
                    STR_JDTY = " 第" & Format(Pi - TotalNailNum, "###0") & "层锚杆的直径至少应取 "
                    STR_JDTY = STR_JDTY & Format(pd(Pi) + 0.5, "###0") & " mm"
                    Call WriteZW(STR_JDTY, False)
                End If
            Else
                ' This branch covers nail codes 5 to 7, the bars with zero area in the table, so a
                ' minimum diameter is printed instead of a capacity comparison.
                STR_JDTY = "土钉受拉荷载设计值=" & STR_JDTY & "(N)"
                Call WriteZW(STR_JDTY, False)

                pd(Pi) = Math.Sqrt(4 * TD_NailNum(Pi) * 1000 / TD_FY / Pi_3)
                STR_JDTY = " 第" & Format(Pi, "###0") & "层土钉的直径至少应取 "
                STR_JDTY = STR_JDTY & Format(pd(Pi) + 0.5, "###0") & " mm"
                Call WriteZW(STR_JDTY, False)
            End If
        Next

        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("局部稳定计算结果如下：", False)
        Call WriteZWL("", True)

        ' Five summary values: capacity, standard tension, γ0, the coefficient and the safety
        ' factor. The factor is printed as read, and only the pass text depends on it.
        Call Input(nFileNum, TD_A)
        Call Input(nFileNum, TD_B)
        Call Input(nFileNum, TD_D)
        Call Input(nFileNum, TD_C)
        Call Input(nFileNum, TD_E)
        Call WriteSpace(4)
        Call WriteZW("土钉的抗拉承载力为" & Format(TD_A, "###0.00") & "kN；", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("土钉的受拉荷载标准值为" & Format(TD_B, "###0.00") & "kN；", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("土钉的安全系数为K=" & Format(TD_A, "###0.00") & "/(", False)
        Call WriteZW(Format(TD_C, "###0.00") & "×", False)
        Call WriteZW(Format(TD_D, "###0.00") & "×", False)
        Call WriteZW(Format(TD_B, "###0.00") & ")=" & Format(TD_E, "###0.00"), False)
        ' The same 0.999 tolerance as in the table above, so a factor that rounds to 1.00 passes.
        If TD_E > 0.999 Then
            Call WriteZW(">=1.0满足要求!", False)
        Else
            Call WriteZW("<1.0不满足要求!", False)
        End If
        Call WriteZWL("", True)
        Call WriteZWL("", True)
    End Sub

    ''' <summary>
    ''' Prints the overall stability results: two images, a table of forces and moments per
    ''' excavation step, and a table of the critical slip circle per step. These are followed by the
    ''' text conclusion lines from the file. For codes 0, 1, 5, 6 and 8 it then checks each nail's
    ''' and anchor's maximum pull-out against the characteristic strength, reusing NailKind from
    ''' Write_TD_Data.
    ''' </summary>
    Private Sub Write_TD_Stablity(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim strPos As Short
        Dim Pi As Short
        Dim Pj As Short
        Dim NN As Short
        Dim AnchorNum As Short
        Dim TD_nMax As Short
        Dim TD_STEP As Short

        Dim TD_ZD As Single
        Dim TD_ZJJ As Single
        Dim TD_SPJJ As Single
        Dim TD_ZDML As Single
        Dim TD_SXJJ As Single
        Dim TD_PJZ As Single
        Dim TD_AREA As Single
        Dim TD_FYK As Single
        Dim pd2 As Single

        Dim STR_JDTY As String
        Dim STR_ZDML As String
        Dim STR_JFCD As String
        Dim STR_LCHH As String
        Dim STR_CL As String

        Dim Pi_3 As Single
        Dim STR_TAB1, STR_TAB2 As String
        Pi_3 = 3.1415927
        ' Code 8 uses the ".1" variants of both pictures, and every other code uses the base
        ' pictures.
        If GuiFanKind = 8 Then
            STR_TAB1 = "BMP\SOILNA7.1.BMP"
            STR_TAB2 = "BMP\SOILNA8.1.BMP"
        Else
            STR_TAB1 = "BMP\SOILNA7.BMP"
            STR_TAB2 = "BMP\SOILNA8.BMP"
        End If

        Call WriteSpace(4)
        Call PowerBmp.Pow_InsertBmpFile(strPath & STR_TAB1, 100, 100, True, False)
        Call WriteSpace(4)
        Call PowerBmp.Pow_InsertBmpFile(strPath & STR_TAB2, 100, 100, True, False)
        Call WriteZWL("", True)
        Call SetDefault()

        Call WriteSpace(4)
        Call WriteZW("—————————————————————————————————————————", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        For Pi = 0 To 4
            If Pi = 0 Then
                STR_JDTY = "计算步数"
                strPos = 12
            ElseIf Pi = 1 Then
                STR_JDTY = "滑动体土重(kN/m)"
                strPos = 18
            ElseIf Pi = 2 Then
                STR_JDTY = "土体抗滑力矩(kN.m/m)"
                strPos = 22
            ElseIf Pi = 3 Then
                STR_JDTY = "土钉抗滑力矩(kN.m/m)"
                strPos = 22
            Else
                STR_JDTY = "土体滑动力矩(kN.m/m)"
                strPos = 22
            End If


            NN = Len(STR_JDTY)
            Call WriteZW(STR_JDTY, False)
            If strPos - NN > 0 Then
                Call WriteSpace(strPos - NN)
            End If
        Next
        Call WriteZWL("", True)
        ' One step count drives both tables. The second table is read straight after the first,
        ' without a new count.
        Call Input(nFileNum, TD_nMax)
        For Pi = 1 To TD_nMax
            Call WriteSpace(4)
            Call Input(nFileNum, TD_STEP)
            Call Input(nFileNum, TD_ZD)

            Call Input(nFileNum, TD_ZJJ)
            Call Input(nFileNum, TD_SPJJ)
            Call Input(nFileNum, TD_ZDML)

            For Pj = 0 To 4
                If Pj = 0 Then
                    STR_JDTY = "第" & Format(TD_STEP, "###0") & "步"
                    strPos = 12
                ElseIf Pj = 1 Then
                    STR_JDTY = Format(TD_ZD, "###0.00")
                    strPos = 18
                ElseIf Pj = 2 Then
                    STR_JDTY = Format(TD_ZJJ, "###0.00")
                    strPos = 22
                ElseIf Pj = 3 Then
                    STR_JDTY = Format(TD_SPJJ, "###0.00")
                    strPos = 22
                Else
                    STR_JDTY = Format(TD_ZDML, "###0.00")
                    strPos = 22
                End If


                NN = Len(STR_JDTY)
                Call WriteZW(STR_JDTY, False)
                If strPos - NN > 0 Then
                    Call WriteSpace(strPos - NN)
                End If
            Next
            Call WriteZWL("", True)
        Next

        Call WriteSpace(4)
        Call WriteZW("—————————————————————————————————————————", False)
        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("滑弧坐标系：地面的Y坐标为0,向上为正；坑底的X坐标为0，向右为正。", False)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        Call WriteZW("—————————————————————————————————————", False)
        Call WriteZWL("", True)

        Call WriteSpace(4)
        For Pi = 0 To 5
            If Pi = 0 Then
                STR_JDTY = "计算步数"
                strPos = 12
            ElseIf Pi = 1 Then
                STR_JDTY = "安全系数"
                strPos = 12
            ElseIf Pi = 2 Then
                STR_JDTY = "滑裂角(度)"
                strPos = 12
            ElseIf Pi = 3 Then
                STR_JDTY = "圆心X(m)"
                strPos = 12
            ElseIf Pi = 4 Then
                STR_JDTY = "圆心Y(m)"
                strPos = 12
            Else
                STR_JDTY = "半径R(m)"
                strPos = 12
            End If


            NN = Len(STR_JDTY)
            Call WriteZW(STR_JDTY, False)
            If strPos - NN > 0 Then
                Call WriteSpace(strPos - NN)
            End If
        Next
        Call WriteZWL("", True)

        ' Six values per step: step number, safety factor, slip angle, circle centre X and Y, and
        ' radius.
        For Pi = 1 To TD_nMax
            Call WriteSpace(4)
            Call Input(nFileNum, TD_STEP)
            Call Input(nFileNum, TD_ZD)
            Call Input(nFileNum, TD_ZJJ)
            Call Input(nFileNum, TD_SPJJ)
            Call Input(nFileNum, TD_ZDML)
            Call Input(nFileNum, TD_SXJJ)

            For Pj = 0 To 5
                If Pj = 0 Then
                    STR_JDTY = "第" & Format(TD_STEP, "###0") & "步"
                    strPos = 12
                ElseIf Pj = 1 Then
                    STR_JDTY = Format(TD_ZD, "###0.00")
                    strPos = 12
                ElseIf Pj = 2 Then
                    STR_JDTY = Format(TD_ZJJ, "###0.00")
                    strPos = 12
                ElseIf Pj = 3 Then
                    STR_JDTY = Format(TD_SPJJ, "###0.00")
                    strPos = 12
                ElseIf Pj = 4 Then
                    STR_JDTY = Format(TD_ZDML, "###0.00")
                    strPos = 12
                Else
                    STR_JDTY = Format(TD_SXJJ, "###0.00")
                    strPos = 12
                End If
                NN = Len(STR_JDTY)
                Call WriteZW(STR_JDTY, False)
                If strPos - NN > 0 Then
                    Call WriteSpace(strPos - NN)
                End If
            Next
            Call WriteZWL("", True)
        Next

        Call WriteSpace(4)
        Call WriteZW("—————————————————————————————————————", False)
        Call WriteZWL("", True)

        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("计算结论如下：", False)
        Call WriteZWL("", True)

        ' A count of conclusion strings, each printed as its own indented line.
        Call Input(nFileNum, TD_nMax)
        For Pi = 1 To TD_nMax
            Call Input(nFileNum, STR_JDTY)
            Call WriteSpace(4)
            Call WriteZW(STR_JDTY, False)
            Call WriteZWL("", True)
        Next

        Call WriteZWL("", True)
        Call WriteSpace(4)
        '福建工况还需计算钉锚杆抗拔力: 土钉或锚杆
        If GuiFanKind = 0 Or GuiFanKind = 1 Or GuiFanKind = 5 Or GuiFanKind = 6 Or GuiFanKind = 8 Then
            ' The same code set as in Write_Book's first branch, so this block appears only in the
            ' three-section report. Its values are present in the file only for those codes.
            Call WriteZW("整体稳定计算中全部工况下土钉和锚杆所提供的最大抗拔力标准值如下：", False)
            Call WriteZWL("", True)
            Call WriteSpace(4)

            '土钉部分
            Call Input(nFileNum, NN)
            ' Nail count for this block. It must equal the count stored by Write_TD_Data, because
            ' anchors are then found at NailKind(Pi + NN).
            For Pi = 1 To NN
                Call Input(nFileNum, TD_nMax)
                Call Input(nFileNum, TD_PJZ)

                Call GetNailMaterialName(NailKind(Pi), STR_CL)
                ' The characteristic strength table is used here, whereas Write_TD_Force used the
                ' design table. Areas are the same in both tables.
                Call GetNailMaterialFyk(NailKind(Pi), TD_AREA, TD_FYK)
                STR_ZDML = Format(TD_FYK, "###0.00")
                STR_JDTY = "第" & Format(Pi, "###0") & "层土钉的材料为:"
                Call WriteZW(STR_JDTY, False)
                If NailKind(Pi) >= 0 And NailKind(Pi) <= 4 Then
                    Call PowerBmp.InsertLaDing(strPath, 5, False) '加入大φ符号
                End If
                STR_JDTY = STR_CL & ",强度标准值为" & STR_ZDML & "N/mm"
                Call WriteZW(STR_JDTY, False)
                Call WriteUpNote("2")

                STR_JDTY = Format(TD_PJZ * 1000, "###0.00")
                If NailKind(Pi) <= 4 Then
                    STR_ZDML = Format(TD_FYK, "###0.00")
                    STR_JFCD = Format(TD_AREA, "###0.00")
                    STR_LCHH = Format(TD_FYK * TD_AREA, "###0.00")

                    ' For example, 30 kN becomes 30000 N, which is within 489 × 235 = 114915 N and
                    ' is printed as feasible.
                    If TD_PJZ * 1000 <= TD_AREA * TD_FYK Then
                        STR_JDTY = ",土钉最大抗拔力=" & STR_JDTY & "(N)<=" & STR_ZDML & "×" & STR_JFCD & "=" & STR_LCHH & "(N)" & " 可行!"
                    Else
                        STR_JDTY = ",土钉最大抗拔力=" & STR_JDTY & "(N)>" & STR_ZDML & "×" & STR_JFCD & "=" & STR_LCHH & "(N)" & " 不可行!"
                    End If
                    Call WriteZW(STR_JDTY, False)
                Else
                    STR_JDTY = ",土钉最大抗拔力=" & STR_JDTY & "(N)"
                    Call WriteZW(STR_JDTY, False)
                    ' Minimum bar diameter with the characteristic strength. For example, 30000 N
                    ' at 400 gives sqrt(95.5) = 9.77, which becomes 10.27 and prints as 10.
                    pd2 = Math.Sqrt(4 * TD_PJZ * 1000 / TD_FYK / Pi_3)
                    STR_JDTY = ",第" & Format(Pi, "###0") & "层土钉的直径至少应取 "
                    STR_JDTY = STR_JDTY & Format(pd2 + 0.5, "###0") & " mm"
                    Call WriteZW(STR_JDTY, False)
                End If
                Call WriteZWL("", True)
                Call WriteSpace(4)
            Next

            '锚杆部分
            Call Input(nFileNum, AnchorNum)
            ' Anchors sit right after the nails in NailKind, hence the Pi + NN index and the
            ' removal of the 100 offset.
            For Pi = 1 To AnchorNum
                Call Input(nFileNum, TD_nMax)
                Call Input(nFileNum, TD_PJZ)

                Call GetAnchorMaterialName(NailKind(Pi + NN) - 100, STR_CL)
                Call GetAnchorMaterialFyk(NailKind(Pi + NN) - 100, TD_FYK)
                STR_ZDML = Format(TD_FYK, "###0.00")
                STR_JDTY = "第" & Format(Pi, "###0") & "层锚杆的材料为:" & STR_CL & ",强度标准值为" & STR_ZDML & "N/mm"
                Call WriteZW(STR_JDTY, False)
                Call WriteUpNote("2")
                Call SetDefault()
                STR_JDTY = Format(TD_PJZ * 1000, "###0.00")
                STR_JDTY = ",锚杆最大抗拉力=" & STR_JDTY & "(N)"
                Call WriteZW(STR_JDTY, False)

                ' Code 100 prints three alternative counts as in Write_TD_Force, here divided by
                ' the characteristic strength.
                If NailKind(Pi + NN) = 100 Then
                    STR_JDTY = " 第" & Format(Pi, "###0") & "层锚杆的根数至少应取"
                    STR_JDTY = STR_JDTY & Format((TD_PJZ * 1000) / TD_FYK / 49.48, "###0.00") & "根"
                    Call WriteZW(STR_JDTY, False)
                    Call PowerBmp.InsertLaDing(strPath, 5, False) '加入大φ符号
                    STR_JDTY = "9或" & Format((TD_PJZ * 1000) / TD_FYK / 87.96, "###0.00") & "根"
                    Call WriteZW(STR_JDTY, False)
                    Call PowerBmp.InsertLaDing(strPath, 5, False) '加入大φ符号
                    STR_JDTY = "12或" & Format((TD_PJZ * 1000) / TD_FYK / 137.44, "###0.00") & "根"
                    Call WriteZW(STR_JDTY, False)
                    Call PowerBmp.InsertLaDing(strPath, 5, False) '加入大φ符号
                    Call WriteZW("15", False)
                Else
                    pd2 = Math.Sqrt(4 * TD_PJZ * 1000 / TD_FYK / Pi_3)
                    STR_JDTY = ",第" & Format(Pi, "###0") & "层锚杆的直径至少应取 "
                    STR_JDTY = STR_JDTY & Format(pd2 + 0.5, "###0") & " mm"
                    Call WriteZW(STR_JDTY, False)
                End If
                Call WriteZWL("", True)
                Call WriteSpace(4)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Maps a nail material code to its display name. Codes 0 to 4 are pipe sizes, 5 to 7 bars, and
    ''' 8 to 10 piles. Any other code leaves MatName unchanged, so the caller keeps whatever text it
    ''' passed in.
    ''' </summary>
    Private Sub GetNailMaterialName(ByRef MatKind As Integer, ByRef MatName As String)
        If MatKind = 0 Then
            MatName = "48X3.5钢管"
        ElseIf MatKind = 1 Then
            MatName = "48X3.25钢管"
        ElseIf MatKind = 2 Then
            MatName = "48X3.2钢管"
        ElseIf MatKind = 3 Then
            MatName = "48X3.0钢管"
        ElseIf MatKind = 4 Then
            MatName = "51X3.0钢管"
        ElseIf MatKind = 5 Then
            MatName = "HRB335钢筋"
        ElseIf MatKind = 6 Then
            MatName = "HRB400钢筋"
        ElseIf MatKind = 7 Then
            MatName = "RRB400钢筋"
        ElseIf MatKind = 8 Then
            MatName = "钢筋砼桩"
        ElseIf MatKind = 9 Then
            MatName = "搅拌桩"
        ElseIf MatKind = 10 Then
            MatName = "微型桩"
        End If

    End Sub

    ''' <summary>
    ''' Design strength and area per nail code. Pipe codes 0 to 4 have a real area. Bar codes 5 to 7
    ''' set area 0, which is why callers print a minimum diameter for them. Codes outside 0 to 7
    ''' leave both outputs unchanged.
    ''' </summary>
    Private Sub GetNailMaterialArea(ByRef MatKind As Integer, ByRef Area As Single, ByRef fy As Single)
        If MatKind = 0 Then
            Area = 489
            fy = 205
        ElseIf MatKind = 1 Then
            Area = 457
            fy = 205
        ElseIf MatKind = 2 Then
            Area = 450
            fy = 205
        ElseIf MatKind = 3 Then
            Area = 424
            fy = 205
        ElseIf MatKind = 4 Then
            Area = 452
            fy = 205
        ElseIf MatKind = 5 Then
            Area = 0
            fy = 300
        ElseIf MatKind = 6 Then
            Area = 0
            fy = 360
        ElseIf MatKind = 7 Then
            Area = 0
            fy = 360
        End If

    End Sub
    ''' <summary>
    ''' Same shape as GetNailMaterialArea, with the same areas but characteristic strength instead
    ''' of design strength. Unmatched codes leave both outputs untouched.
    ''' </summary>
    Private Sub GetNailMaterialFyk(ByRef MatKind As Integer, ByRef Area As Single, ByRef fyk As Single)
        If MatKind = 0 Then
            Area = 489
            fyk = 235
        ElseIf MatKind = 1 Then
            Area = 457
            fyk = 235
        ElseIf MatKind = 2 Then
            Area = 450
            fyk = 235
        ElseIf MatKind = 3 Then
            Area = 424
            fyk = 235
        ElseIf MatKind = 4 Then
            Area = 452
            fyk = 235
        ElseIf MatKind = 5 Then
            Area = 0
            fyk = 335
        ElseIf MatKind = 6 Then
            Area = 0
            fyk = 400
        ElseIf MatKind = 7 Then
            Area = 0
            fyk = 400
        End If

    End Sub
    ''' <summary>
    ''' Anchor names for codes 0 to 3, the code stored in NailKind minus 100. Other codes leave
    ''' MatName unchanged.
    ''' </summary>
    Private Sub GetAnchorMaterialName(ByRef MatKind As Integer, ByRef MatName As String)
        If MatKind = 0 Then
            MatName = "钢绞线1860"
        ElseIf MatKind = 1 Then
            MatName = "HRB335钢筋"
        ElseIf MatKind = 2 Then
            MatName = "HRB400钢筋"
        ElseIf MatKind = 3 Then
            MatName = "RRB400钢筋"
        End If
    End Sub
    ''' <summary>
    ''' Design strength per anchor code. Unmatched codes leave fy at the caller's previous value.
    ''' </summary>
    Private Sub GetAnchorMaterialFy(ByRef MatKind As Integer, ByRef fy As Single)
        If MatKind = 0 Then
            fy = 1320
        ElseIf MatKind = 1 Then
            fy = 300
        ElseIf MatKind = 2 Then
            fy = 360
        ElseIf MatKind = 3 Then
            fy = 360
        End If

    End Sub
    ''' <summary>
    ''' Characteristic strength per anchor code, used by Write_TD_Stablity. Unmatched codes leave
    ''' fyk unchanged.
    ''' </summary>
    Private Sub GetAnchorMaterialFyk(ByRef MatKind As Integer, ByRef fyk As Single)
        If MatKind = 0 Then
            fyk = 1860
        ElseIf MatKind = 1 Then
            fyk = 335
        ElseIf MatKind = 2 Then
            fyk = 400
        ElseIf MatKind = 3 Then
            fyk = 400
        End If

    End Sub
End Class
