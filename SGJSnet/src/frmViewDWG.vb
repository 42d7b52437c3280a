''' <summary>
''' 节点详图集 (iGraph): the node detail drawings in the folder "节点详图" beside the program. The
''' main window first starts vdconv.exe, which turns the .dwg drawings into pictures; a picture is
''' shown here, a drawing without one is opened with the program Windows has for it.
''' </summary>
Partial Public Class frmViewDWG
    Private Shared ReadOnly mPicExt() As String = {".wmf", ".emf", ".png", ".jpg", ".bmp", ".gif"}

    Public Shared Function DrawingPath() As String
        Return System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "节点详图")
    End Function

    Private Sub frmViewDWG_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Call LoadList()
    End Sub

    ''' <summary>
    ''' One line per drawing name, whether it is there as .dwg, as a picture or both.
    ''' </summary>
    Public Sub LoadList()
        ListBox1.Items.Clear()
        If Not System.IO.Directory.Exists(DrawingPath()) Then
            Label1.Text = "未找到节点详图目录：" & DrawingPath()
            Exit Sub
        End If
        Dim names As New System.Collections.Generic.SortedSet(Of String)
        For Each f As String In System.IO.Directory.GetFiles(DrawingPath())
            Dim ext As String = LCase(System.IO.Path.GetExtension(f))
            If ext = ".dwg" OrElse Array.IndexOf(mPicExt, ext) >= 0 Then
                names.Add(System.IO.Path.GetFileNameWithoutExtension(f))
            End If
        Next
        For Each n As String In names
            ListBox1.Items.Add(n)
        Next
        Label1.Text = DrawingPath()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        Dim strBase As String = System.IO.Path.Combine(DrawingPath(), ListBox1.SelectedItem.ToString())
        For Each ext As String In mPicExt
            If System.IO.File.Exists(strBase & ext) Then
                If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
                ' Read through a stream so the file is not held open.
                Using fs As New System.IO.FileStream(strBase & ext, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    PictureBox1.Image = New Bitmap(Image.FromStream(fs))
                End Using
                Label1.Text = strBase & ext
                Exit Sub
            End If
        Next
        PictureBox1.Image = Nothing
        Label1.Text = strBase & ".dwg"
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListBox1.DoubleClick
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        Dim strFile As String = System.IO.Path.Combine(DrawingPath(), ListBox1.SelectedItem.ToString() & ".dwg")
        If Not System.IO.File.Exists(strFile) Then Exit Sub
        Try
            System.Diagnostics.Process.Start(strFile)
        Catch ex As Exception
            MsgBox("无法打开图纸：" & ex.Message, MsgBoxStyle.Exclamation, "节点详图集")
        End Try
    End Sub

    Private Sub frmViewDWG_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The window is kept and only hidden; the main window shows it again.
        If e.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
