Partial Class frmLianXiuQiang

    ' Column 0 holds the row number, so its cell editor is never opened.
    Private Sub GridView1_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridView1.ShowingEditor
        If Me.GridView1.FocusedColumn.AbsoluteIndex = 0 Then
            e.Cancel = True
        End If
    End Sub

    ' The item chosen in a cell's list goes into that cell at once.
    Private Sub RepositoryItemComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox1.SelectedIndexChanged
        GridView1.SetFocusedRowCellValue(GridView1.FocusedColumn, CType(sender, DevExpress.XtraEditors.ComboBoxEdit).Text)
    End Sub

    ' The spin editor gives the number of rows of the table.
    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        SetGridRows(Val(SpinEdit1.Text))
    End Sub

    ''' <summary>
    ''' The soil-layer table (地质勘探数据表): the row number, then the columns the scheme lists for
    ''' each layer (土名称, 土层厚度, 重度, 内聚力, 内摩擦角).
    ''' </summary>
    Public dt As DataTable

    Overrides Sub InitData()
        If dt Is Nothing Then
            dt = New DataTable("Tu")
            dt.Columns.Add("序号", System.Type.GetType("System.String"))
            dt.Columns.Add("土名称", System.Type.GetType("System.String"))
            dt.Columns.Add("土层厚度(m)", System.Type.GetType("System.String"))
            dt.Columns.Add("重度(kN/m3)", System.Type.GetType("System.String"))
            dt.Columns.Add("内聚力(kPa)", System.Type.GetType("System.String"))
            dt.Columns.Add("内摩擦角(°)", System.Type.GetType("System.String"))
        End If
        SetGridRows(1)
        GridView1.Columns(1).ColumnEdit = RepositoryItemComboBox1
    End Sub

    ''' <summary>
    ''' Adds rows numbered on from the last, or removes rows from the end; rows kept keep their
    ''' entries.
    ''' </summary>
    Overrides Sub SetGridRows(Optional ByVal Rows As Integer = 1)
        Dim i As Integer
        If dt Is Nothing Then Exit Sub
        For i = dt.Rows.Count To Rows - 1
            dt.Rows.Add(CStr(i + 1))
        Next
        For i = dt.Rows.Count - 1 To Rows Step -1
            dt.Rows.RemoveAt(i)
        Next
        GridControl1.DataSource = dt
    End Sub

    ' 方案: the form's values are stored, then its scheme is written (as the strut scheme form does).
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton1.Click
        gblnWordBookOut = True
        gblnUnload = False
        Call UpdateData(True, Me)
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 36, Me, "")
    End Sub

End Class
