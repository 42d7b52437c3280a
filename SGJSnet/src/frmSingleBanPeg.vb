' Collects input through three DevExpress grids (surface loads, soil layers, anchors), each backed
' by a DataTable of String columns. The tables are built in the constructor and filled in Load.
' Spin editors resize them through SetGridRows, combo editors write picked items back into the
' focused row, and ShowingEditor handlers block editing of cells holding "－－". Calc validates with
' CheckAllData, pushes form values into Data, writes CAL_BanPeg.DAT with SaveDataToFile, and runs
' JSSZ.exe with argument 90. It then writes a report if DangXXXX.TXT appeared, and deletes the
' intermediate files in the cfg folder.
Imports DevExpress.XtraGrid
Imports DevExpress.Tutorials
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class frmSingleBanPeg

    ''' <summary>
    ''' Grid indexes 1, 2 and 3 map to these tables through GetDT. Every column is typed String, so
    ''' numbers are held as formatted text such as "20.00", and "－－" marks a value that does not
    ''' apply.
    ''' </summary>
    Public dt1, dt2, dt3 As DataTable
    ''' <summary>
    ''' True only while InitializeComponent runs. SetGridRows returns at once while it is set, so
    ''' any SpinEdit EditValueChanged raised by the designer code leaves the tables empty; Load
    ''' fills them afterwards.
    ''' </summary>
    Dim blnFirst As Boolean

    Public Sub New()
        MyBase.New()
        ' The tables must exist before InitializeComponent, because event handlers reached from
        ' the designer code use dt1 to dt3.
        NewDT(1)
        NewDT(2)
        NewDT(3)
        blnFirst = True
        '此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        blnFirst = False
        '在 InitializeComponent() 调用之后添加任何初始化。
    End Sub


    ''' <summary>
    ''' loadPic runs first, then each grid is filled with its default rows by InitData before its
    ''' columns are mapped.
    ''' </summary>
    Private Sub frmSingleBanPeg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadPic()
        InitData(1)
        InitData(2)
        InitData(3)
    End Sub

    ''' <summary>
    ''' Builds the folder path so it works whether or not app.Path ends in a backslash. A missing
    ''' bitmap makes Image.FromFile throw, and that exception leaves Load.
    ''' </summary>
    Private Sub loadPic()
        Dim strFile As String
        strFile = app.Path
        If Strings.Right(strFile, 1) = "\" Then
            strFile = strFile & "bmp\"
        Else
            strFile = strFile & "/bmp/"
        End If
        PictureEdit1.Image = Image.FromFile(strFile & "WY_BZ01.bmp")
    End Sub

    ''' <summary>
    ''' Any index other than 1 to 3 matches no case, so the function returns Nothing.
    ''' </summary>
    Private Function GetDT(ByVal GridIndex As Integer) As DataTable
        Select Case GridIndex
            Case 1
                GetDT = dt1
            Case 2
                GetDT = dt2
            Case 3
                GetDT = dt3
        End Select
    End Function

    ''' <summary>
    ''' Replaces the chosen table with a new, empty one. Callers must then run SetGridRows to add
    ''' rows and rebind the grid, because the grid still holds the old table.
    ''' </summary>
    Private Sub NewDT(ByVal GridIndex As Integer)
        Select Case GridIndex
            Case 1
                '"区域","类型","面荷载","距基坑边线距离(m)","宽度(m)","标高(m)"
                dt1 = New DataTable("TB1")
                dt1.Columns.Add("区域", System.Type.GetType("System.String"))
                dt1.Columns.Add("类型", System.Type.GetType("System.String"))
                dt1.Columns.Add("面荷载(kPa)", System.Type.GetType("System.String"))
                dt1.Columns.Add("距基坑边线距离(m)", System.Type.GetType("System.String"))
                dt1.Columns.Add("宽度(m)", System.Type.GetType("System.String"))
                dt1.Columns.Add("标高(m)", System.Type.GetType("System.String"))
            Case 2
                '"土层","厚度(m)","重度(kN/m3)","内聚力","内摩擦角(°)","水平抗力系数","计算方法"
                dt2 = New DataTable("TB2")
                dt2.Columns.Add("土层", System.Type.GetType("System.String"))
                dt2.Columns.Add("厚度(m)", System.Type.GetType("System.String"))
                dt2.Columns.Add("重度(kN/m3)", System.Type.GetType("System.String"))
                dt2.Columns.Add("内聚力(kPa)", System.Type.GetType("System.String"))
                dt2.Columns.Add("内摩擦角(°)", System.Type.GetType("System.String"))
                dt2.Columns.Add("水平抗力系数", System.Type.GetType("System.String"))
                dt2.Columns.Add("计算方法", System.Type.GetType("System.String"))
            Case 3
                '"序号","标高(m)","入射角(°)","水平间距(mm)","刚度(kN/m)","预加力(kN)"
                dt3 = New DataTable("TB3")
                dt3.Columns.Add("序号", System.Type.GetType("System.String"))
                dt3.Columns.Add("标高(m)", System.Type.GetType("System.String"))
                dt3.Columns.Add("入射角(°)", System.Type.GetType("System.String"))
                dt3.Columns.Add("水平间距(mm)", System.Type.GetType("System.String"))
                dt3.Columns.Add("刚度(kN/m)", System.Type.GetType("System.String"))
                dt3.Columns.Add("预加力(kN)", System.Type.GetType("System.String"))
        End Select
    End Sub

    ''' <summary>
    ''' Columns are given field names C0, C1 and so on by position. Sorting is turned off so the
    ''' displayed order stays the table order, which the row-handle check in GridView2_ShowingEditor
    ''' and the row-by-row output of SaveDataToFile depend on. Only grid 1 gets fixed combo editors
    ''' here; the other editors are assigned when a cell is about to be edited.
    ''' </summary>
    Private Sub setDT(ByVal GridIndex As Integer)
        Select Case GridIndex
            Case 1
                For i As Integer = 0 To 5
                    GridView1.Columns(i).FieldName = "C" & i
                    GridView1.Columns(i).OptionsFilter.AllowFilter = False
                    GridView1.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
                Next
                GridView1.Columns("C0").ColumnEdit = RepositoryItemComboBox1
                GridView1.Columns("C1").ColumnEdit = RepositoryItemComboBox2
            Case 2
                For i As Integer = 0 To 6
                    GridView2.Columns(i).FieldName = "C" & i
                    GridView2.Columns(i).OptionsFilter.AllowFilter = False
                    GridView2.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
                Next
            Case 3
                For i As Integer = 0 To 5
                    GridView3.Columns(i).FieldName = "C" & i
                    GridView3.Columns(i).OptionsFilter.AllowFilter = False
                    GridView3.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Because SetGridRows is called with its default count of 1, each grid starts with a single
    ''' default row.
    ''' </summary>
    Public Sub InitData(ByVal GridIndex As Integer)
        Dim dt As DataTable = GetDT(GridIndex)
        If dt Is Nothing Then
            NewDT(GridIndex)
        End If
        SetGridRows(GridIndex)
        setDT(GridIndex)
    End Sub

    ''' <summary>
    ''' Grows or shrinks the table to Rows rows. Existing rows are kept unchanged; new rows get the
    ''' defaults chosen below, and removal is always from the end. The table is then rebound to its
    ''' grid.
    ''' </summary>
    Public Sub SetGridRows(ByVal GridIndex As Integer, Optional ByVal Rows As Integer = 1)
        Dim i As Integer = 0
        If blnFirst Then Return
        Dim vItem As Object()
        Select Case GridIndex
            Case 1
                vItem = New Object() {"主动区", "满布", "20.00", "－－", "－－", "0.00"}
            Case 2
                ' The water-layer row is added only when the requested count is 1. Going from 1 to
                ' 3 rows adds two fill-soil rows below the water row, but going from 0 straight to
                ' 3 gives three fill rows.
                If Rows = 1 Then
                    vItem = New Object() {"水层", "5.00", "9.80", "－－", "－－", "－－", "－－"}
                Else
                    vItem = New Object() {"填土", "5.00", "19.00", "16.00", "27.00", "35000.00", "水土合算"}
                End If
            Case 3
                ' Each added row gets its serial and elevation from its own position. For
                ' example, the second row gets serial 2 and elevation 1 - 2*3 = -5.
                vItem = New Object() {Rows, 1 - Rows * 3, "15.00", "1500.00", "11000.00", "0.00"}
            Case Else
                vItem = New Object() {"主动区", "满布", "20.00", "－－", "－－", "0.00"}
        End Select
        Dim dt As DataTable = GetDT(GridIndex)
        ' Growth example for grid 3: going from 2 to 4 rows adds serial 3 at elevation -8 and
        ' serial 4 at elevation -11.
        If Rows > dt.Rows.Count Then
            For i = dt.Rows.Count To Rows - 1
                ' The array built in Case 3 uses the final count for every new row, so it is
                ' rebuilt here from each row's own index.
                If GridIndex = 3 Then vItem = New Object() {i + 1, 1 - (i + 1) * 3, "15.00", "1500.00", "11000.00", "0.00"}
                ' Rows.Add copies the array's values into a new row, so grids 1 and 2 can reuse
                ' one array for every added row.
                dt.Rows.Add(vItem)
            Next
        Else
            ' When Rows equals the current count, this loop does not run. A count of 0 removes
            ' every row.
            For i = dt.Rows.Count - 1 To Rows Step -1
                dt.Rows.RemoveAt(i)
            Next
        End If
        ' Marks all rows unchanged, so the table carries no pending added or deleted state.
        dt.AcceptChanges()

        Select Case GridIndex
            Case 1
                GridControl1.DataSource = dt
            Case 2
                GridControl2.DataSource = dt
            Case 3
                GridControl3.DataSource = dt
        End Select
    End Sub

    ''' <summary>
    ''' Val turns non-numeric text into 0, which clears the table.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        SetGridRows(1, Val(SpinEdit1.Text))
    End Sub

    Private Sub SpinEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit2.EditValueChanged
        SetGridRows(2, Val(SpinEdit2.Text))
    End Sub

    Private Sub SpinEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        SetGridRows(3, Val(SpinEdit3.Text))
    End Sub


    ''' <summary>
    ''' The edited row is found from the first selected row, not from the focused row handle.
    ''' </summary>
    Private Sub RepositoryItemComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox1.SelectedIndexChanged
        Dim dr As DataRow = GridView1.GetDataRow(GridView1.GetSelectedRows(0))
        dr(0) = CType(sender, DevExpress.XtraEditors.ComboBoxEdit).SelectedItem
        dt1.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Picking index 1 marks the distance and width cells as not applicable.
    ''' GridView1_ShowingEditor then refuses to edit them, and SaveDataToFile writes them as 0. Any
    ''' other pick restores the defaults 1.00 and 1.30.
    ''' </summary>
    Private Sub RepositoryItemComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox2.SelectedIndexChanged
        Dim dr As DataRow = GridView1.GetDataRow(GridView1.GetSelectedRows(0))
        dr(1) = CType(sender, DevExpress.XtraEditors.ComboBoxEdit).SelectedItem
        If sender.selectedindex = 1 Then
            dr(3) = "－－"
            dr(4) = "－－"
        Else
            dr(3) = "1.00"
            dr(4) = "1.30"
        End If
        dt1.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Writes the picked soil name into column 0; SaveDataToFile later turns it into a numeric
    ''' code.
    ''' </summary>
    Private Sub RepositoryItemComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox3.SelectedIndexChanged
        Dim dr As DataRow = GridView2.GetDataRow(GridView2.GetSelectedRows(0))
        dr(0) = CType(sender, DevExpress.XtraEditors.ComboBoxEdit).SelectedItem
        dt2.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Writes the picked method into column 6. Both method names have codes in SaveDataToFile (水土分算
    ''' gives 0 and 水土合算 gives 1).
    ''' </summary>
    Private Sub RepositoryItemComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox4.SelectedIndexChanged
        Dim dr As DataRow = GridView2.GetDataRow(GridView2.GetSelectedRows(0))
        dr(6) = CType(sender, DevExpress.XtraEditors.ComboBoxEdit).SelectedItem
        dt2.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Columns 0 and 1 keep their combo editors. Columns 2 to 5 get a text editor only when the
    ''' cell does not hold "－－"; otherwise editing is cancelled.
    ''' </summary>
    Private Sub GridView1_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridView1.ShowingEditor
        Dim dr As DataRow = GridView1.GetDataRow(GridView1.GetSelectedRows(0))
        Dim s As String = dr(GridView1.FocusedColumn.AbsoluteIndex)
        Select Case GridView1.FocusedColumn.AbsoluteIndex
            Case 2, 3, 4, 5
                If s = "－－" Then
                    GridView1.Columns("C" & GridView1.FocusedColumn.AbsoluteIndex).ColumnEdit = Nothing
                    e.Cancel = True
                Else
                    GridView1.Columns("C" & GridView1.FocusedColumn.AbsoluteIndex).ColumnEdit = RepositoryItemTextEdit1
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Row handle 0 is the water-layer row, so its name in column 0 is locked while the other rows
    ''' get the soil combo. The water row's default "－－" in columns 3 to 6 leaves only its thickness
    ''' and unit weight editable.
    ''' </summary>
    Private Sub GridView2_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridView2.ShowingEditor
        Dim dr As DataRow = GridView2.GetDataRow(GridView2.GetSelectedRows(0))
        Dim s As String = dr(GridView2.FocusedColumn.AbsoluteIndex)
        Select Case GridView2.FocusedColumn.AbsoluteIndex
            Case 0
                If GridView2.FocusedRowHandle = 0 Then
                    GridView2.Columns("C0").ColumnEdit = Nothing
                    e.Cancel = True
                Else
                    GridView2.Columns("C0").ColumnEdit = RepositoryItemComboBox3
                End If
            Case 1, 2, 3, 4, 5
                If s = "－－" Then
                    GridView2.Columns("C" & GridView2.FocusedColumn.AbsoluteIndex).ColumnEdit = Nothing
                    e.Cancel = True
                Else
                    GridView2.Columns("C" & GridView2.FocusedColumn.AbsoluteIndex).ColumnEdit = RepositoryItemTextEdit3
                End If
            Case 6
                If s = "－－" Then
                    GridView2.Columns("C6").ColumnEdit = Nothing
                    e.Cancel = True
                Else
                    GridView2.Columns("C6").ColumnEdit = RepositoryItemComboBox4
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Column 0 holds the serial that SetGridRows derives from row position, so it is never
    ''' editable.
    ''' </summary>
    Private Sub GridView3_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridView3.ShowingEditor
        Dim dr As DataRow = GridView3.GetDataRow(GridView3.GetSelectedRows(0))
        If GridView3.FocusedColumn.AbsoluteIndex = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        Dim s As String = dr(GridView3.FocusedColumn.AbsoluteIndex)
        If s = "－－" Then
            GridView3.Columns("C" & GridView3.FocusedColumn.AbsoluteIndex).ColumnEdit = Nothing
            e.Cancel = True
        Else
            GridView3.Columns("C" & GridView3.FocusedColumn.AbsoluteIndex).ColumnEdit = RepositoryItemTextEdit5
        End If
    End Sub

    ''' <summary>
    ''' gstrReturnVal is cleared before the parameter window is opened.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1066", True)
    End Sub


    ''' <summary>
    ''' Steps must run in this order: validate, copy form values into Data, write the input file
    ''' that reads those values back through Data, run the engine, report, then clean up. Nothing
    ''' runs if validation or the file write fails.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim s As String
        If Not CheckAllData() Then Exit Sub '检查数据
        Data.UpdateData(True, Me)
        gstrReturnVal = ""
        If SaveDataToFile() Then
            ' Any old result file is deleted first, so the file being present after the run shows
            ' this run produced it.
            If Dir(getCFGPath() & "DangXXXX.TXT", vbNormal) <> "" Then
                Kill(getCFGPath() & "DangXXXX.TXT")
            End If
            s = app.Path & "\JSSZ.exe 90"
            ' Shell waits for JSSZ.exe to exit. The result file is then checked, so a report is
            ' written whenever the engine has produced its output.
            Shell(s, AppWinStyle.MinimizedFocus, True)
            ' Adds a half-second pause after JSSZ.exe exits, before the result file is checked.
            System.Threading.Thread.Sleep(500)
            If Dir(getCFGPath() & "DangXXXX.TXT", vbNormal) <> "" Then
                s = getCFGPath() & "DangXXXX.TXT"
                ' calType is used only here, to skip the report when IsTableJSS returns True for
                ' it.
                If Not IsTableJSS(calType) Then
                    gclsOutPut.WriteBook(app.Path & "\bmp\", app.Path & "\", 999, Me, "")
                End If
            End If
            ' Cleanup runs whether or not a report was written. It deletes the result, the water
            ' file, the input file, and TUPRESS1 to TUPRESS6 in both DAT and WMF form.
            If Dir(getCFGPath() & "DangXXXX.TXT", vbNormal) <> "" Then
                Kill(getCFGPath() & "DangXXXX.TXT")
            End If
            If Dir(getCFGPath() & "WaterXXXX.TXT", vbNormal) <> "" Then
                Kill(getCFGPath() & "WaterXXXX.TXT")
            End If
            If Dir(getCFGPath() & "CAL_BanPeg.DAT", vbNormal) <> "" Then
                Kill(getCFGPath() & "CAL_BanPeg.DAT")
            End If

            If Dir(getCFGPath() & "TUPRESS1.DAT", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS1.DAT")
            End If
            If Dir(getCFGPath() & "TUPRESS1.WMF", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS1.WMF")
            End If
            If Dir(getCFGPath() & "TUPRESS2.DAT", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS2.DAT")
            End If
            If Dir(getCFGPath() & "TUPRESS2.WMF", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS2.WMF")
            End If
            If Dir(getCFGPath() & "TUPRESS3.DAT", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS3.DAT")
            End If
            If Dir(getCFGPath() & "TUPRESS3.WMF", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS3.WMF")
            End If
            If Dir(getCFGPath() & "TUPRESS4.DAT", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS4.DAT")
            End If
            If Dir(getCFGPath() & "TUPRESS4.WMF", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS4.WMF")
            End If
            If Dir(getCFGPath() & "TUPRESS5.DAT", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS5.DAT")
            End If
            If Dir(getCFGPath() & "TUPRESS5.WMF", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS5.WMF")
            End If
            If Dir(getCFGPath() & "TUPRESS6.DAT", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS6.DAT")
            End If
            If Dir(getCFGPath() & "TUPRESS6.WMF", vbNormal) <> "" Then
                Kill(getCFGPath() & "TUPRESS6.WMF")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one value per line, in this order: ten scalar values, then every cell of the load,
    ''' soil and anchor tables row by row, then six wave values, then a fixed tolerance line. Each
    ''' cell passes through Data.SetValue and Data.getdata, so what is written is what Data returns
    ''' for that key. Returns True on success; any runtime error shows its message and returns
    ''' False.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        '保存数据到cfg目录，文件名为CAL_BanPeg.DAT

        On Error GoTo err_proc
        Dim PE As String
        Dim i As Integer, j As Integer
        Dim FileNumber As Integer
        Dim s As String

        PE = getCFGPath()
        ' With no cfg path there is nowhere to write, so no file is created and Calc stops.
        If PE = "" Then
            MsgBox("计算错误，请先安装CFG!", vbOKOnly Or vbExclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        ' Set before writing so that reaching Exit Function returns True.
        SaveDataToFile = True

        FileNumber = FreeFile()
        FileOpen(FileNumber, PE & "CAL_BanPeg.DAT", OpenMode.Output)

        ' The lines carry no labels, so each value is identified only by its position in the file.
        PrintLine(FileNumber, Data.getdata(Data.FindValue("地面标高", "")))
        PrintLine(FileNumber, Data.getdata(Data.FindValue("桩种类", "")))
        PrintLine(FileNumber, Data.getdata(Data.FindValue("桩顶标高", "")))
        PrintLine(FileNumber, Data.getdata(Data.FindValue("坑底标高", "")))

        PrintLine(FileNumber, Data.getdata(Data.FindValue("桩嵌固深度", "")))
        PrintLine(FileNumber, Data.getdata(Data.FindValue("桩计算宽度", "")))

        ' The load, soil layer and anchor counts are taken from Data, not from the tables' row
        ' counts, while every table row is written below.
        PrintLine(FileNumber, Data.getdata(Data.FindValue("荷载数量", "")))

        PrintLine(FileNumber, Data.getdata(Data.FindValue("土层数", "")))

        PrintLine(FileNumber, Data.getdata(Data.FindValue("围堰内侧水位标高", "")))

        PrintLine(FileNumber, Data.getdata(Data.FindValue("支点层数", "")))

        '参数表1
        '       区域   类型   面荷载(kPa)   距基坑边线距离(m)    宽度(m)   标高(m)
        For i = 0 To dt1.Rows.Count - 1
            ' Labels become codes: 主动区 and 满布 give 0, 被动区 and 局部 give 1, and "－－" gives 0. For
            ' example, the default row writes 0, 0, 20.00, 0, 0, 0.00.
            For j = 0 To 5
                s = ""
                If Trim(dt1.Rows(i).Item(j).ToString) <> "" Then
                    s = Trim(dt1.Rows(i).Item(j).ToString)
                    If s = "主动区" Or s = "满布" Then
                        s = "0"
                    ElseIf s = "被动区" Or s = "局部" Then
                        s = "1"
                    ElseIf s = "－－" Then
                        s = "0"
                    Else
                        ' Text that is not a label is written as stored, without the trim used in
                        ' the checks above.
                        s = dt1.Rows(i).Item(j).ToString
                    End If
                    Data.SetValue("参数表1", s, "")
                    PrintLine(FileNumber, Data.getdata(Data.FindValue("参数表1", "")))
                Else
                    ' A blank cell ends its row; the rest of that row is skipped and the next row
                    ' starts, so rows can write fewer than six lines.
                    Exit For
                End If
            Next
        Next

        '参数表2
        '       土层          厚度(m)   重度(kN/m3) 内聚力(kPa)  内摩擦角(°) 水平抗力系数  计算方法

        For i = 0 To dt2.Rows.Count - 1
            ' One code table covers every column, so 填土 and 水土分算 both write 0, and 淤泥 and 水土合算
            ' both write 1. The default water row writes 100, 5.00, 9.80, 0, 0, 0, 0.
            For j = 0 To 6
                s = ""
                If Trim(dt2.Rows(i).Item(j).ToString) <> "" Then
                    s = Trim(dt2.Rows(i).Item(j).ToString)

                    If s = "水层" Then
                        s = "100"
                    ElseIf s = "填土" Or s = "水土分算" Then
                        s = "0"
                    ElseIf s = "淤泥" Or s = "水土合算" Then
                        s = "1"
                    ElseIf s = "淤泥质土" Then
                        s = "2"
                    ElseIf s = "粘性土" Then
                        s = "3"
                    ElseIf s = "红粘土" Then
                        s = "4"
                    ElseIf s = "粉土" Then
                        s = "5"
                    ElseIf s = "粉砂" Then
                        s = "6"
                    ElseIf s = "细砂" Then
                        s = "7"
                    ElseIf s = "中砂" Then
                        s = "8"
                    ElseIf s = "粗砂" Then
                        s = "9"
                    ElseIf s = "砾砂" Then
                        s = "10"
                    ElseIf s = "角砾" Then
                        s = "11"
                    ElseIf s = "圆砾" Then
                        s = "12"
                    ElseIf s = "碎石" Then
                        s = "13"
                    ElseIf s = "卵石" Then
                        s = "14"
                    ElseIf s = "风化岩" Then
                        s = "15"
                    ElseIf s = "中风化岩" Then
                        s = "16"
                    ElseIf s = "微风化岩" Then
                        s = "17"
                    ElseIf s = "新鲜岩" Then
                        s = "18"
                    ElseIf s = "－－" Then
                        s = "0"
                    Else
                        s = dt2.Rows(i).Item(j).ToString
                    End If
                    Data.SetValue("参数表2", s, "")
                    PrintLine(FileNumber, Data.getdata(Data.FindValue("参数表2", "")))
                Else
                    Exit For
                End If
            Next
        Next


        '锚杆
        '  序号      标高(m)    入射角(°) 水平间距(mm)  刚度(kN/m) 预加力(kN)

        For i = 0 To dt3.Rows.Count - 1
            ' Anchor cells are written trimmed, with no code mapping.
            For j = 0 To 5
                s = ""
                If Trim(dt3.Rows(i).Item(j).ToString) <> "" Then
                    s = Trim(dt3.Rows(i).Item(j).ToString)
                    Data.SetValue("参数表3", s, "")
                    PrintLine(FileNumber, Data.getdata(Data.FindValue("参数表3", "")))
                Else
                    Exit For
                End If
            Next
        Next

        ' The six wave values always follow the anchor rows, whether or not waves are enabled on
        ' the form.
        PrintLine(FileNumber, Data.getdata(Data.FindValue("是否考虑波浪力", "")))
        PrintLine(FileNumber, Data.getdata(Data.FindValue("波浪长度", "")))
        PrintLine(FileNumber, Data.getdata(Data.FindValue("波浪高", "")))
        PrintLine(FileNumber, Data.getdata(Data.FindValue("波浪周期", "")))
        PrintLine(FileNumber, Data.getdata(Data.FindValue("水的重度", "")))
        PrintLine(FileNumber, Data.getdata(Data.FindValue("水面上风速", "")))

        s = "0.0001"
        ' The file always ends with the fixed value 0.0001.
        PrintLine(FileNumber, "0.0001")

        FileClose(FileNumber)

        Exit Function
' Reached from any runtime error after On Error. It reports the error, returns False and closes
' the file number.
err_proc:
        MsgBox(Err.Description, vbOKOnly Or vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(FileNumber)

    End Function

    ''' <summary>
    ''' Runs three checks in turn. The first that fails shows its message and returns False, because
    ''' the result is preset to False; only passing all three returns True.
    ''' </summary>
    Private Function CheckAllData() As Boolean
        CheckAllData = False
        Dim hbbd As Double         '桩底到水土界面的距离
        Dim tctd As Double         '土层厚度
        Dim bblg As Double         '波浪力
        Dim i As Short
        Dim n As Short

        Dim val1 As Double
        Dim val2 As Double
        Dim val3 As Double
        val1 = Val(TextEdit1.Text)
        val2 = Val(TextEdit3.Text)
        val3 = Val(TextEdit4.Text)
        ' hbbd is TextEdit1 − TextEdit3 + TextEdit4. For example, 0 − (−2) + 8 gives 10.
        hbbd = val1 - val2 + val3
        n = Convert.ToInt16(SpinEdit2.Value)
        tctd = 0
        ' Starting at 1 skips row 0, the water layer, so only soil layers count. With hbbd 10,
        ' layers of 5.00 and 4.00 total 9 and are rejected.
        For i = 1 To n - 1
            tctd = tctd + Val(dt2.Rows(i).Item(1).ToString)
        Next i
        If tctd < hbbd Then
            MsgBox("水土界面处到桩底的深度应小于土层的总高度！")
            Exit Function
        End If
        ' Wave height counts toward the second check only when the wave option is ticked.
        If Wave_JSJ1.CheckEdit1.Checked Then
            bblg = Val(Wave_JSJ1.TextEdit2.Text)
        Else
            bblg = 0
        End If
        val1 = Val(TextEdit1.Text)
        val2 = Val(TextEdit2.Text)
        val3 = Val(dt2.Rows(0).Item(1).ToString)
        ' Second check: TextEdit2 − TextEdit1 must be at least the water layer's thickness plus
        ' the wave height. For example, 8 − 0 = 8 passes for 5.00 + 2, fails for 5.00 + 4, and
        ' passes when exactly equal.
        tctd = val2 - val1

        If tctd < val3 + bblg Then
            MsgBox("水土界面处到桩顶的高度应大于水层高度与波浪浪高之和！")
            Exit Function
        End If
        ' The anchor count comes from SpinEdit3, not from dt3's row count.
        n = Convert.ToInt16(SpinEdit3.Value)
        For i = 0 To n - 1
            ' Each anchor elevation is compared with the pile tip elevation, val1 - hbbd. Only the
            ' first SpinEdit3.Value rows are checked, so a count of 0 checks none.
            If Val(dt3.Rows(i).Item(1).ToString) < val1 - hbbd Then
                MsgBox("锚杆标高应高于桩底标高！")
                Exit Function
            End If
        Next i
        ' Reached only when no check failed.
        Return True
    End Function
End Class
