' Holds the program's global startup state and its entry point. main reads the device mode from an
' ini file or from the registry through GetDestInterrupt, then stops unless that mode is 100 or
' 300. It then hands over to MainInterface, which parses the command line into gPublicType and
' CmdArr and checks licensing by web login, network licence or dongle. After that it picks the
' window title, opens the encrypted system SQLite database and runs frmMainDev until it closes.
' The licence routines fill the shared flags DogKeyNum, gUpdate20 to gUpdate22, gVersion and
' gPublicDog, and the title logic and the rest of the program read them. When the main form
' closes, main releases the key or logs out of the web platform, kills the popup process and may
' start the updater.
Imports System.Data.SQLite
Imports System.Threading
Imports Xceed.Words.NET
Imports Microsoft.Win32

Module MdiMain

    ''' <summary>
    ''' Product type parsed from the command line in MainInterface. It selects the title, the
    ''' required licence sub-modules and the dongle parameters. Examples are 0/13, 1, 2, 4, 9, 19,
    ''' 99, 999, 888, 16 and 201.
    ''' </summary>
    Public gPublicType As Integer
    ''' <summary>
    ''' Set True only when gPublicType is 16.
    ''' </summary>
    Public gCFGLoad_No As Boolean
    ''' <summary>
    ''' Set to 1 by CheckDogKey or CheckDogKeyLicense when the licence check succeeds, and reset to
    ''' 0 when it fails or raises an error.
    ''' </summary>
    Public gPublicDog As Integer

    ''' <summary>
    ''' Set by GetTestAccount. When True, MainInterface switches the title to the trial title and
    ''' marks generated reports as trial output.
    ''' </summary>
    Public blnTestAccount As Boolean = False
    ''' <summary>
    ''' Set when the licence holds sub-module 300, or when the user declines to open the
    ''' authorization tool in yMsgBoxYesNo. MainInterface then uses the cloud trial title.
    ''' </summary>
    Public blnTestCloudAccount As Boolean = False

    ''' <summary>
    ''' Device mode from the ini key DestInterrupt. In main, 100 means web login and 300 means local
    ''' licence, and any other value stops startup. GetDestInterrupt turns 0 or a missing value into
    ''' 300, and MainInterface may force it to 300 or 999.
    ''' </summary>
    Public cfgDestInterrupt As Integer

    Public AppTitle As String
    Public ThisApp As String
    Public ThisKey As String
    Public gSkinName As String
    Public gFunName As String
    Public gFunWinName As String

    ''' <summary>
    ''' Work directory taken from the line that follows "WORK" in the CFGPATH file. main falls back
    ''' to app.path when it stays empty.
    ''' </summary>
    Public PKPMWORKPATH As String = ""

    ''' <summary>
    ''' Set to 2 for mode 100 and 3 for mode 300. Type 4 with a value of 2 gets the cloud title and
    ''' gVersion 2.
    ''' </summary>
    Public gUpMode = 0

    ''' <summary>
    ''' Edition number. CheckDogKeyLicense sets it for types 4 and 99 before the title Select reads
    ''' it, and the title Select sets it directly for the other types.
    ''' </summary>
    Public gVersion = 0
    ''' <summary>
    ''' When 1, main launches the updater after the main form closes.
    ''' </summary>
    Public gUpdate = 1
    ''' <summary>
    ''' Five command-line fields: the switch in slot 0 and its arguments in slots 1 to 4.
    ''' MainInterface clears the unused slots so a plain numeric argument leaves them empty.
    ''' </summary>
    Public CmdArr(4) As String

    ''' <summary>
    ''' Connection to SGJSSYS.dll, which is opened as an encrypted SQLite database. It is opened
    ''' once in MainInterface and stays open while frmM runs.
    ''' </summary>
    Public sysConn As SQLiteConnection


    Public curForm


    Public gObj

    ''' <summary>
    ''' Main form. It is created early in MainInterface but shown only by Application.Run at the
    ''' end, so any earlier End leaves it unshown.
    ''' </summary>
    Public frmM As frmMainDev

    Private bnRun As Boolean
    Public mutex As System.Threading.Mutex

    ''' <summary>
    ''' Set to app.path just before the system database is opened.
    ''' </summary>
    Public conSTRF As String = ""
    ''' <summary>
    ''' Set True by CheckDogKeyLicense for type 19. CheckDogKey resets it and sets it again from the
    ''' dongle number in mode 126.
    ''' </summary>
    Public BlnIfNotNew As Boolean = False
    ''' <summary>
    ''' Read as a number from the ini; Val of a missing key gives 0.
    ''' </summary>
    Public BlnWindowsXP As Integer = 0
    ''' <summary>
    ''' Idle limit in minutes. The ini may override it, but any value that parses to zero or less
    ''' falls back to 120.
    ''' </summary>
    Public idleMinute As Integer = 120
    Public BlnPointActive As Boolean = True

    ''' <summary>
    ''' Native drawing export in DrawOut2.dll. As a VB Declare with no charset keyword, its string
    ''' arguments are passed as ANSI.
    ''' </summary>
    Declare Sub DRAWOUT Lib "DrawOut2.dll" (ByVal nType As Integer, ByVal strParam As String, ByVal strPath As String)

    Public blnIsOpen As Boolean = False
    ''' <summary>
    ''' When True, the splash screen is skipped. MainInterface sets it for command argument 999 and
    ''' for gPublicType 999.
    ''' </summary>
    Public blnMsgboxTest As Boolean = False

    ''' <summary>
    ''' Raw command line. When there is none it holds "0", because the integer 0 is converted to
    ''' text.
    ''' </summary>
    Public gStrCmd As String = ""

    ''' <summary>
    ''' Credentials for the web management platform. InitLogin clears every field and GetLoginInfo
    ''' fills only UserName.
    ''' </summary>
    Public Structure myLogin
        Dim LoginAddress As String
        Dim LoginName As String
        Dim PassWord As String
        Dim UserName As String
    End Structure
    ''' <summary>
    ''' Current login shared by InitLogin and GetLoginInfo.
    ''' </summary>
    Public gLogin As myLogin

    ''' <summary>
    ''' Plain data holder. yLogin and yfun are structures, so reading either property returns a
    ''' copy, and a field of the stored value cannot be changed through the property.
    ''' </summary>
    Public Class Person
        Public Property Name As String
        Public Property FullName As String
        Public Property Age As Integer
        Public Property Position As String
        Public Property Children As List(Of String)
        Public Property IsStudent As Boolean
        Public Property yLogin As myLogin
        Public Property yfun As yfun
    End Class

    ''' <summary>
    ''' Value-type bundle of a login, a flag and a Single. It is copied on every assignment.
    ''' </summary>
    Public Structure yfun
        Dim m_Login As myLogin
        Dim IsOrNot As Boolean
        Dim m_ff As Single
    End Structure


    ''' <summary>
    ''' Licensed sub-module flags for indexes 0 to 20. CheckDogKeyLicense clears them all, sets
    ''' index i when the key holds sub-module i, and then adds the implied grants.
    ''' </summary>
    Public DogKeyNum(20) As Boolean
    Public Const conTest As Integer = 0
    Public Const nMark_Version As Integer = 0
    Public Const gDebugVesion As Boolean = False
    Public YNFangAn_nMark As Integer

    Public BlnLogin As Boolean = False

    Public Const blnEXE As Boolean = True

    ''' <summary>
    ''' XML input path, used only for gPublicType 888.
    ''' </summary>
    Public strXmlFilename As String

    Public Const strYear As String = "2026"
    Public Const strDate As String = "2026.04.22"

    Public y_PK_WK As Integer = 0

    Public y_GuiFan As Integer

    ''' <summary>
    ''' Upgrade entitlements, all True by default. CheckDogKeyLicense clears all three and sets them
    ''' again from sub-modules 11, 12 and 13, and gUpdateCheck reads them by version string.
    ''' </summary>
    Public gUpdate20 As Boolean = True
    Public gUpdate21 As Boolean = True
    Public gUpdate22 As Boolean = True

    ''' <summary>
    ''' Popup process started by RunPopAdd and killed at the end of main.
    ''' </summary>
    Private pPop As Process

    Public mstrFileName As String = ""

    ''' <summary>
    ''' Startup sequence: set the version strings, show the splash, read the device mode, gate on
    ''' mode, register skins, refuse duplicates, then run MainInterface. MainInterface blocks while
    ''' the main form runs, and the cleanup after it runs only if MainInterface returns instead of
    ''' calling End.
    ''' </summary>
    <STAThread()>
    Sub main()

        ThisApp = "SGJS"
        ThisKey = "File"

        ' Default title. MainInterface replaces it for each product type once licensing succeeds.
        AppTitle = "建筑施工安全设施计算软件2026版_" & strDate

        ' These version strings must be set before MainInterface appends strVersion to every title
        ' it builds.
        strVersionNumber = "版本号：V6.2.0_" & strDate
        strVersion = "_" & strDate
        strVersionBook = strDate

        ' blnMsgboxTest still holds its initial False here, so the splash is shown. Only
        ' MainInterface changes the flag later.
        If blnMsgboxTest = False Then

            '界面设定
            Splasher.Show()

        End If

        Splasher.Status = "请稍候，正在启动软件..."

        ' app must exist before GetDestInterrupt, because that method reads app.path to find the
        ' ini file.
        app = New App1

        ' Fills cfgDestInterrupt, idleMinute, BlnWindowsXP, strYun and possibly PKPMWORKPATH.
        ' GetDestInterrupt never leaves cfgDestInterrupt at 0.
        GetDestInterrupt()

        ' No WORK entry was found in CFGPATH, so the executable's folder serves as the work path.
        If PKPMWORKPATH.Length = 0 Then PKPMWORKPATH = app.path

        Dim strToday As String
        strToday = Now.Year & "." & Now.Month & "." & Now.Day

        ' Only modes 100 and 300 continue. For example, an ini with DestInterrupt=126 falls into
        ' the Else branch, closes the splash, shows the unsupported-edition message and returns
        ' without running any form.
        If cfgDestInterrupt = 100 Then
            gUpMode = 2
        ElseIf cfgDestInterrupt = 300 Then
            gUpMode = 3
            Splasher.Status = "请稍候，正在初始化数据..."
        Else

            ' The splash runs on its own thread. That thread is stopped and the form closed before
            ' the message box appears, so the message is not hidden behind the splash.
            Splasher.MySplashThread.Abort()
            Splasher.Close()

            MsgBox("安全计算系列程序V6.0版仅支持授权版和云平台版！")

            Exit Sub
        End If


        ' Registers the Xceed Words license before any DocX document is created by report code.
        Licenser.LicenseKey = "<XCEED_LICENSE_KEY>"


        Reg_ocx_dll()

        ' Skin registration and visual-style setup happen before MainInterface creates frmMainDev
        ' and its forms.
        DevExpress.UserSkins.OfficeSkins.Register()

        DevExpress.Skins.SkinManager.EnableFormSkins()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        ' Ends the process when too many copies are already running.
        TwoStart()

        gSkinName = "Office 2010 Blue"


        ' Does not return until frmM closes, unless a check fails and MainInterface returns early.
        ' The End statements inside it skip all cleanup below.
        MainInterface()

        ' Web mode ends its platform session. Every other mode releases the licence key instead.
        If cfgDestInterrupt = 100 Then
            Call FileUpDown.Logout()
        Else
            '关闭锁
            closekey()
        End If

        '关闭软件版本管理弹窗进程
        On Error Resume Next
        ' The On Error Resume Next above lets this continue when pPop is Nothing or was never
        ' started because a PopWindow process already existed.
        pPop.Kill()

        '******升级程序******
        '仅在发布版运行升级
        If gUpdate = 1 Then
            ' gUpdate is 1 by default, so the updater check runs after the main form closes.
            ' CheckLatest does not use the mode passed to it.
            CheckLatest(cfgDestInterrupt)
        End If

    End Sub
#Region "主接口"
    '只能打开一个软件界面,重复时退出
    Sub TwoStart()
        ' UBound of the process array is the count minus one, so this ends the process when four
        ' or more processes share this executable's name. For example, three earlier copies plus
        ' this one give UBound 3. End terminates at once, without returning to main.
        Try
            'UBound返回数组的上限
            If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 2 Then
                Splasher.MySplashThread.Abort()
                Splasher.Close()
                ' nType 0 shows only the exit button. yMsgBoxYesNo also calls closekey before it
                ' shows the dialog.
                yMsgBoxYesNo(AppTitle & "已经在运行！")
                End
            End If
        Catch ex As Exception
            Splasher.Close()
            MsgBox("系统错误:" & Err.Description, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Parses the command line into gPublicType and CmdArr, checks licensing for the device mode,
    ''' builds AppTitle, opens the system database and runs frmM. Each licence or login failure
    ''' calls End, which stops the process outright, whereas a missing or unopenable database makes
    ''' the method return to main.
    ''' </summary>
    Private Sub MainInterface()

        ' Resets the shared project arrays to a single empty slot before any project data loads.
        ReDim mProItemData(0)
        ReDim mstrdata(0)

        ReDim mSubProData(0)
        ReDim mProData(0)
        ReDim mDirData(0)

        Dim ini As WINIF

        '启动参数 
        If Command() = "" Then
            ' With no arguments gStrCmd becomes "0", so Val gives type 0 and the Case 0, 13 title
            ' applies.
            gStrCmd = 0
        Else
            gStrCmd = Command()
        End If
        ' Val reads leading digits only. For example, "999" enables test mode, and "/x" gives 0.
        Dim nType As Integer = Val(gStrCmd)

        If nType = 999 Then
            blnMsgboxTest = True
        End If

        ' Created before the licence checks, but shown only if every check passes and
        ' Application.Run is reached.
        frmM = New frmMainDev
        gblnInstWord = True

        gclsOutPut = New clsOutPut

        frmTestMyControl = New frmTestMyControl1

        ' Replaces the App1 instance that main created. Code after this line reads paths from the
        ' new one.
        app = New App1

        '检查关键文件
        If Not CheckFiles() Then
            ' CheckFiles has already shown its own message. This adds the incomplete-install exit
            ' dialog and then ends the process.
            Splasher.MySplashThread.Abort()
            Splasher.Close()

            Dim ystr As String
            ystr = "JS文件不完整，请检查后重新启动"
            yMsgBoxYesNo(ystr)

            End
        End If


        Dim strvalue = "hello world"
        Dim hashcode As Integer = strvalue.GetHashCode


        ' The first space-separated field decides which command-line form follows.
        CmdArr(0) = GetSubStr(gStrCmd, 1, " ")
        ' Cleared so that a plain numeric argument leaves the argument slots empty for later
        ' checks such as CmdArr(1).Length.
        CmdArr(1) = ""
        CmdArr(2) = ""
        CmdArr(3) = ""
        CmdArr(4) = ""

        If True Then
            ' Quoted form: the switch arrives with its literal quotes. It is rewritten to the bare
            ' switch, and fields 2 to 5 are split on quote-space-quote. Any stray leading or
            ' trailing quote is then trimmed, so a field returned as "abc becomes abc.
            If CmdArr(0) = """/PKPM_WEBCMIS1""" Then
                CmdArr(0) = "/PKPM_WEBCMIS"
                For i As Integer = 1 To UBound(CmdArr)
                    CmdArr(i) = GetSubStr(gStrCmd, i + 1, """ """)
                    If CmdArr(i).StartsWith("""") Then
                        CmdArr(i) = CmdArr(i).Substring(1)
                    End If
                    If CmdArr(i).EndsWith("""") Then
                        CmdArr(i) = CmdArr(i).Substring(0, CmdArr(i).Length - 1)
                    End If
                Next
                ' Both web switch forms run as type 4.
                gPublicType = 4
            ElseIf CmdArr(0) = "/PKPM_WEBCMIS" Then
                ' Unquoted form: fields 2 and 3 go to CmdArr(1) and CmdArr(2), and slots 3 and 4
                ' stay empty.
                CmdArr(1) = GetSubStr(gStrCmd, 2, " ")
                CmdArr(2) = GetSubStr(gStrCmd, 3, " ")
                gPublicType = 4
            ElseIf CmdArr(0) = "/PKPM_WEBCMISZJ" Then
                ' The regional variant is rewritten to the base switch, so the web-login branch
                ' and IsUpload treat it the same way. It still selects type 9.
                CmdArr(0) = "/PKPM_WEBCMIS"
                CmdArr(1) = GetSubStr(gStrCmd, 2, " ")
                CmdArr(2) = GetSubStr(gStrCmd, 3, " ")
                gPublicType = 9
            Else
                ' Any other first token makes the whole command line numeric. For example, "19"
                ' selects type 19, and text with no leading digits gives 0.
                gPublicType = Val(gStrCmd)

            End If

        Else

            gPublicType = 888 'XML结果输入
            strXmlFilename = CmdArr(0)
        End If


        ' Repeated here because GetDestInterrupt runs from main before gPublicType is parsed, so
        ' its own check for 16 sees the default 0.
        If gPublicType = 16 Then
            gCFGLoad_No = True
        End If

        ' Type 201 only opens the document merge dialog and exits. It runs no licence check and
        ' shows no main form.
        If gPublicType = 201 Then
            WriteBookTest()

            End
        End If

        Dim strptam As String = ""

        ' Type 888 writes a report from a fixed XML path and skips licensing and the main form.
        ' MainInterface then returns and main runs its cleanup.
        If gPublicType = 888 Then
            strXmlFilename = "H:\\安全计算软件相关\\121212.xml"

            Dim clsX As New clsXmlApp
            clsX.clsXmlWriteBook(strXmlFilename, "")
        Else

            ' The command line overrides the ini mode. Type 99 forces the local-licence mode 300,
            ' and type 999 forces test mode 999.
            If gPublicType = 99 Then
                cfgDestInterrupt = 300
            End If
            If gPublicType = 999 Then
                cfgDestInterrupt = 999
            End If

            ' Web mode always closes the splash for the login step. A failed login ends the
            ' process, and a successful one shows the splash again.
            If cfgDestInterrupt = 100 Then
                Splasher.Close()
                If CmdArr(0) = "/PKPM_WEBCMIS" Then
                    ' When CmdArr(1) carries a value, no user check runs here. Otherwise the
                    ' credentials in slots 2 to 4 are checked.
                    If CmdArr(1).Length > 0 Then
                    Else
                        If Not FileUpDown.CheckWebUser(CmdArr(2), CmdArr(3), CmdArr(4)) Then
                            End
                        End If
                    End If
                Else
                    ' Launched without a web switch, the user logs in interactively.
                    If Not FileUpDown.LoginWebUser() Then
                        End
                    End If
                End If

                If blnMsgboxTest = False Then
                    Splasher.Show()
                End If
                Splasher.Status = "请稍候，正在初始化数据..."
            Else
                ' Test mode 999 skips every licence and login check.
                If cfgDestInterrupt = 999 Then

                    cfgDestInterrupt = 999
                ElseIf cfgDestInterrupt = 998 Then
                    Splasher.MySplashThread.Abort()
                    Splasher.Close()

                    If Not FileUpDown.LoginWebUser() Then
                        End
                    End If

                    cfgDestInterrupt = 999

                    If blnMsgboxTest = False Then
                        Splasher.Show()
                    End If
                    Splasher.Status = "请稍候，正在初始化数据..."
                Else
                    ' Every remaining mode is checked through the network licence. On failure the
                    ' key is released and the process ends, while success leaves gVersion,
                    ' DogKeyNum and the upgrade flags set.
                    If DealDogLicense() Then
                        '正常情况不需处理
                    Else
                        closekey()
                        End
                    End If


                End If

            End If


            ' Builds the title from the product type. Types 4 and 99 read the gVersion set by
            ' CheckDogKeyLicense. For example, type 4 whose key holds sub-module 6 has gVersion 1
            ' and gets the advanced title, while a key that holds only sub-module 1 gives gVersion
            ' 0 and the standard title.
            Select Case gPublicType

                Case 0, 13
                    AppTitle = "建筑施工安全设施计算-塔吊基础2026版" & strVersion
                    gVersion = 4

                Case 1
                    AppTitle = "冬期施工计算软件2026版" & strVersion
                    gVersion = 5

                Case 2
                    AppTitle = "降排水工程计算软件2026版" & strVersion
                    gVersion = 0

                Case 4
                    If gVersion = 0 Then
                        AppTitle = "建筑施工安全设施计算软件2026【标准版】" & strVersion
                    ElseIf gVersion = 1 Then
                        AppTitle = "建筑施工安全设施计算软件2026【高级版】" & strVersion
                    Else
                        AppTitle = "建筑施工安全设施计算软件内部测试版"
                    End If

                    ' The empty Then means the cloud title and gVersion 2 apply only when gUpMode
                    ' is 2, that is, when main saw mode 100.
                    If Not CBool(gUpMode = 2) Then
                    Else
                        AppTitle = "建筑施工安全设施计算软件2026【云版】" & strVersion
                        gVersion = 2
                    End If

                Case 9

                    AppTitle = "建筑施工安全设施计算软件2026【浙江地标版】 " & strVersion

                Case 19

                    AppTitle = "建筑施工安全设施计算软件2026【项目版】 " & strVersion
                    gVersion = 3

                Case 99
                    AppTitle = "建筑施工安全设施计算软件2026【筑业版】" & strVersion
                    ' CheckDogKeyLicense sets gVersion 10 for type 99 when sub-module 2 is missing
                    ' but DogKeyNum(3) is set.
                    If gVersion = 10 Then
                        AppTitle = "建筑施工安全设施计算软件2026【筑业项目版】" & strVersion
                    End If

                Case 999
                    blnMsgboxTest = True
                    AppTitle = "建筑施工安全设施计算软件2026【测试版】 " & strVersion
                    gVersion = 999

                ' Types with no case of their own, such as 3 or 16, get the generic title and
                ' gVersion 3.
                Case Else
                    AppTitle = "建筑施工安全设施计算软件2026Beta " & strptam & strVersion
                    gVersion = 3

            End Select

            ' Cleared first so the report note appears only when one of the trial flags below is
            ' set.
            strTestVersionBookTitle = ""
            If False Then
                AppTitle = "安全计算内部测试版" & strVersion

            End If


            ' The two trial checks run in this order. When both flags are True, the title from
            ' blnTestAccount replaces the cloud trial title.
            If blnTestCloudAccount Then
                AppTitle = "建筑施工安全设施计算软件云版【试用版】" & strVersion

                strVersionBook = "试用版" & strVersionBook
                strTestVersionBookTitle = "（注：本计算书由试用版软件生成，无法保证计算结果准确性，请使用正式版软件！）"
            End If

            If blnTestAccount Then
                AppTitle = "建筑施工安全设施计算软件2026【试用版】" & strVersion

                strVersionBook = "试用版" & strVersionBook
                strTestVersionBookTitle = "（注：本计算书由试用版软件生成，无法保证计算结果准确性，请使用正式版软件！）"
            End If

            If blnMsgboxTest = False Then
                Splasher.Status = "请稍候，正在初始化数据..."
            End If

            gblnDrawWithAcad = False
            ' Dir returns an empty string when the file does not exist. Without the file the
            ' method shows a message and returns instead of ending, so main still runs its cleanup
            ' and updater check.
            If Dir(Application.StartupPath & "\SGJSSYS.dll") = "" Then
                Splasher.MySplashThread.Abort()
                Splasher.Close()

                Dim ystr As String
                ystr = "缺少配置文件！"
                yMsgBoxYesNo(ystr)
            Else

                ini = New WINIF
                conSTRF = app.path
                sysConn = New SQLiteConnection
                ' SGJSSYS.dll is opened as a SQLite data source, not loaded as a library.
                sysConn.ConnectionString = "Data Source=" & Application.StartupPath & "\SGJSSYS.dll"
                Try
                    ' System.Data.SQLite needs the password set on the connection before Open so
                    ' it can read the encrypted database.
                    sysConn.SetPassword("<SYS_DB_PASSWORD>")
                    sysConn.Open()
                Catch ex As Exception
                    Dim errstr As String
                    errstr = ex.Message
                    Splasher.MySplashThread.Abort()
                    Splasher.Close()
                    yMsgBoxYesNo(errstr)
                    Exit Sub
                End Try

                ' Runs the message loop on frmM and blocks until that form closes. Control then
                ' returns to main.
                Application.Run(frmM)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets cfgDestInterrupt and related settings. It reads the CFG_DEVICE section of the ini file
    ''' beside the executable when one exists. Otherwise it follows the cfg folder stored in the
    ''' HKLM registry key, where it reads the ini and the CFGPATH file. It never leaves
    ''' cfgDestInterrupt at 0.
    ''' </summary>
    Private Sub GetDestInterrupt()
        Dim reg As RegistryKey
        reg = Registry.LocalMachine
        Dim ini As New WINIF
        Dim PKPMCfg_path As String
        Dim PKPMCfg_Ini_FILE_NAME As String
        Dim REG_SOFTWARE_PKPM_PATH As RegistryKey
        Dim ARR_FILE() As String
        Dim nn As Int16
        Dim intFileLong As Int16
        gCFGLoad_No = False
        ' When called from main, gPublicType still holds its default, so this branch does not fire
        ' there.
        If gPublicType = 16 Then
            gCFGLoad_No = True
        End If
        cfgDestInterrupt = 0


        ' The local ini takes priority, and when it exists the registry is never consulted.
        If IO.File.Exists(app.path & "\pkpm.ini") Then
            '更正细节，拷贝后带着目录
            ini.Fname = app.path & "\pkpm.ini"
            ini.Lpname = "CFG_DEVICE"
            ' Val of an empty or missing key gives 0. For example, DestInterrupt=100 gives 100,
            ' and a missing key gives 0, which the end of this method turns into 300.
            cfgDestInterrupt = Val(ini.GetString("DestInterrupt", ""))
            BlnWindowsXP = Val(ini.GetString("BlnWindowsXP", ""))
            '闲置用时120分钟
            If ini.GetString("idleMinute", "") <> "" Then
                ' Only a non-empty idleMinute entry replaces the default.
                idleMinute = Val(ini.GetString("idleMinute", ""))
            End If
            ' Zero, negative or non-numeric entries revert to 120. For example, "abc" parses to 0
            ' and becomes 120.
            If idleMinute <= 0 Then
                idleMinute = 120
            End If

            ' strYun keeps its earlier value unless the ini supplies a non-empty yunString.
            If ini.GetString("yunString", "") <> "" Then
                strYun = ini.GetString("yunString", "")

            End If
        Else
            ' On a 64-bit system, this reads the key stored under the 32-bit registry view node.
            If System.Environment.Is64BitOperatingSystem = True Then
                REG_SOFTWARE_PKPM_PATH = reg.OpenSubKey("SOFTWARE\Wow6432Node\PKPM\MAIN\PATH")
            Else
                REG_SOFTWARE_PKPM_PATH = reg.OpenSubKey("SOFTWARE\PKPM\MAIN\PATH")
            End If
            If Not REG_SOFTWARE_PKPM_PATH Is Nothing Then
                If REG_SOFTWARE_PKPM_PATH.GetValue("cfg") IsNot Nothing Then
                    PKPMCfg_path = REG_SOFTWARE_PKPM_PATH.GetValue("cfg").ToString
                    ' A present but empty cfg value selects mode 300 directly, without reading any
                    ' file.
                    If PKPMCfg_path = "" Then
                        '默认300
                        cfgDestInterrupt = 300
                    Else
                        PKPMCfg_Ini_FILE_NAME = PKPMCfg_path
                        ' Same CFG_DEVICE reads as for the local ini, here taken from the
                        ' registered cfg folder.
                        If IO.File.Exists(PKPMCfg_Ini_FILE_NAME & "\pkpm.ini") Then
                            '更正细节，拷贝后带着目录
                            ini.Fname = PKPMCfg_Ini_FILE_NAME & "\pkpm.ini"
                            ini.Lpname = "CFG_DEVICE"
                            cfgDestInterrupt = Val(ini.GetString("DestInterrupt", ""))
                            BlnWindowsXP = Val(ini.GetString("BlnWindowsXP", ""))
                            '闲置用时120分钟
                            If ini.GetString("idleMinute", "") <> "" Then
                                idleMinute = Val(ini.GetString("idleMinute", ""))
                            End If
                            If idleMinute <= 0 Then
                                idleMinute = 120
                            End If

                            If ini.GetString("yunString", "") <> "" Then
                                strYun = ini.GetString("yunString", "")

                            End If


                        End If
                        ' CFGPATH is read as GBK text. The line after "WORK" becomes the work
                        ' path, so the lines WORK and D:\Work set PKPMWORKPATH to D:\Work. The nn
                        ' < intFileLong guard ignores a "WORK" on the last line, which has no
                        ' following line.
                        If IO.File.Exists(PKPMCfg_Ini_FILE_NAME & "\CFGPATH") Then
                            ARR_FILE = System.IO.File.ReadAllLines(PKPMCfg_Ini_FILE_NAME & "\CFGPATH", System.Text.Encoding.GetEncoding("GBK"))
                            intFileLong = ARR_FILE.Length - 1
                            For nn = 0 To intFileLong
                                If ARR_FILE(nn) = "WORK" AndAlso nn < intFileLong Then
                                    PKPMWORKPATH = ARR_FILE(nn + 1)
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                End If
                REG_SOFTWARE_PKPM_PATH.Close()
            End If

        End If
        ' Any path that found no mode ends as 300, the local-licence mode.
        If cfgDestInterrupt = 0 Then
            cfgDestInterrupt = 300
        End If
    End Sub

    ''' <summary>
    ''' Returns the cfg folder from the same registry key that GetDestInterrupt uses, or app.path
    ''' when the key or value is absent or empty. yMsgBoxYesNo uses it to find the authorization
    ''' tool.
    ''' </summary>
    Private Function GetCFGPath() As String
        Dim reg As RegistryKey
        Dim REG_SOFTWARE_PKPM_PATH As RegistryKey
        Dim PKPMCfg_path As String
        reg = Registry.LocalMachine
        If System.Environment.Is64BitOperatingSystem = True Then
            REG_SOFTWARE_PKPM_PATH = reg.OpenSubKey("SOFTWARE\Wow6432Node\PKPM\MAIN\PATH")
        Else
            REG_SOFTWARE_PKPM_PATH = reg.OpenSubKey("SOFTWARE\PKPM\MAIN\PATH")
        End If
        PKPMCfg_path = ""
        If Not REG_SOFTWARE_PKPM_PATH Is Nothing Then
            If REG_SOFTWARE_PKPM_PATH.GetValue("cfg") IsNot Nothing Then
                PKPMCfg_path = REG_SOFTWARE_PKPM_PATH.GetValue("cfg").ToString
            End If
            REG_SOFTWARE_PKPM_PATH.Close()
        End If
        If PKPMCfg_path = "" Then
            PKPMCfg_path = app.path()
        End If

        Return PKPMCfg_path
    End Function

    ''' <summary>
    ''' Returns True when JS.exe exists beside the executable. It shows a message and returns False
    ''' when JS.exe is missing, and shows the error text when an error is raised.
    ''' </summary>
    Private Function CheckFiles() As Boolean
        Dim strmess As String = ""
        Dim mybln As Boolean = False
        On Error GoTo L0

        ''检查软件是否完整
        If IO.File.Exists(app.path & "\JS.exe") = False Then
            MsgBox("系统文件不完整，缺少JS.exe！", MsgBoxStyle.Critical)
            Return mybln
        End If


        Return True
L0:
        MsgBox("读锁:" & Err.Description)
        Return False
    End Function

    ''' <summary>
    ''' Looks for _ipt.dll beside the executable and then in the system folder. It accepts the file
    ''' only when its byte length equals one of three fixed values, and then defers to CheckDogKey.
    ''' Every failure shows a message and returns False.
    ''' </summary>
    Private Function DealDog() As Boolean
        Dim strName As String = ""
        Dim mybln As Boolean = False
        Dim myLng As Long
        On Error GoTo L1

        '检查17模块
        If IO.File.Exists(app.path & "\_ipt.dll") = False Then
            Dim strSys As String
            strSys = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)
            If IO.Directory.Exists(strSys) Then
                strName = strSys & "\_ipt.dll"
            End If
            If strName = "" Or Not IO.File.Exists(strName) Then
                MsgBox("系统文件不完整,缺少_ipt.dll！", MsgBoxStyle.Critical)
                Return mybln
            End If
        Else
            strName = app.path() & "\_ipt.dll"
        End If

        ' The size test is exact, so a file of any other length fails even if it is present.
        myLng = My.Computer.FileSystem.GetFileInfo(strName).Length
        If myLng = 299008 Then
        Else
            If myLng = 303104 Or myLng = 319488 Then

            Else
                MsgBox("系统文件异常,_ipt.dll不正确！", MsgBoxStyle.Critical)
                Return mybln
            End If
        End If

        If Not CheckDogKey() Then
            Return False
        End If

        Return True

L1:
        MsgBox("读锁:" & Err.Description)
        Return False
    End Function
    ''' <summary>
    ''' Runs CheckDogKeyLicense, and turns any error it raises into a message and False.
    ''' </summary>
    Private Function DealDogLicense() As Boolean
        Dim strName As String = ""
        Dim mybln As Boolean = False

        On Error GoTo L0


        If Not CheckDogKeyLicense() Then
            Return mybln
        End If

        Return True

L0:
        MsgBox("读锁:" & Err.Description)
        Return False
    End Function

    ''' <summary>
    ''' Maps the product type to the key number that CheckServerDog passes to the network check. An
    ''' unknown type returns 999 and also shows the wrong-module message.
    ''' </summary>
    Public Function GetDogKey() As Integer
        '获取锁编号

        Select Case gPublicType
            Case 0, 13

                GetDogKey = 805

            Case 1
                GetDogKey = 35

            Case 4
                GetDogKey = 808

            Case 19
                GetDogKey = 809

            Case Else
                GetDogKey = 999
                MsgBox("软件模块调用不正确，请重新安装软件或联系PKPM解决！")

        End Select
    End Function
    ''' <summary>
    ''' Returns the key index for the product type. GetDogkeyNo uses it to pick an element of its
    ''' rights array. For example, type 19 returns 144 and Arr_dwRight(144) is read. Type 102 and
    ''' unlisted types return 0. The byte values set here do not affect the result.
    ''' </summary>
    Public Function GetDogKey_update() As Integer
        '获取锁编号
        Dim byte1, byte2, byte3, byte4 As Integer
        Select Case gPublicType
            Case 1
                GetDogKey_update = 22

                byte1 = 188
                byte2 = 5927
                byte3 = 26896
                byte4 = 13793


            Case 4, 909
                GetDogKey_update = 143

                byte1 = 12030
                byte2 = 20969
                byte3 = 29454
                byte4 = 22827


            Case 9
                GetDogKey_update = 96 '安全库 Word09 11 20

                byte1 = 14473
                byte2 = 7443
                byte3 = 25666
                byte4 = 30020

            Case 10

                GetDogKey_update = 20


                byte1 = 6600
                byte2 = 18447
                byte3 = 30042
                byte4 = 22758

            Case 16, 17, 18, 19, 20
                GetDogKey_update = 144 '安全库 Word09 11 20

                byte1 = 39237
                byte2 = 18362
                byte3 = 23756
                byte4 = 31941

            Case 99

                '安全库 Word09 11 20
                GetDogKey_update = 142


                byte1 = 11094
                byte2 = 26492
                byte3 = 3525
                byte4 = 15971

            Case 101
                GetDogKey_update = 8


                byte1 = 11
                byte2 = 11
                byte3 = 11
                byte4 = 11

            Case 102

        End Select

    End Function
    ''' <summary>
    ''' Network-licence check used in mode 300. It clears the module flags, requires the key service
    ''' to answer 1 for key 143, and loads the sub-module table. From that table it derives the
    ''' upgrade flags, the cloud flag and DogKeyNum, and then demands the sub-modules that the
    ''' product type needs. It returns True and sets gPublicDog to 1 only when it reaches the end of
    ''' the Select.
    ''' </summary>
    Public Function CheckDogKeyLicense() As Boolean
        On Error GoTo L3
        Dim i As Integer
        ' Clears the previous results so that a second call does not keep flags from an earlier
        ' key.
        For i = 0 To 20
            DogKeyNum(i) = False
        Next
        For i = 0 To 320
            gSub(i) = 0
        Next
        ' Types 2 and 9 skip every check and fall through to success.
        If gPublicType = 2 Then

        Else
            If gPublicType = 9 Then

            Else

                Dim MSM As Integer
                Dim msubval As String

                Dim UserID As String

                CheckDogKeyLicense = False
                gPublicDog = 0
                MSM = 0

                ' Any answer other than 1 fails. The answer appears as the error code in the
                ' message, and the dialog offers the authorization tool.
                MSM = ck_netkey(143, 126)
                Dim AA = MSM.ToString

                If MSM <> 1 Then

                    Splasher.MySplashThread.Abort()
                    Splasher.Close()

                    Dim ystr As String
                    ystr = "本机授权设置不正确,错误码为" & AA & "。是否打开授权设置管理?"
                    yMsgBoxYesNo(ystr, 1)

                    closekey()
                    Exit Function
                End If

                ' Fills nSub and gSub, which the gSubTestkey calls below query by sub-module
                ' number.
                getSubmod(143, nSub, gSub)
                gUpdate20 = False
                gUpdate21 = False
                gUpdate22 = False

                ' Entitlements cascade downward. Sub-module 13 grants all three, 12 grants 21 and
                ' 20, and 11 grants only 20. For example, a key holding only 12 leaves gUpdate22
                ' False, so types 4, 19 and 99 are rejected below.
                If gSubTestkey(13, nSub, gSub) Then
                    '2020及2018升级
                    gUpdate22 = True
                    gUpdate21 = True
                    gUpdate20 = True
                Else
                    If gSubTestkey(12, nSub, gSub) Then
                        '2018升级
                        gUpdate21 = True
                        gUpdate20 = True
                    Else
                        If gSubTestkey(11, nSub, gSub) Then
                            '2014升级
                            gUpdate20 = True
                        End If
                    End If
                End If

                '云
                If gSubTestkey(300, nSub, gSub) Then
                    ' Sub-module 300 marks the account as a cloud trial, and MainInterface later
                    ' gives it the trial title.
                    blnTestCloudAccount = True

                End If


                msubval = gSub(0)
                For i = 1 To 15
                    msubval = msubval & "," & gSub(i)
                Next
                'netkey子模块标志赋值
                For i = 1 To 20
                    ' Each flag from 1 to 20 mirrors whether the key holds that sub-module.
                    If gSubTestkey(i, nSub, gSub) Then
                        DogKeyNum(i) = True
                    End If
                Next
                ' Implied grants. Module 6 adds 1, 3, 5, 7, 8 and 9; otherwise 1 adds 3 and 9, and
                ' 3 alone adds 9. For example, a key with only module 1 ends with flags 1, 3 and 9
                ' set.
                If DogKeyNum(6) Then
                    DogKeyNum(1) = True
                    DogKeyNum(3) = True
                    DogKeyNum(5) = True
                    DogKeyNum(7) = True
                    DogKeyNum(8) = True
                    DogKeyNum(9) = True

                Else
                    If DogKeyNum(1) Then
                        DogKeyNum(3) = True
                        DogKeyNum(9) = True
                    Else
                        If DogKeyNum(3) Then
                            DogKeyNum(9) = True
                        End If
                    End If

                End If
                ' A 16-character buffer passed to each Login_SubMod2 call.
                UserID = Space(16)

                Dim GDVer As Integer
                Dim GYVer As Integer
                Dim JPSVer As Integer
                GDVer = 0
                GYVer = 0

                '控制显示 输入密码界面
                Select Case gPublicType
                    ' Type 1 needs sub-module 8, or 6 when 8 is missing.
                    Case 1

                        If Login_SubMod2(143, 8, UserID) = 0 Then
                            If Login_SubMod2(143, 6, UserID) = 0 Then
                                Splasher.MySplashThread.Abort()
                                Splasher.Close()

                                Dim ystr As String
                                ystr = "此授权码不包含冬期施工模块!是否打开授权设置管理?"
                                yMsgBoxYesNo(ystr, 1)

                                Exit Function
                            End If
                        End If

                    ' Type 4 needs the newest upgrade entitlement, then sub-module 6 for gVersion
                    ' 1 or sub-module 1 for gVersion 0. For example, a key with 1 but not 6 gets
                    ' the standard edition.
                    Case 4

                        If Not gUpdate22 Then

                            Splasher.MySplashThread.Abort()
                            Splasher.Close()

                            Dim ystr As String
                            ystr = "此授权码与软件版本不匹配!是否打开授权设置管理?"
                            yMsgBoxYesNo(ystr, 1)

                            Exit Function
                        End If

                        GDVer = Login_SubMod2(143, 6, UserID)
                        If GDVer = 0 Then
                            GDVer = Login_SubMod2(143, 1, UserID)
                            If GDVer = 0 Then
                                Splasher.MySplashThread.Abort()
                                Splasher.Close()

                                Dim ystr As String
                                ystr = "此授权码不包含该安全计算软件模块!是否打开授权设置管理?"
                                yMsgBoxYesNo(ystr, 1)

                                Exit Function
                            End If
                            gVersion = 0
                        Else
                            gVersion = 1
                        End If

                    ' Types 0 and 13 accept sub-module 9, 3, 1 or 6, tried in that order.
                    Case 0, 13

                        JPSVer = 9
                        If Login_SubMod2(143, 9, UserID) = 0 Then
                            If Login_SubMod2(143, 3, UserID) = 0 Then
                                If Login_SubMod2(143, 1, UserID) = 0 Then
                                    If Login_SubMod2(143, 6, UserID) = 0 Then
                                        Splasher.MySplashThread.Abort()
                                        Splasher.Close()

                                        Dim ystr As String
                                        ystr = "此授权码不包含塔吊基础设计软件新版模块!是否打开授权设置管理?"
                                        yMsgBoxYesNo(ystr, 1)

                                        Exit Function
                                    End If
                                End If
                            End If
                        End If

                    ' Type 19 needs the newest upgrade entitlement and then any of sub-modules 3,
                    ' 1 or 6.
                    Case 19

                        If Not gUpdate22 Then
                            Splasher.MySplashThread.Abort()
                            Splasher.Close()

                            Dim ystr As String
                            ystr = "此授权码与软件版本不匹配!是否打开授权设置管理?"
                            yMsgBoxYesNo(ystr, 1)

                            Exit Function

                        End If
                        JPSVer = 3
                        BlnIfNotNew = True

                        If Login_SubMod2(143, 3, UserID) = 0 Then
                            If Login_SubMod2(143, 1, UserID) = 0 Then
                                If Login_SubMod2(143, 6, UserID) = 0 Then
                                    Splasher.MySplashThread.Abort()
                                    Splasher.Close()

                                    Dim ystr As String
                                    ystr = "此授权码不包含安全计算软件项目版模块!是否打开授权设置管理?"
                                    yMsgBoxYesNo(ystr, 1)

                                    Exit Function
                                End If
                            End If
                        End If

                    ' Type 99 needs the newest upgrade entitlement. Sub-module 2 gives gVersion 9;
                    ' without it the key must have DogKeyNum(3), including the implied grants, and
                    ' gets gVersion 10.
                    Case 99
                        If Not gUpdate22 Then
                            Splasher.MySplashThread.Abort()
                            Splasher.Close()

                            Dim ystr As String
                            ystr = "此授权码与软件版本不匹配!是否打开授权设置管理?"
                            yMsgBoxYesNo(ystr, 1)

                            Exit Function

                        End If
                        GDVer = Login_SubMod2(143, 2, UserID)
                        If GDVer = 0 Then

                            If DogKeyNum(3) = False Then
                                Splasher.MySplashThread.Abort()
                                Splasher.Close()

                                Dim ystr As String
                                ystr = "此授权码不包含安全计算软件OEM版模块!是否打开授权设置管理?"
                                yMsgBoxYesNo(ystr, 1)

                                Exit Function

                            End If
                            gVersion = 10
                        Else
                            gVersion = 9
                        End If

                    ' Any other product type fails with the wrong-parameters message.
                    Case Else
                        JPSVer = 0
                        Splasher.MySplashThread.Abort()
                        Splasher.Close()

                        Dim ystr As String
                        ystr = "软件调用参数不正确，请联系pkpm!"
                        yMsgBoxYesNo(ystr)

                        Exit Function
                End Select
            End If


        End If

        ' Reached only when the type's requirements passed, or the type was 2 or 9. Every early
        ' Exit Function leaves the False assigned before the key query.
        CheckDogKeyLicense = True
        gPublicDog = 1
        Exit Function
' Errors raised inside show their text and report failure.
L3:
        MsgBox("读锁:" & Err.Description)
        CheckDogKeyLicense = False
        gPublicDog = 0
    End Function

    ''' <summary>
    ''' Shows frmMsgBox modally with the given text. nType 0 leaves only an exit button. nType 1
    ''' then launches the authorization tool from the cfg folder when the user confirms, and marks
    ''' the account as a cloud trial when the user declines.
    ''' </summary>
    Sub yMsgBoxYesNo(ByRef str As String, Optional ByVal nType As Integer = 0)
        ' Every fatal message path goes through here, so the licence key is released before the
        ' user sees the dialog.
        closekey()
        frmMsgBox.RichTextBox1.Text = str
        frmMsgBox.TopMost = True

        If nType = 0 Then
            frmMsgBox.SimpleButton0.Visible = False
            frmMsgBox.SimpleButton1.Text = "退出"
        End If
        frmMsgBox.ShowDialog()
        frmMsgBox.TopMost = False

        If nType = 1 Then

            ' Without the authorization tool the confirmation choice is ignored and the method
            ' returns at once.
            If Dir(GetCFGPath() & "\PKPMAuthorize.exe") = "" Then Exit Sub
            If frmMsgBox.bln Then
                Shell(GetCFGPath() & "\PKPMAuthorize.exe", AppWinStyle.NormalFocus)
            Else
                blnTestCloudAccount = True
            End If
        End If

        ' frmMsgBox is used as the default form instance. Disposing it means the next access
        ' creates a fresh form.
        frmMsgBox.Dispose()
    End Sub

    ''' <summary>
    ''' Maps a version string to its upgrade flag. The comparison is case-sensitive, so "v5.2" and
    ''' "v6.0" must be lowercase and "V6.2" uppercase; for example, "v6.2" returns False.
    ''' </summary>
    Function gUpdateCheck(ByVal strVersion As String) As Boolean
        If strVersion = "v5.2" Then
            gUpdateCheck = gUpdate20
        ElseIf strVersion = "v6.0" Then
            gUpdateCheck = gUpdate21
        ElseIf strVersion = "V6.2" Then
            gUpdateCheck = gUpdate22
        Else
            gUpdateCheck = False
        End If
    End Function

    ''' <summary>
    ''' Dongle check by product type. It picks a key number and four parameters for the type, then
    ''' calls ck_netsg, with extra branches for modes 126 and 255 and a second parameter set for
    ''' some types. It returns True and sets gPublicDog to 1 only when it reaches the end, and an
    ''' error ends silently with False.
    ''' </summary>
    Function CheckDogKey() As Boolean
        Dim byte1, byte2, byte3, byte4, Year As Integer
        Dim nDogKey As Integer
        Dim JPSByte1, JPSByte2 As Integer '降水模块
        Dim JPSByte3, JPSByte4 As Integer '降水模块
        Dim JPSByte5 As Integer '降水模块密码

        CheckDogKey = False
        gPublicDog = 0
        On Error GoTo L10


        '加密锁显示
        If gPublicType = 2 Then

        Else
            ' Types 2, 102, 103 and 901 to 903 pass without touching the key.
            If gPublicType = 102 Then
            ElseIf gPublicType = 103 Then
            ElseIf gPublicType = 901 Then
            ElseIf gPublicType = 902 Then
            ElseIf gPublicType = 903 Then

            Else


                Year = Now.Year

                ' Types 98 and 55 end the process outright once the current year reaches the value
                ' in the code.
                If gPublicType = 98 Then '定制版开放
                    If Year >= 2021 Then
                        End
                    End If
                Else
                    If gPublicType = 55 Then '定制版开放
                        If Year >= 2018 Then
                            End
                        End If
                    Else
                        ' Only the values chosen here reach ck_netsg. Types with no case get key
                        ' 802.
                        Select Case gPublicType
                            Case 0, 13

                                nDogKey = 20
                                byte1 = 6600
                                byte2 = 18447
                                byte3 = 30042
                                byte4 = 22758

                            Case 1
                                nDogKey = 22
                                byte1 = 188
                                byte2 = 5927
                                byte3 = 26896
                                byte4 = 13793

                            Case 3
                                nDogKey = 62
                                byte1 = 23650
                                byte2 = 25232
                                byte3 = 9058
                                byte4 = 14769
                                JPSByte5 = 19
                                JPSByte1 = 19316
                                JPSByte2 = 16633
                                JPSByte3 = 25268
                                JPSByte4 = 5743

                            Case 4, 909
                                nDogKey = 143

                                byte1 = 12030
                                byte2 = 20969
                                byte3 = 29454
                                byte4 = 22827


                            Case 9
                                nDogKey = 96

                                byte1 = 14473
                                byte2 = 7443
                                byte3 = 25666
                                byte4 = 30020


                            Case 10
                                nDogKey = 20

                                byte1 = 6600
                                byte2 = 18447
                                byte3 = 30042
                                byte4 = 22758
                            Case 16, 17, 18, 19, 20
                                nDogKey = 144 '安全库 Word09 11 20
                                byte1 = 39237
                                byte2 = 18362
                                byte3 = 23756
                                byte4 = 31941

                                JPSByte5 = 143 '安全库 Word09 11 20
                                JPSByte1 = 12030
                                JPSByte2 = 20969
                                JPSByte3 = 29454
                                JPSByte4 = 22827
                            Case 90
                                nDogKey = 99

                                byte1 = 18622
                                byte2 = 14853
                                byte3 = 29797
                                byte4 = 21198

                            Case 99

                                nDogKey = 142 '安全库 Word09 11 20

                                byte1 = 11094
                                byte2 = 26492
                                byte3 = 3525
                                byte4 = 15971

                            Case 101
                                nDogKey = 801

                                byte1 = 11
                                byte2 = 11
                                byte3 = 11
                                byte4 = 11

                            Case Else
                                nDogKey = 802

                                byte1 = 11
                                byte2 = 11
                                byte3 = 11
                                byte4 = 11

                        End Select
                        ' Types 4 and 909 require key 143 in mode 126. When ck_netsg fails,
                        ' testkey(1) separates "no key present" from "old key present".
                        If gPublicType = 4 Or gPublicType = 909 Then


                            If cfgDestInterrupt = 126 Then
                                If testkey(143) <= 0 Then
                                    MsgBox("请插入安全计算加密锁!")
                                    Exit Function
                                End If
                            End If


                            If ck_netsg(nDogKey, byte1, byte2, byte3,
                                          byte4, cfgDestInterrupt) = 0 Then

                                If testkey(1) <= 0 Then
                                    MsgBox("请插入加密锁!")
                                Else
                                    MsgBox("对不起，您使用的是旧版加密锁，不能打开2020新版软件，请与PKPM联系!")
                                End If
                                Exit Function
                            End If
                        Else


                            ' For type 19, mode 126 sets BlnIfNotNew from the dongle number and
                            ' requires key 144 or 143.
                            If gPublicType = 19 Then
                                BlnIfNotNew = False
                                If cfgDestInterrupt = 126 Then
                                    ' GetDogkeyNo is called separately for each side of the Or, so
                                    ' the key is queried twice.
                                    If GetDogkeyNo() > 200000 Or GetDogkeyNo() = 129691 Then
                                        BlnIfNotNew = True
                                    End If

                                    If testkey(144) <= 0 And testkey(143) <= 0 Then
                                        MsgBox("请插入安全计算项目版加密锁!")
                                        Exit Function
                                    End If
                                End If

                                ' Mode 255 accepts only the primary parameters. Other modes fall
                                ' back to the second set loaded for types 16 to 20.
                                If cfgDestInterrupt = 255 Then
                                    If ck_netsg(nDogKey, byte1, byte2, byte3,
                                            byte4, cfgDestInterrupt) = 0 Then

                                        MsgBox("请插入正确加密锁!")
                                        Exit Function
                                    End If
                                Else
                                    If ck_netsg(nDogKey, byte1, byte2, byte3,
                                            byte4, cfgDestInterrupt) = 0 Then
                                        If ck_netsg(JPSByte5, JPSByte1, JPSByte2, JPSByte3,
                                                JPSByte4, cfgDestInterrupt) = 0 Then

                                            MsgBox("请插入加密锁!")

                                            Exit Function
                                        End If
                                    End If
                                End If

                            Else


                                ' For type 3, gblnKeyJSJ starts True. In mode 255 it turns False
                                ' when the primary check passes. In other modes it stays True when
                                ' the primary check passes and turns False only when the fallback
                                ' passes.
                                If gPublicType = 3 Then
                                    gblnKeyJSJ = True
                                    If cfgDestInterrupt = 255 Then
                                        If ck_netsg(nDogKey, byte1, byte2, byte3,
                                            byte4, cfgDestInterrupt) = 0 Then

                                            MsgBox("请插入正确加密锁!")
                                            Exit Function
                                        Else
                                            gblnKeyJSJ = False
                                        End If
                                    Else
                                        If ck_netsg(nDogKey, byte1, byte2, byte3,
                                            byte4, cfgDestInterrupt) = 0 Then
                                            If ck_netsg(JPSByte5, JPSByte1, JPSByte2, JPSByte3,
                                                JPSByte4, cfgDestInterrupt) = 0 Then

                                                MsgBox("请插入正确加密锁!")
                                                Exit Function
                                            Else
                                                gblnKeyJSJ = False
                                            End If
                                        End If
                                    End If
                                Else


                                    ' Type 13 always fails. A wrong key shows the key message, and
                                    ' a correct key shows the standard-upgrade notice.
                                    If gPublicType = 13 Then
                                        If ck_netsg(nDogKey, byte1, byte2, byte3,
                                             byte4, cfgDestInterrupt) = 0 Then

                                            MsgBox("请插入正确加密锁!")
                                            Exit Function
                                        End If
                                        MsgBox("塔吊规范 JGJ/T187-2019已经升级，请联系ＰＫＰＭ升级后使用!")
                                        Exit Function
                                    Else
                                        If gPublicType = 99 Then '定制版开放
                                            ' Type 99 needs both keys 142 and 132 and then
                                            ' ck_netsg, and fails silently if any of these is
                                            ' missing.
                                            If testkey(142) <= 0 Or testkey(132) <= 0 Then
                                                Exit Function
                                            End If
                                            If ck_netsg(nDogKey, byte1, byte2, byte3,
                                                 byte4, cfgDestInterrupt) = 0 Then
                                                Exit Function
                                            End If
                                        Else
                                            ' Remaining types use a single ck_netsg call.
                                            ' testkey(1) chooses between the two failure messages.
                                            If ck_netsg(nDogKey, byte1, byte2, byte3,
                                                         byte4, cfgDestInterrupt) = 0 Then
                                                If testkey(1) <= 0 Then

                                                    MsgBox("请插入正确加密锁!")
                                                Else
                                                    MsgBox("对不起，您使用的是旧版或其他模块加密锁，不能打开2020新版软件，请与PKPM联系!")
                                                End If
                                                Exit Function
                                            End If
                                        End If

                                    End If
                                End If
                            End If
                        End If

                    End If


                End If

            End If
        End If


        ' Reached only when no branch exited early.
        CheckDogKey = True
        gPublicDog = 1
        Exit Function
' Any raised error ends here and reports failure without a message.
L10:
        CheckDogKey = False
        gPublicDog = 0

    End Function
    ''' <summary>
    ''' Same structure as CheckDogKey with a larger type table. It has no mode-126 branches. For
    ''' type 3 in mode 255 it checks only the second parameter set, and every type other than 3 and
    ''' 4 uses a single ck_netsg call.
    ''' </summary>
    Function CheckDogKey_2012_Backup() As Boolean
        Dim byte1, byte2, byte3, byte4, Year As Integer
        Dim nDogKey As Integer
        Dim JPSByte1, JPSByte2 As Integer '降水模块 
        Dim JPSByte3, JPSByte4 As Integer '降水模块 
        Dim JPSByte5 As Integer '降水模块密码 
        On Error GoTo L17

        '加密锁显示
        If gPublicType = 2 Then

        Else
            If gPublicType = 102 Then
            ElseIf gPublicType = 103 Then
            ElseIf gPublicType = 901 Then
            ElseIf gPublicType = 902 Then
            ElseIf gPublicType = 903 Then

            Else

                Year = Now.Year

                If gPublicType = 98 Then '定制版开放
                    If Year >= 2018 Then
                        End
                    End If
                Else
                    If gPublicType = 55 Then '定制版开放
                        If Year >= 2018 Then
                            End
                        End If
                    Else
                        ' Types 102 and those with no case leave the key number and parameters at
                        ' 0 before ck_netsg.
                        Select Case gPublicType
                            Case 0, 13

                                nDogKey = 20
                                byte1 = 6600
                                byte2 = 18447
                                byte3 = 30042
                                byte4 = 22758

                            Case 1
                                nDogKey = 22
                                byte1 = 188
                                byte2 = 5927
                                byte3 = 26896
                                byte4 = 13793

                            Case 2
                                '排水工程软件 
                                nDogKey = 17
                                byte1 = 15119
                                byte2 = 7470
                                byte3 = 29891
                                byte4 = 27113
                            Case 3
                                nDogKey = 62
                                byte1 = 23650
                                byte2 = 25232
                                byte3 = 9058
                                byte4 = 14769
                                JPSByte5 = 19
                                JPSByte1 = 19316
                                JPSByte2 = 16633
                                JPSByte3 = 25268
                                JPSByte4 = 5743

                            Case 4, 909
                                nDogKey = 143

                                byte1 = 12030
                                byte2 = 20969
                                byte3 = 29454
                                byte4 = 22827


                            Case 9
                                nDogKey = 96

                                byte1 = 14473
                                byte2 = 7443
                                byte3 = 25666
                                byte4 = 30020


                            Case 10
                                nDogKey = 20

                                byte1 = 6600
                                byte2 = 18447
                                byte3 = 30042
                                byte4 = 22758
                            Case 11
                                nDogKey = 90

                                byte1 = 19225
                                byte2 = 29352
                                byte3 = 21522
                                byte4 = 4446

                            Case 12
                                nDogKey = 91

                                byte1 = 15388
                                byte2 = 29630
                                byte3 = 7148
                                byte4 = 30811


                            Case 16, 17, 18, 19, 20
                                nDogKey = 144 '安全库 Word09 11 20
                                byte1 = 39237
                                byte2 = 18362
                                byte3 = 23756
                                byte4 = 31941

                            Case 141, 142, 143, 144, 145, 146
                                nDogKey = 89
                                byte1 = 2611
                                byte2 = 14786
                                byte3 = 18851
                                byte4 = 7255

                            Case 90
                                nDogKey = 99

                                byte1 = 18622
                                byte2 = 14853
                                byte3 = 29797
                                byte4 = 21198

                            Case 98
                                nDogKey = 135

                                byte1 = 16349
                                byte2 = 13487
                                byte3 = 25747
                                byte4 = 3471

                            Case 99

                                nDogKey = 142 '安全库 Word09 11 20

                                byte1 = 11094
                                byte2 = 26492
                                byte3 = 3525
                                byte4 = 15971

                            Case 101
                                nDogKey = 22

                                byte1 = 4802
                                byte2 = 1499
                                byte3 = 27727
                                byte4 = 12632

                            Case 102

                        End Select
                        If gPublicType = 4 Then


                            If ck_netsg(nDogKey, byte1, byte2, byte3,
                                        byte4, cfgDestInterrupt) = 0 Then

                                If testkey(1) <= 0 Then
                                    MsgBox("请插入加密锁!")
                                Else
                                    MsgBox("对不起，您使用的是旧版加密锁，不能打开2019新规范版软件，请与PKPM联系!")
                                End If
                                Exit Function
                            End If
                        Else

                            If gPublicType = 3 Then
                                gblnKeyJSJ = True
                                If cfgDestInterrupt = 255 Then
                                    If ck_netsg(JPSByte5, JPSByte1, JPSByte2, JPSByte3,
                                        JPSByte4, cfgDestInterrupt) = 0 Then

                                        MsgBox("请插入正确加密锁!")
                                        Exit Function
                                    Else
                                        gblnKeyJSJ = False
                                    End If
                                Else
                                    If ck_netsg(nDogKey, byte1, byte2, byte3,
                                        byte4, cfgDestInterrupt) = 0 Then
                                        If ck_netsg(JPSByte5, JPSByte1, JPSByte2, JPSByte3,
                                            JPSByte4, cfgDestInterrupt) = 0 Then

                                            MsgBox("请插入正确加密锁!")
                                            Exit Function
                                        Else
                                            gblnKeyJSJ = False
                                        End If
                                    End If
                                End If
                            Else
                                If ck_netsg(nDogKey, byte1, byte2, byte3,
                                      byte4, cfgDestInterrupt) = 0 Then

                                    MsgBox("请插入正确加密锁!")
                                    Exit Function
                                End If
                            End If


                        End If

                    End If


                End If
            End If
        End If

        ' Reached only when no branch exited early, and then reports success.
        CheckDogKey_2012_Backup = True
        gPublicDog = 1
        Exit Function
L17:
        CheckDogKey_2012_Backup = False
        gPublicDog = 0
    End Function

    ''' <summary>
    ''' Returns the login number of the first login whose bit is set in the rights word for this
    ''' product's key index, or 0 when no bit matches.
    ''' </summary>
    Private Function GetDogkeyNo() As Long
        Dim jj As Integer
        Dim jj2 As Integer
        Dim Arr_LoginNo() As Integer
        Dim Arr_byte1() As Integer
        Dim Arr_byte2() As Integer
        Dim Arr_byte3() As Integer
        Dim Arr_byte4() As Integer
        Dim Arr_dwRight() As Integer
        ReDim Arr_LoginNo(10)
        ReDim Arr_byte1(10)
        ReDim Arr_byte2(10)
        ReDim Arr_byte3(10)
        ReDim Arr_byte4(10)
        ReDim Arr_dwRight(160)

        Dim MSC As Integer

        Dim nIndex As Integer
        ' A product type with no case in GetDogKey_update gives index 0.
        nIndex = GetDogKey_update()
        ' Element 1 of each array is passed, so MSC and the per-login results are read from index
        ' 1 upward.
        GETALL(MSC, Arr_LoginNo(1), Arr_byte1(1), Arr_byte2(1), Arr_byte3(1), Arr_byte4(1), Arr_dwRight(1))

        For jj2 = 1 To MSC
            ' Login jj2 owns bit jj2-1. For example, with MSC 3 and a rights word of 6 (binary
            ' 110), login 1 fails the test with mask 1, and login 2 passes with mask 2, so
            ' Arr_LoginNo(2) is returned.
            jj = (2 ^ (jj2 - 1))
            If (Arr_dwRight(nIndex) And jj) = jj Then
                GetDogkeyNo = Arr_LoginNo(jj2)
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' True when the first command-line field is one of the web switches. After MainInterface
    ''' rewrites CmdArr(0), both the quoted and the regional variants appear as the bare base
    ''' switch.
    ''' </summary>
    Public Function IsUpload() As Boolean
        If CmdArr(0) = "/PKPM_WEBCMIS1" Or CmdArr(0) = "/PKPM_WEBCMIS" Or CmdArr(0) = "/PKPM_WEBCMISZJ" Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns the login UI to its logged-out captions and clears every gLogin field.
    ''' </summary>
    Public Sub InitLogin()
        frmM.biLogin.EditValue = ""
        frmM.biLogin.Caption = "管理平台: 未登陆"
        frmM.RepositoryItemButtonEdit1.Buttons(0).Caption = "登陆"
        gLogin.LoginAddress = ""
        gLogin.LoginName = ""
        gLogin.PassWord = ""
        gLogin.UserName = ""
    End Sub

    ''' <summary>
    ''' Copies the user name only when the platform context holds an authenticated identity.
    ''' Otherwise gLogin.UserName keeps its previous value.
    ''' </summary>
    Public Sub GetLoginInfo()
        Dim LoginSign As Integer
        If (WCFNet.ApplicationContext.User Is Nothing OrElse WCFNet.ApplicationContext.User.Identity Is Nothing OrElse Not WCFNet.ApplicationContext.User.Identity.IsAuthenticated) Then
            LoginSign = 0
        Else
            LoginSign = 1

        End If

        If LoginSign <> 0 Then
            Dim UserName As String = WCFNet.ApplicationContext.User.Identity.Name
            gLogin.UserName = UserName
        End If
    End Sub

    ''' <summary>
    ''' Asks the platform for a network key check with this product's key number. Both a False
    ''' answer and an exception show the read-failure message and return False.
    ''' </summary>
    Public Function CheckServerDog() As Boolean
        Try
            Dim sign As Integer

            If ZalvaNo.Platform.Security.CPrincipal.CheckNetworkDog(GetDogKey, "") Then
                sign = 1
            Else
                sign = 0
            End If


            If sign = 0 Then
                MsgBox("读锁失败!", MsgBoxStyle.Exclamation, "读锁")
            End If
            If sign = 0 Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            MsgBox("读锁失败!", MsgBoxStyle.Exclamation, "读锁")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets blnTestAccount from the platform identity. A missing user or identity, or any exception
    ''' such as the identity not casting to CIdentity, is treated as a trial account and reported in
    ''' a message.
    ''' </summary>
    Public Function GetTestAccount() As Boolean
        Try

            Dim sign As Integer
            If WCFNet.ApplicationContext.User Is Nothing Then
                sign = -1
            Else
                If WCFNet.ApplicationContext.User.Identity Is Nothing Then
                    sign = -1
                Else
                    ' The CType cast throws when the identity is of another type. The Catch below
                    ' then marks the account as a trial.
                    If CType(WCFNet.ApplicationContext.User.Identity, ZalvaNo.Platform.Security.CIdentity).TestAccount Then
                        sign = 1
                    Else
                        sign = 0
                    End If
                End If
            End If
            Select Case sign
                Case 0
                    blnTestAccount = False
                Case 1
                    blnTestAccount = True

                Case -1
                    blnTestAccount = True
                    MsgBox("没有登陆!", MsgBoxStyle.Exclamation, "读锁")

            End Select

        Catch ex As Exception
            blnTestAccount = True
            MsgBox("读取测试账户失败!", MsgBoxStyle.Exclamation, "读锁")
        End Try
    End Function

    ''' <summary>
    ''' Starts ClientForm.exe hidden, with check arguments, if it exists beside the executable and
    ''' no process of that name is running. Any exception is ignored, so a failed launch never stops
    ''' shutdown.
    ''' </summary>
    Public Sub CheckLatest(Optional ByVal lngSign As Integer = 1)
        '此函数用于调用升级主程序
        Dim sArguments As String

        ' The update channel number is fixed in the argument text.
        sArguments = "check;;" & "22" & ";"
        Try
            If System.IO.File.Exists(app.path() & "\ClientForm.exe") Then
                Dim myProcess As New Process()
                myProcess.StartInfo.FileName = System.IO.Path.Combine(app.path(), "ClientForm.exe")
                myProcess.StartInfo.Arguments = sArguments
                myProcess.StartInfo.RedirectStandardOutput = True
                myProcess.StartInfo.UseShellExecute = False
                myProcess.StartInfo.CreateNoWindow = True
                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden

                ' UBound is -1 for an empty array, so this starts the updater only when no
                ' ClientForm process exists.
                If UBound(Process.GetProcessesByName("ClientForm")) < 0 Then
                    Dim blnStart As Boolean
                    blnStart = myProcess.Start()
                End If

            End If

        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Menu variant of the update check. It passes only "check", tells the user first, and reports
    ''' a missing updater instead of failing silently.
    ''' </summary>
    Public Sub CheckLatest_Link(Optional ByVal lngSign As Integer = 1)
        '此函数用于调用升级主程序
        Dim sArguments As String

        sArguments = "check;;" & "22" & ";"

        Try
            If System.IO.File.Exists(app.path() & "\ClientForm.exe") Then
                Dim myProcess As New Process()
                myProcess.StartInfo.FileName = System.IO.Path.Combine(app.path(), "ClientForm.exe")
                myProcess.StartInfo.Arguments = "check"
                myProcess.StartInfo.RedirectStandardOutput = True
                myProcess.StartInfo.UseShellExecute = False
                myProcess.StartInfo.CreateNoWindow = True
                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                ' The notice appears before the launch, so it shows even when an updater is
                ' already running and no new one starts.
                MsgBox("检测在线升级，若未弹出升级窗口则已经是最新程序！", MsgBoxStyle.OkOnly)
                If UBound(Process.GetProcessesByName("ClientForm")) < 0 Then
                    Dim blnStart As Boolean
                    blnStart = myProcess.Start()
                End If

            Else
                MsgBox("升级程序Client不存在！")
            End If
        Catch

        End Try


    End Sub
    ''' <summary>
    ''' Opens vdconv.exe maximized and focused when it exists. The process is not tracked.
    ''' </summary>
    Public Sub DWG_Link(Optional ByVal lngSign As Integer = 1)

        If System.IO.File.Exists(app.path() & "\vdconv.exe") Then
            Dim strHttp As String
            strHttp = Application.StartupPath & "\vdconv.exe"
            Shell(strHttp, AppWinStyle.MaximizedFocus)
        End If
    End Sub

    ''' <summary>
    ''' Starts PopWindow.exe hidden with argument 1 and keeps it in pPop so main can kill it at
    ''' shutdown.
    ''' </summary>
    Public Sub RunPopAdd()
        Dim strName As String
        strName = Application.StartupPath & "\PopWindow.exe"
        If IO.File.Exists(strName) = False Then Exit Sub
        ' pPop is assigned before the running-process test. When a PopWindow is already running,
        ' pPop holds a process that was never started, and the Kill in main then fails inside its
        ' On Error Resume Next.
        pPop = New Process
        pPop.StartInfo.FileName = strName
        pPop.StartInfo.Arguments = "1"
        pPop.StartInfo.RedirectStandardOutput = True
        pPop.StartInfo.UseShellExecute = False
        pPop.StartInfo.CreateNoWindow = True
        pPop.StartInfo.WindowStyle = ProcessWindowStyle.Hidden

        If UBound(Process.GetProcessesByName("PopWindow")) < 0 Then
            pPop.Start()
        End If
    End Sub
    ''' <summary>
    ''' Opens the document merge window modally with a fixed scheme title, the temp RTF path under
    ''' Tmp and the mode "pm". The dialog result is not used.
    ''' </summary>
    Public Function WriteBookTest() As Boolean

        Dim rv As DialogResult

        Dim intStr(2) As String
        intStr(0) = "集成式电动爬升模板系统施工方案"

        intStr(1) = Application.StartupPath & "\Tmp\tmp.rtf"
        intStr(2) = "pm"

        Dim frmU As New UniteText.frmMain(intStr)
        rv = frmU.ShowDialog

    End Function

    Sub Reg_ocx_dll()
    End Sub

#End Region
End Module
