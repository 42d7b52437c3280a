''' <summary>
''' Shows a modeless wait prompt over MDIMain and forces it to paint immediately.
''' </summary>
Public Class dlgMessage
    ''' <summary>
    ''' Because WaitInfo is ByRef, a caller's empty variable gets the default text.
    ''' </summary>
    Public Sub PleaseWait(Optional ByRef WaitInfo As String = "")
        '考虑到要在不同的过程中显示提示框，且提示信息不同，所以改为参数，但默认为'正在组织数据，请稍候．．．'字符串，以此保证兼容旧版本
        If WaitInfo = "" Then WaitInfo = "正在组织数据，请稍候．．．"
        lblPrompt.Text = WaitInfo
        Me.Show(MDIMain)
        ' Refresh and DoEvents paint the label before the caller's busy work holds the thread.
        Me.Refresh()
        Application.DoEvents()
    End Sub

    Private Sub MsgForm_FormClosed(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
End Class
