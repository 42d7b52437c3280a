Imports SGJSnet
Imports System.Net
Imports System.Net.Sockets

' Cloud start (pkpm.ini DestInterrupt=100): 009 signs in through FileUpDown.CheckWebUser against the
' sign-in stand-in on a free loopback port, and the main window's caption shows the signed-in user.
Public Class CloudLoginTests

    <Fact>
    Public Sub ListedAccountSignsInAndTheMainWindowShowsIt()
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "sgjs-cloud-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strDir)
        File.WriteAllText(Path.Combine(strDir, "accounts.xml"),
            "<accounts><account login=""demo"" password=""demo123"" id=""A1"" name=""演示用户"" testAccount=""false"" />" &
            "<account login=""trial"" password=""trial123"" id=""A2"" name=""试用用户"" testAccount=""true"" /></accounts>")
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim strUrl As String = "http://127.0.0.1:" & CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Dim server As New LoginServer.LoginServerHost(strUrl & "/", Path.Combine(strDir, "accounts.xml"), Path.Combine(strDir, "up"))
        server.Start()
        MdiMain.cfgDestInterrupt = 100
        ' The edition's dongle key goes with the sign-in (GetDogKey); another edition asks for a reinstall.
        MdiMain.gPublicType = 0
        MdiMain.BlnLogin = False
        Dim frmMain As New frmMainDev
        MdiMain.frmM = frmMain
        Try
            Assert.True(FileUpDown.CheckWebUser(strUrl, "demo", "demo123"))
            Assert.False(MdiMain.blnTestAccount)
            Assert.Equal("管理平台: 演示用户 已登陆", frmMain.biLogin.Caption)
            FileUpDown.Logout()
            Assert.False(WCFNet.ApplicationContext.User.Identity.IsAuthenticated)

            ' The server marks this one a test account, and 009 takes it as such.
            Assert.True(FileUpDown.CheckWebUser(strUrl, "trial", "trial123"))
            Assert.True(MdiMain.blnTestAccount)
        Finally
            FileUpDown.Logout()
            MdiMain.frmM = Nothing
            MdiMain.BlnLogin = False
            MdiMain.blnTestAccount = False
            frmMain.Dispose()
            server.Dispose()
            Directory.Delete(strDir, True)
        End Try
    End Sub

End Class
