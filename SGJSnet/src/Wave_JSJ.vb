''' <summary>
''' 波浪力 inputs of the cofferdam forms (frmSingleBanPeg and the others Data.UpdateDataWY serves); Data
''' stores the values. The inputs are used only while 考虑波浪力 is ticked.
''' </summary>
Partial Public Class Wave_JSJ
    Private Sub SetControl()
        TextEdit1.Enabled = CheckEdit1.Checked
        TextEdit2.Enabled = CheckEdit1.Checked
        TextEdit3.Enabled = CheckEdit1.Checked
        TextEdit4.Enabled = CheckEdit1.Checked
        ComboBoxEdit1.Enabled = CheckEdit1.Checked
    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        Call SetControl()
    End Sub

    Private Sub Wave_JSJ_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Call SetControl()
    End Sub
End Class
