' Provides an input form for a pile-foundation stability calculation with three editable grids:
' loads, soil layers and supports. On load it shows a diagram image and builds the three
' DataTables, each bound to its own grid, with a spin editor setting each table's row count. Calc
' validates the fields and grids, calls Data.UpdateData, then writes the values it reads back
' through Data lookups to CAL_PegSteady.DAT in the CFG folder. It then runs the external JS.exe
' solver and builds a report only when the solver's result file appears.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Drawing
Partial Public Class frmPegSteady
    ''' <summary>
    ''' Load rows, one per surface load, bound to GridControl1; column 0 holds the 1-based sequence
    ''' number that SetGridRows writes.
    ''' </summary>
    Public dt As DataTable
    ''' <summary>
    ''' Soil-layer rows bound to GridControl2; unlike the other two tables it has no generated
    ''' sequence column.
    ''' </summary>
    Public dt_tu As DataTable
    ''' <summary>
    ''' Support rows bound to GridControl3; column 0 is a generated sequence number and column 1 is
    ''' an elevation.
    ''' </summary>
    Public dt_zc As DataTable
    ''' <summary>
    ''' The image must load first, and Image.FromFile throws if the bitmap is missing, so a missing
    ''' file stops the table setup that follows.
    ''' </summary>
    Private Sub frmPegSteady_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadpic()
        InitData()
        InitData1()
        InitData2()
    End Sub

    ''' <summary>
    ''' Builds the bitmap folder from the application path, adding "bmp\" when the path already ends
    ''' in a backslash and "/bmp/" otherwise.
    ''' </summary>
    Private Sub loadpic()
        Dim tpath As String = app.path()
        If Strings.Right(tpath, 1) = "\" Then
            tpath = tpath & "bmp\"
        Else
            tpath = tpath & "/bmp/"
        End If
        Me.PictureEdit1.Image = Image.FromFile(tpath & "15.0.5.BMP")
    End Sub
    ''' <summary>
    ''' Each step can end the run early: failed validation, a failed data file, or a missing result
    ''' file. calType reaches the output step only through IsTableJSS.
    ''' </summary>
    Public Overrides Sub Calc(calType As Integer)
        Dim tstr As String

        If CheckAllData() = False Then Exit Sub

        ' Must run before SaveDataToFile, which takes every value it writes from Data lookups
        ' rather than from the controls.
        Data.UpdateData(True, Me)

        ' SaveDataToFile may already have shown its own message, so the user can see two messages
        ' for one failure.
        If SaveDataToFile() = False Then
            MsgBox("数据错误，请重新输入!", MsgBoxStyle.Exclamation, "错误")
            Exit Sub
        End If


        ' Deleting the old result first means the existence check below can only see output from
        ' this run.
        If Dir(getCFGPath() & "DangXXXX.TXT") <> "" Then Kill(getCFGPath() & "DangXXXX.TXT")
        tstr = app.path & "\JS.exe 14"
        ' Shell waits for the solver to exit, so the result file is complete when it is checked
        ' after the 500 ms pause below. If the file is not there, no report is built.
        Shell(tstr, AppWinStyle.MinimizedFocus, True)
        Threading.Thread.Sleep(500)

        If System.IO.File.Exists(getCFGPath() & "DangXXXX.TXT") = True Then
            ' The Word report is written only when IsTableJSS returns False for this calType.
            If IsTableJSS(calType) = False Then
                gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 22, Me, "")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns False at the first failed check after showing one message, so the user fixes one
    ''' problem per Calc.
    ''' </summary>
    Private Function CheckAllData() As Boolean
        CheckAllData = False

        '基坑开挖深度标高
        If Not IsNumeric(TextEdit1.Text) OrElse CDbl(TextEdit1.Text) > 0 Then
            MsgBox("基坑开挖深度标高必须为负数!")
            Exit Function
        End If


        '桩与土接触点标高
        If Not IsNumeric(TextEdit6.Text) OrElse CDbl(TextEdit6.Text) > 0 Then
            MsgBox("桩与土接触点标高必须为负数!")
            Exit Function
        End If

        '水压标高
        If Not IsNumeric(TextEdit8.Text) OrElse CDbl(TextEdit8.Text) > 0 Then
            MsgBox("水压标高必须为负数!")
            Exit Function
        End If


        Dim rows, cols As Integer
        Dim rowsu As Long = 0&

        rowsu = dt.Rows.Count - 1
        For rows = 0 To rowsu
            For cols = 0 To dt.Columns.Count - 1
                '荷载表
                If dt.Rows(rows).Item(cols).ToString = "" Then
                    MsgBox("荷载参数表中，第" & (rows + 1) & "行的数据不完整!")
                    Exit Function
                End If
            Next
            ' Val returns 0 for text it cannot parse, so only a parseable positive elevation is
            ' rejected here. For example, "1.5" fails, while "-2" and "0" pass.
            If Val(dt.Rows(rows).Item(5).ToString) > 0 Then
                MsgBox("荷载参数表中，第" & (rows + 1) & "行的数据标高必须小于0!")
                Exit Function
            End If
        Next

        rowsu = dt_tu.Rows.Count - 1
        For rows = 0 To rowsu
            For cols = 0 To dt_tu.Columns.Count - 1
                '土层表
                If dt_tu.Rows(rows).Item(cols).ToString = "" Then
                    MsgBox("土层参数表中，第" & (rows + 1) & "行的数据不完整!")
                    Exit Function
                End If
            Next
        Next

        ' Support rows also need every cell, and column 1, the elevation, must not be positive.
        rowsu = dt_zc.Rows.Count - 1
        For rows = 0 To rowsu
            For cols = 0 To dt_zc.Columns.Count - 1
                '支撑表
                If dt_zc.Rows(rows).Item(cols).ToString = "" Then
                    MsgBox("支撑参数表中，第" & (rows + 1) & "行的数据不完整!")
                    Exit Function
                End If
            Next
            If Val(dt_zc.Rows(rows).Item(1).ToString) > 0 Then
                MsgBox("支撑参数表中，第" & (rows + 1) & "行的数据标高必须小于0!")
                Exit Function
            End If
        Next

        CheckAllData = True

    End Function

    ''' <summary>
    ''' Writes one value per line in a fixed order: nine scalar values, then a count line and the
    ''' records for loads, soil layers and supports in that order.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error jumps to cleanup, which closes the file, shows the error text and
        ' returns False.
        On Error GoTo cleanup


        Dim i, rows, cols As Integer
        Dim handle As Integer
        Dim tstr As String
        Dim tpath As String

        tpath = getCFGPath()
        ' An empty CFG path returns False before any file is opened, because the return value is
        ' still at its default.
        If tpath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End If

        SaveDataToFile = True

        handle = FreeFile()

        FileOpen(handle, tpath & "CAL_PegSteady.DAT", OpenMode.Output)
        PrintLine(handle, Data.getdata(Data.FindValue("桩基础稳定性基坑开挖深度标高", "")))
        PrintLine(handle, Data.getdata(Data.FindValue("桩基础稳定性桩的入土深度", "")))
        PrintLine(handle, Data.getdata(Data.FindValue("桩基础稳定性稳定性计算安全系数", "")))
        PrintLine(handle, Data.getdata(Data.FindValue("桩基础稳定性侧壁重要系数", "")))
        PrintLine(handle, Data.getdata(Data.FindValue("桩基础稳定性桩直径", "")))
        PrintLine(handle, Data.getdata(Data.FindValue("桩基础稳定性桩与土接触点标高", "")))
        PrintLine(handle, Data.getdata(Data.FindValue("桩基础稳定性塔吊最大倾覆力矩", "")))
        PrintLine(handle, Data.getdata(Data.FindValue("桩基础稳定性水压标高", "")))
        PrintLine(handle, Data.getdata(Data.FindValue("桩基础稳定性主动土压力计算形式", "")))

        Dim tstr1 As String = Data.getdata(Data.FindValue("桩基础稳定性序号", ""))
        Dim tstr2 As String = Data.getdata(Data.FindValue("桩基础稳定性类型", ""))
        Dim tstr3 As String = Data.getdata(Data.FindValue("桩基础稳定性面荷载", ""))
        Dim tstr4 As String = Data.getdata(Data.FindValue("桩基础稳定性距基坑边线距离", ""))
        Dim tstr5 As String = Data.getdata(Data.FindValue("桩基础稳定性宽度", ""))
        Dim tstr6 As String = Data.getdata(Data.FindValue("桩基础稳定性标高", ""))

        ' The record count comes from the comma-separated sequence list. Each record's fields are
        ' taken from the same 1-based position in the parallel lists.
        cols = getNumStr(tstr1, ",")
        PrintLine(handle, formatStr(cols, 15, "#", True))

        For rows = 1 To cols
            tstr = Trim(GetSubStr(tstr2, rows, ","))
            ' The load type becomes a code: 0 for full coverage, 1 for any other type. It is
            ' followed by load, distance, width and elevation, so each load takes five lines.
            If tstr = "满布" Then
                PrintLine(handle, "0")
            Else
                PrintLine(handle, "1")
            End If
            PrintLine(handle, Trim(GetSubStr(tstr3, rows, ",")))
            PrintLine(handle, Trim(GetSubStr(tstr4, rows, ",")))
            PrintLine(handle, Trim(GetSubStr(tstr5, rows, ",")))
            PrintLine(handle, Trim(GetSubStr(tstr6, rows, ",")))
        Next

        tstr1 = Data.getdata(Data.FindValue("桩基础稳定性土层类型", ""))
        tstr2 = Data.getdata(Data.FindValue("桩基础稳定性高度", ""))
        tstr3 = Data.getdata(Data.FindValue("桩基础稳定性重度", ""))
        tstr4 = Data.getdata(Data.FindValue("桩基础稳定性内聚力", ""))
        tstr5 = Data.getdata(Data.FindValue("桩基础稳定性内摩察角", ""))
        tstr6 = Data.getdata(Data.FindValue("桩基础稳定性计算方法", ""))


        ' Soil records take six lines each: type, height, unit weight, cohesion, friction angle,
        ' then 0 for the separate water-soil method or 1 otherwise.
        cols = getNumStr(tstr1, ",")
        PrintLine(handle, formatStr(cols, 15, "#", True))
        For rows = 1 To cols
            PrintLine(handle, Trim(GetSubStr(tstr1, rows, ",")))
            PrintLine(handle, Trim(GetSubStr(tstr2, rows, ",")))
            PrintLine(handle, Trim(GetSubStr(tstr3, rows, ",")))
            PrintLine(handle, Trim(GetSubStr(tstr4, rows, ",")))
            PrintLine(handle, Trim(GetSubStr(tstr5, rows, ",")))
            tstr = Trim(GetSubStr(tstr6, rows, ","))
            If tstr = "水土分算" Then
                PrintLine(handle, "0")
            Else
                PrintLine(handle, "1")
            End If
        Next


        tstr1 = Data.getdata(Data.FindValue("桩基础稳定性标高1", ""))
        tstr2 = Data.getdata(Data.FindValue("桩基础稳定性力", ""))
        ' The support count comes from the elevation list, and each support writes an elevation
        ' and a force line. For example, three supports add one count line and six data lines.
        cols = getNumStr(tstr1, ",")
        PrintLine(handle, formatStr(cols, 15, "#", True))
        For rows = 1 To cols
            PrintLine(handle, Trim(GetSubStr(tstr1, rows, ",")))
            PrintLine(handle, Trim(GetSubStr(tstr2, rows, ",")))
        Next


        FileClose(handle)

        Exit Function

cleanup:
        FileClose(handle)
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
    End Function


    ''' <summary>
    ''' The table is created only once, so later calls keep the same table. SetGridRows(1) then
    ''' trims or pads it to a single row.
    ''' </summary>
    Overrides Sub InitData()
        If dt Is Nothing Then
            dt = New DataTable("test")
            dt.Columns.Add("序 号", System.Type.GetType("System.String"))
            dt.Columns.Add("类 型", System.Type.GetType("System.String"))
            dt.Columns.Add("面荷载(kPa)", System.Type.GetType("System.String"))
            dt.Columns.Add("距基坑边线距离(m)", System.Type.GetType("System.String"))
            dt.Columns.Add("宽 度(m)", System.Type.GetType("System.String"))
            dt.Columns.Add("标 高(m)", System.Type.GetType("System.String"))
        End If

        SetGridRows(1)

        Dim i As Integer
        For i = 0 To 5
            ' Grid columns are given the field names C0 to C5, and the setup below refers to
            ' columns by these names.
            GridView1.Columns(i).FieldName = "C" & i
            GridView1.Columns(i).OptionsFilter.AllowFilter = False
            GridView1.Columns(i).OptionsColumn.AllowSort = DefaultBoolean.False
        Next
        GridView1.Columns("C0").Width = 50
        GridView1.Columns("C1").Width = 50
        GridView1.Columns("C2").Width = 90
        GridView1.Columns("C3").Width = 130

        ' The sequence column is read-only because SetGridRows fills it.
        GridView1.Columns("C0").OptionsColumn.AllowEdit = False

        GridView1.Columns("C1").ColumnEdit = RepositoryItemComboBox1
        GridView1.Columns("C2").ColumnEdit = RepositoryItemTextEdit1
        GridView1.Columns("C5").ColumnEdit = RepositoryItemTextEdit1


    End Sub

    ''' <summary>
    ''' Grows by appending rows whose first cell is the next 1-based number, with all other cells
    ''' empty. It shrinks by removing rows from the end backwards. For example, going from 2 rows to
    ''' 4 adds rows numbered 3 and 4, and going from 3 to 1 removes indices 2 then 1. Rows = 0
    ''' empties the table.
    ''' </summary>
    Overrides Sub SetGridRows(Optional ByVal Rows As Integer = 1)
        Dim bcol(5) As Object


        Dim i As Integer
        If Rows > dt.Rows.Count Then
            For i = dt.Rows.Count To Rows - 1
                bcol(0) = i + 1
                dt.Rows.Add(bcol)
            Next
        Else
            For i = dt.Rows.Count - 1 To Rows Step -1
                dt.Rows.RemoveAt(i)
            Next
        End If

        ' Accepting changes marks the added rows as unchanged before the table is bound again to
        ' the grid.
        dt.AcceptChanges()

        GridControl1.DataSource = dt

    End Sub

    Private Sub GridView1_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        ' Any error is ignored, for example when no row is selected, so the handler then does
        ' nothing.
        On Error Resume Next
        Dim rowhandle As Integer = GridView1.GetSelectedRows()(0)
        Dim selectedrow As DataRow = GridView1.GetDataRow(rowhandle)
        ' A full-coverage load has no distance or width, so those cells get dashes to pass the
        ' completeness check in CheckAllData. Editing is turned off for both whole columns, so
        ' this setting follows the row edited last.
        If selectedrow(1).ToString() = "满布" Then
            selectedrow(3) = "---------"
            selectedrow(4) = "---------"

            GridView1.Columns("C3").ColumnEdit = Nothing
            GridView1.Columns("C3").OptionsColumn.AllowEdit = False
            GridView1.Columns("C4").ColumnEdit = Nothing
            GridView1.Columns("C4").OptionsColumn.AllowEdit = False

        Else
            ' Switching away from full coverage clears the dashes, so CheckAllData makes the user
            ' enter real values.
            If selectedrow(3) = "---------" Then selectedrow(3) = ""
            If selectedrow(4) = "---------" Then selectedrow(4) = ""
            GridView1.Columns("C3").ColumnEdit = RepositoryItemTextEdit1
            GridView1.Columns("C3").OptionsColumn.AllowEdit = True
            GridView1.Columns("C4").ColumnEdit = RepositoryItemTextEdit1
            GridView1.Columns("C4").OptionsColumn.AllowEdit = True
        End If

    End Sub

    Private Sub SpinEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit1.EditValueChanged
        ' SetGridRows reads dt, so a value change that fires before InitData has built the table
        ' is ignored.
        If dt Is Nothing Then Exit Sub
        ' Val turns unreadable text into 0, which empties the table.
        SetGridRows(CInt(Val(SpinEdit1.Text)))
    End Sub

    Overrides Sub InitData1()
        If dt_tu Is Nothing Then
            dt_tu = New DataTable("test")
            dt_tu.Columns.Add("土层类型", System.Type.GetType("System.String"))
            dt_tu.Columns.Add("高度(m)", System.Type.GetType("System.String"))
            dt_tu.Columns.Add("重度(kN/m3)", System.Type.GetType("System.String"))
            dt_tu.Columns.Add("内聚力(kPa)", System.Type.GetType("System.String"))
            dt_tu.Columns.Add("内摩察角(度)", System.Type.GetType("System.String"))
            dt_tu.Columns.Add("计算方法", System.Type.GetType("System.String"))
        End If

        SetGridRows1(1)

        Dim i As Integer
        For i = 0 To 5
            GridView2.Columns(i).FieldName = "C" & i
            GridView2.Columns(i).OptionsFilter.AllowFilter = False
            GridView2.Columns(i).OptionsColumn.AllowSort = DefaultBoolean.False
        Next
        GridView2.Columns("C0").Width = 75
        GridView2.Columns("C1").Width = 70
        GridView2.Columns("C2").Width = 105
        GridView2.Columns("C3").Width = 100
        GridView2.Columns("C4").Width = 110

        GridView2.Columns("C0").ColumnEdit = RepositoryItemComboBox4
        GridView2.Columns("C1").ColumnEdit = RepositoryItemTextEdit3
        GridView2.Columns("C2").ColumnEdit = RepositoryItemTextEdit3
        GridView2.Columns("C3").ColumnEdit = RepositoryItemTextEdit3
        GridView2.Columns("C4").ColumnEdit = RepositoryItemTextEdit3
        GridView2.Columns("C5").ColumnEdit = RepositoryItemComboBox5

    End Sub

    ''' <summary>
    ''' Works like SetGridRows but adds fully blank rows, since the soil table has no sequence
    ''' column.
    ''' </summary>
    Overrides Sub SetGridRows1(Optional ByVal Rows As Integer = 1)
        Dim bcol(5) As Object


        Dim i As Integer
        If Rows > dt_tu.Rows.Count Then
            For i = dt_tu.Rows.Count To Rows - 1
                dt_tu.Rows.Add(bcol)
            Next
        Else
            For i = dt_tu.Rows.Count - 1 To Rows Step -1
                dt_tu.Rows.RemoveAt(i)
            Next
        End If

        dt_tu.AcceptChanges()

        GridControl2.DataSource = dt_tu

    End Sub

    ''' <summary>
    ''' Does nothing until InitData1 has created the table, then resizes it to the spin value.
    ''' </summary>
    Private Sub SpinEdit2_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit2.EditValueChanged
        If dt_tu Is Nothing Then Exit Sub
        SetGridRows1(CInt(Val(SpinEdit2.Text)))
    End Sub

    ''' <summary>
    ''' Creates the support table only once, resets it to one row and binds its three columns to C0
    ''' to C2.
    ''' </summary>
    Overrides Sub InitData2()
        If dt_zc Is Nothing Then
            dt_zc = New DataTable("test")
            dt_zc.Columns.Add("序号", System.Type.GetType("System.String"))
            dt_zc.Columns.Add("标高(m)", System.Type.GetType("System.String"))
            dt_zc.Columns.Add("力(kN)", System.Type.GetType("System.String"))
        End If

        SetGridRows2(1)

        Dim i As Integer
        For i = 0 To 2
            GridView3.Columns(i).FieldName = "C" & i
            GridView3.Columns(i).OptionsFilter.AllowFilter = False
            GridView3.Columns(i).OptionsColumn.AllowSort = DefaultBoolean.False
        Next

        ' Sequence numbers come from SetGridRows2, so users cannot edit them.
        GridView3.Columns("C0").OptionsColumn.AllowEdit = False

        GridView3.Columns("C0").ColumnEdit = RepositoryItemTextEdit4
        GridView3.Columns("C1").ColumnEdit = RepositoryItemTextEdit4
        GridView3.Columns("C2").ColumnEdit = RepositoryItemTextEdit4

    End Sub

    ''' <summary>
    ''' Works the same way as SetGridRows: appended rows get the next 1-based number in column 0,
    ''' and rows are removed from the end down to the requested count.
    ''' </summary>
    Overrides Sub SetGridRows2(Optional ByVal Rows As Integer = 1)
        Dim bcol(2) As Object


        Dim i As Integer
        If Rows > dt_zc.Rows.Count Then
            For i = dt_zc.Rows.Count To Rows - 1
                bcol(0) = i + 1
                dt_zc.Rows.Add(bcol)
            Next
        Else
            For i = dt_zc.Rows.Count - 1 To Rows Step -1
                dt_zc.Rows.RemoveAt(i)
            Next
        End If

        dt_zc.AcceptChanges()

        GridControl3.DataSource = dt_zc

    End Sub

    ''' <summary>
    ''' Does nothing until InitData2 has created the table, then resizes it to the spin value.
    ''' </summary>
    Private Sub SpinEdit3_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit3.EditValueChanged
        If dt_zc Is Nothing Then Exit Sub
        SetGridRows2(CInt(Val(SpinEdit3.Text)))
    End Sub
End Class
