''' <summary>
''' 关于：程序名称与版本。
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Friend WithEvents OKButton As Button

    Public Sub New()
        ' The title reuses the form's font family at 12 points in bold.
        Controls.Add(New Label With {.Text = AppTitle, .Font = New Font(Font.FontFamily, 12, FontStyle.Bold), .Location = New Point(20, 20), .AutoSize = True})
        ' Two values are shown side by side: the Vision string and the assembly version in
        ' parentheses.
        Controls.Add(New Label With {.Text = "版本 " & Vision & "   (" & My.Application.Info.Version.ToString & ")", .Location = New Point(20, 56), .AutoSize = True})
        ' This is the only button. With no CancelButton set, Escape does not close the form.
        OKButton = New Button With {.Text = "确定", .Location = New Point(300, 96), .DialogResult = DialogResult.OK}
        Controls.Add(OKButton)
        AcceptButton = OKButton
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(392, 132)
        Text = "关于 " & AppTitle
    End Sub
End Class
