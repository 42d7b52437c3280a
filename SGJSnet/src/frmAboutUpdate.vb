' Closes this form when SimpleButton1 raises its Click event.
Partial Public Class frmAboutUpdate
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub
End Class
