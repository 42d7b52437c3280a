' Fills two text boxes with doubled or tripled values from two combo boxes, picking the
' multipliers by another combo box's selected index; indices 0–2 lock the boxes, any other index
' unlocks them.
Partial Public Class frmPanKouJSJ2021
    Inherits BaseForm

    Public WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit

#Region " 加大计算表有关新增变量"
    Private Sub updataLqj_XYdist()
        Select Case LComboBoxEdit1.SelectedIndex
            Case 0
                LTextEdit5.Enabled = False
                LTextEdit6.Enabled = False
                ' Val reads leading numeric text, so "1.5" gives 3 and non-numeric text gives 0.
                LTextEdit6.Text = Val(ComboBoxEdit8.Text) * 2
                LTextEdit5.Text = Val(ComboBoxEdit7.Text) * 2
            Case 1
                LTextEdit5.Enabled = False
                LTextEdit6.Enabled = False
                LTextEdit6.Text = Val(ComboBoxEdit8.Text) * 2
                LTextEdit5.Text = Val(ComboBoxEdit7.Text) * 3
            Case 2
                LTextEdit5.Enabled = False
                LTextEdit6.Enabled = False
                LTextEdit6.Text = Val(ComboBoxEdit8.Text) * 3
                LTextEdit5.Text = Val(ComboBoxEdit7.Text) * 3
            ' Index -1 (no selection) lands here, keeping earlier text for manual editing.
            Case Else
                LTextEdit6.Enabled = True
                LTextEdit5.Enabled = True
        End Select
    End Sub

#End Region

End Class
