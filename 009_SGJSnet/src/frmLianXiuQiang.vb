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

End Class
