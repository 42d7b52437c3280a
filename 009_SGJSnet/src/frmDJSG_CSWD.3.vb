Partial Public Class frmDJSG_CSWD
    Inherits SGJSnet.BaseForm

    Public WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit


    Private Sub gj_c_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gj_c.SelectedIndexChanged
        Select Case gj_c.SelectedIndex
            Case 0
                alf = 0.25
            Case 1
                alf = 0.2
            Case 2
                alf = 0.3
            Case 3
                alf = 0.1
            Case 4
                alf = 0.5
            ' Any other index, including -1 when nothing is selected, keeps the previous alf and
            ' label.
            Case Else
                MsgBox("选择的运输工具系统不支持!!更正后重算。", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
        End Select
        alf_c.Text = Format(alf, "###0.00")
    End Sub

    Private Sub SpinEdit1_EditValueChanged(sender As System.Object, e As System.EventArgs)
        ' Skipped until blnLoad is set; Val turns non-numeric text into 0.
        If blnLoad Then SetGridRows(Val(SpinEdit1.Text))
    End Sub

End Class
