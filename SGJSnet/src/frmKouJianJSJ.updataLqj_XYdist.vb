' Sets two distance fields to multiples of Txt_h and Txt_La, with the multipliers chosen by the
' combo box selection, or unlocks them for manual entry.
Partial Public Class frmKouJianJSJ
    Inherits SGJSnet.BaseForm

    Private Sub updataLqj_XYdist()
        ' For example, index 1 with h 100 and La 50 gives 200 and 150.
        Select Case Me.LComboBoxEdit1.SelectedIndex
            Case 0
                Me.LTextEdit5.Enabled = False : Me.LTextEdit6.Enabled = False
                Me.LTextEdit6.Text = Val(Me.Txt_h.Text) * 2
                Me.LTextEdit5.Text = Val(Me.Txt_La.Text) * 2
            Case 1
                Me.LTextEdit5.Enabled = False : Me.LTextEdit6.Enabled = False
                Me.LTextEdit6.Text = Val(Me.Txt_h.Text) * 2
                Me.LTextEdit5.Text = Val(Me.Txt_La.Text) * 3
            Case 2
                Me.LTextEdit5.Enabled = False : Me.LTextEdit6.Enabled = False
                Me.LTextEdit6.Text = Val(Me.Txt_h.Text) * 3
                Me.LTextEdit5.Text = Val(Me.Txt_La.Text) * 3
            Case Else
                ' Any other index keeps the current text and makes both fields editable.
                Me.LTextEdit6.Enabled = True : Me.LTextEdit5.Enabled = True
        End Select
    End Sub
End Class
