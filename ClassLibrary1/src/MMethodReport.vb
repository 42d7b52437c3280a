''' <summary>
''' Builds the M-method calculation report by reading the intermediate file DangXXXX.TXT from the
''' working folder. The report text, tables, formula bitmaps and check verdicts are written through
''' the writer methods inherited from ReportWriterBase. WriteJiSuanShu writes the title, then
''' Write_Book opens the file, fills VeriResult and the structure fields, and passes the same open
''' file number first to Write_All_Data and then to Write_M_CalResult; each keeps reading where the
''' previous one stopped. Write_All_Data prints soil layers, elevations, loads, the structure
''' description and the heave, overturning, seepage and confined-water checks, mixing file values
''' with fixed VeriResult slots. Write_M_CalResult prints support data, support forces per load case
''' and the internal-force and displacement maxima. Class fields carry the header values from
''' Write_Book into both later methods, and PowerBmp inserts symbols and BMP formula images
''' throughout.
''' </summary>
Public Class MMethodReport

    Inherits ReportWriterBase

    ''' <summary>
    ''' Shared by every section for InsertLaDing symbols and Pow_InsertBmpFile images. Image paths
    ''' are built as strPath &amp; "BMP\..." with no separator added, so strPath must already end
    ''' with one. WriteJiSuanShu sets this to Nothing once the body has been written.
    ''' </summary>
    Private PowerBmp As New InsertBmp 'X,Y,M法计算用全局变量
    ''' <summary>
    ''' Slots 1 to 100 are filled from the first 100 numbers in the file; slot 0 is never written.
    ''' Write_All_Data reads fixed groups: 1-7 overturning, 21-28 seepage, 41-45 confined water,
    ''' 51-60 heave amount, 61-80 and 97 heave, 81-96 arc-slip heave.
    ''' </summary>
    Private VeriResult(100) As Single
    ''' <summary>
    ''' Code number read right after VeriResult. Write_Book prints a different basis sentence for
    ''' each value 0 to 8. Write_All_Data switches formulas and pass rules on the values 2, 4 and 7;
    ''' every other value takes the general branches.
    ''' </summary>
    Private CurCodeNum As Short
    '===========================以下为专用于M法的全局变量===============
    Private nCom_SelectPoleStyle As Short

    ''' <summary>
    ''' A value of 1 selects the pile descriptions keyed by nCom_SelectPoleStyle and 2 selects the
    ''' wall description; any other value prints neither. Together with nCom_SelectPoleStyle = 5, it
    ''' also switches on the double-row headings and extra reads in Write_M_CalResult.
    ''' </summary>
    Private IsPileOrWall As Short 'MainlyData.bas充分引用
    Private OutPileCon As Short 'Jk_MCal.bas充分引用
    ''' <summary>
    ''' PileDia with ConGrade describes the single-row or inner-row pile; WallThick with
    ''' WallConGrade describes the wall.
    ''' </summary>
    Private PileDia As Single, WallThick As Single
    Private ConGrade As Short, WallConGrade As Short
    ''' <summary>
    ''' CalcWidth is printed as the pile spacing. The Out* values describe the outer row and are
    ''' printed only for style 5.
    ''' </summary>
    Private CalcWidth As Single, OutPileDia As Single, OutPileDist As Single
    ''' <summary>
    ''' Tie-beam modulus, area and inertia, printed only for double-row piles. ConBeamI is given six
    ''' decimals so that small inertias in m⁴ do not print as zero.
    ''' </summary>
    Private ConBeamE As Single, ConBeamA As Single, ConBeamI As Single
    ''' <summary>
    ''' ForePRatioIn2D is the front-row share of load. The rear-row share is printed as 1 minus this
    ''' value, so 0.6 shows the rear share as 0.40.
    ''' </summary>
    Private InOutPileDist As Single, ForePRatioIn2D As Single
    Private PileMatName As String

    Private CurPileE As Single
    Private CurPileI As Single
    Private CurPileA As Single
    '============================以上为专用于M法的全局变量==================
    Private IsSteelPile As Short '0表示混泥土桩，1表示钢桩,2表示水泥土桩
    '它的含义不同于桩的形式.

    '下面的单位是m
    Private nComDlgSelectItem As Short
    '钢管桩的外径是SB，SH是内径
    Private SB As Single, SH As Single, SU As Single, ST As Single, SD As Single, SF As Single

    ''' <summary>
    ''' Cement-soil pile diameter, row count and overlap length. They are the last three header
    ''' reads and are printed only for style 3.
    ''' </summary>
    Private fComCementDia As Single
    Private nComCementRows As Short
    Private fComCementDJLen As Single

    ''' <summary>
    ''' Order: title, then the whole body, then PowerBmp is released. Every InsertLaDing and
    ''' Pow_InsertBmpFile call in the methods below runs inside Write_Book, before that release.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        JSS_Title()
        Write_Book(strPath, strWork)
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' Writes the heading with WriteT1 and calls SetDefault before Write_Book writes its first
    ''' paragraph.
    ''' </summary>
    Private Sub JSS_Title()
        Call WriteT1("M法计算书")
        SetDefault()

    End Sub

    'M法用
    '考虑到不是所有条款都用到，故各节分子函数依需要在DangXXXX.TXT文件中取数据
    Public Sub Write_Book(ByRef strPath As String, _
                            ByRef strWork As String)

        Dim sTxt As String
        Dim Ni As Short
        Dim iFileNum As Integer
        Dim f As Single
        Dim iSavePath As String
        ' strWork is joined directly to the file name, so it must already end with a directory
        ' separator. If the file is missing, FileOpen throws before the Try is entered, so there
        ' is nothing to close.
        iSavePath = strWork & "DangXXXX.TXT"

        ' Write_Book, Write_All_Data and Write_M_CalResult all read this one file with
        ' sequential Input calls. Each field is found only by how many reads came before it.
        ' Adding, removing or reordering any Input in these three methods shifts every later
        ' value, so the file must be written in exactly this order. If a read fails, the
        ' exception leaves this method after FileClose runs.
        iFileNum = FreeFile()
        FileOpen(iFileNum, iSavePath, OpenMode.Input)
        Try
        ' Reads the first 100 numbers into VeriResult(1) to VeriResult(100); index 0 is left at
        ' its default.
        For Ni = 1 To 100
            Input(iFileNum, f)
            VeriResult(Ni) = f
        Next Ni
        ' Ni is reused after the loop to hold the code number. The If chain below tests the value
        ' just read, and the same value is kept in CurCodeNum for Write_All_Data.
        Input(iFileNum, Ni) : CurCodeNum = Ni

        ' Opens the basis paragraph. A code number outside 0 to 8 matches no branch, leaving the
        ' paragraph empty before the line break.
        WriteZWL("", True) : WriteSpace(4)

        '针对 CurCodeNum
        If Ni = 0 Then
            WriteZW("土压力计算依据《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf Ni = 1 Then
            WriteZW("土压力计算依据《上海市标准" & " 基坑工程设计规程》(DBJ08-61-97)。", False)
        ElseIf Ni = 2 Then
            WriteZW("土压力计算依据《浙江省标准" & " 建筑基坑工程技术规程》(J10036-2000)。", False)
        ElseIf Ni = 3 Then
            WriteZW("土压力计算依据《深圳地区建筑基坑技术规程》(SJG05-96)。", False)
        ElseIf Ni = 4 Then
            WriteZW("土压力计算依据《广东省标准 建筑基坑支护工程技术规程》(DBJ/T15-20-97)。", False)
        ElseIf Ni = 5 Then
            WriteZW("土压力计算依据《福建省标准 建筑地基基础技术规范》(DBJ13-07-2006)", False)
        ElseIf Ni = 6 Then
            WriteZW("土压力计算依据《北京市标准 建筑基坑支护技术规程》(DB11/489-2007)。", False)
        ElseIf Ni = 7 Then
            WriteZW("土压力计算依据《天津市标准 岩土工程技术规范》(DB/29-20-2000)。", False)
        ElseIf Ni = 8 Then
            WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)
        End If
        WriteZWL("", True)

        Input(iFileNum, sTxt)
        ' From here the header fields are read in a fixed order into class fields. The two later
        ' methods use these fields but never read them from the file again.
        Input(iFileNum, IsPileOrWall)

        ' Pile style as printed in Write_All_Data: 0 single row, 1 closed steel, 2 steel sections
        ' chosen by nComDlgSelectItem, 3 cement-soil, 4 user-defined, 5 double row.
        Input(iFileNum, nCom_SelectPoleStyle)  '选择的桩类型

        Input(iFileNum, PileDia)
        Input(iFileNum, ConGrade)
        Input(iFileNum, CalcWidth)
        Input(iFileNum, WallConGrade)
        Input(iFileNum, WallThick)

        ' These reads are unconditional, so the outer-row, tie-beam and double-row values must be
        ' present in the file even when the style is not double row.
        Input(iFileNum, OutPileDia)  '还有是双排桩时外排桩的参数
        Input(iFileNum, OutPileCon)
        Input(iFileNum, OutPileDist)

        Input(iFileNum, ConBeamE)    '还有双排桩时，联系梁的E,A,I数据
        Input(iFileNum, ConBeamA)
        Input(iFileNum, ConBeamI)

        Input(iFileNum, InOutPileDist)
        Input(iFileNum, ForePRatioIn2D)

        ' Section name, printed for closed steel piles and for the rolled shapes chosen by
        ' nComDlgSelectItem 1 and 4.
        Input(iFileNum, PileMatName)
        Input(iFileNum, IsSteelPile)


        ' Values 0 to 7 choose the steel-section sentence in Write_All_Data. Value 3 also prints
        ' SB and SH as outer and inner diameter in mm.
        Input(iFileNum, nComDlgSelectItem)
        Input(iFileNum, SB)
        Input(iFileNum, SH)
        Input(iFileNum, SU)
        Input(iFileNum, ST)
        Input(iFileNum, SD)
        Input(iFileNum, SF)

        ' Read as E, I, A, which is the reverse of the printed order A, I, E. Swapping these reads
        ' would put the wrong value in each property.
        Input(iFileNum, CurPileE)
        Input(iFileNum, CurPileI)
        Input(iFileNum, CurPileA)

        Input(iFileNum, fComCementDia)
        Input(iFileNum, nComCementRows)
        Input(iFileNum, fComCementDJLen)


        ' Write_All_Data must consume all of its records before Write_M_CalResult runs, because
        ' both read onward from the current position of iFileNum.
        Call Write_All_Data(iFileNum, strPath)

        Call Write_M_CalResult(iFileNum, strPath)
        Finally
        FileClose(iFileNum)
        End Try
    End Sub

    '工况数及文件中数据顺序要与冲DangXXXX.TXT取时的顺序一致
    Private Sub Write_All_Data(ByRef nFileNum As Integer, _
                               ByRef strPath As String)
        ' Several locals are reused for unrelated values as the file is read. supCount holds the
        ' layer, support and load counts in turn. DaoRL holds the base elevation, support and
        ' calculation elevations, load values and finally the overturning factor. DaoWL holds a
        ' load distance, then the seepage factor. HouKai holds the method flag, then the load
        ' type. Only the latest value is meaningful at each use.
        Dim dTmp As Single, fLoadWidth As Single
        Dim strTmp As String, sTxt As String, WheelStandard As String
        Dim nTmp As Short
        Dim iWidth As Short, iXuHao As Short
        Dim WorkDotNum As Short
        Dim supCount As Short
        Dim HouKai As Short
        Dim Kws As Single
        Dim Ws As Single, WssSang As Single, Wmi As Single, WmSang As Single, Dotmi As Single
        Dim DaoQtoPileInterToDUp As Single, DaoWtoPileInterToDUp As Single, DaoRtoPileInterToDUp As Single
        Dim fSafe1_3 As Single, fSafe1_3_1 As Single, HTu As Single
        Dim DaoRL As Single, DaoWL As Single, DaoQL As Single, Daodt As Single, Daow As Single, Daoh As Single
        Dim fSafe1 As Single, fSafe2 As Single, fSafe1_1 As Single, fSafe2_1 As Single
        Dim DUp As Single, DUp1 As Single, DViewF1 As Single
        Dim Pctop As Single, Paninstop As Single, Panwntop As Single, Pawntop As Single
        Dim Pc As Single, Pdifaihuaiqian As Single, m As Single
        Dim fB0 As Single, fPileE As Single, fPileI As Single, PileMp As Single
        Dim AlfaM As Single, QianL As Single, am As Single
        Dim ShuiFuLing As Single, Pz As Single, fMomentDou As Single

        ' Number of soil layers; each layer below takes seven reads. A count that does not match
        ' the file shifts every later field. A count of zero prints only the header and rules.
        Input(nFileNum, supCount)

        WriteZWL("", True) : WriteSpace(4)
        WriteZW("1.地质勘探数据如下：", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        ' Header cells are padded to fixed character widths, with spaces equal to width minus text
        ' length. For example, "序号" has Length 2 in a 6-wide cell, so 4 spaces follow. Length
        ' counts characters, not display width.
        For iWidth = 0 To 6
            If iWidth = 0 Then
                strTmp = "序号" : WorkDotNum = 6
            ElseIf iWidth = 1 Then
                strTmp = "h(m)" : WorkDotNum = 10
            ElseIf iWidth = 2 Then
                ' Columns 2 and 4 insert a symbol with InsertLaDing before their unit text, so the
                ' header shows the symbol followed by the unit.
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                strTmp = "(kN/m3)" : WorkDotNum = 12
            ElseIf iWidth = 3 Then
                strTmp = "C(kPa)" : WorkDotNum = 12
            ElseIf iWidth = 4 Then
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                strTmp = "(°)" : WorkDotNum = 12
            ElseIf iWidth = 5 Then
                strTmp = "M值" : WorkDotNum = 11
            ElseIf iWidth = 6 Then
                strTmp = "计算方法" : WorkDotNum = 12
            Else
                strTmp = "土类型" : WorkDotNum = 16
            End If
            nTmp = strTmp.Length
            ' Adds 2 to the counted length of columns 2 and 4 to make room for the inserted
            ' symbol. For example, "(kN/m3)" has Length 7, so it gets 12 − 9 = 3 spaces instead of
            ' 5.
            If iWidth = 2 Or iWidth = 4 Then
                nTmp = nTmp + 2
            End If
            Call WriteZW(strTmp, False)
            If WorkDotNum - nTmp > 0 Then WriteSpace(WorkDotNum - nTmp)
        Next iWidth
        WriteZWL("", True)
        SetDefault()
        Dim sTk As String
        For iWidth = 1 To supCount
            ' Each layer is read as name, thickness, unit weight, cohesion, friction angle, M
            ' value and method flag. All seven reads happen whatever is printed.
            Input(nFileNum, sTk)
            Input(nFileNum, Ws)
            Input(nFileNum, WssSang)
            Input(nFileNum, Wmi)
            Input(nFileNum, WmSang)

            Input(nFileNum, Dotmi)
            Input(nFileNum, HouKai)
            WriteSpace(4)
            ' Row cells use the same widths as the header so the columns line up. Thickness and
            ' strengths get two decimals and the M value one.
            For iXuHao = 0 To 6
                If iXuHao = 0 Then
                    strTmp = Format(iWidth, "###0") : WorkDotNum = 6
                ElseIf iXuHao = 1 Then
                    strTmp = Format(Ws, "###0.00") : WorkDotNum = 10
                ElseIf iXuHao = 2 Then
                    strTmp = Format(WssSang, "###0.00") : WorkDotNum = 12
                ElseIf iXuHao = 3 Then
                    strTmp = Format(Wmi, "###0.00") : WorkDotNum = 12
                ElseIf iXuHao = 4 Then
                    strTmp = Format(WmSang, "###0.00") : WorkDotNum = 12
                ElseIf iXuHao = 5 Then
                    strTmp = Format(Dotmi, "###0.0") : WorkDotNum = 11
                ElseIf iXuHao = 6 Then
                    ' A method flag of 0 prints separate water and soil calculation; any other
                    ' value prints combined calculation.
                    If HouKai = 0 Then
                        strTmp = "水土分算"
                    Else
                        strTmp = "水土合算"
                    End If
                    WorkDotNum = 12
                Else
                    strTmp = sTk : WorkDotNum = 16
                End If
                nTmp = strTmp.Length
                Call WriteZW(strTmp, False)
                If WorkDotNum - nTmp > 0 Then WriteSpace(WorkDotNum - nTmp)
            Next iXuHao
            WriteZWL("", True)
        Next iWidth

        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("表中：h为土层厚度(m),", False)
        Call PowerBmp.InsertLaDing(strPath, 3, False)
        WriteZW("为土重度(kN/m3),C为内聚力(kPa),", False)
        Call PowerBmp.InsertLaDing(strPath, 5, False)
        WriteZW("为内摩擦角(℃)", False)
        WriteZWL("", True)
        WriteZWL("", True)

        ' Base elevation, printed with two decimals before DaoRL is overwritten by the next reads.
        Input(nFileNum, DaoRL)
        WriteSpace(4)
        WriteZW("2.基底标高为" & Format(DaoRL, "###0.00") & "m，", False)
        WriteZWL("", True)


        ' Number of supports. Zero supports leave the support sentence with no elevations, while
        ' the next loop still reads one calculation elevation.
        Input(nFileNum, supCount)
        WriteSpace(4)
        WriteZW("支撑分别设置在标高", False)

        For iWidth = 1 To supCount
            Input(nFileNum, DaoRL)
            WriteZW(Format(DaoRL, "###0.00"), False)
            ' Every elevation except the last is followed by a list separator; the last one closes
            ' the clause instead.
            If iWidth <> supCount Then
                WriteZW("m、", False)
            Else
                WriteZW("m处，", False)
            End If
        Next iWidth
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("计算标高分别为", False)

        ' Reads one more calculation elevation than there are supports, so 2 supports give 3
        ' reads. The file must hold exactly supCount + 1 values here.
        For iWidth = 1 To supCount + 1
            Input(nFileNum, DaoRL)
            WriteZW(Format(DaoRL, "###0.00"), False)
            If iWidth <> supCount + 1 Then
                WriteZW("m、", False)
            Else
                WriteZW("m处，", False)
            End If
        Next iWidth
        WriteZWL("", True)
        WriteZWL("", True)

        WriteSpace(4)
        WriteZW("3.地面超载：", False)
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteSpace(4)
        ' Load table header, padded column by column the same way as the soil table.
        For iXuHao = 0 To 5
            If iXuHao = 0 Then
                strTmp = "序号" : WorkDotNum = 6
            ElseIf iXuHao = 1 Then
                strTmp = "布置方式" : WorkDotNum = 12
            ElseIf iXuHao = 2 Then
                strTmp = "作用标高m" : WorkDotNum = 12
            ElseIf iXuHao = 3 Then
                strTmp = "荷载值kPa" : WorkDotNum = 12
            ElseIf iXuHao = 4 Then
                strTmp = "距基坑边线m" : WorkDotNum = 16
            ElseIf iXuHao = 5 Then
                strTmp = "作用宽度m" : WorkDotNum = 14
            End If
            nTmp = strTmp.Length
            Call WriteZW(strTmp, False)
            If WorkDotNum - nTmp > 0 Then WriteSpace(WorkDotNum - nTmp)
        Next iXuHao
        WriteZWL("", True)

        ' Number of loads. Each load is read as type, elevation, value, distance and width, five
        ' reads per load whether or not a value is shown.
        Input(nFileNum, supCount)
        For iWidth = 1 To supCount
            Input(nFileNum, HouKai)
            ' The elevation goes into dTmp and the load value into DaoRL, which appear as columns
            ' 2 and 3.
            Input(nFileNum, dTmp) : Input(nFileNum, DaoRL)
            Input(nFileNum, DaoWL) : Input(nFileNum, fLoadWidth)
            WriteSpace(4)
            For iXuHao = 0 To 5
                If iXuHao = 0 Then
                    strTmp = Format(iWidth, "###0") : WorkDotNum = 6
                ElseIf iXuHao = 1 Then
                    ' Type 0 prints as a uniform load; any other type prints as a local load.
                    If HouKai = 0 Then
                        strTmp = "均布荷载"
                    Else
                        strTmp = "局部荷载"
                    End If
                    WorkDotNum = 12
                ElseIf iXuHao = 2 Then
                    strTmp = Format(dTmp, "###0.00") : WorkDotNum = 12
                ElseIf iXuHao = 3 Then
                    strTmp = Format(DaoRL, "###0.00") : WorkDotNum = 12
                ElseIf iXuHao = 4 Then
                    ' Distance and width are shown only when the type is 1; otherwise "--" is
                    ' printed, although both values were still read.
                    If HouKai = 1 Then
                        strTmp = Format(DaoWL, "###0.00")
                    Else
                        strTmp = "--"
                    End If
                    WorkDotNum = 16
                ElseIf iXuHao = 5 Then
                    If HouKai = 1 Then
                        strTmp = Format(fLoadWidth, "###0.00")
                    Else
                        strTmp = "--"
                    End If
                    WorkDotNum = 14
                End If
                nTmp = strTmp.Length
                Call WriteZW(strTmp, False)
                If WorkDotNum - nTmp > 0 Then WriteSpace(WorkDotNum - nTmp)
            Next iXuHao
            WriteZWL("", True)
        Next iWidth
        WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True)
        WriteZWL("", True)

        ' Importance factor. It is reused below as the multiplier of the heave thresholds and in
        ' the code-4 seepage and confined-water pressures.
        Input(nFileNum, Kws)
        WriteSpace(4)
        WriteZW("基坑侧壁重要性系数为", False)
        strTmp = Format(Kws, "###0.00")
        WriteZW(strTmp, False)
        ' The Single value is compared with a 0.001 tolerance: 1.1 gives grade one, 1.0 grade two,
        ' and any other value grade three.
        If Math.Abs(Kws - 1.1) < 0.001 Then
            strTmp = ",为一级基坑"
        ElseIf Math.Abs(Kws - 1.0) < 0.001 Then
            strTmp = ",为二级基坑"
        Else
            strTmp = ",为三级基坑"
        End If
        WriteZW(strTmp, False)
        WriteZWL("", True)

        WriteSpace(4)
        ' Structure paragraph built only from fields loaded by Write_Book. None of these branches
        ' reads the file, so the choice of branch cannot move the read position.
        If IsPileOrWall = 1 Then
            If nCom_SelectPoleStyle = 0 Then
                WriteZW("采用单排桩", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("排桩直径为" & Format(PileDia, "###0.0") & _
                        "m，砼标号为C" & Format(ConGrade, "###0") & _
                         "，桩间距为" & Format(CalcWidth, "###0.00") & "m.", False)

            ElseIf nCom_SelectPoleStyle = 1 Then        '"钢桩（闭合截面）"

                WriteZW("采用闭合钢桩，其型号是" & PileMatName, False)
                WriteZWL("", True) : WriteSpace(4)

                WriteZW("截面面积A=" & Format(CurPileA * 1000 * 1000, "###0.00") & "mm", False) : WriteUpNote("2")
                WriteZW("，截面惯性矩I=" & Format(CurPileI * 10000 * 10000, "###0.00") & "cm", False) : WriteUpNote("4")
                WriteZW("，截面弹性模量E=" & Format(CurPileE, "###0.00") & "N/mm", False) : WriteUpNote("2")
            ElseIf nCom_SelectPoleStyle = 2 Then

                If nComDlgSelectItem = 0 Then
                    WriteZW("采用箱形截面钢桩", False)
                ElseIf nComDlgSelectItem = 1 Then
                    WriteZW("采用工字钢，其型号是" & PileMatName, False)
                ElseIf nComDlgSelectItem = 2 Then
                    WriteZW("采用H形截面钢桩", False)
                ElseIf nComDlgSelectItem = 3 Then
                    WriteZW("采用钢管桩，其外径=" & _
                             Format(SB, "###0.00") & _
                             "mm，，内径=" & Format(SH, "###0.00") & "mm", _
                             False)
                ElseIf nComDlgSelectItem = 4 Then
                    WriteZW("采用槽钢，其型号是" & PileMatName, False)
                ElseIf nComDlgSelectItem = 5 Then
                    WriteZW("采用十字形截面钢桩", False)
                ElseIf nComDlgSelectItem = 6 Then
                    WriteZW("采用交叉形截面钢桩", False)
                ElseIf nComDlgSelectItem = 7 Then
                    WriteZW("采用双槽形截面钢桩", False)

                End If


                WriteZWL("", True) : WriteSpace(4)

                WriteZW("截面面积A=" & Format(CurPileA, "###0.0000") & "m", False) : WriteUpNote("2")
                WriteZW("，截面惯性矩I=" & Format(CurPileI, "###0.00000000") & "m", False) : WriteUpNote("4")
                WriteZW("，截面弹性模量E=" & Format(CurPileE, "###0.00") & "N/mm", False) : WriteUpNote("2")

            ElseIf nCom_SelectPoleStyle = 3 Then


                WriteZW("采用水泥土桩", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("水泥土桩直径=" & _
                         Format(fComCementDia, "###0.00") & "m，", False)
                WriteZW("排数为" & Format(nComCementRows, "###0") & "排，", False)
                WriteZW("搭接长度=" & Format(fComCementDJLen, "###0.00") & "m", False)
                WriteZWL("", True) : WriteSpace(4)

                ' Cement-soil piles print the same A, I, E line as the steel sections, in metre
                ' units.
                WriteZW("截面面积A=" & Format(CurPileA, "###0.0000") & "m", False) : WriteUpNote("2")
                WriteZW("，截面惯性矩I=" & Format(CurPileI, "###0.00000000") & "m", False) : WriteUpNote("4")
                WriteZW("，截面弹性模量E=" & Format(CurPileE, "###0.00") & "N/mm", False) : WriteUpNote("2")
            ElseIf nCom_SelectPoleStyle = 4 Then
                WriteZW("采用自定义桩", False)

                WriteZWL("", True) : WriteSpace(4)

                WriteZW("，截面惯性矩I=" & Format(CurPileI, "###0.00000000") & "m", False) : WriteUpNote("4")
                WriteZW("，截面弹性模量E=" & Format(CurPileE, "###0.00") & "N/mm", False) : WriteUpNote("2")
            ElseIf nCom_SelectPoleStyle = 5 Then

                WriteZWL("", True) : WriteSpace(4)
                WriteZW("采用双排桩", False)
                WriteZWL("", True) : WriteSpace(4)
                ' Inner-row values reuse the single-row fields PileDia, ConGrade and CalcWidth.
                WriteZW("内排桩直径为" & Format(PileDia, "###0.0") & "m，砼标号为C" & Format(ConGrade, "###0") & "，桩间距为" & Format(CalcWidth, "###0.00") & "m.", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("外排桩直径为" & Format(OutPileDia, "###0.0") & "m，砼标号为C" & Format(OutPileCon, "###0") & "，桩间距为" & Format(OutPileDist, "###0.00") & "m.", False)

                WriteZWL("", True) : WriteSpace(4)
                WriteZW("联梁弹模为" & Format(ConBeamE, "###0.00") & "MPa，联梁截面积为" & Format(ConBeamA, "###0.00") & "m", False) : WriteUpNote("2")
                WriteZW("，联梁惯性矩为" & Format(ConBeamI, "###0.000000") & "m", False) : WriteUpNote("4")

                WriteZWL("", True) : WriteSpace(4)
                WriteZW("内外排桩间距为" & Format(InOutPileDist, "###0.00") & "m.", False)
                ' The rear share is derived as 1 minus the front share rather than read, so the
                ' two printed shares always add up to 1.
                WriteZW("前排桩受力分配系数为" & Format(ForePRatioIn2D, "###0.00") & "，后排桩受力分配系数为" & Format(1 - ForePRatioIn2D, "###0.00"), False)

            End If
        ElseIf IsPileOrWall = 2 Then
            WriteZW("采用地下连续墙", False)
            WriteZWL("", True) : WriteSpace(4)
            ' The wall sentence states a fixed 1 m calculation width; CalcWidth is not used on
            ' this branch.
            WriteZW("连续墙厚度为" & Format(WallThick, "###0.00") & _
                    "m，砼标号为C" & Format(WallConGrade, "###0") & _
                     "，计算宽度始终为1m.", False)

        End If
        WriteZWL("", True) : WriteSpace(4)

        ' Eleven check values, in this order: heave factor and its required value, arc-slip heave
        ' factor and required value, heave amount, overturning factor and required value, seepage
        ' factor and required value, confined-water factor and required value. A factor of 0 or
        ' less switches its section off below.
        Input(nFileNum, DaoQtoPileInterToDUp)
        Input(nFileNum, DaoWtoPileInterToDUp)
        Input(nFileNum, fSafe1_3)
        Input(nFileNum, fSafe1_3_1)
        Input(nFileNum, HTu)
        Input(nFileNum, DaoRL)
        Input(nFileNum, fSafe2)
        Input(nFileNum, DaoWL)
        Input(nFileNum, DaoRtoPileInterToDUp)
        Input(nFileNum, Daodt)
        Input(nFileNum, Daoh)
        WriteZWL("", True)
        WriteZWL("", True)
        Call SetHead_2()
        ' Builds the heading from the enabled checks, adding a separator after each; Left then
        ' drops the last separator. For example, overturning plus seepage gives "抗倾覆、抗渗流". With no
        ' check enabled, no heading text is written.
        strTmp = ""
        If (DaoQtoPileInterToDUp > 0 Or fSafe1_3 > 0) Then strTmp = strTmp & "抗隆起、"
        If DaoRL > 0 Then strTmp = strTmp & "抗倾覆、"
        If DaoWL > 0 Then strTmp = strTmp & "抗渗流、"
        If Daodt > 0 Then strTmp = strTmp & "承压水底鼓、"
        If Not strTmp = "" Then
            strTmp = Left(strTmp, Len(strTmp) - 1)
            WriteZW(strTmp, False)
            WriteZW("验算结果", False)
        End If

        Call SetDefault()
        ' Heave check by the primary method. Its inputs come from VeriResult slots 61-80 and 97,
        ' not from the file.
        If DaoQtoPileInterToDUp > 0 Then  '验算抗隆起
            DUp = VeriResult(61)
            DUp1 = VeriResult(62)
            DaoQL = VeriResult(63)
            Pctop = VeriResult(64)
            Pawntop = VeriResult(65)
            Panwntop = VeriResult(66)
            Pc = VeriResult(67)
            Pdifaihuaiqian = VeriResult(68)
            DViewF1 = VeriResult(71)
            Paninstop = VeriResult(72)
            m = VeriResult(73)
            fB0 = VeriResult(74)
            fPileE = VeriResult(75)
            fPileI = VeriResult(76)
            AlfaM = VeriResult(77)
            fSafe1_1 = VeriResult(78)
            fSafe2_1 = VeriResult(79)
            Daow = VeriResult(80)
            PileMp = VeriResult(97)
            WriteZWL("", True) : WriteSpace(4)

            ' Code 4 uses slip-circle moment checks; every other code uses the bearing-capacity
            ' form in the Else branch.
            If CurCodeNum = 4 Then
                WriteZWL("", True) : WriteSpace(4)
                ' When Pctop equals Paninstop within 0.001, the lowest support depth equals the
                ' excavation depth, and the cantilever formula is used.
                If Math.Abs(Pctop - Paninstop) < 0.001 Then
                    WriteZW("为悬壁桩墙结构的抗隆起验算：", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("计算公式为：", False) : WriteZWL("", True) : WriteSpace(4)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify86.BMP", 100, 100, True, False)
                    Call SetDefault() : WriteZWL("", True) : WriteSpace(4)

                    WriteZW("基坑工程重要性系数为 ", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False)
                    WriteDownNote("0")
                    WriteZW("=" & Format(Kws, "###0.0"), False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("基坑深度 H=" & Format(Pctop, "###0.00") & "(m)", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("桩墙嵌固深度 D=" & Format(DaoQL, "###0.00") & "(m)", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("基坑地表附加荷载q=" & Format(Pawntop, "###0.00") & "(kPa)", False)
                    WriteZWL("", True) : WriteSpace(4)
                    ' Weighted unit weight above the pit bottom: the weight over the full wall
                    ' height minus that of the embedded part, divided by H. For example, DUp 19,
                    ' DUp1 20, D 5, H 10 give (19×15 − 20×5)/10 = 18.5. An H of 0 yields an
                    ' infinite or NaN Single, not an exception.
                    ShuiFuLing = (DUp * (DaoQL + Pctop) - DUp1 * DaoQL) / Pctop
                    WriteZW("地面至基坑底之间土层的加权重度为 ", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False)
                    WriteZW("=" & Format(ShuiFuLing, "###0.00") & "(kN/m", False)
                    WriteUpNote("3") : WriteZW(")", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("x为土体滑动半径,取桩墙的嵌固深度" & Format(DaoQL, "###0.00") & "(m)", False)
                    WriteZWL("", True) : WriteSpace(4)

                    WriteZW("滑动面上土的不排水抗剪强度为 ", False)
                    Call PowerBmp.InsertLaDing(strPath, 104, False)
                    WriteDownNote("f")
                    WriteZW("=", False)
                    Call PowerBmp.InsertLaDing(strPath, 6, False)
                    WriteZW("tg(", False)
                    Call PowerBmp.InsertLaDing(strPath, 5, False)
                    WriteZW(")+c", False)
                    WriteZWL("", True) : WriteSpace(4)
                    Call PowerBmp.InsertLaDing(strPath, 6, False)
                    WriteZW("为作用在土体滑动面上的法向土压力", False) : WriteZWL("", True) : WriteSpace(4)
                    Call PowerBmp.InsertLaDing(strPath, 5, False)
                    WriteZW("为滑动面上土体的内摩擦角", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("c为滑动面上土体的粘聚力", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("由", False)
                    Call PowerBmp.InsertLaDing(strPath, 104, False)
                    WriteDownNote("f")
                    WriteZW("提供的抗滑力即", False)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify89.BMP", 100, 100, True, False)
                    Call SetDefault()
                    WriteSpace(4)
                    WriteZW("需要由条分法计算，经计算得其值为：", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW(Format(Daow, "###0.00") & "(kN/m)", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("相应的抗滑力矩=", False)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify90.BMP", 100, 100, True, False)
                    Call SetDefault()
                    WriteSpace(17)
                    ' Resisting moment is the shear resistance Daow times the slip radius, which
                    ' on this path is the embedment D.
                    Pz = Daow * DaoQL
                    WriteZW("=" & Format(DaoQL, "###0.00") & "×" & Format(Daow, "###0.00") & "=" & Format(Daow * DaoQL, "###0.00") & "(kN.m/m)", False)
                    WriteZWL("", True) : WriteSpace(4)

                    ' Sliding moment is (q + γH)·D²/2. For example, q 20, γ 18.5, H 10, D 5 give
                    ' 205 × 25 / 2 = 2562.5.
                    fMomentDou = (Pawntop + ShuiFuLing * Pctop) * DaoQL * DaoQL / 2
                    WriteZW("滑动力矩值=", False)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify91.BMP", 100, 100, True, False)
                    Call SetDefault()
                    WriteSpace(13)
                    WriteZW("=(" & Format(Pawntop, "###0.0") & "+" & Format(ShuiFuLing, "###0.00") & "×" & Format(Pctop, "###0.00") & ")×" & Format(DaoQL, "###0.00") & "×" & Format(DaoQL, "###0.00") & "/2=" & Format(fMomentDou, "###0.00") & "(kN.m/m)", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("抗滑力矩/滑动力矩=" & Format(Pz / fMomentDou, "##0.00"), False)
                    ' Passes only when the ratio strictly exceeds 1.3 × Kws, so Kws 1.1 needs more
                    ' than 1.43. A zero sliding moment gives an infinite or NaN ratio.
                    If Pz / fMomentDou > 1.3 * Kws Then
                        WriteZW(">1.3", False)
                        Call PowerBmp.InsertLaDing(strPath, 3, False)
                        WriteDownNote("0")
                        WriteZW("=" & Format(1.3 * Kws, ""), False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("抗隆起验算合格!'", False)
                    Else
                        WriteZW("<1.3", False)
                        Call PowerBmp.InsertLaDing(strPath, 3, False)
                        WriteDownNote("0")
                        WriteZW("=" & Format(1.3 * Kws, ""), False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("抗隆起验算不合格!'", False)
                    End If
                Else
                    ' Supported wall. First prints the inputs of the characteristic value AlfaM,
                    ' then chooses the stiff or flexible formula by comparing D with 2.5/AlfaM.
                    WriteZW("为有支锚的桩墙结构抗隆起验算：", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("桩墙特征值计算公式为：", False) : WriteZWL("", True) : WriteSpace(4)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify85.BMP", 100, 100, True, False)
                    Call SetDefault() : WriteZWL("", True) : WriteSpace(4)

                    WriteZW("桩墙嵌固深度范围内地基土的m值为 m=" & Format(m, "###0.00") & "(kN/m", False)
                    WriteUpNote("4") : WriteZW(") ", False) : WriteZWL("", True) : WriteSpace(4)

                    WriteZW("桩墙的计算宽度为 b", False)
                    WriteDownNote("0") : WriteZW("=" & Format(fB0, "###0.00") & "(m)", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("桩墙的弹性模量为 E=" & Format(fPileE, "###0.00") & "(kPa)", False) : WriteZWL("", True) : WriteSpace(4)

                    WriteZW("桩墙横截面的惯性矩为 I=" & Format(fPileI, "###0.00000") & "(m", False) : WriteUpNote("4") : WriteZW(")", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("将上述值代入特征值公式，得：", False)
                    WriteZWL("", True) : WriteSpace(4)
                    Call PowerBmp.InsertLaDing(strPath, 1, False)
                    WriteZW("=" & Format(AlfaM, "###0.000"), False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("基坑工程重要性系数为 ", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False)
                    WriteDownNote("0")
                    WriteZW("=" & Format(Kws, "###0.0"), False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("基坑深度 H=" & Format(Pctop, "###0.00") & "(m)", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("桩墙嵌固深度 D=" & Format(DaoQL, "###0.00") & "(m)", False) : WriteZWL("", True) : WriteSpace(4)

                    ' D ≤ 2.5/AlfaM selects the stiff-wall formula. For example, AlfaM 0.4 gives a
                    ' limit of 6.25, so D = 5 is treated as stiff and D = 7 as flexible.
                    If DaoQL <= 2.5 / AlfaM Then
                        WriteZW("因为D<=2.5/Alfa，故按刚度较大桩墙公式验算，如下：", False) : WriteZWL("", True) : WriteSpace(4)
                        ' Each formula image is followed by SetDefault before more text is
                        ' written; the same pairing is kept throughout the file.
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify83.BMP", 100, 100, True, False)
                        Call SetDefault() : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("地面至桩墙底之间土层的加权重度为 ", False)
                        Call PowerBmp.InsertLaDing(strPath, 3, False)
                        WriteZW("=" & Format(DUp, "###0.00") & "(kN/m", False) : WriteUpNote("3") : WriteZW(")", False) : WriteZWL("", True) : WriteSpace(4)
                    Else
                        WriteZW("因为D>2.5/Alfa，故按刚度较小桩墙公式验算，如下：", False) : WriteZWL("", True) : WriteSpace(4)
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify84.BMP", 100, 100, True, False)
                        Call SetDefault() : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("地面至基坑最底层支撑之间土层的加权重度为 ", False)
                        Call PowerBmp.InsertLaDing(strPath, 3, False)
                        WriteZW("=" & Format(DViewF1, "###0.00") & "(kN/m", False) : WriteUpNote("3") : WriteZW(")", False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("地面至基坑最底层支撑的深度为 h1=" & Format(Paninstop, "###0.00") & "(m)", False) : WriteZWL("", True) : WriteSpace(4)
                    End If
                    WriteZW("支护结构底部滑裂面上地基土的粘聚力c=" & Format(Pc, "###0.00") & "(kPa)", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("支护结构底部滑裂面上地基土的内摩擦角", False)
                    Call PowerBmp.InsertLaDing(strPath, 5, False)
                    WriteZW("=" & Format(Pdifaihuaiqian, "###0.00") & "°", False) : WriteZWL("", True) : WriteSpace(4)
                    ' Active pressure coefficient tan²(45° − φ/2), worked in radians with
                    ' 0.785398165 as a quarter of pi. For example, φ = 30 gives tan²(30°) ≈ 0.333.
                    ' It is only printed; the safety factor below comes precomputed.
                    QianL = Math.Tan(0.785398165 - Pdifaihuaiqian / 180.0 * 3.14159266 / 2) * Math.Tan(0.785398165 - Pdifaihuaiqian / 180.0 * 3.14159266 / 2)
                    WriteZW("主动土压力系数 Ka=tg", False) : WriteUpNote("2") : WriteZW("(45", False)
                    WriteUpNote("o") : WriteZW("-" & Format(Pdifaihuaiqian, "###0.00"), False) : WriteUpNote("o") : WriteZW("/2)=" & Format(QianL, "###0.000"), False) : WriteZWL("", True) : WriteSpace(4)

                    WriteZW("基坑地表附加荷载q=" & Format(Pawntop, "###0.00") & "(kPa)", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("将上述数据代入公式，经计算得安全系数 K=", False) : WriteZWL("", True) : WriteSpace(4)
                    ' The factor is shown as the sum of slots 78 and 79 and passes only when the
                    ' sum strictly exceeds 1.2 × Kws.
                    WriteZW("     " & Format(fSafe1_1, "###0.00") & "+" & Format(fSafe2_1, "###0.00"), False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("    =" & Format(fSafe1_1 + fSafe2_1, "###0.00"), False)
                    If fSafe1_1 + fSafe2_1 > 1.2 * Kws Then
                        WriteZW(">1.2", False)
                        Call PowerBmp.InsertLaDing(strPath, 3, False)
                        WriteDownNote("0")
                        WriteZW("=" & Format(1.2 * Kws, ""), False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("抗隆起验算合格!'", False)
                    Else
                        WriteZW("<1.2", False)
                        Call PowerBmp.InsertLaDing(strPath, 3, False)
                        WriteDownNote("0")
                        WriteZW("=" & Format(1.2 * Kws, ""), False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("抗隆起验算不合格!'", False)
                    End If
                    ' Flexible walls get an extra slip-circle check about the lowest support. The
                    ' radius is D + H − h1, so 5 + 10 − 4 = 11.
                    If DaoQL > 2.5 / AlfaM Then
                        WriteZWL("", True) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("刚度较小桩墙还应下式复核：", False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("计算公式为：", False) : WriteZWL("", True) : WriteSpace(4)
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify87.BMP", 100, 100, True, False)
                        Call SetDefault()
                        WriteZWL("", True) : WriteSpace(4)
                        WriteZW("基坑工程重要性系数为 ", False)
                        Call PowerBmp.InsertLaDing(strPath, 3, False)
                        WriteDownNote("0")
                        WriteZW("=" & Format(Kws, "###0.0"), False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("基坑深度 H=" & Format(Pctop, "###0.00") & "(m)", False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("桩墙嵌固深度 D=" & Format(DaoQL, "###0.00") & "(m)", False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("基坑地表附加荷载q=" & Format(Pawntop, "###0.00") & "(kPa)", False) : WriteZWL("", True) : WriteSpace(4)
                        ' Recomputed with the same formula as the cantilever branch, because that
                        ' branch does not run on this path.
                        ShuiFuLing = (DUp * (DaoQL + Pctop) - DUp1 * DaoQL) / Pctop

                        WriteZW("地面至基坑底之间土层的加权重度为 ", False)
                        Call PowerBmp.InsertLaDing(strPath, 3, False)
                        WriteZW("=" & Format(ShuiFuLing, "###0.00") & "(kN/m", False)
                        WriteUpNote("3")
                        WriteZW(")", False) : WriteZWL("", True) : WriteSpace(4)
                        ' Mp comes from slot 97; it is printed for reference and does not enter
                        ' the ratio computed below.
                        WriteZW("最下一道支撑处桩墙横截面受弯承载力标准值Mp=" & Format(PileMp, "###0.00") & "(kN.m/m)", False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("x为土体滑动半径,取最下一道支点至桩墙底的距离" & Format(DaoQL + Pctop - Paninstop, "###0.00") & "(m)", False)
                        WriteZWL("", True) : WriteSpace(4)

                        WriteZW("滑动面上土的不排水抗剪强度为 ", False)
                        Call PowerBmp.InsertLaDing(strPath, 104, False) : WriteDownNote("f") : WriteZW("=", False)
                        Call PowerBmp.InsertLaDing(strPath, 6, False)
                        WriteZW("tg(", False)
                        Call PowerBmp.InsertLaDing(strPath, 5, False)
                        WriteZW(")+c", False)
                        WriteZWL("", True) : WriteSpace(4)

                        Call PowerBmp.InsertLaDing(strPath, 6, False)
                        WriteZW("为作用在土体滑动面上的法向土压力", False)
                        WriteZWL("", True) : WriteSpace(4)
                        Call PowerBmp.InsertLaDing(strPath, 5, False)
                        WriteZW("为滑动面上土体的内摩擦角", False)
                        WriteZWL("", True) : WriteSpace(4)
                        WriteZW("c为滑动面上土体的粘聚力", False)
                        WriteZWL("", True) : WriteSpace(4)
                        WriteZW("由", False)
                        Call PowerBmp.InsertLaDing(strPath, 104, False) : WriteDownNote("f")
                        WriteZW("提供的抗滑力即", False)
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify92.BMP", 100, 100, True, False)
                        Call SetDefault()
                        WriteSpace(4)
                        WriteZW("需要由条分法计算，经计算得其值为：", False)
                        WriteZWL("", True) : WriteSpace(4)
                        WriteZW(Format(Daow, "###0.00") & "(kN/m)", False)
                        WriteZWL("", True) : WriteSpace(4)
                        WriteZW("相应的抗滑力矩=", False)
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify93.BMP", 100, 100, True, False)
                        Call SetDefault() : WriteSpace(17)
                        ' Same moment pair as the cantilever check, but using the radius D + H −
                        ' h1 instead of D, and tested against 1.2 × Kws.
                        Pz = Daow * (DaoQL + Pctop - Paninstop)
                        WriteZW("=" & Format(DaoQL + Pctop - Paninstop, "###0.00") & "×" & Format(Daow, "###0.00") & "=" & Format(Daow * (DaoQL + Pctop - Paninstop), "###0.00") & "(kN.m/m)", False)
                        WriteZWL("", True) : WriteSpace(4)
                        fMomentDou = (Pawntop + ShuiFuLing * Pctop) * (DaoQL + Pctop - Paninstop) * (DaoQL + Pctop - Paninstop) / 2
                        WriteZW("滑动力矩值=", False)
                        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify91.BMP", 100, 100, True, False)
                        Call SetDefault()
                        WriteSpace(13)
                        WriteZW("=(" & Format(Pawntop, "###0.0") & "+" & Format(ShuiFuLing, "###0.00") & "×" & Format(Pctop, "###0.00") & ")×" & Format(DaoQL + Pctop - Paninstop, "###0.00") & "×" & Format(DaoQL + Pctop - Paninstop, "###0.00") & "/2=" & Format(fMomentDou, "###0.00") & "(kN.m/m)", False)
                        WriteZWL("", True) : WriteSpace(4)
                        WriteZW("抗滑力矩/滑动力矩=" & Format(Pz / fMomentDou, "##0.00"), False)
                        If Pz / fMomentDou > 1.2 * Kws Then
                            WriteZW(">1.2", False)
                            Call PowerBmp.InsertLaDing(strPath, 3, False)
                            WriteDownNote("0")
                            WriteZW("=" & Format(1.2 * Kws, ""), False) : WriteZWL("", True) : WriteSpace(4)
                            WriteZW("抗隆起验算合格!'", False)
                        Else
                            WriteZW("<1.2", False)
                            Call PowerBmp.InsertLaDing(strPath, 3, False)
                            WriteDownNote("0")
                            WriteZW("=" & Format(1.2 * Kws, ""), False) : WriteZWL("", True) : WriteSpace(4)
                            WriteZW("抗隆起验算不合格!'", False)
                        End If
                    End If
                End If
                WriteZWL("", True) : WriteSpace(4)
            Else
                ' Bearing-capacity heave for every code except 4. Code 2 uses its own two formula
                ' images and names the embedment t instead of D.
                WriteZW("按地基承载力验算抗隆起", False) : WriteZWL("", True) : WriteSpace(4)

                If CurCodeNum = 2 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify94.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify7.BMP", 100, 100, True, False)
                End If
                Call SetDefault()
                WriteZWL("", True) : WriteSpace(4)


                If CurCodeNum = 2 Then
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify95.BMP", 100, 100, True, False)
                Else
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify71.BMP", 100, 100, True, False)
                End If
                Call SetDefault() : WriteSpace(4)

                WriteZW("基坑外侧支护结构底部至地面之间土层的加权重度", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("1")
                ' The inputs below are printed straight from slots 61 to 70 rather than from the
                ' local copies made above.
                WriteZW("=" & Format(VeriResult(61), "###0.00") & "(kN/m", False) : WriteUpNote("3") : WriteZW(")", False)
                WriteZWL("", True) : WriteSpace(4)

                WriteZW("基坑内侧支护结构底部至坑底之间土体的加权重度", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("2")
                WriteZW("=" & Format(VeriResult(62), "###0.00") & "(kN/m", False) : WriteUpNote("3") : WriteZW(")", False)
                WriteZWL("", True) : WriteSpace(4)

                If CurCodeNum = 2 Then
                    WriteZW("支护结构嵌入深度t=" & Format(VeriResult(63), "###0.00") & "(m)", False)
                Else
                    WriteZW("支护结构嵌入深度D=" & Format(VeriResult(63), "###0.00") & "(m)", False)
                End If
                WriteZWL("", True) : WriteSpace(4)

                WriteZW("基坑开挖深度h=" & Format(VeriResult(64), "###0.00") & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)

                WriteZW("基坑地表附加荷载q=" & Format(VeriResult(65), "###0.00") & "(kPa)", False)
                WriteZWL("", True) : WriteSpace(4)

                WriteZW("坑底被动区附加荷载q", False) : WriteDownNote("pa") : WriteZW("=" & Format(VeriResult(66), "###0.00") & "(kPa)", False)
                WriteZWL("", True) : WriteSpace(4)

                WriteZW("支护结构底部滑裂面上地基土的粘聚力c=" & Format(VeriResult(67), "###0.00") & "(kPa)", False)
                WriteZWL("", True) : WriteSpace(4)

                WriteZW("支护结构底部滑裂面上地基土的内摩擦角", False)
                Call PowerBmp.InsertLaDing(strPath, 5, False)
                WriteZW("=" & Format(VeriResult(68), "###0.00") & "°", False)
                WriteZWL("", True) : WriteSpace(4)

                WriteZW("Nq=" & Format(VeriResult(69), "###0.00"), False)
                WriteZWL("", True) : WriteSpace(4)

                WriteZW("Nc=" & Format(VeriResult(70), "###0.00"), False)
                WriteZWL("", True) : WriteSpace(4)

                ' The formula line is assembled from slots 61-70 for display. The result after the
                ' equals sign is the factor read from the file, not recomputed here.
                strTmp = Format(DaoQtoPileInterToDUp, "###0.00")
                ' Prints Kwz = [c·Nc + (γ2·D + qpa)·Nq] / [γ1·(h + D) + q] with values from slots
                ' 67, 70, 62, 63, 66, 69, 61, 64 and 65.
                WriteZW("计算的抗隆起安全系数为Kwz=[" & Format(VeriResult(67), "###0.00") & "×" & Format(VeriResult(70), "###0.00") & "+(" & Format(VeriResult(62), "###0.00") & "×" & Format(VeriResult(63), "###0.00") & "+" & Format(VeriResult(66), "###0.00") & ")×" & Format(VeriResult(69), "###0.00") & "]/[" & Format(VeriResult(61), "###0.00") & "×(" & Format(VeriResult(64), "###0.00") & "+" & Format(VeriResult(63), "###0.00") & ")+" & Format(VeriResult(65), "###0.00") & "]=", False)

                WriteZW(strTmp, False)
                WriteZWL("", True) : WriteSpace(4)

                strTmp = Format(DaoWtoPileInterToDUp, "###0.00")
                ' Passes when the factor reaches the required value (≥), whereas the code-4 moment
                ' checks need a strict excess.
                If (DaoQtoPileInterToDUp >= DaoWtoPileInterToDUp) Then
                    WriteZW("达到规范规定安全系数", False) : WriteZW(strTmp & ",合格!", False)
                Else
                    WriteZW("没有达到规范规定安全系数", False) : WriteZW(strTmp & ",不合格!", False)
                End If

                ' Code 2 with a support above the excavation depth (Pctop and Paninstop differ by
                ' more than 0.001) adds a circular-slip check at the wall base, tested against 1.6
                ' × Kws.
                If CurCodeNum = 2 And Math.Abs(Pctop - Paninstop) > 0.001 Then
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("对于有支点桩墙，还应考虑桩墙底圆弧滑动进行抗隆起验算：", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("计算公式为：", False)

                    WriteZWL("", True) : WriteSpace(4)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify96.BMP", 100, 100, True, False)
                    Call SetDefault() : WriteZWL("", True) : WriteSpace(4)

                    WriteZW("基坑工程重要性系数为 ", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False)
                    WriteDownNote("0")
                    WriteZW("=" & Format(Kws, "###0.0"), False)
                    WriteZWL("", True) : WriteSpace(4)

                    WriteZW("基坑深度 h=" & Format(Pctop, "###0.00") & "(m)", False)
                    WriteZWL("", True) : WriteSpace(4)

                    WriteZW("桩墙嵌固深度 t=" & Format(DaoQL, "###0.00") & "(m)", False)
                    WriteZWL("", True) : WriteSpace(4)

                    WriteZW("基坑地表附加荷载q=" & Format(Pawntop, "###0.00") & "(kPa)", False)
                    WriteZWL("", True) : WriteSpace(4)

                    ' Same weighted unit weight as the code-4 paths, recomputed here because those
                    ' branches are exclusive with this one.
                    ShuiFuLing = (DUp * (DaoQL + Pctop) - DUp1 * DaoQL) / Pctop
                    WriteZW("地面至基坑底之间土层的加权重度为 ", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False)
                    WriteDownNote("1")
                    WriteZW("=" & Format(ShuiFuLing, "###0.00") & "(kN/m", False)
                    WriteUpNote("3")
                    WriteZW(")", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("最下一道支撑处桩墙横截面受弯承载力标准值Mw=" & _
                             Format(PileMp, "###0.00") & "(kN.m/m)", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("a为土体滑动半径,取最下一道支点至桩墙底的距离" & _
                             Format(DaoQL + Pctop - Paninstop, "###0.00") & "(m)", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("滑动面上土的不排水抗剪强度为 ", False)
                    Call PowerBmp.InsertLaDing(strPath, 104, False) : WriteDownNote("0")
                    WriteZW("=", False) : Call PowerBmp.InsertLaDing(strPath, 6, False)
                    WriteZW("tg(", False)
                    Call PowerBmp.InsertLaDing(strPath, 5, False)
                    WriteZW(")+c", False)
                    WriteZWL("", True) : WriteSpace(4)
                    Call PowerBmp.InsertLaDing(strPath, 6, False)
                    WriteZW("为作用在土体滑动面上的法向土压力", False) : WriteZWL("", True) : WriteSpace(4)
                    Call PowerBmp.InsertLaDing(strPath, 5, False)
                    WriteZW("为滑动面上土体的内摩擦角", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("c为滑动面上土体的粘聚力", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("由", False) : Call PowerBmp.InsertLaDing(strPath, 104, False) : WriteDownNote("0")
                    WriteZW("提供的抗滑力", False)
                    WriteZW("需要由条分法计算，经计算得其值为：", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW(Format(Daow, "###0.00") & "(kN/m)", False) : WriteZWL("", True) : WriteSpace(4)
                    WriteZW("相应的抗滑力矩=", False)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify97.BMP", 100, 100, True, False)
                    Call SetDefault() : WriteSpace(17)
                    ' The slip radius is again the distance from the lowest support to the wall
                    ' base, D + H − h1.
                    Pz = Daow * (DaoQL + Pctop - Paninstop)
                    WriteZW("=" & Format(DaoQL + Pctop - Paninstop, "###0.00") & "×" & Format(Daow, "###0.00") & "=" & Format(Daow * (DaoQL + Pctop - Paninstop), "###0.00") & "(kN.m/m)", False)
                    WriteZWL("", True) : WriteSpace(4)
                    fMomentDou = (Pawntop + ShuiFuLing * Pctop) * (DaoQL + Pctop - Paninstop) * (DaoQL + Pctop - Paninstop) / 2
                    WriteZW("滑动力矩值=", False)
                    Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify98.BMP", 100, 100, True, False)
                    Call SetDefault() : WriteSpace(13)
                    WriteZW("=(" & Format(Pawntop, "###0.0") & "+" & _
                             Format(ShuiFuLing, "###0.00") & "×" & _
                                Format(Pctop, "###0.00") & ")×" & _
                             Format(DaoQL + Pctop - Paninstop, "###0.00") & "×" & _
                             Format(DaoQL + Pctop - Paninstop, "###0.00") & "/2=" & _
                             Format(fMomentDou, "###0.00") & "(kN.m/m)", False)
                    WriteZWL("", True) : WriteSpace(4)

                    WriteZW("抗滑力矩/滑动力矩=" & Format(Pz / fMomentDou, "##0.00"), False)
                    ' A strict > test against 1.6 × Kws; for example, Kws 1.0 requires a ratio
                    ' above 1.6.
                    If Pz / fMomentDou > 1.6 * Kws Then
                        WriteZW(">1.6", False)
                        Call PowerBmp.InsertLaDing(strPath, 3, False)
                        WriteDownNote("0")
                        WriteZW("=" & Format(1.6 * Kws, ""), False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("抗隆起验算合格!'", False)
                    Else
                        WriteZW("<1.6", False)
                        Call PowerBmp.InsertLaDing(strPath, 3, False)
                        WriteDownNote("0")
                        WriteZW("=" & Format(1.6 * Kws, ""), False) : WriteZWL("", True) : WriteSpace(4)
                        WriteZW("抗隆起验算不合格!'", False)
                    End If
                End If
            End If
            WriteZWL("", True) : WriteSpace(4)
        End If


        ' Arc-slip heave is printed only when its factor is positive and the code is neither 4 nor
        ' 2; those two codes skip it even when fSafe1_3 is positive.
        If fSafe1_3 > 0 And Not CurCodeNum = 4 And Not CurCodeNum = 2 Then
            WriteZWL("", True) : WriteSpace(4)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("按滑弧稳定验算抗隆起", False)
            WriteZWL("", True) : WriteSpace(8)
            ' Nine formula images are inserted in a fixed sequence, each followed by SetDefault.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify72.BMP", 100, 100, True, False) : Call SetDefault()
            WriteZWL("", True) : WriteSpace(8)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify73.BMP", 100, 100, True, False) : Call SetDefault()
            WriteZWL("", True) : WriteSpace(8)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify74.BMP", 100, 100, True, False) : Call SetDefault()
            WriteZWL("", True) : WriteSpace(8)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify75.BMP", 100, 100, True, False) : Call SetDefault()
            WriteZWL("", True) : WriteSpace(8)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify76.BMP", 100, 100, True, False) : Call SetDefault()
            WriteZWL("", True) : WriteSpace(8)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify77.BMP", 100, 100, True, False) : Call SetDefault()
            WriteZWL("", True) : WriteSpace(8)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify78.BMP", 100, 100, True, False) : Call SetDefault()
            WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify79.BMP", 100, 100, True, False) : Call SetDefault() : WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify80.BMP", 100, 100, True, False) : Call SetDefault()

            WriteSpace(4)
            WriteZW("围护墙底以上地基土各土层天然重度的加权平均值", False) : Call PowerBmp.InsertLaDing(strPath, 3, False)
            WriteZW("=" & Format(VeriResult(81), "###0.00") & "(kN/m", False) : WriteUpNote("3") : WriteZW(")", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("围护墙在基坑开挖面以下的入土深度D=" & Format(VeriResult(82), "###0.00") & "(m)", False)
            WriteZWL("", True) : WriteSpace(4)

            WriteZW("主动土压力系数Ka=tg", False) : WriteUpNote("2") : WriteZW("(45", False) : WriteUpNote("o")
            ' Slot 85 holds the friction angle in radians; multiplying by 57.29578 prints it in
            ' degrees, so 0.5236 shows 30.00. Slot 85 itself is printed in radians further down.
            WriteZW("-" & Format(VeriResult(85) * 57.29578, "###0.00"), False) : WriteUpNote("o")
            WriteZW("/2)=" & Format(VeriResult(83), "###0.00"), False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("滑裂面上地基土的粘聚力加权平均值c=" & Format(VeriResult(84), "###0.00") & "(kPa)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("滑裂面上地基土的内摩擦角加权平均值", False)
            Call PowerBmp.InsertLaDing(strPath, 5, False)
            WriteZW("=" & Format(VeriResult(85), "###0.00") & "(弧度)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("基坑开挖深度h", False) : WriteDownNote("0")
            WriteZW("=" & Format(VeriResult(86), "###0.00") & "(m)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("最下一道支撑距地面的深度h", False) : WriteDownNote("0") : WriteUpNote("'")
            WriteZW("=" & Format(VeriResult(87), "###0.00") & "(m)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("最下一道支撑面与基坑开挖面间的水平夹角a", False) : WriteDownNote("1")
            WriteZW("=" & Format(VeriResult(88), "###0.00") & "(弧度)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("以最下一道支撑点为圆心的滑裂面圆心角a", False) : WriteDownNote("2")
            WriteZW("=" & Format(VeriResult(89), "###0.00") & "(弧度)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("坑外地面荷载q=" & Format(VeriResult(90), "###0.00") & "(kPa)", False)
            WriteZWL("", True) : WriteSpace(4)
            ' Every intermediate result shown (slots 91-96) comes from the file. The strings only
            ' restate the formulas with the inputs in slots 81-90.
            WriteZW("q", False) : WriteDownNote("f") : WriteZW("=" & Format(VeriResult(81), "###0.00") & _
                                    "×" & Format(VeriResult(87), "###0.00") & _
                                     "+" & Format(VeriResult(90), "###0.00") & _
                                      "=" & Format(VeriResult(91), "###0.00") & _
                                      "(kPa)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("M", False) : WriteDownNote("SL")
            WriteZW("=0.5×(" & Format(VeriResult(81), "###0.00") & "×" & _
                    Format(VeriResult(87), "###0.00") & "+" & _
                     Format(VeriResult(90), "###0.00") & ")×" & _
                      Format(VeriResult(82), "###0.00"), False)
            WriteUpNote("2")
            WriteZW("=" & Format(VeriResult(96), "###0.00") & "(kN.m/m)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("R", False) : WriteDownNote("3")
            WriteZW("=" & Format(VeriResult(86), "###0.00") & "×" & Format(VeriResult(82), "###0.00") & _
                     "+(" & Format(VeriResult(89), "###0.00") & _
                      "-" & Format(VeriResult(88), "###0.00") & _
                       ")×" & Format(VeriResult(82), "###0.00"), False)
            WriteUpNote("2") : WriteZW("=" & Format(VeriResult(92), "###0.00") & "(m", False)
            WriteUpNote("2") : WriteZW(")", False) : WriteZWL("", True) : WriteSpace(4)
            WriteZW("R", False) : WriteDownNote("2") : WriteZW("=0.5×" & Format(VeriResult(82), "###0.00"), False)
            WriteUpNote("2") : WriteZW("×" & Format(VeriResult(91), "###0.00") & _
                "+{" & Format(VeriResult(89), "###0.00") & _
                 "-" & Format(VeriResult(88), "###0.00") & "-0.5×[sin(2×" & Format(VeriResult(89), "###0.00") & ")-sin(2×" & Format(VeriResult(88), "###0.00") & ")]}", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("   -1/3×" & Format(VeriResult(81), "###0.00") & _
                "×" & Format(VeriResult(82), "###0.00"), False)
            WriteUpNote("3") : WriteZW("×", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("   {sin", False) : WriteUpNote("2") : WriteZW("(" & _
                                                                        Format(VeriResult(89), "###0.00") & _
                                ")×cos(" & Format(VeriResult(89), "###0.00") & _
                                   ")-sin", False)
            WriteUpNote("2") : WriteZW("(" & Format(VeriResult(88), "###0.00") & _
                     ")×cos(" & Format(VeriResult(88), "###0.00") & _
                         ")+2×[cos(" & Format(VeriResult(89), "###0.00") & _
                           ")-cos(" & Format(VeriResult(88), "###0.00") & ")]}", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("  =" & Format(VeriResult(93), "###0.00") & "(kN.m/m)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("R", False) : WriteDownNote("1")
            WriteZW("=" & Format(VeriResult(82), "###0.00") & _
                        "×(" & Format(VeriResult(81), "###0.00") & _
                        "×" & Format(VeriResult(86), "###0.00") & "", False)
            WriteUpNote("2") : WriteZW("/2+" & Format(VeriResult(90), "###0.00") & _
                        "×" & Format(VeriResult(86), "###0.00") & "" & _
                        ")+0.5×" & Format(VeriResult(82), "###0.00"), False)
            WriteUpNote("2") : WriteZW("×" & Format(VeriResult(91), "###0.00") & "×", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("   [" & Format(VeriResult(89), "###0.00") & _
                     "-" & Format(VeriResult(88), "###0.00") & _
                      "+sin(" & Format(VeriResult(89), "###0.00") & _
                       ")×cos(" & Format(VeriResult(89), "###0.00") & ")-", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("   sin(" & Format(VeriResult(88), "###0.00") & ")×cos(" & Format(VeriResult(88), "###0.00") & ")]-1/3×" & _
            Format(VeriResult(81), "###0.00") & "×" & Format(VeriResult(82), "###0.00"), False)
            WriteUpNote("3") : WriteZW("×[cos", False)
            WriteUpNote("3") : WriteZW("(" & Format(VeriResult(89), "###0.00") & ")-cos", False)
            WriteUpNote("3") : WriteZW("(" & Format(VeriResult(88), "###0.00") & ")]", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("  =" & Format(VeriResult(94), "###0.00") & "(kN.m/m)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("M", False) : WriteDownNote("RL")
            WriteZW("=" & Format(VeriResult(94), "###0.00") & _
                     "×" & Format(VeriResult(83), "###0.00") & _
                      "×tg(" & Format(VeriResult(85), "###0.00") & _
                        ")+" & Format(VeriResult(93), "###0.00") & _
                        "×tg(" & Format(VeriResult(85), "###0.00") & _
                         ")+" & Format(VeriResult(92), "###0.00") & _
                        "×" & Format(VeriResult(84), "###0.00"), False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("   =" & Format(VeriResult(95), "###0.00") & "(kN.m/m)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("计算的抗隆起安全系数为:", False)
            WriteZWL("", True) : WriteSpace(4)
            ' K_L is printed twice: once directly, and once as slot 95 over slot 96, ending with
            ' the same factor text.
            strTmp = Format(fSafe1_3, "###0.00")
            WriteZW("K", False) : WriteDownNote("L") : WriteZW("=" & strTmp, False)
            WriteZW("=" & Format(VeriResult(95), "###0.00") & _
            "/" & Format(VeriResult(96), "###0.00") & _
                    "=" & strTmp, False)
            WriteZWL("", True) : WriteSpace(4)
            strTmp = Format(fSafe1_3_1, "###0.00")
            ' Pass when the arc-slip factor reaches the required value, with ≥.
            If (fSafe1_3 >= fSafe1_3_1) Then
                WriteZW("达到规范规定安全系数", False) : WriteZW(strTmp & ",合格!", False)
            Else
                WriteZW("没有达到规范规定安全系数", False) : WriteZW(strTmp & ",不合格!", False)
            End If
            WriteZWL("", True) : WriteSpace(4)
        End If

        WriteZWL("", True) : WriteSpace(4)

        ' The heave amount is shown when either heave factor is positive, using slots 51-60 and
        ' HTu from the file.
        If ((DaoQtoPileInterToDUp > 0) Or (fSafe1_3 > 0)) Then
            WriteZW("按经验公式计算基坑隆起量：", False)
            WriteZWL("", True) : WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify6.BMP", 100, 100, True, False)
            Call SetDefault() : WriteSpace(4)

            WriteZW("基坑开挖深度H=" & Format(VeriResult(51), "###0.00") & "(m)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("地表超载q=" & Format(VeriResult(52), "###0.00") & "(kPa)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("支护结构底部处土的粘聚力c=" & Format(VeriResult(53), "###0.00") & "(kPa)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("支护结构底部处土的内摩擦角", False) : Call PowerBmp.InsertLaDing(strPath, 5, False)
            WriteZW("=" & Format(VeriResult(54), "###0.00") & "(°)", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("基坑外侧支护结构底部至地面之间土层的加权重度", False) : Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("1")
            WriteZW("=" & Format(VeriResult(55), "###0.00") & "(kN/m", False) : WriteUpNote("3") : WriteZW(")", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("基坑外侧坑底至地面之间土的加权重度", False) : Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("2")
            WriteZW("=" & Format(VeriResult(56), "###0.00") & "(kN/m", False) : WriteUpNote("3") : WriteZW(")", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("支护结构入土深度D=" & Format(VeriResult(57), "###0.00") & "(m)", False)
            WriteZWL("", True) : WriteSpace(4)
            strTmp = Format(HTu, "###0.00")
            WriteZW("基坑底最大隆起量", False)
            Call PowerBmp.InsertLaDing(strPath, 103, False)
            ' The sum is display text only. The value after the last equals sign is HTu as read,
            ' not a sum of the printed terms.
            WriteZW("=-291.67+" & Format(VeriResult(58), "###0.00") & "+" & Format(VeriResult(59), "###0.00") & "+" & Format(VeriResult(60), "###0.00") & "=" & strTmp & "(mm)", False)

        End If

        ' Overturning check about the lowest support, or the pile top when there are no supports;
        ' all values come from slots 1-7.
        If DaoRL > 0 Then '验算抗倾覆稳定
            WriteZWL("", True) : WriteZWL("", True) : WriteSpace(4)
            WriteZW("验算抗倾覆稳定", False) : WriteZWL("", True) : WriteSpace(4)
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify1.BMP", 100, 100, True, False)
            Call SetDefault() : WriteSpace(4)
            strTmp = Format(VeriResult(1), "###0.00")
            sTxt = Format(VeriResult(2), "###0.00")
            WriteZW("最下一道支撑(若无支撑,则为桩顶)以下的主动土压力合力为Ea=", False)
            WriteZW(strTmp & "(kN/m)", False)
            WriteZW("，合力标高为Elva=", False) : WriteZW(sTxt & "(m)", False)
            WriteZWL("", True) : WriteSpace(4)
            strTmp = Format(VeriResult(3), "###0.00")
            sTxt = Format(VeriResult(4), "###0.00")
            WriteZW("被动土压力合力为Ep=", False) : WriteZW(strTmp & "(kN/m)", False)
            WriteZW("，合力标高为Elvp=", False) : WriteZW(sTxt & "(m)", False)
            WriteZWL("", True) : WriteSpace(4)
            strTmp = Format(VeriResult(7), "###0.00")
            WriteZW("最下一道支撑(若无支撑,则为桩顶)的标高为Elvs=", False) : WriteZW(strTmp & "(m)", False)
            WriteZWL("", True) : WriteSpace(4)
            strTmp = Format(VeriResult(5), "###0.00") : sTxt = Format(VeriResult(6), "###0.00")
            WriteZW("主动土压力对最下一道支撑产生的力矩为Moc=Ea×(Elvs-Elva)=", False)
            ' Elevations are negated before printing so depths appear positive. For example, Elva
            ' −12 and Elvs −4 print as (12−4), the same 8 as Elvs − Elva. The moment itself is
            ' slot 5.
            WriteZW(Format(VeriResult(1), "###0.00") & "×(" & Format(-VeriResult(2), "###0.00") & "-" & Format(-VeriResult(7), _
                    "###0.00") & ")=" & strTmp & "(kN.m/m)", False) : WriteZWL("", True) : WriteSpace(4)
            WriteZW("被动土压力对最下一道支撑产生的力矩为Mrc=Ep×(Elvs-Elvp)=", False)
            WriteZW(Format(VeriResult(3), "###0.00") & "×(" & Format(-VeriResult(4), "###0.00") & "-" & Format(-VeriResult(7), _
                    "###0.00") & ")=" & sTxt & "(kN.m/m)", False) : WriteZWL("", True) : WriteSpace(4)
            strTmp = Format(DaoRL, "###0.00")
            WriteZW("计算的抗倾覆安全系数为:", False) : WriteZW(strTmp, False) : WriteZWL("", True) : WriteSpace(4)
            strTmp = Format(fSafe2, "###0.00")
            ' Pass when the overturning factor reaches fSafe2, the required value read with it.
            If (DaoRL >= fSafe2) Then
                WriteZW("达到规范规定安全系数", False) : WriteZW(strTmp & ",合格!", False)
            Else
                WriteZW("没有达到规范规定安全系数", False) : WriteZW(strTmp & ",不合格!", False)
            End If
        End If

        ' Seepage check with three variants: code 4 compares pressures, code 7 prints a factor
        ' from slots 21-28, and all other codes print a hydraulic-gradient ratio.
        If DaoWL > 0 Then
            '按渗流验算稳定,必须是单层支护结构,为减少一个数据的取数
            WriteZWL("", True) : WriteZWL("", True) : WriteSpace(4)

            WriteZW("验算抗渗流稳定的公式为：", False) : WriteZWL("", True) : WriteSpace(4)

            If CurCodeNum = 4 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify81.BMP", 100, 100, True, False)
                Call SetDefault() : WriteSpace(4)
                WriteZW("工程重要性系数 ", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("0")
                WriteZW("=" & Format(Kws, "###0.0"), False)
                WriteZWL("", True) : WriteSpace(4)
                ' ShuiFuLing, Paninstop, fSafe1 and fSafe2 are reused here. The sections that used
                ' their earlier values have already written their text.
                ShuiFuLing = VeriResult(26)
                WriteZW("坑底土的浮重度 ", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteZW("'=" & Format(VeriResult(26), "###0.00") & "(kN/m", False)
                WriteUpNote("3") : WriteZW(") （近似取坑底土的天然容重为其饱和容重）", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("地下水的重度 ", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("w")
                WriteZW("=10(kN/m", False)
                WriteUpNote("3")
                WriteZW(")", False)
                WriteZWL("", True) : WriteSpace(4)
                strTmp = Format(VeriResult(21), "###0.00")
                WriteZW("基坑外水位标高为Elvwout=" & strTmp & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                sTxt = Format(VeriResult(23), "###0.00")
                WriteZW("坑底标高为Elvebot=" & sTxt & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                ' h' is the outer water elevation minus the pit bottom elevation, so −1 and −4
                ' give 3.
                am = VeriResult(21) - VeriResult(23)
                WriteZW("地下水位至基坑底的距离 h", False)
                WriteZW("'=Elvwout-Elvebot=" & strTmp & "-(" & sTxt & ")=" & Format(am, "###0.00") & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                ' Embedment D is the pit bottom elevation minus the wall base elevation, so −4 and
                ' −10 give 6.
                Paninstop = VeriResult(23) - VeriResult(24)
                strTmp = Format(Paninstop, "###0.00")
                WriteZW("桩墙入土深度 D=" & strTmp & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                ' Water side is 1.5·Kws·h'·10, with water weight 10 kN/m³. For example, Kws 1.0
                ' and h' 3 give 45.
                fSafe1 = 1.5 * Kws * am * 10
                WriteZW("1.5", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("0")
                WriteZW("h'", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("w")
                WriteZW("=1.5×" & Format(Kws, "###0.0") & "×" & Format(am, "###0.00") & "×" & _
                   "10=" & Format(fSafe1, "###0.00") & "(kPa)", False) : WriteZWL("", True) : WriteSpace(4)
                ' Resisting side is (h' + 2D)·γ'. For example, h' 3, D 6, γ' 9 give 135, so 45 ≤
                ' 135 passes below.
                fSafe2 = (am + 2 * Paninstop) * ShuiFuLing
                WriteZW("(h'+2D)", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteZW("'=(" & Format(am, "###0.00") & "+2×" & Format(Paninstop, "###0.00") & ")" & _
                        "×" & Format(ShuiFuLing, "###0.00") & "=" & Format(fSafe2, "###0.00") & "(kPa)", False) : WriteZWL("", True) : WriteSpace(4)
            ElseIf CurCodeNum = 7 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify3.BMP", 100, 100, True, False)
                Call SetDefault() : WriteSpace(4)
                strTmp = Format(VeriResult(21), "###0.00")  '被验算坑的外部水位与内部水位值取出
                sTxt = Format(VeriResult(22), "###0.00")
                WheelStandard = Format(VeriResult(27), "###0.00")
                WriteZW("基坑外水位标高为Elvwout=" & strTmp & "(m)，基坑内水位标高为Elvwin=" & sTxt & _
                        "(m)", False) : WriteZWL("", True) : WriteSpace(4)
                WriteZW("基坑内外水头差Δh=Elvwout-Elvwin=" & strTmp & "-(" & sTxt & ")=" & WheelStandard & _
                        "(m)", False) : Call SetDefault() : WriteZWL("", True) : WriteSpace(4)
                strTmp = Format(VeriResult(24), "###0.00")
                WriteZW("桩墙底标高为Elvpbot=" & strTmp & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                ' t is computed from slots 22 and 24 for display only.
                WriteZW("从坑内水位顶面到桩墙底的距离t=Elvwin-Elvpbot=" & Format(VeriResult(22), "###0.00") & "-(" & Format(VeriResult(24), "###0.00") & ")=" & Format(VeriResult(22) - VeriResult(24), "###0.00") & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("t深度范围内土的饱和重度", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("m")
                WriteZW("=" & Format(VeriResult(25), "###0.00") & "(kN/m", False) : WriteUpNote("3")
                WriteZW(")", False) : WriteZWL("", True) : WriteSpace(4)
                WriteZW("计算的抗渗流安全系数", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("Rw")
                ' The printed fraction uses slots 25, 23 and 27; the result shown is slot 28.
                WriteZW("=(" & Format(VeriResult(25), "###0.00") & "×" & Format(VeriResult(23), "###0.00") & _
                          ")/[10×(0.5×" & Format(VeriResult(27), "###0.00") & "+" & Format(VeriResult(23), "###0.00") & _
                          ")]=" & Format(VeriResult(28), "###0.00"), False) : WriteZWL("", True) : WriteSpace(4)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify2.BMP", 100, 100, True, False)
                Call SetDefault() : WriteSpace(4)
                strTmp = Format(VeriResult(21), "###0.00") : sTxt = Format(VeriResult(22), "###0.00")
                WheelStandard = Format(VeriResult(27), "###0.00")
                WriteZW("基坑外水位标高为Elvwout=" & strTmp & "(m)，基坑内水位标高为Elvwin=" & sTxt & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("基坑内外水头差hw=Elvwout-Elvwin=" & strTmp & "-(" & sTxt & ")=" & WheelStandard & "(m)", False)
                WriteZWL("", True)
                WriteSpace(4) : strTmp = Format(VeriResult(23), "###0.00")
                sTxt = Format(VeriResult(24), "###0.00") : WheelStandard = Format(VeriResult(25), "###0.00")
                WriteZW("坑底标高为Elvebot=" & strTmp & "(m)，桩墙底标高为Elvpbot=" & sTxt & _
                        "(m)，桩墙宽度为Pw=" & WheelStandard & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                ' L is printed as (inner water − wall base) + wall width + (outer water − wall
                ' base). For example, 8 + 0.8 + 9 = 17.8. The total shown is slot 28.
                WriteZW("水的渗流路径长度L =(Elvwin-Elevpbot)+Pw+(Elvwout-Elevpbot )", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("                 =[" & Format(VeriResult(22), "###0.00") & _
                          "-(" & Format(VeriResult(24), "###0.00") & ")]+" & _
                           Format(VeriResult(25), "###0.00") & "+[" & _
                           Format(VeriResult(21), "###0.00") & "-(" & Format(VeriResult(24), "###0.00") & ")]", False)
                WriteZWL("", True) : WriteSpace(4) : strTmp = Format(VeriResult(28), "###0.00")
                WriteZW("                 =" & strTmp & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                ' Gradient i = hw/L is computed at print time, so 4/20 gives 0.20. A zero in slot
                ' 28 prints an infinite or NaN value.
                WriteZW("坑底土的渗流水力坡度i=hw/L=" & Format(VeriResult(27), "###0.00") & "/" & Format(VeriResult(28), "###0.00") & "=" & Format(VeriResult(27) / VeriResult(28), "###0.00"), False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("坑底土的浮重度", False) : Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteZW("'=" & Format(VeriResult(26), "###0.00") & "(kN/m", False)
                WriteUpNote("3") : WriteZW(") （近似取坑底土的天然容重为其饱和容重）", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("坑底土的临界水力坡度ic=", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteZW("'/", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("w")
                ' ic = γ'/10, so γ' 9 gives 0.90, and k = ic/i = 0.90/0.20 = 4.50. The factor
                ' printed after the equals sign is DaoWL from the file.
                WriteZW("=" & Format(VeriResult(26), "###0.00") & "/10.=" & Format(VeriResult(26) / 10.0, "###0.00"), False)
                WriteZWL("", True) : WriteSpace(4) : strTmp = Format(DaoWL, "###0.00")
                WriteZW("计算的抗渗流安全系数k=ic/i=" & Format(VeriResult(26) / 10.0, "###0.00") & _
                        "/" & Format(VeriResult(27) / VeriResult(28), "###0.00") & "=", False)

                WriteZW(strTmp, False)
                WriteZWL("", True) : WriteSpace(4)
            End If
            ' Code 4 passes when fSafe1 ≤ fSafe2, so equality passes. Every other code compares
            ' DaoWL with the required factor using ≥.
            If CurCodeNum = 4 Then
                If (fSafe1 <= fSafe2) Then
                    WriteZW("1.5", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("0")
                    WriteZW("h'", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("w")
                    WriteZW("≤(h'+2D)", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteZW("'", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("基坑抗管涌验算合格!", False)
                Else
                    WriteZW("1.5", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("0")
                    WriteZW("h'", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("w")
                    WriteZW(">(h'+2D)", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteZW("'", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("基坑抗管涌验算不合格!", False)
                End If
            Else
                strTmp = Format(DaoWL, "###0.00")
                WriteZW("计算的渗流稳定安全系数为：", False)
                WriteZW(strTmp, False)
                WriteZWL("", True) : WriteSpace(4)
                strTmp = Format(DaoRtoPileInterToDUp, "###0.00")
                If (DaoWL >= DaoRtoPileInterToDUp) Then
                    WriteZW("达到规范规定安全系数", False) : WriteZW(strTmp & ",合格!", False)
                Else
                    WriteZW("没有达到规范规定安全系数", False) : WriteZW(strTmp &
               ",不合格!", False)
                End If
            End If
        End If

        ' Confined-water uplift check, enabled when Daodt is positive. Code 4 compares pressures;
        ' code 7 and the rest print a ratio from slots 41-45.
        If Daodt > 0 Then
            '验算承压水底鼓稳定公式为：
            'A.0.1-7
            'A.0.1-6
            WriteZWL("", True) : WriteSpace(4)
            WriteZWL("", True) : WriteZW("验算承压水底鼓稳定公式为：", False)
            WriteZWL("", True) : WriteSpace(4)

            If CurCodeNum = 4 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify82.BMP", 100, 100, True, False)
                Call SetDefault() : WriteSpace(4)
                WriteZW("工程重要性系数 ", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("0") : WriteZW("=" & Format(Kws, "###0.0"), False)
                WriteZWL("", True) : WriteSpace(4)
                strTmp = Format(VeriResult(41), "###0.00")
                WheelStandard = Format(VeriResult(42), "###0.00")
                sTxt = Format(VeriResult(43), "###0.00")
                WriteZW("坑底标高为Elvebot=" & strTmp & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("承压水顶板标高为Elvwtop=" & WheelStandard & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("承压水顶板距基坑底部的深度为t=Elvebot-Elvwtop=" & strTmp & "-(" & WheelStandard & ")=" & Format(VeriResult(41) - VeriResult(42), "###0.00") & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                ' am now holds the head hw from slot 45.
                am = VeriResult(45)
                WriteZW("承压水水头高hw=(h+t)=" & Format(VeriResult(45), "###0.00") & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("坑底到承压水顶板间土的饱和容重为", False) : Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("") : WriteZW("=" & sTxt & "(kN/m", False) : WriteUpNote("3") : WriteZW(")", False)
                WriteZWL("", True) : WriteSpace(4)
                ' Uplift side is 1.2·Kws·10·hw. For example, Kws 1.0 and hw 10 give 120.
                fSafe1 = 1.2 * Kws * 10 * am
                WriteZW("承压水压力 Pw=1.2", False) : Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("0")
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("w")
                WriteZW("(h+t)=1.2×" & Format(Kws, "###0.0") & _
                         "×10×" & Format(VeriResult(45), "###0.00") & _
                           "=" & Format(1.2 * Kws * 10 * VeriResult(45), "###0.00") & "(kPa)", False)
                WriteZWL("", True) : WriteSpace(4)
                ' Resisting side is γ·t from slots 43, 41 and 42, so 20 × 7 = 140 kPa. The printed
                ' result is slot 44, while the pass test uses this recomputed value.
                fSafe2 = VeriResult(43) * (VeriResult(41) - VeriResult(42))
                WriteZW("坑底到承压水顶板间土的压力 ", False) : Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteZW("t", False)
                WriteZW("=" & sTxt & "×" & Format(VeriResult(41) - VeriResult(42), "###0.00") & "=" & Format(VeriResult(44), "###0.00") & "(kPa)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteSpace(4)
            ElseIf CurCodeNum = 7 Then
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify5.BMP", 100, 100, True, False)
                Call SetDefault() : WriteSpace(4)
                strTmp = Format(VeriResult(41), "###0.00") : WheelStandard = Format(VeriResult(42), "###0.00")
                sTxt = Format(VeriResult(43), "###0.00")
                WriteZW("坑底标高为Elvebot=" & strTmp & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("承压水顶板标高为Elvwtop=" & WheelStandard & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("承压水顶板距基坑底部的深度为(t+Δt)=Elvebot-Elvwtop=" & strTmp & "-(" & WheelStandard & ")=" & Format(VeriResult(41) - VeriResult(42), "###0.00") & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("坑底到承压水顶板间土的饱和容重为", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("m")
                WriteZW("=" & sTxt & "(kN/m", False)
                WriteUpNote("3")
                WriteZW(")", False) : WriteZWL("", True) : WriteSpace(4)
                WriteZW("承压水水头高hw=" & Format(VeriResult(45), "###0.00") & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("坑底到承压水顶板间土的压力", False)
                ' Code 7 shows the soil-pressure symbol as an image, so the values follow on the
                ' same line after SetDefault.
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify51.BMP", 100, 100, True, False)
                Call SetDefault()
                WriteZW("            =" & sTxt & "×" & Format(VeriResult(41) - VeriResult(42), "###0.00") & "=" & Format(VeriResult(44), "###0.00") & "(kPa)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("承压水压力Pw=", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("w")
                WriteZW("×hw=10×" & Format(VeriResult(45), "###0.00") & _
                            "=" & Format(10 * VeriResult(45), "###0.00") & "(kPa)", False)
                WriteZWL("", True)
                WriteSpace(4)
            Else
                Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\PileVerify4.BMP", 100, 100, True, False)
                Call SetDefault() : WriteSpace(4)
                strTmp = Format(VeriResult(41), "###0.00") : WheelStandard = Format(VeriResult(42), "###0.00")
                sTxt = Format(VeriResult(43), "###0.00")
                WriteZW("坑底标高为Elvebot=:" & strTmp & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("承压水顶板标高为Elvwtop=" & WheelStandard & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("承压水顶板距基坑底部的深度为h2=Elvebot-Elvwtop=" & strTmp & _
                         "-(" & WheelStandard & ")=" & Format(VeriResult(41) - VeriResult(42), "###0.00") & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("坑底到承压水顶板间土的加权容重", False) : Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("m") : WriteZW("=" & sTxt & "(kN/m", False)
                WriteUpNote("3") : WriteZW(")", False) : WriteZWL("", True) : WriteSpace(4)
                WriteZW("承压水水头高hw=" & Format(VeriResult(45), "###0.00") & "(m)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("坑底到承压水顶板间土的压力Pcz=", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("m") : WriteZW("×h2=" & sTxt & "×" &
                                      Format(VeriResult(41) - VeriResult(42), "###0.00") & _
                                        "=" & Format(VeriResult(44), "###0.00") & "(kPa)", False)
                WriteZWL("", True) : WriteSpace(4)
                WriteZW("承压水压力Pwy=", False)
                Call PowerBmp.InsertLaDing(strPath, 3, False)
                WriteDownNote("w")
                WriteZW("×hw=10×" & Format(VeriResult(45), "###0.00") & _
                        "=" & Format(10 * VeriResult(45), "###0.00") & "(kPa)", False)
                WriteZWL("", True)
                WriteSpace(4)
            End If
            ' Formatted before the branches so the non-code-4 path can print the factor after its
            ' ratio.
            strTmp = Format(Daodt, "###0.00")
            If CurCodeNum = 4 Then
                If fSafe1 <= fSafe2 Then
                    WriteZW("1.2", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("0")
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("w")
                    WriteZW("(h+t)≤", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteZW("t", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("承压水验算合格!", False)
                Else
                    WriteZW("1.2", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("0")
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteDownNote("w")
                    WriteZW("(h+t)>", False)
                    Call PowerBmp.InsertLaDing(strPath, 3, False) : WriteZW("t", False)
                    WriteZWL("", True) : WriteSpace(4)
                    WriteZW("承压水验算不合格!", False)
                End If
            ElseIf CurCodeNum = 7 Then
                WriteZW("计算的承压水底鼓安全系数k=Pcz/Pw=", False)
            Else
                WriteZW("计算的承压水底鼓安全系数k=Pcz/Pwy=", False)
            End If
            ' Codes other than 4 print Pcz/(10·hw) from slots 44 and 45, for example 120/100. They
            ' then print the file's factor and test it against Daoh with ≥.
            If Not CurCodeNum = 4 Then '理正软件不按公式计算
                WriteZW(Format(VeriResult(44), "###0.00") & "/" & Format(10 * VeriResult(45), "###0.00") & "=", False)
                WriteZW("计算的承压水底鼓安全系数为：", False)
                WriteZW(strTmp, False)
                WriteZWL("", True) : WriteSpace(4)
                strTmp = Format(Daoh, "###0.00")
                If (Daodt >= Daoh) Then
                    WriteZW("达到规范规定安全系数", False) : WriteZW(strTmp & ",合格!", False)
                Else
                    WriteZW("没有达到规范规定安全系数", False) : WriteZW(strTmp & ",不合格!", False)
                End If
            End If
        End If


    End Sub

    '以下是专用于M法的算书
    Private Sub Write_M_CalResult(ByRef nFileNum As Integer, _
                                  ByRef strPath As String)
        ' Reads the finite-element results that follow the records consumed by Write_All_Data.
        ' Every loop count comes from the file, so a wrong TiShu or nGongKuang shifts all later
        ' values. Several counters and holders are declared as Object.
        Dim sGScd As String
        Dim strTmp As Object
        Dim nTmp As Short, TiShu As Short
        Dim iWidth As Object, iXuHao As Object
        Dim nGongKuang As Object
        Dim fZhiDianLi As Single
        Dim fSafe2 As Object, fSafe1 As Object, fSafe1_3 As Object, fSafe2_1 As Object, fSafe1_3_1 As Object
        Dim fSafe3 As Single

        WriteZWL("", True) : WriteZWL("", True)
        Call SetHead_2()
        WriteZW("内力及位移计算", False)
        Call SetDefault()

        WriteZWL("", True) : WriteSpace(4)
        WriteZW("采用m法计算", False)

        WriteZWL("", True) : WriteSpace(4)
        ' The results are printed, not calculated here; only maxima and support forces from the
        ' file appear.
        WriteZW("计算采用位移法有限元，单元最大长度为0.1m。因为计算中有大量矩阵运算，故不提供计算过程。", False)
        WriteZWL("", True) : WriteSpace(4)

        ' Support count. Each support is read as four values and later contributes one row of case
        ' forces and one maximum axial force.
        Input(nFileNum, TiShu)
        sGScd = Format(TiShu, "###")
        WriteZW("共" & sGScd & "层支点，支点计算数据如下：", False)

        WriteZWL("", True) : WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)

        WriteZWL("", True) : WriteSpace(4)
        WriteZW(" 序号       水平间距(m)       倾角(度)       刚度(kN/m)       预加力(kN)", False)

        Dim iJ_i As Object
        Dim temp As Object
        Dim fStiffness As Object
        Dim fPreInner As Single = 0
        ' Each support row is read as spacing, angle, stiffness and preload, in that order,
        ' matching the header columns.
        For iWidth = 1 To TiShu
            WriteZWL("", True) : WriteSpace(6)
            Input(nFileNum, iJ_i) : Input(nFileNum, temp)
            Input(nFileNum, fStiffness) : Input(nFileNum, fPreInner)
            ' These cells are left-aligned: text first, then padding to widths 12, 16, 14, 18 and
            ' 16.
            For iXuHao = 0 To 4
                If iXuHao = 0 Then
                    sGScd = Format(iWidth, "###0") : nTmp = 12
                ElseIf iXuHao = 1 Then
                    sGScd = Format(iJ_i, "###0.00") : nTmp = 16
                ElseIf iXuHao = 2 Then
                    sGScd = Format(temp, "###0.00") : nTmp = 14
                ElseIf iXuHao = 3 Then
                    sGScd = Format(fStiffness, "###0.0") : nTmp = 18
                ElseIf iXuHao = 4 Then
                    sGScd = Format(fPreInner, "###0.0") : nTmp = 16
                End If
                strTmp = sGScd.Length
                Call WriteZW(sGScd, False)
                If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
            Next iXuHao
        Next iWidth
        WriteZWL("", True) : WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)

        ' Load-case count. It sizes the force matrix and both per-case result blocks.
        Input(nFileNum, nGongKuang)
        WriteZWL("", True) : WriteSpace(4)
        sGScd = Format(nGongKuang, "###0")
        WriteZW("共计算" & sGScd & "个工况,各支点在各个工况中的支点力如下(单位为kN)：", False)
        WriteZWL("", True) : WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)

        ' The force matrix is read support by support, one value per case, so 3 supports and 4
        ' cases take 12 reads. Values are right-aligned in 9-character cells, so "123.45" gets 3
        ' leading spaces.
        For iWidth = 1 To TiShu
            WriteZWL("", True) : WriteSpace(4)
            nTmp = 3 : sGScd = Format(iWidth, "###0")
            strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
            WriteZW(sGScd, False)
            For iXuHao = 1 To nGongKuang
                Input(nFileNum, fZhiDianLi)
                nTmp = 9 : sGScd = Format(fZhiDianLi, "###0.00")
                strTmp = sGScd.Length
                If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
                WriteZW(sGScd, False)
            Next iXuHao
        Next iWidth

        WriteZWL("", True) : WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True) : WriteSpace(4)
        WriteZW("全部工况下各支点的最大轴力如下(单位为kN)：", False)

        ' One maximum axial force per support, right-aligned in 15 characters.
        For iXuHao = 1 To TiShu
            WriteZWL("", True) : WriteSpace(4)
            nTmp = 3 : sGScd = Format(iXuHao, "###0")
            strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
            WriteZW(sGScd, False)

            Input(nFileNum, fZhiDianLi) : nTmp = 15
            sGScd = Format(fZhiDianLi, "###0.00") : strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
            WriteZW(sGScd, False)
        Next iXuHao

        WriteZWL("", True) : WriteZWL("", True) : WriteSpace(4)
        '在双排桩时，有些数据是前排桩的
        If (IsPileOrWall = 1 And nCom_SelectPoleStyle = 5) Then

            ' For double-row piles the first table is labelled as the front row; the values read
            ' are the same either way.
            WriteZW("双排桩的前(内)排桩各工况的最大内力位移如下：", False)
        Else
            WriteZW("各工况的最大内力位移如下：", False)
        End If

        WriteZWL("", True) : WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True) : WriteSpace(4)

        '桩顶位移 最大位移 最大正弯矩  最大负弯矩  最大正剪力  最大负剪力
        WriteZW(" 工况号 桩顶位移 最大位移 最大正弯矩  最大负弯矩  最大正剪力  最大负剪力", False)
        WriteZWL("", True) : WriteSpace(4)
        WriteZW("          (mm)    (mm)    (kN-m)     (kN-m)      (kN)       (kN)", False)
        ' Six values per case: pile top displacement, maximum displacement, maximum positive and
        ' negative moment, and maximum positive and negative shear, matching the header columns.
        ' The fSafe names serve only as holders.
        For iXuHao = 1 To nGongKuang
            WriteZWL("", True) : WriteSpace(4)
            nTmp = 4 : sGScd = Format(iXuHao, "###0")
            strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
            WriteZW(sGScd, False)

            Input(nFileNum, fSafe2) : Input(nFileNum, fSafe1)
            Input(nFileNum, fSafe1_3) : Input(nFileNum, fSafe2_1)
            Input(nFileNum, fSafe1_3_1) : Input(nFileNum, fSafe3)

            ' Widths 10, 8 and then 11 for the four force columns line each right-aligned value up
            ' under its header.
            nTmp = 10 : sGScd = Format(fSafe2, "###0.00")
            strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

            WriteZW(sGScd, False)
            nTmp = 8 : sGScd = Format(fSafe1, "###0.00")
            strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
            WriteZW(sGScd, False)

            nTmp = 11 : sGScd = Format(fSafe1_3, "###0.0")
            strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
            WriteZW(sGScd, False)

            nTmp = 11 : sGScd = Format(fSafe2_1, "###0.0")
            strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
            WriteZW(sGScd, False)

            nTmp = 11 : sGScd = Format(fSafe1_3_1, "###0.0")
            strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
            WriteZW(sGScd, False)

            nTmp = 11
            sGScd = Format(fSafe3, "###0.0")
            strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
            WriteZW(sGScd, False)
        Next iXuHao

        WriteZWL("", True) : WriteSpace(4)
        WriteZW("—————————————————————————————————————", False)
        WriteZWL("", True) : WriteSpace(4)
        WriteZWL("", True) : WriteSpace(4)
        ' Double-row piles print a second per-case table for the rear row, read in the same
        ' six-value layout.
        If (IsPileOrWall = 1 And nCom_SelectPoleStyle = 5) Then
            WriteZW("双排桩的后(外)排桩各工况的最大内力位移如下：", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("—————————————————————————————————————", False)
            WriteZWL("", True) : WriteSpace(4)

            '桩顶位移 最大位移 最大正弯矩  最大负弯矩  最大正剪力  最大负剪力
            WriteZW(" 工况号 桩顶位移 最大位移 最大正弯矩  最大负弯矩  最大正剪力  最大负剪力", False)
            WriteZWL("", True) : WriteSpace(4)
            WriteZW("          (mm)    (mm)    (kN-m)     (kN-m)      (kN)       (kN)", False)
            For iXuHao = 1 To nGongKuang
                WriteZWL("", True) : WriteSpace(4)
                nTmp = 4 : sGScd = Format(iXuHao, "###0")
                strTmp = sGScd.Length
                If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
                WriteZW(sGScd, False)

                Input(nFileNum, fSafe2) : Input(nFileNum, fSafe1)
                Input(nFileNum, fSafe1_3) : Input(nFileNum, fSafe2_1)
                Input(nFileNum, fSafe1_3_1) : Input(nFileNum, fSafe3)

                nTmp = 10 : sGScd = Format(fSafe2, "###0.00")
                strTmp = sGScd.Length
                If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

                WriteZW(sGScd, False)
                nTmp = 8 : sGScd = Format(fSafe1, "###0.00")
                strTmp = sGScd.Length
                If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
                WriteZW(sGScd, False)

                nTmp = 11 : sGScd = Format(fSafe1_3, "###0.0")
                strTmp = sGScd.Length
                If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
                WriteZW(sGScd, False)

                nTmp = 11 : sGScd = Format(fSafe2_1, "###0.0")
                strTmp = sGScd.Length
                If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
                WriteZW(sGScd, False)

                nTmp = 11 : sGScd = Format(fSafe1_3_1, "###0.0")
                strTmp = sGScd.Length
                If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
                WriteZW(sGScd, False)

                nTmp = 11 : sGScd = Format(fSafe3, "###0.0")
                strTmp = sGScd.Length
                If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)
                WriteZW(sGScd, False)

            Next iXuHao

            WriteZWL("", True) : WriteSpace(4)
            WriteZW("—————————————————————————————————————", False)
            WriteZWL("", True) : WriteSpace(4)

            WriteZWL("", True) : WriteSpace(4)
        Else
            ' Other structures read the same nGongKuang × 6 values without printing them. The file
            ' therefore holds this block in both cases, and the overall maxima below start at the
            ' same position.
            For iXuHao = 1 To nGongKuang
                Input(nFileNum, fSafe2) : Input(nFileNum, fSafe1)
                Input(nFileNum, fSafe1_3) : Input(nFileNum, fSafe2_1)
                Input(nFileNum, fSafe1_3_1) : Input(nFileNum, fSafe3)
            Next iXuHao
        End If

        '全部工况下的最大内力位移如下：
        If (IsPileOrWall = 1 And nCom_SelectPoleStyle = 5) Then
            WriteZW("全部工况下的前(内)排桩内力位移如下：", False)
        Else
            WriteZW("全部工况下的最大内力位移如下：", False)
        End If

        ' Six overall maxima in the per-case column order, each right-aligned in a 7-character
        ' field after its label.
        Input(nFileNum, fSafe2) : Input(nFileNum, fSafe1)
        Input(nFileNum, fSafe1_3) : Input(nFileNum, fSafe2_1)
        Input(nFileNum, fSafe1_3_1) : Input(nFileNum, fSafe3)

        WriteZWL("", True) : WriteSpace(4)
        sGScd = Format(fSafe2, "###0.00")
        WriteZW("最大桩(墙)顶部位移为：", False)
        ' For example, "12.34" has Length 5, so 2 spaces precede it; longer values get no padding.
        nTmp = 7 : strTmp = sGScd.Length
        If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

        WriteZW(sGScd & " mm", False)
        WriteZWL("", True) : WriteSpace(4)
        sGScd = Format(fSafe1, "###0.00")
        WriteZW("最大桩(墙)位移为：    ", False)
        nTmp = 7 : strTmp = sGScd.Length
        If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

        WriteZW(sGScd & " mm", False)
        WriteZWL("", True) : WriteSpace(4)
        sGScd = Format(fSafe1_3, "###0.00")
        WriteZW("最大正弯矩为：        ", False)
        nTmp = 7 : strTmp = sGScd.Length
        If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

        WriteZW(sGScd & " kN-m", False)
        WriteZWL("", True) : WriteSpace(4)
        sGScd = Format(fSafe2_1, "###0.00")
        WriteZW("最大负弯矩为：        ", False)

        nTmp = 7 : strTmp = sGScd.Length
        If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

        WriteZW(sGScd & " kN-m", False)
        WriteZWL("", True) : WriteSpace(4)
        sGScd = Format(fSafe1_3_1, "###0.00")
        WriteZW("最大正剪力为：        ", False)

        nTmp = 7 : strTmp = sGScd.Length
        If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

        WriteZW(sGScd & " kN", False)
        WriteZWL("", True) : WriteSpace(4)
        sGScd = Format(fSafe3, "###0.00")
        WriteZW("最大负剪力为：        ", False)

        nTmp = 7 : strTmp = sGScd.Length
        If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

        WriteZW(sGScd & " kN", False)

        ' Only double-row runs read the six rear-row maxima; these are the last values the class
        ' reads from the file.
        If (IsPileOrWall = 1 And nCom_SelectPoleStyle = 5) Then '在双排桩时，取出后(外)排桩数据 12/22
            WriteZWL("", True) : WriteZWL("", True) : WriteSpace(4)
            WriteZW("全部工况下的后(外)排桩内力位移如下：", False)

            Input(nFileNum, fSafe2) : Input(nFileNum, fSafe1)
            Input(nFileNum, fSafe1_3) : Input(nFileNum, fSafe2_1)
            Input(nFileNum, fSafe1_3_1) : Input(nFileNum, fSafe3)

            WriteZWL("", True) : WriteSpace(4)
            sGScd = Format(fSafe2, "###0.00")
            WriteZW("最大桩(墙)顶部位移为：", False)
            nTmp = 7 : strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

            WriteZW(sGScd & " mm", False)

            WriteZWL("", True) : WriteSpace(4)
            sGScd = Format(fSafe1, "###0.00")
            WriteZW("最大桩(墙)位移为：    ", False)
            nTmp = 7 : strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

            WriteZW(sGScd & " mm", False)

            WriteZWL("", True) : WriteSpace(4)
            sGScd = Format(fSafe1_3, "###0.00")
            WriteZW("最大正弯矩为：        ", False)
            nTmp = 7 : strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

            WriteZW(sGScd & " kN-m", False)

            WriteZWL("", True) : WriteSpace(4)
            sGScd = Format(fSafe2_1, "###0.00")
            WriteZW("最大负弯矩为：        ", False)

            nTmp = 7 : strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

            WriteZW(sGScd & " kN-m", False)

            WriteZWL("", True) : WriteSpace(4)
            sGScd = Format(fSafe1_3_1, "###0.00")
            WriteZW("最大正剪力为：        ", False)

            nTmp = 7 : strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

            WriteZW(sGScd & " kN", False)
            WriteZWL("", True) : WriteSpace(4)
            sGScd = Format(fSafe3, "###0.00")
            WriteZW("最大负剪力为：        ", False)

            nTmp = 7 : strTmp = sGScd.Length
            If nTmp - strTmp > 0 Then WriteSpace(nTmp - strTmp)

            WriteZW(sGScd & " kN", False)
        End If

    End Sub

End Class
