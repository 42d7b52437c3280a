' Opens the reference chosen in ComboBoxEdit3 when SimpleButton1 is clicked. Index 6 opens
' frmTable modally over frmM. Indices 0 to 5 map to a pSN key that is passed to
' frmParamShow.ShowMe2, and any other index does nothing. SimpleButton2 closes the form.
Imports DevExpress.XtraEditors

Partial Public Class frmAddendaTable
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim SN As String = ""

        If ComboBoxEdit3.SelectedIndex = 6 Then
            frmTable.ShowDialog(frmM)

        Else
            Select Case ComboBoxEdit3.SelectedIndex
                Case 0
                    SN = "1006"
                Case 1
                    SN = "1010"
                Case 2
                    SN = "1012"
                Case 3
                    SN = "1008"
                Case 4
                    SN = "1016"
                Case 5
                    SN = "1004"
            End Select
            If SN <> "" Then frmParamShow.ShowMe2(SN, False)
        End If

    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub

End Class
