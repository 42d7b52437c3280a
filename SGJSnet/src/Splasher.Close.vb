Partial Class Splasher
    ''' <summary>
    ''' Closes the start-up window, from whatever thread; nothing happens when it is not open.
    ''' </summary>
    Public Shared Sub Close()
        Dim frm As frmSplash = mySplasher
        If frm Is Nothing OrElse frm.IsDisposed Then Exit Sub
        Try
            If frm.IsHandleCreated AndAlso frm.InvokeRequired Then
                frm.BeginInvoke(New Action(AddressOf frm.Close))
            Else
                frm.Close()
            End If
        Catch ex As Exception
            ' The window may already be gone.
        End Try
    End Sub
End Class
