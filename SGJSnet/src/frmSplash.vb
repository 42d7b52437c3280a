''' <summary>
''' The start-up window Splasher shows while MdiMain starts: the program title
''' and a status line. StatusInfo may be set from the starting thread.
''' </summary>
Partial Public Class frmSplash
    Private mstrStatus As String = ""

    Public Property StatusInfo() As String
        Get
            Return mstrStatus
        End Get
        Set(ByVal value As String)
            mstrStatus = value
            If Not Me.IsHandleCreated Then Exit Property
            ' Set on the window's own thread.
            If Me.InvokeRequired Then
                Try
                    Me.BeginInvoke(New Action(Sub() Label2.Text = mstrStatus))
                Catch ex As Exception
                End Try
            Else
                Label2.Text = mstrStatus
            End If
        End Set
    End Property

    Private Sub frmSplash_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Label1.Text = AppTitle
        Label2.Text = mstrStatus
    End Sub
End Class
