Imports SGJSnet
Imports System.Reflection
Imports System.Reflection.Emit
Imports System.Windows.Forms

' The main window's commands that start other programs. frmMainDev's handlers
' join the started program's path to Application.StartupPath, the folder of the process's own
' program; in the test host that is the test host's folder. So the ribbon item is clicked in a child
' process whose program is a one-call program written for the test into 009's build folder, where
' SGJSnet.exe and the programs that the build places beside it stand.
Public Class ExternalProgramTests

    <Fact>
    Public Sub ElectricityCommandStartsTheBuiltProgramWithItsSwitch()
        Dim strArgs() As String = ClickAndFindStarted("临时用电", "OBTEREL.exe")
        Assert.Equal(Path.Combine(MainProgramFolder(), "OBTEREL", "OBTEREL.exe"), strArgs(1))
        Assert.Equal("/PKPM_WEBCMIS", strArgs(2))
    End Sub

    <Fact>
    Public Sub ScaffoldCommandStartsItsProgramFromItsFolder()
        Dim strArgs() As String = ClickAndFindStarted("复杂脚手架", "SGJSJS.exe")
        ' The code joins the path with backslashes; Mono (MONO_IOMAP) finds JSJ/SGJSJS.exe by it.
        Assert.Equal(MainProgramFolder() & "\JSJ\SGJSJS.exe", strArgs(1))
        Assert.Equal("-MJ", strArgs(2))
    End Sub

    ' 三维图 of the formwork-support forms: SuperShell starts pkpm3d.exe in the program folder, both
    ' named with backslashes as getCFGPath gives them; the program still runs when the wait ends.
    <Fact>
    Public Sub DrawingProgramStartsInTheFolderItIsGiven()
        mdlPublic.app = New App1
        Dim strFolder As String = MainProgramFolder()
        Dim lstBefore As List(Of Integer) = Running(strFolder, "pkpm3d.exe").Keys.ToList()
        Assert.True(ModShell.SuperShell(strFolder & "\pkpm3d.exe", strFolder & "\", 3000, ModShell.enSW.SW_NORMAL, ModShell.enPriority_Class.HIGH_PRIORITY_CLASS))
        Dim started As List(Of KeyValuePair(Of Integer, String())) = NewlyRunning(strFolder, "pkpm3d.exe", lstBefore)
        Assert.Single(started)
        Process.GetProcessById(started(0).Key).Kill()
    End Sub

    ' Run in the child process: the main window's ribbon item with this caption is clicked.
    Public Shared Sub ClickRibbonItem(ByVal strCaption As String)
        Using frmMain As New frmMainDev
            Dim ribbon As DevExpress.XtraBars.Ribbon.RibbonControl = frmMain.Controls.OfType(Of DevExpress.XtraBars.Ribbon.RibbonControl)().Single()
            Dim groups As ToolStrip = ribbon.Controls.OfType(Of ToolStrip)().Single(Function(s) Not TypeOf s Is MenuStrip)
            groups.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = strCaption).PerformClick()
        End Using
    End Sub

    ' 009's build folder: tests/VBTests/bin/<Config> → SGJSnet/src/bin/<Config>.
    Friend Shared Function MainProgramFolder() As String
        Dim strTestBin As String = TestFolder()
        Return Path.GetFullPath(Path.Combine(strTestBin, "../../../../SGJSnet/src/bin", Path.GetFileName(strTestBin)))
    End Function

    Private Shared Function TestFolder() As String
        Return Path.GetDirectoryName(New Uri(GetType(ExternalProgramTests).Assembly.CodeBase).LocalPath)
    End Function

    ' Clicks the item in a child process started from 009's build folder (through click, a shared
    ' method taking the caption; ClickRibbonItem when none is given), and returns the command line
    ' (runtime, program, arguments) of the program that the click started there, which is then
    ' ended by its process id.
    Friend Shared Function ClickAndFindStarted(ByVal strCaption As String, ByVal strProgram As String, Optional ByVal click As MethodInfo = Nothing) As String()
        Dim strFolder As String = MainProgramFolder()
        Dim lstBefore As List(Of Integer) = Running(strFolder, strProgram).Keys.ToList()
        Dim strDriver As String = Path.Combine(strFolder, "ExternalProgramTests.Click.exe")
        WriteClickProgram(strDriver, strCaption, If(click, GetType(ExternalProgramTests).GetMethod(NameOf(ClickRibbonItem))))
        Try
            Dim psi As New ProcessStartInfo("mono", """" & strDriver & """") With {.UseShellExecute = False, .WorkingDirectory = strFolder}
            psi.EnvironmentVariables("MONO_PATH") = TestFolder()
            ' The child's output is not redirected: the program it starts inherits it and runs on.
            Using p As Process = Process.Start(psi)
                If Not p.WaitForExit(120000) Then p.Kill()
                Assert.Equal(0, p.ExitCode)
            End Using
            Dim lstStarted As List(Of KeyValuePair(Of Integer, String())) = NewlyRunning(strFolder, strProgram, lstBefore)
            If lstStarted.Count = 0 Then Throw New Xunit.Sdk.XunitException(strProgram & " was not started")
            Process.GetProcessById(lstStarted(0).Key).Kill()
            Return lstStarted(0).Value
        Finally
            File.Delete(strDriver)
        End Try
    End Function

    ' A program whose Main calls click(strCaption).
    Private Shared Sub WriteClickProgram(ByVal strFile As String, ByVal strCaption As String, ByVal click As MethodInfo)
        Dim name As New AssemblyName(Path.GetFileNameWithoutExtension(strFile))
        Dim asm As AssemblyBuilder = AppDomain.CurrentDomain.DefineDynamicAssembly(name, AssemblyBuilderAccess.Save, Path.GetDirectoryName(strFile))
        Dim tb As TypeBuilder = asm.DefineDynamicModule(name.Name, Path.GetFileName(strFile)).DefineType("Program", TypeAttributes.Public Or TypeAttributes.Abstract Or TypeAttributes.Sealed)
        Dim main As MethodBuilder = tb.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static, Nothing, Type.EmptyTypes)
        Dim il As ILGenerator = main.GetILGenerator()
        il.Emit(OpCodes.Ldstr, strCaption)
        il.Emit(OpCodes.Call, click)
        il.Emit(OpCodes.Ret)
        tb.CreateType()
        asm.SetEntryPoint(main, PEFileKinds.WindowApplication)
        asm.Save(Path.GetFileName(strFile))
    End Sub

    ' The processes of strProgram under strFolder that are not in lstBefore, looked for every 200 ms
    ' for up to 10 s until one is there: on a loaded machine a started process can still be on its
    ' way to the program when its starter's wait ends.
    Private Shared Function NewlyRunning(ByVal strFolder As String, ByVal strProgram As String, ByVal lstBefore As List(Of Integer)) As List(Of KeyValuePair(Of Integer, String()))
        Dim found As List(Of KeyValuePair(Of Integer, String())) = Nothing
        For i As Integer = 1 To 50
            found = Running(strFolder, strProgram).Where(Function(kv) Not lstBefore.Contains(kv.Key)).ToList()
            If found.Count > 0 Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Return found
    End Function

    ' Processes whose program (the runtime's first argument) is strProgram under strFolder:
    ' process id → command line, read from /proc.
    Private Shared Function Running(ByVal strFolder As String, ByVal strProgram As String) As Dictionary(Of Integer, String())
        Dim found As New Dictionary(Of Integer, String())
        For Each strDir As String In Directory.GetDirectories("/proc")
            Dim pid As Integer
            If Not Integer.TryParse(Path.GetFileName(strDir), pid) Then Continue For
            Try
                Dim strArgs() As String = File.ReadAllText(Path.Combine(strDir, "cmdline")).Split(ChrW(0))
                If strArgs.Length > 2 AndAlso strArgs(1).StartsWith(strFolder) AndAlso strArgs(1).EndsWith(strProgram) Then found(pid) = strArgs
            Catch ex As Exception
                ' The process ended while the list was read.
            End Try
        Next
        Return found
    End Function

End Class
