' Keeps seven in-memory tables of reinforcement input (longitudinal bars, ties, hanger bars,
' stirrups, secondary-beam bars, slab bars and embedded parts) and binds each one to its own grid
' control. InitData creates any missing table and lets SetGridRowsSteel size and bind them. It
' then renames every column to C0, C1 and so on, and points the grid view columns at those names
' with fixed widths and editors. Seven spin editors resize one table each through
' SetGridRowsSteel. The combo box handlers write the picked value into column 1 of the selected
' row. The tables and the blnFirst flag are form state shared by all of these methods.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmGeGouPeg
    Inherits BaseForm

    ''' <summary>
    ''' Loads the steel diagram into the picture box and sets all seven row-count spin editors to 1.
    ''' </summary>
    Private Sub loadPic()
        Dim sPath As String
        Dim s As String

        s = app.path
        ' The separator depends on whether app.path already ends in a backslash: "C:\prog\" gives
        ' "C:\prog\bmp\", while "C:\prog" gives "C:\prog/bmp/".
        If Strings.Right(s, 1) = "\" Then
            sPath = s & "bmp\"
        Else
            sPath = s & "/bmp/"
        End If

        ' Image.FromFile throws if SH_Steel.bmp is not in the bmp folder, so the spin editors
        ' below are not set in that case.
        Me.PictureEdit1.Image = Image.FromFile(sPath & "SH_Steel.bmp")

        ' Each of these editors drives one table through its EditValueChanged handler at the end
        ' of the file, so setting them to 1 asks for one row per table.
        Me.SpinEdit1.Text = "1"
        Me.SpinEdit2.Text = "1"
        Me.SpinEdit3.Text = "1"
        Me.SpinEdit4.Text = "1"
        Me.SpinEdit5.Text = "1"
        Me.SpinEdit6.Text = "1"
        Me.SpinEdit7.Text = "1"

    End Sub

    ''' <summary>
    ''' Order matters here: the tables must exist before SetGridRowsSteel adds rows to them. The
    ''' column renaming must run before any code reads the grids by the C0..Cn field names.
    ''' </summary>
    Public Overrides Sub InitData()
        ' Each table is built only when it is still Nothing, so calling InitData again keeps rows
        ' the user has already entered.
        If dt1 Is Nothing Then
            dt1 = New DataTable("纵向钢筋")
            ' Every column, including the sequence number, is a String column, so numeric input is
            ' stored as text.
            dt1.Columns.Add("序号", Type.GetType("System.String"))
            dt1.Columns.Add("纵向钢筋直径(mm)", Type.GetType("System.String"))
            dt1.Columns.Add("纵向钢筋根数", Type.GetType("System.String"))
        End If
        If dt2 Is Nothing Then
            dt2 = New DataTable("拉筋")
            dt2.Columns.Add("序号", Type.GetType("System.String"))
            dt2.Columns.Add("拉筋直径(mm)", Type.GetType("System.String"))
            dt2.Columns.Add("梁宽(mm)", Type.GetType("System.String"))
            dt2.Columns.Add("单位梁长度拉筋根数", Type.GetType("System.String"))
        End If
        If dt3 Is Nothing Then
            dt3 = New DataTable("吊筋")
            dt3.Columns.Add("序号", Type.GetType("System.String"))
            dt3.Columns.Add("吊筋直径(mm)", Type.GetType("System.String"))
            dt3.Columns.Add("吊筋根数", Type.GetType("System.String"))
            dt3.Columns.Add("钢筋长度(mm)", Type.GetType("System.String"))
        End If
        If dt4 Is Nothing Then
            dt4 = New DataTable("箍筋")
            dt4.Columns.Add("序号", Type.GetType("System.String"))
            dt4.Columns.Add("箍筋直径(mm)", Type.GetType("System.String"))
            dt4.Columns.Add("箍筋宽度b1(mm)", Type.GetType("System.String"))
            dt4.Columns.Add("箍筋高度h1(mm)", Type.GetType("System.String"))
            dt4.Columns.Add("箍筋间距(mm)", Type.GetType("System.String"))
        End If
        If dt5 Is Nothing Then
            dt5 = New DataTable("次梁钢筋")
            dt5.Columns.Add("序号", Type.GetType("System.String"))
            dt5.Columns.Add("次梁钢筋直径(mm)", Type.GetType("System.String"))
            dt5.Columns.Add("次梁钢筋根数", Type.GetType("System.String"))
            dt5.Columns.Add("主梁宽(mm)", Type.GetType("System.String"))
        End If
        If dt6 Is Nothing Then
            dt6 = New DataTable("板钢筋")
            dt6.Columns.Add("序号", Type.GetType("System.String"))
            dt6.Columns.Add("板钢筋直径(mm)", Type.GetType("System.String"))
            dt6.Columns.Add("板钢筋间距(mm)", Type.GetType("System.String"))
            dt6.Columns.Add("主梁宽(mm)", Type.GetType("System.String"))
        End If
        If dt7 Is Nothing Then
            dt7 = New DataTable("预埋件")
            dt7.Columns.Add("序号", Type.GetType("System.String"))
            dt7.Columns.Add("埋件重量(kg)", Type.GetType("System.String"))
            dt7.Columns.Add("埋件数量", Type.GetType("System.String"))
        End If

        ' With the default arguments (Index 0, Rows 1), every table is grown or trimmed to exactly
        ' one row, unless blnFirst makes the call return at once.
        SetGridRowsSteel() '设置Gridrows的行数

        Dim i As Integer


        ' The Chinese header names used at creation are replaced by C0, C1, C2. The grid view
        ' column at the same position gets the matching FieldName, so the view must already hold
        ' at least that many columns. Filtering and sorting are turned off so that the row order
        ' keeps matching the sequence numbers.
        For i = 0 To 2
            dt1.Columns(i).ColumnName = "C" & i
            GridView1.Columns(i).FieldName = "C" & i
            GridView1.Columns(i).OptionsFilter.AllowFilter = False '关闭过滤
            GridView1.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Next

        ' C0 holds the sequence number and is kept narrow. C1 (the diameter) gets a combo box
        ' editor and C2 a text editor.
        GridView1.Columns("C0").Width = 15
        GridView1.Columns("C1").ColumnEdit = Me.RepositoryItemComboBox2
        GridView1.Columns("C1").Width = 50
        GridView1.Columns("C2").ColumnEdit = Me.RepositoryItemTextEdit1
        GridView1.Columns("C2").Width = 40

        For i = 0 To 3
            dt2.Columns(i).ColumnName = "C" & i
            GridView3.Columns(i).FieldName = "C" & i
            GridView3.Columns(i).OptionsFilter.AllowFilter = False '关闭过滤
            GridView3.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Next

        GridView3.Columns("C0").Width = 15
        GridView3.Columns("C1").ColumnEdit = Me.RepositoryItemComboBox4
        GridView3.Columns("C1").Width = 40
        GridView3.Columns("C2").ColumnEdit = Me.RepositoryItemTextEdit2
        GridView3.Columns("C2").Width = 30
        GridView3.Columns("C3").ColumnEdit = Me.RepositoryItemTextEdit2
        GridView3.Columns("C3").Width = 50


        For i = 0 To 3
            dt3.Columns(i).ColumnName = "C" & i
            GridView5.Columns(i).FieldName = "C" & i
            GridView5.Columns(i).OptionsFilter.AllowFilter = False '关闭过滤
            GridView5.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Next

        GridView5.Columns("C0").Width = 15
        GridView5.Columns("C1").ColumnEdit = Me.RepositoryItemComboBox6
        GridView5.Columns("C1").Width = 40
        GridView5.Columns("C2").ColumnEdit = Me.RepositoryItemTextEdit3
        GridView5.Columns("C2").Width = 30
        GridView5.Columns("C3").ColumnEdit = Me.RepositoryItemTextEdit3
        GridView5.Columns("C3").Width = 50

        ' The stirrup table is the only one with five columns, so this loop runs to 4 and fills C1
        ' through C4.
        For i = 0 To 4
            dt4.Columns(i).ColumnName = "C" & i
            GridView7.Columns(i).FieldName = "C" & i
            GridView7.Columns(i).OptionsFilter.AllowFilter = False '关闭过滤
            GridView7.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Next

        GridView7.Columns("C0").Width = 12
        GridView7.Columns("C1").ColumnEdit = Me.RepositoryItemComboBox8
        GridView7.Columns("C1").Width = 45
        GridView7.Columns("C2").ColumnEdit = Me.RepositoryItemTextEdit4
        GridView7.Columns("C2").Width = 55
        GridView7.Columns("C3").ColumnEdit = Me.RepositoryItemTextEdit4
        GridView7.Columns("C3").Width = 45
        GridView7.Columns("C4").ColumnEdit = Me.RepositoryItemTextEdit4
        GridView7.Columns("C4").Width = 45

        For i = 0 To 3
            dt5.Columns(i).ColumnName = "C" & i
            GridView9.Columns(i).FieldName = "C" & i
            GridView9.Columns(i).OptionsFilter.AllowFilter = False '关闭过滤
            GridView9.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Next

        GridView9.Columns("C0").Width = 15
        GridView9.Columns("C1").ColumnEdit = Me.RepositoryItemComboBox10
        GridView9.Columns("C1").Width = 60
        GridView9.Columns("C2").ColumnEdit = Me.RepositoryItemTextEdit5
        GridView9.Columns("C2").Width = 45
        GridView9.Columns("C3").ColumnEdit = Me.RepositoryItemTextEdit5
        GridView9.Columns("C3").Width = 45

        For i = 0 To 3
            dt6.Columns(i).ColumnName = "C" & i
            GridView11.Columns(i).FieldName = "C" & i
            GridView11.Columns(i).OptionsFilter.AllowFilter = False '关闭过滤
            GridView11.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Next

        GridView11.Columns("C0").Width = 15
        GridView11.Columns("C1").ColumnEdit = Me.RepositoryItemComboBox12
        GridView11.Columns("C1").Width = 50
        GridView11.Columns("C2").ColumnEdit = Me.RepositoryItemTextEdit6
        GridView11.Columns("C2").Width = 50
        GridView11.Columns("C3").ColumnEdit = Me.RepositoryItemTextEdit6
        GridView11.Columns("C3").Width = 45

        For i = 0 To 2
            dt7.Columns(i).ColumnName = "C" & i
            GridView13.Columns(i).FieldName = "C" & i
            GridView13.Columns(i).OptionsFilter.AllowFilter = False '关闭过滤
            GridView13.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Next

        ' The embedded-part grid has no combo box column: both the weight (C1) and the count (C2)
        ' use the same text editor.
        GridView13.Columns("C0").Width = 20
        GridView13.Columns("C1").ColumnEdit = Me.RepositoryItemTextEdit7
        GridView13.Columns("C1").Width = 45
        GridView13.Columns("C2").ColumnEdit = Me.RepositoryItemTextEdit7
        GridView13.Columns("C2").Width = 45

    End Sub


    ''' <summary>
    ''' Index 0 resizes all seven tables, and Index 1 to 7 resizes only the table of that number.
    ''' Any other Index changes nothing. Rows is the target row count, and new rows get preset
    ''' default values. Each table that is handled is rebound to its grid control afterwards.
    ''' </summary>
    Public Sub SetGridRowsSteel(Optional ByVal Index As Integer = 0, Optional ByVal Rows As Integer = 1)
        Dim Values1(2) As Object
        Dim Values2(3) As Object
        Dim Values3(3) As Object
        Dim Values4(4) As Object
        Dim Values5(3) As Object
        Dim Values6(3) As Object
        Dim Values7(2) As Object
        Dim i As Integer = 0

        ' While blnFirst is True, no table is resized or bound, whatever the arguments.
        If blnFirst Then
            Exit Sub
        End If

        If Index = 0 Or Index = 1 Then '纵向钢筋
            ' Slot 0 is overwritten with each new row's sequence number in the loop below. Slots 1
            ' and 2 are the defaults copied into every added row.
            Values1(0) = Rows
            Values1(1) = "8"
            Values1(2) = "6"

            ' Example: with 3 rows and Rows = 5, rows are added for i = 3 and 4 with sequence
            ' numbers 4 and 5. Equal counts fall to the Else branch, whose loop then runs zero
            ' times.
            If Rows > dt1.Rows.Count Then
                ' Grows the table up to Rows rows. Each added row takes its position as sequence
                ' number and its other values from the Values1 array.
                For i = dt1.Rows.Count To Rows - 1
                    Values1(0) = i + 1
                    dt1.Rows.Add(Values1)
                Next
            Else
                ' Removal runs from the last index down to Rows, so removing one row never shifts
                ' the index of a row still to be removed. Example: with 3 rows and Rows = 1,
                ' indices 2 and 1 go and row 0 stays, while Rows = 0 empties the table.
                For i = dt1.Rows.Count - 1 To Rows Step -1
                    dt1.Rows.RemoveAt(i)
                Next
            End If
            ' Commits the added and removed rows so that the table holds no pending row states
            ' after the resize.
            dt1.AcceptChanges()
            ' Reassigning DataSource makes the grid show the resized table.
            Me.GridControl1.DataSource = dt1

        End If

        ' Ties follow the same grow-or-trim pattern, with defaults of diameter 8, beam width 300
        ' and 6 ties per unit beam length.
        If Index = 0 Or Index = 2 Then '拉筋
            Values2(0) = Rows
            Values2(1) = "8"
            Values2(2) = "300"
            Values2(3) = "6"

            If Rows > dt2.Rows.Count Then
                For i = dt2.Rows.Count To Rows - 1
                    Values2(0) = i + 1
                    dt2.Rows.Add(Values2)
                Next
            Else
                For i = dt2.Rows.Count - 1 To Rows Step -1
                    dt2.Rows.RemoveAt(i)
                Next
            End If
            dt2.AcceptChanges()
            Me.GridControl2.DataSource = dt2
        End If

        If Index = 0 Or Index = 3 Then ' 吊筋
            Values3(0) = Rows
            Values3(1) = "8"
            Values3(2) = "5"
            Values3(3) = "600"

            If Rows > dt3.Rows.Count Then
                For i = dt3.Rows.Count To Rows - 1
                    Values3(0) = i + 1
                    dt3.Rows.Add(Values3)
                Next
            Else
                For i = dt3.Rows.Count - 1 To Rows Step -1
                    dt3.Rows.RemoveAt(i)
                Next
            End If
            dt3.AcceptChanges()
            Me.GridControl3.DataSource = dt3
        End If

        ' The stirrup defaults are diameter 8, width b1 100, height h1 120 and spacing 150.
        If Index = 0 Or Index = 4 Then '箍筋
            Values4(0) = Rows
            Values4(1) = "8"
            Values4(2) = "100"
            Values4(3) = "120"
            Values4(4) = "150"

            If Rows > dt4.Rows.Count Then
                For i = dt4.Rows.Count To Rows - 1
                    Values4(0) = i + 1
                    dt4.Rows.Add(Values4)
                Next
            Else
                For i = dt4.Rows.Count - 1 To Rows Step -1
                    dt4.Rows.RemoveAt(i)
                Next
            End If
            dt4.AcceptChanges()
            Me.GridControl4.DataSource = dt4
        End If

        If Index = 0 Or Index = 5 Then '次梁
            Values5(0) = Rows
            Values5(1) = "8"
            Values5(2) = "5"
            Values5(3) = "300"

            If Rows > dt5.Rows.Count Then
                For i = dt5.Rows.Count To Rows - 1
                    Values5(0) = i + 1
                    dt5.Rows.Add(Values5)
                Next
            Else
                For i = dt5.Rows.Count - 1 To Rows Step -1
                    dt5.Rows.RemoveAt(i)
                Next
            End If
            dt5.AcceptChanges()
            Me.GridControl5.DataSource = dt5
        End If

        If Index = 0 Or Index = 6 Then '板
            Values6(0) = Rows
            Values6(1) = "8"
            Values6(2) = "200"
            Values6(3) = "300"

            If Rows > dt6.Rows.Count Then
                For i = dt6.Rows.Count To Rows - 1
                    Values6(0) = i + 1
                    dt6.Rows.Add(Values6)
                Next
            Else
                For i = dt6.Rows.Count - 1 To Rows Step -1
                    dt6.Rows.RemoveAt(i)
                Next
            End If
            dt6.AcceptChanges()
            Me.GridControl6.DataSource = dt6
        End If
        ' The embedded-part defaults are a weight of 2 kg and a count of 6.
        If Index = 0 Or Index = 7 Then '埋件
            Values7(0) = Rows
            Values7(1) = "2"
            Values7(2) = "6"

            If Rows > dt7.Rows.Count Then
                For i = dt7.Rows.Count To Rows - 1
                    Values7(0) = i + 1
                    dt7.Rows.Add(Values7)
                Next
            Else
                For i = dt7.Rows.Count - 1 To Rows Step -1
                    dt7.Rows.RemoveAt(i)
                Next
            End If
            dt7.AcceptChanges()
            Me.GridControl7.DataSource = dt7
        End If


    End Sub

    ''' <summary>
    ''' Reads each cell of row lngNum in column order and returns False at the first cell whose text
    ''' is empty. Reaching the end returns True. The number of cells read is taken from dt1's column
    ''' count.
    ''' </summary>
    Private Function CheckData(ByVal lngNum As Short) As Boolean
        Dim i As Short

        CheckData = False

        For i = 0 To dt1.Columns.Count - 1
            If dt.Rows(lngNum).Item(i).ToString = "" Then
                Exit Function
            End If
        Next i
        CheckData = True
    End Function

    ''' <summary>
    ''' Walks every row of dt1 and stops at the first one that CheckData rejects. The message box
    ''' shows the 1-based row number, so row index 0 is reported as row 1.
    ''' </summary>
    Private Function CheckAllData() As Boolean
        Dim i As Short

        CheckAllData = False
        For i = 0 To dt1.Rows.Count - 1
            If Not CheckData(i) Then
                MsgBox("参数表中，第" & i + 1 & "行的数据不完整!")
                Exit Function
            End If
        Next i
        CheckAllData = True
    End Function

    '纵向钢筋GridControl1的下拉框
    Private Sub RepositoryItemComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox2.SelectedIndexChanged
        Dim dr As System.Data.DataRow
        ' Uses the first selected row handle of the view, which is the row being edited when the
        ' combo box value changes.
        dr = Me.GridView1.GetDataRow(Me.GridView1.GetSelectedRows(0))

        ' Column 1 is C1, the diameter column. The table is committed right away, so the picked
        ' value does not stay pending on the row.
        dr(1) = CType(sender, ComboBoxEdit).SelectedItem
        dt1.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The ties combo box updates the diameter column of the selected row in dt2, in the same way.
    ''' </summary>
    Private Sub RepositoryItemComboBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox4.SelectedIndexChanged
        Dim dr As System.Data.DataRow
        dr = Me.GridView3.GetDataRow(Me.GridView3.GetSelectedRows(0))

        dr(1) = CType(sender, ComboBoxEdit).SelectedItem
        dt2.AcceptChanges()

    End Sub

    Private Sub RepositoryItemComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox6.SelectedIndexChanged
        Dim dr As System.Data.DataRow
        dr = Me.GridView5.GetDataRow(Me.GridView5.GetSelectedRows(0))

        dr(1) = CType(sender, ComboBoxEdit).SelectedItem
        dt3.AcceptChanges()

    End Sub

    Private Sub RepositoryItemComboBox8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox8.SelectedIndexChanged
        Dim dr As System.Data.DataRow
        dr = Me.GridView7.GetDataRow(Me.GridView7.GetSelectedRows(0))

        dr(1) = CType(sender, ComboBoxEdit).SelectedItem
        dt4.AcceptChanges()

    End Sub

    Private Sub RepositoryItemComboBox10_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox10.SelectedIndexChanged
        Dim dr As System.Data.DataRow
        dr = Me.GridView9.GetDataRow(Me.GridView9.GetSelectedRows(0))

        dr(1) = CType(sender, ComboBoxEdit).SelectedItem
        dt5.AcceptChanges()

    End Sub

    Private Sub RepositoryItemComboBox12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox12.SelectedIndexChanged
        Dim dr As System.Data.DataRow
        dr = Me.GridView11.GetDataRow(Me.GridView11.GetSelectedRows(0))

        dr(1) = CType(sender, ComboBoxEdit).SelectedItem
        dt6.AcceptChanges()

    End Sub


    ''' <summary>
    ''' Val reads the leading number of the text, so an empty or non-numeric text gives 0 and
    ''' empties the table. CInt then rounds fractions to the nearest even integer, so "2.5" gives 2
    ''' rows and "3.5" gives 4.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        SetGridRowsSteel(1, CInt(Val(SpinEdit1.Text)))
    End Sub

    Private Sub SpinEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit2.EditValueChanged
        SetGridRowsSteel(2, CInt(Val(SpinEdit2.Text)))
    End Sub

    Private Sub SpinEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        SetGridRowsSteel(3, CInt(Val(SpinEdit3.Text)))
    End Sub

    Private Sub SpinEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        SetGridRowsSteel(4, CInt(Val(SpinEdit4.Text)))
    End Sub

    Private Sub SpinEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit5.EditValueChanged
        SetGridRowsSteel(5, CInt(Val(SpinEdit5.Text)))
    End Sub

    Private Sub SpinEdit6_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit6.EditValueChanged
        SetGridRowsSteel(6, CInt(Val(SpinEdit6.Text)))
    End Sub

    Private Sub SpinEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit7.EditValueChanged
        SetGridRowsSteel(7, CInt(Val(SpinEdit7.Text)))
    End Sub

    ''' <summary>
    ''' Cancelling the editor on column 0 keeps the sequence numbers set by SetGridRowsSteel from
    ''' being typed over. This check exists only for the longitudinal-bar grid.
    ''' </summary>
    Private Sub GridView1_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridView1.ShowingEditor
        If Me.GridView1.FocusedColumn.AbsoluteIndex = 0 Then
            e.Cancel = True
        Else

        End If

    End Sub


End Class
