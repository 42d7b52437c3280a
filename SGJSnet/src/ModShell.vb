' Starts an external program from one command string and returns whether it started. The string is
' split into an executable path and arguments, and the program runs without the shell, with its
' output redirected. It can then get a priority class, and the call waits up to a timeout. When
' mdlPublic.gblnDrawWithAcad is set and the command differs from the configured pkpm3d.exe path,
' the command goes to mdlPublic.OpenAcad instead.
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.IO

Module ModShell

  Private Const INFINITE As Integer = &HFFFF

  Private Const STARTF_USESHOWWINDOW As Integer = &H1

  '声明api函数
  Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Long

  Public Enum enSW
    SW_HIDE = 0
    SW_NORMAL = 1
    SW_MAXIMIZE = 3
    SW_MINIMIZE = 6
  End Enum

  Public Enum enPriority_Class
    NORMAL_PRIORITY_CLASS = &H20
    IDLE_PRIORITY_CLASS = &H40
    HIGH_PRIORITY_CLASS = &H80
  End Enum

  Public Sub CFGDraw(Optional strFile As String = "", Optional intK As Integer = 2)

  End Sub

  Function SuperShell(ByVal App As String, ByVal WorkDir As String, ByVal dwMilliseconds As Long, ByVal start_size As enSW, ByVal Priority_Class As enPriority_Class) As Boolean
    Dim retval As Boolean
    Dim myProcess As New Process()
    Dim AppCmd() As String
    Dim AppName As String
    Dim AppPath As String
    Dim Ext As String
    Dim strCADFile As String = mdlPublic.getCFGPath() & "pkpm3d.exe"

    If mdlPublic.gblnDrawWithAcad Then
      If strCADFile <> App Then
        Return mdlPublic.OpenAcad(App)
      End If
    End If

    ' Takes the shortest space-delimited prefix that names an existing file as the executable, so
    ' paths containing spaces work; for example, in "C:\a b\x.exe -f" the prefix "C:\a" is tested
    ' first, then "C:\a b\x.exe" matches, giving iCmd 12. If no prefix matches, the whole string
    ' is the file.
    Dim iCmd As Integer = App.Length
    Dim iSp As Integer = App.IndexOf(" "c)
    Do While iSp >= 0
      If File.Exists(App.Substring(0, iSp)) Then
        iCmd = iSp
        Exit Do
      End If
      iSp = App.IndexOf(" "c, iSp + 1)
    Loop
    Dim AppFile As String = App.Substring(0, iCmd)
    ' Expects a backslash-separated path.
    AppPath = AppFile.Substring(0, AppFile.LastIndexOf("\"))
    AppName = AppFile.Substring(AppFile.LastIndexOf("\") + 1)
    ' Ext joins the extension with the remaining text, e.g. "exe -f", so splitting on spaces
    ' yields the extension first.
    Ext = AppName.Substring(AppName.LastIndexOf(".") + 1) & App.Substring(iCmd)
    AppName = AppName.Substring(0, AppName.LastIndexOf("."))

    AppCmd = Ext.Split(" "c)
    myProcess.EnableRaisingEvents = False '进程终止时不产生Exited事件
    myProcess.StartInfo.FileName = AppPath & "\" & AppName & "." & AppCmd(0)
    ' Only a single argument is passed on; with two or more space-separated arguments, Arguments
    ' stays empty.
    If AppCmd.Length = 2 Then
      myProcess.StartInfo.Arguments = AppCmd(1)
    Else
      myProcess.StartInfo.Arguments = ""
    End If


    ' Both streams are read asynchronously after Start, so the child does not stall on a full
    ' pipe.
    myProcess.StartInfo.RedirectStandardError = True
    myProcess.StartInfo.RedirectStandardOutput = True
    myProcess.StartInfo.CreateNoWindow = True '不显示命令行窗口


    ' Joined with the system separator: Mono can't start a program in a folder named with "\".
    myProcess.StartInfo.WorkingDirectory = WorkDir.Replace("\"c, IO.Path.DirectorySeparatorChar) '进程使用的活动目录
    Select Case start_size
      Case enSW.SW_NORMAL
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
      Case enSW.SW_HIDE
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
      Case enSW.SW_MAXIMIZE
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
      Case enSW.SW_MINIMIZE
        myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
    End Select
    myProcess.StartInfo.UseShellExecute = False '是否使用操作系统shell启动
    retval = myProcess.Start()
    If retval = True Then
      ' A failed priority change is ignored; the start still counts as success.
      Try
        Select Case Priority_Class
          Case enPriority_Class.IDLE_PRIORITY_CLASS
            myProcess.PriorityClass = ProcessPriorityClass.Idle
          Case enPriority_Class.HIGH_PRIORITY_CLASS
            myProcess.PriorityClass = ProcessPriorityClass.High
          Case enPriority_Class.NORMAL_PRIORITY_CLASS
            myProcess.PriorityClass = ProcessPriorityClass.Normal
        End Select
      Catch ex As Exception
      End Try
      myProcess.BeginOutputReadLine()
      myProcess.BeginErrorReadLine()
      ' Returns after the timeout even if the program is still running.
      myProcess.WaitForExit(CInt(dwMilliseconds))  '等待结束的毫秒数
    End If
    myProcess.Dispose()
    ' Reports only whether Start succeeded, not the program's exit status.
    Return retval
  End Function

End Module
