''' <summary>
''' 版本升级说明：显示程序目录下Doc\UpdateInfo.txt的内容。
''' </summary>
Public Class dlgUpdateInfo
    Inherits System.Windows.Forms.Form

    Friend txtInfo As TextBox

    Public Sub New()
        txtInfo = New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill}
        Controls.Add(txtInfo)
        ClientSize = New Size(520, 360)
        StartPosition = FormStartPosition.CenterParent
        Text = "版本升级说明"
    End Sub

    Private Sub dlgUpdateInfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The path is built from the program's own directory, not from the current working
        ' directory.
        Dim sFile As String = My.Application.Info.DirectoryPath & "\Doc\UpdateInfo.txt"
        If System.IO.File.Exists(sFile) Then
            ' The file is read with ReadAllText's default encoding detection.
            txtInfo.Text = System.IO.File.ReadAllText(sFile)
        Else
            ' When the file is missing, only the title and version string are shown.
            txtInfo.Text = AppTitle & " " & Vision
        End If
    End Sub
End Class
