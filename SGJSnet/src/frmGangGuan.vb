Partial Public Class frmGangGuan

    ''' <summary>
    ''' Shows the form modally over MdiMain.frmM, so the caller resumes only after a button disposes
    ''' the form, and can then read gstrReturnVal.
    ''' </summary>
    Public Sub ShowMe()
        Me.ShowDialog(MdiMain.frmM)
    End Sub

    ''' <summary>
    ''' Joins the two texts unchecked, so an empty second box yields "48.3×".
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' The defaults give "48.3×3.6". Cancel leaves gstrReturnVal as it was.
        gstrReturnVal = Me.TextEdit1.Text & "×" & Me.TextEdit2.Text
        Me.Dispose()
    End Sub
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub
End Class
