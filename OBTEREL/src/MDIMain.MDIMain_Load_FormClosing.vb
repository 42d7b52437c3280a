Imports System.IO
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports TXTextControl
Imports ADODB
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Columns
Imports System.Runtime
Imports System.Reflection
Imports Xceed
Imports GarlaVik
Imports WCFNet

Partial Public Class MDIMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private WithEvents RibbonPage7 As DevExpress.XtraBars.Ribbon.RibbonPage
    Private WithEvents FileManage As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private WithEvents RibbonPageGroup19 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private WithEvents RibbonPageGroup14 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private WithEvents RibbonPageGroup20 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private WithEvents mnuEdit As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private WithEvents RibbonPageGroup22 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private WithEvents RibbonPageGroup18 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private WithEvents RibbonPage8 As DevExpress.XtraBars.Ribbon.RibbonPage
    Private WithEvents RibbonPageGroup23 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Private WithEvents mnuCode As DevExpress.XtraBars.Ribbon.RibbonPageGroup

    '找到正在运行的另一个实例
    Public Function RunningInstance() As Process
        ' Matching is by process name first and then by the full executable path, with forward
        ' slashes in this assembly's location turned into backslashes. The first other process
        ' whose main module path equals it exactly is returned. Nothing is returned when no such
        ' process exists.
        Dim current As Process = Process.GetCurrentProcess()
        Dim Processes As Process() = Process.GetProcessesByName(current.ProcessName)

        '循环，寻找现有的实例
        For Each process As Process In Processes
            '忽略当前实例
            If process.Id <> current.Id Then
                '确认文件在同一位置，在运行的实例的进行匹配。
                If Assembly.GetExecutingAssembly().Location.Replace("/", "\") = process.MainModule.FileName Then
                    '返回另一个实例
                    Return process
                End If
            End If
        Next
        '没有，返回其他
        Return Nothing
    End Function
    '把窗口恢复在前台
    Public Sub HandleRunningInstance(ByVal instance As Process)
        ' The window is restored first with the Win32 show-normal command 1, and only then brought
        ' to the foreground, so a minimized instance becomes visible before it is activated.
        ShowWindowAsync(instance.MainWindowHandle, 1)
        SetForegroundWindow(instance.MainWindowHandle)
    End Sub
    ''' <summary>
    ''' Applies the background rule: when Panel2 is under 1100 wide (client width) or under 737
    ''' high, a centred image is stretched; otherwise a stretched image is centred. For example,
    ''' 1024×768 gives Stretch and 1280×800 gives Center. Layouts other than Center and Stretch are
    ''' never changed. The same rule runs on resize and at the end of Load.
    ''' </summary>
    Private Sub MDIMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Me.Visible = True Then
            If SplitContainer1.Panel2.ClientSize.Width < 1100 Or SplitContainer1.Panel2.Height < 737 Then
                If SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Center Then
                    SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Stretch
                End If
            Else
                If SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Stretch Then
                    SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Center
                End If
            End If
        End If
    End Sub

    Private Sub MDIMain_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        ' The Visible test skips resizes made during Load, where the form is hidden until the
        ' licence checks pass.
        If Me.Visible = True Then
            If SplitContainer1.Panel2.ClientSize.Width < 1100 Or SplitContainer1.Panel2.Height < 737 Then
                If SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Center Then
                    SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Stretch
                End If
            Else
                If SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Stretch Then
                    SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Center
                End If
            End If
        End If
    End Sub

    Private Sub MDIMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form stays hidden through the instance and licence checks and is shown again at the
        ' end of those checks.
        Me.Visible = False
#Disable Warning BC42016 ' 在 值 和 类型 之间进行隐式转换 。
        ' IIf(True, …) always yields the first title.
        AppTitle = IIf(True, "PKPM施工现场临时用电设计软件", "PKPM施工现场临时用电计算软件(筑业版)")
#Enable Warning BC42016 ' 在 值 和 类型 之间进行隐式转换 。
        '检查是否有另一个实例在程序运行
        If Not bnRun Then
            MessageBox.Show("已经有一个临时用电程序正在运行！")
            End
        End If

        Me.XtraTabMain.Visible = False
        IsCheckKey = True
        Dim Cmd As String
        ' Only an exact command line of "/PKPM_WEBCMIS" turns the licence check off.
        Cmd = Command()
        If Cmd = "/PKPM_WEBCMIS" Then
            IsCheckKey = False
        End If
        Dim inif As New WINIF
        ' The configuration is read only while cfgDestInterrupt is still 0. The pkpm.ini in the
        ' program folder is tried first; if none exists, the pkpm.ini in the registry cfg folder
        ' is used, and with no registry entry the value is 126. If the program-folder ini lacks
        ' DestInterrupt, Val("") leaves the value at 0. idleMinute and strYun are replaced only by
        ' non-empty entries.
        If (cfgDestInterrupt = 0) Then
            If Dir(My.Application.Info.DirectoryPath & "\pkpm.ini") <> "" Then
                inif.Fname = My.Application.Info.DirectoryPath & "\pkpm.ini"
                inif.Lpname = "CFG_DEVICE"
                cfgDestInterrupt = Val(inif.GetString("DestInterrupt", ""))
                If inif.GetString("idleMinute", "") <> "" Then
                    idleMinute = Val(inif.GetString("idleMinute", ""))
                End If
                If inif.GetString("yunString", "") <> "" Then
                    strYun = inif.GetString("yunString", "")
                End If
            Else
                Dim pkey As String
                pkey = Trim(getRegEntry("HKEY_LOCAL_MACHINE\software\pkpm\main\path", "cfg"))
                If pkey = "" Then
                    cfgDestInterrupt = 126
                Else
                    Dim pValue As String = pkey
                    inif.Fname = pValue & "\pkpm.ini"
                    inif.Lpname = "CFG_DEVICE"
                    cfgDestInterrupt = Val(inif.GetString("DestInterrupt", ""))
                    If inif.GetString("idleMinute", "") <> "" Then
                        idleMinute = Val(inif.GetString("idleMinute", ""))
                    End If
                    If inif.GetString("yunString", "") <> "" Then
                        strYun = inif.GetString("yunString", "")
                    End If
                End If
            End If
        End If
        ' Each mode runs its own check, and a failure shows a message and ends the process. Any
        ' value not listed, including 0, ends the process with no message.
        If IsCheckKey Then
            Select Case cfgDestInterrupt
                Case 300 ' 正式版
                    If Not CheckCert() Then
                        MsgBox("请正确注册PKPM授权!", , AppTitle)
                        End
                    End If
                Case 126, 255 '网络/单机加密锁
                    If Not CheckDog(False) Then
                        MsgBox("请插入PKPM加密狗!", , AppTitle)
                        End
                    End If
                Case 100
                    If Not LoginWebUser() Then
                        MsgBox("PKPM云平台版验证失败!", , AppTitle)
                        End
                    End If
                Case Else
                    End
            End Select
        End If
        Xceed.Words.NET.Licenser.LicenseKey = "YOUR-WORDS-LICENSE-KEY"
        Xceed.Document.NET.Licenser.LicenseKey = "YOUR-DOCUMENT-LICENSE-KEY"
        ' Only mode 100, the one checked by LoginWebUser, starts the one-second Timer1 and stores
        ' the current cursor position in lastPoint.
        If cfgDestInterrupt = 100 Then
            Timer1.Interval = 1000
            Timer1.Start()
            GetCursorPos(lastPoint)
        End If
        Me.Visible = True
        ' FileExt must be set before DialogFilter is built, giving
        ' "PKPM临时用电工程文件(*.OBTEREL)|*.OBTEREL".
        FileExt = ".OBTEREL"
        DialogFilter = "PKPM临时用电工程文件(*" & FileExt & ")|*" & FileExt
        Me.WindowState = FormWindowState.Maximized
        Me.Text = AppTitle
        ' Both IIf(True, …) calls take their first branch, so the form gets the system Control
        ' colour and PicContainer always gets &HFFFFC0.
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(IIf(True, System.Drawing.ColorTranslator.ToOle(System.Drawing.SystemColors.Control), System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)))
        PicContainer.BackColor = System.Drawing.ColorTranslator.FromOle(IIf(True, &HFFFFC0, &HDBA03B))
        ' Menus stay disabled until a project is opened. The device database is connected before
        ' it is read.
        setItemEnable(False)
        InitWireArea()
        ConnectDevDB()
        ReadDevDB()
        ReadParaFormDB()
        IDUnSelected()
        SetPromptTxt("程序初始化完毕", "打开或新建一个文件开始进行临时用电设计")   '12.02.28增加
        ' ClientForm.exe is started only when it exists in the startup folder, and the form does
        ' not wait for it to finish.
        If File.Exists(Application.StartupPath & "\\ClientForm.exe") Then
            Dim objprocess As New System.Diagnostics.Process()
            objprocess.StartInfo.FileName = "ClientForm.exe"
            objprocess.StartInfo.Arguments = "check;;27;"
            objprocess.StartInfo.RedirectStandardOutput = True
            objprocess.StartInfo.UseShellExecute = False    ' 是否使用系统外壳程序启动
            objprocess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            objprocess.Start()
        End If
        '最封近打开的文件菜单初始化
        arMRUList = New MRUArrayList(pcAppMenuFileLabels, imageCollection3.Images(0), imageCollection3.Images(1))
        ' Clicking a recent-file label opens that file through OnMRUFileLabelClicked. The list is
        ' then filled from the MRU file in the program folder.
        AddHandler arMRUList.LabelClicked, AddressOf OnMRUFileLabelClicked
        InitMostRecentFiles(arMRUList)
        Cursor.Current = Cursors.Default
        Me.Cursor = Cursors.Default

        ' The background rule is applied once here because the Activated and resize handlers ran
        ' while the form was still hidden.
        If SplitContainer1.Panel2.ClientSize.Width < 1100 Or SplitContainer1.Panel2.Height < 737 Then
            If SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Center Then
                SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Stretch
            End If
        Else
            If SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Stretch Then
                SplitContainer1.Panel2.BackgroundImageLayout = ImageLayout.Center
            End If
        End If
    End Sub

    Private Sub MDIMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
          Handles Me.FormClosing
        ' When the project has unsaved changes, the prompt is Yes/No/Cancel (3) with the
        ' information icon (64). Cancel aborts the close, Yes saves, and No drops the changes.
        ' With no unsaved changes, a Yes/No prompt (4) confirms the exit, and No aborts it.
        Dim iResponse As Short
        If IsProjDirty Then
            iResponse = MsgBox("是否保存对工程的修改?", 3 + 64, AppTitle)
            If iResponse = MsgBoxResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf iResponse = MsgBoxResult.Yes Then
                SaveDatabase()
            End If
        Else
            iResponse = MsgBox("是否确定退出?", 4 + 64, AppTitle)
            If iResponse = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Parameters, the device database and the list of open files are saved even when project
        ' changes were dropped. After that, the connections and recordsets are released.
        SaveParaToDB()
        SaveDevDB()
        SaveOpenFile()
        DEVDbcon = Nothing
        DevRe = Nothing
        DevKindRe = Nothing
        DevVersionRe = Nothing
        Dbcon = Nothing
        GXRe = Nothing
        FPXRe = Nothing
        EGRe = Nothing
        ' This writes the same file that InitMostRecentFiles reads at startup.
        SaveMostRecentFiles(arMRUList, My.Application.Info.DirectoryPath & "\" & MRUArrayList.MRUFileName)
        ' The key or session released matches the mode chosen at load. Other modes release
        ' nothing.
        Select Case cfgDestInterrupt
            Case 126, 255 '网络锁
                closekey()
            Case 100
                mduCommon.Logout()
            Case 300 ' 正式版
                mduCommon.closenetkey_Cert()
        End Select
        mutex.ReleaseMutex()
    End Sub

    '最封近打开的文件菜单初始化
    Private Sub InitMostRecentFiles(ByVal arList As MRUArrayList)
        ' The MRU file is always taken from the program folder, not from the project folder.
        Dim strName As String = My.Application.Info.DirectoryPath & "\" & MRUArrayList.MRUFileName

        arMRUList.Init(strName, "")
    End Sub

    Private Sub SaveMostRecentFiles(ByVal arList As MRUArrayList, ByVal fileName As String)
        Try
            Dim streamWriter As StreamWriter = File.CreateText(fileName)
            ' Entries are written from the last index down to the first, one "path,checked" line
            ' each, for example "D:\p\a.OBTEREL,True". Any I/O error is swallowed, so closing the
            ' form is never blocked.
            For i As Integer = arList.Count - 1 To 0 Step -1

                streamWriter.WriteLine(String.Format("{0},{1}", _
                                                arList(i).ToString(), _
                                                arList.GetLabelChecked(arList(i).ToString())))

            Next
            streamWriter.Close()

        Catch
        End Try
    End Sub

End Class
