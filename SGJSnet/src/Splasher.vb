Public Class Splasher
    Public Shared mySplasher As frmSplash = Nothing
    Public Shared MySplashThread As System.Threading.Thread = Nothing

    Public Shared Sub ShowThread()
        On Error GoTo L0
        mySplasher = New frmSplash
        If MdiMain.blnMsgboxTest = False Then mySplasher.Show() : mySplasher.Update()
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ' Make sure it is only launched once. 
    Public Shared Sub Show()
        ' The field is never cleared, so the splash shows at most once.
        If MySplashThread Is Nothing = False Then Exit Sub
        MySplashThread = New System.Threading.Thread(AddressOf ShowThread)
        ' Shown on the calling (main) thread: Mono's Windows Forms hangs with two UI threads. The
        ' thread is never started, so the callers' MySplashThread.Abort() does nothing.
        ShowThread()
    End Sub

    Public Shared Property Status() As String
        Get
            If mySplasher Is Nothing Then
                Throw New InvalidOperationException("Splash   Form   not   on   screen ")
            End If
            Return mySplasher.StatusInfo
        End Get
        Set(ByVal value As String)
            ' Unlike Get, setting before the form exists is silently ignored.
            If mySplasher Is Nothing Then Exit Property
            mySplasher.StatusInfo = value
        End Set
    End Property

    Public Function yDebugForBug() As Boolean
        Return True
    End Function
End Class
