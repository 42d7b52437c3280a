''' <summary>
''' 帮助 → 关于 (iAbout): the program title of the running edition, its version and the folder it
''' runs from.
''' </summary>
Partial Public Class frmAbout
    Private Sub frmAbout_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.Text = "关于 " & AppTitle
        Label1.Text = AppTitle & vbCrLf & vbCrLf & _
                      "版本 " & System.Windows.Forms.Application.ProductVersion & vbCrLf & _
                      "程序位置 " & app.path
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub
End Class
