' Module-wide shared state and helper routines for the calculation program: global flags, version
' text, array-size constants and object references that forms and calculation modules read and
' write, plus native entry points for output display, process launching, key checks and screen
' metrics. Most helpers work on comma-separated fields: getNumStr counts fields, GetSubStr
' extracts one, and DealStr, GetLeftStr and GetProInfo build or expand such lists. MainBeam and
' SecondBeam write beam material records line by line into a file number the caller has already
' opened, optionally padded by formatStr, and read their values through Data.FindValue and
' Data.getdata. The SQLite helpers open the passed connection on demand and turn most failures
' into Nothing, an empty string or zero instead of raising. The path helpers, zKilltmpFile and
' OpenAcad read app.path, so app must be set before they are called.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Module mdlPublic

    ''' <summary>
    ''' Native output routine. strOutT is marshaled by reference as an ANSI char pointer, so text
    ''' written by the DLL comes back through it. Declare statements without Auto also marshal the
    ''' other String arguments as ANSI.
    ''' </summary>
    Public Declare Sub ShowOut Lib "CalcuOutn.dll" Alias "ShowOut" (ByVal strT As String, ByVal MenuId As String, <MarshalAs(UnmanagedType.LPStr)> ByRef strOutT As String)
    ''' <summary>
    ''' OpenAcad uses this to start the command line it builds, and returns its Boolean result
    ''' unchanged.
    ''' </summary>
    Public Declare Function RunProcess Lib "VCserve.dll" (ByVal strFileName As String) As Boolean

    ''' <summary>
    ''' This PI is a Single, so arithmetic with it carries about seven significant digits.
    ''' GetEfficientD uses its own literal 3.14159 instead.
    ''' </summary>
    Public Const PI As Single = 3.1415925
    Public Const gItemCount As Integer = 2000 '定义共享变量的数组尺寸

    Public strVersionNumber As String
    Public strVersion As String '软件版本号
    Public strVersionBook As String
    Public strTestVersionBookTitle As String = ""
    Public strTestVersionBookEnd As String = "本计算书由试用版软件生成，请使用正式版软件生成完整计算书！"
    Public strYun As String = "企业云授权节点资源有限，公司规定超过设定时间，软件自动退出登录，释放已占用节点，若继续使用请重新登录。"
    Public gstrToFangAnData As String = "" '将数据传入到方案中
    Public glngJSJSign As Integer = 0 '记录选择的计算书类型 0-嵌入电子表格计算书 1-计算书
    Public gblnFilishData As Boolean '20130415 输入完后是否下一步计算
    Public gblnSigleCalc As Boolean '单构件计算时置True，实现对模块中模板计算的扰动
    '20180803添加模具多行并列属性排序
    Public glngSign As Long '定义连续顺序号(作为一个列表框的第一列存储在里面,以showyes的一个属性存储)
    Public gIndex As Long
    Public gstrCaption As String 'caption标题
    Public gstrJSJdata As String  '包含连续顺序号和主的RowSource连接在一起的内容
    Public gstrOutParam As String '输出参数

    Public gstrModType As String '计算 I,II,III
    Public glngModSign As Integer '计算 标识（电力-1）

    '数据库存放当前工程名
    '为了保证在图形录入得到正确的当前工程名
    Public gstrCurPro As String
    Public gCurFileName As String
    Public gstrReturnVal As String '返回值，为qbepar窗口的行主命令设置
    Public gstrLKBeamPole As String

    Public gstrTuoLiangType As String '托梁选择木或工字钢
    Public gstrSecondBeaamType As String '次龙骨木方或工字钢
    '定义好了，打死我也不改大小写！！！！！！！20170419

    Public gblnFangAnVisible As Boolean  '判断方案树节点和模块树是否可见
    Public gclsOutPut As clsOutPut
    Public frmTestMyControl As frmTestMyControl1   '子窗口
    Public strdbname As String, strsname As String, recordsum As Integer, timesave As String
    'gblnWordBook选择是否自动生成计算书！默认为True
    Public blnWordBook, blnFisrtWordBook As Boolean
    Public mswordaFirst As Object


    Public gblnTable As Boolean = False '默认生成图片式计算书

    Public gFangAnFileName As String = ""
    Public gblnWordBookOut As Boolean = False '判断是否输出到文档
    Public gFangAnFileIsOffice As Boolean = False  '方案文件是否为word或wps
    ''' <summary>
    ''' Upper bounds are inclusive in VB, so gMenuItem holds 3 × 2001 strings. Its second bound
    ''' equals gItemCount.
    ''' </summary>
    Public gMenuItem(2, 2000) As String
    ''' <summary>
    ''' Because bounds are inclusive, Steel holds 11 × 6 × 21 Single values and NumSteel has 8
    ''' entries.
    ''' </summary>
    Public Steel(10, 5, 20) As Single
    Public NumSteel(7) As Long
    Public blnLanGan As Integer = 1
    Public m_fJointX As Single = 0
    Public m_fJointY As Single = 0
    ''' <summary>
    ''' These are index values for GetDeviceCaps from the Windows GDI headers. ScaleX and ScaleY
    ''' compare HORZRES/VERTRES, the resolution reported to this process, against
    ''' DESKTOPHORZRES/DESKTOPVERTRES, the desktop's physical resolution.
    ''' </summary>
    Public Const HORZRES = 8
    Public Const VERTRES = 10
    Public Const LOGPIXELSX = 88
    Public Const LOGPIXELSY = 90
    Public Const PHYSICALWIDTH = 110
    Public Const SCALINGFACTORX = 114
    Public Const DESKTOPVERTRES = 117
    Public Const DESKTOPHORZRES = 118
    ''' <summary>
    ''' The values follow the Windows PROCESS_DPI_AWARENESS enumeration that SHCore's
    ''' SetProcessDpiAwareness and GetProcessDpiAwareness expect.
    ''' </summary>
    Private Enum PROCESS_DPI_AWARENESS

        Process_DPI_Unaware = 0
        Process_System_DPI_Aware = 1
        Process_Per_Monitor_DPI_Aware = 2
    End Enum

    ''' <summary>
    ''' GetDC with a zero handle returns the device context of the whole screen. Each such context
    ''' has to be handed back with ReleaseDC, as ScaleX and ScaleY do.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetDC")> Private Function GetDC(ByVal ptr As IntPtr) As IntPtr
    End Function
    <DllImport("gdi32.dll", EntryPoint:="GetDeviceCaps")> Private Function GetDeviceCaps(ByVal hdc As IntPtr, ByVal nIndex As Integer) As Integer
    End Function
    <DllImport("user32.dll", EntryPoint:="ReleaseDC")> Private Function ReleaseDC(ByVal hWnd As IntPtr, ByVal hDc As IntPtr) As IntPtr
    End Function
    ''' <summary>
    ''' SetLastError makes the Win32 error code of a failed call available through
    ''' Marshal.GetLastWin32Error.
    ''' </summary>
    <DllImport("SHCore.dll", EntryPoint:="SetProcessDpiAwareness", SetLastError:=True)> Private Function SetProcessDpiAwareness(ByVal awareness As PROCESS_DPI_AWARENESS) As Boolean
    End Function
    <DllImport("SHCore.dll", EntryPoint:="GetProcessDpiAwareness", SetLastError:=True)> Private Sub GetProcessDpiAwareness(ByVal hprocess As IntPtr, <Out()> ByRef awareness As PROCESS_DPI_AWARENESS)
    End Sub

    ''' <summary>
    ''' Groups the wind-load inputs for one site: province, city and terrain text plus numeric
    ''' parameters. The module keeps one shared copy of it in PWind.
    ''' </summary>
    Public Structure ParaWind
        Public Prov As String
        Public City As String
        Public Earth As String
        Public Index As Integer
        Public ut As Single
        Public An As Single
        Public Aw As Single
        Public η As Single
        Public n As Integer
    End Structure
    Public app As App1 '表格程序，静态数据类型
    Public blnSH As Int32 '是应用新界面菜单方式 TRUE 还是过去的菜单方式 FALSE的判别变量 其中 2表示不显示方案树
    Public gSelectstrGJ As String
    Public Waitdlg As DevExpress.Utils.WaitDialogForm
    Public gblnUnload As Boolean
    Public gblnDrawWithAcad As Boolean = False
    Public gstrReturnVal1 As String  '返回值
    Public gstrSelected As String  '方案选中文字
    Public gfDeadL_XiShu As Single  '永久荷载分项系数
    Public gfLiveL_XiShu As Single  '可变荷载分项系数
    Public gfImp_XiShu As Single '冲击系数
    Public gfLv_XiShu As Single   '拌和料自重
    Public gblnTestUser As Boolean  '是否是试用版
    Public gblnKeyJSJ As Boolean  '复制字符有效标记
    Public gblnOpt As Boolean  '未解锁情况论坛不能登录
    ''保存设置参数
    Public fSteelT_Strength As Single  '钢结构及钢梁抗拉、抗压及抗弯强度设计值(N/mm2)
    Public fSteelT_Str300 As Single '钢结构及钢梁抗拉、抗压及抗弯强度设计值(128、150mm厚)(N/mm2)
    Public nMark_GuiFan As Integer
    Public nMark_nTypeYG As Integer
    Public PWind As ParaWind
    Public gblnInstWord As Boolean
    Public frmBk As frmBook '帮助窗体
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Long
    Public Declare Auto Function GetWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal uCmd As Integer) As IntPtr
    '加密函数声明2012-04-11
    Declare Sub GETALL Lib "iptnet.dll" (ByRef NK As Integer, ByRef KNO As Integer, ByRef HDKids As Integer, ByRef SoftKids As Integer, ByRef KVER As Integer, ByRef LostMonths As Integer, ByRef KRIGHT As Integer)
    ''' <summary>
    ''' Command values for the HTML Help API. HH_DISPLAY_TOPIC opens a topic, and HH_CLOSE_ALL
    ''' closes every help window the process opened.
    ''' </summary>
    Public Const HH_DISPLAY_TOPIC = 0
    Public Const HH_CLOSE_ALL = 18
    ''' <summary>
    ''' No value is ever assigned, so the result is False for either argument. bln = True simply
    ''' falls through to the same default.
    ''' </summary>
    Public Function CheckUpdate(ByVal bln As Boolean) As Boolean
        If bln = False Then Exit Function
    End Function
    Public Const str_JDshop As String = "https://shop.example/index.html"

    ''' <summary>
    ''' Font style bits that combine by addition or Or, e.g. Bold + Underline = 10.
    ''' </summary>
    Public Const Bold As Integer = 2
    Public Const Italic As Integer = 4
    Public Const Underline As Integer = 8
    ''' <summary>
    ''' Alignment bits in the same style. CLeft, CRight and CHorizontally set horizontal placement,
    ''' and CTop, CBottom and CVertically set vertical placement. One value can therefore hold both,
    ''' e.g. CHorizontally Or CVertically = 36.
    ''' </summary>
    Public Const CLeft As Integer = 1
    Public Const CRight As Integer = 2
    Public Const CHorizontally As Integer = 4
    Public Const CTop As Integer = 8
    Public Const CBottom As Integer = 16
    Public Const CVertically As Integer = 32
    Public nSub As Integer
    Public StrLen As Integer
    Public g_zwdID As Integer
    Public g_zwdIDFlag As Integer

    Declare Function ck_netkey Lib "iptnew.dll" (ByVal kk As Integer, ByVal kind As Integer) As Integer
    Declare Sub closekey Lib "iptnew.dll" ()
    Declare Function ck_key Lib "iptnew.dll" (ByVal kk As Integer) As Integer
    Declare Sub getSubmod Lib "iptnew.dll" (ByRef kk As Integer, ByRef nsub As Integer, ByVal gSub As Integer())
    Declare Function Login_SubMod Lib "iptnew.dll" (ByRef iKey As Integer, ByRef isub As Integer) As Integer
    Declare Function Login_SubMod2 Lib "iptnew.dll" (ByRef iKey As Integer, ByRef isub As Integer, ByVal strSN As String) As Integer
    Declare Function ck_netsg Lib "_ipt.dll" (ByVal kk As Integer, ByVal k1 As Integer, ByVal k2 As Integer, ByVal k3 As Integer, ByVal k4 As Integer, ByVal intN As Integer) As Integer
    Declare Function testkey Lib "_ipt.dll" (ByVal kind As Integer) As Integer
    ''' <summary>
    ''' Upper bound 320 gives 321 slots. gSubTestkey looks only at the first nsub of them.
    ''' </summary>
    Public gSub(320) As Integer
    ''' <summary>
    ''' Searches the first nsub entries of the passed array for No, one by one. If nsub is zero or
    ''' less, it returns False without looking. Example: with entries 5, 12, 40 and nsub = 2, No =
    ''' 40 gives False, because index 2 is never reached. nsub is ByRef but is not changed here.
    ''' </summary>
    Public Function gSubTestkey(ByVal No As Integer, ByRef nsub As Integer, ByVal gSub() As Integer) As Boolean
        gSubTestkey = False
        If nsub <= 0 Then Exit Function
        For I As Integer = 0 To nsub - 1
            If No = gSub(I) Then
                gSubTestkey = True
                Exit For
            End If
        Next I
    End Function
    ''' <summary>
    ''' Looks only in the bmp folder under the application's directory. For a missing file it shows
    ''' a critical message box before returning False, so callers need not report the failure again.
    ''' </summary>
    Public Function yFileIsExist(ByVal strFileName As String) As Boolean
        yFileIsExist = False
        If Not IO.File.Exists(My.Application.Info.DirectoryPath & "\bmp\" & strFileName) Then
            MsgBox(strFileName & "，文件缺失，无法正确加载！", MsgBoxStyle.Critical)
            yFileIsExist = False
        Else
            yFileIsExist = True
        End If
    End Function
    '20170511处理规范输入
    Public Function yGuifan(ByVal str As String, Optional ByVal blnEnglish As Boolean = False) As String
        ' Maps a short standard key to its full citation, in Chinese by default and in English
        ' when blnEnglish is True. The key must match a Case label exactly. Any other key,
        ' including the placeholder labels, yields an empty string. Both Select blocks must be
        ' edited together when a standard is added.
        If blnEnglish = False Then
            Select Case str
                Case "GB55023"
                    Return "《施工脚手架通用规范》GB55023-2022"
                Case "GB55006"
                    Return "《钢结构通用规范》GB55006-2021"
                Case "GB55008"
                    Return "《混凝土结构通用规范》GB55008-2021"
                Case "GB55005"
                    Return "《木结构通用规范》GB55005-2021"
                Case "GB55001"
                    Return "《工程结构通用规范》GB55001-2021"
                Case "GB55007"
                    Return "《组合结构通用规范》GB55004-2021"
                Case "GB51210"
                    Return "《建筑施工脚手架安全技术统一标准》GB51210-2016"
                Case "GB50068"
                    Return "《建筑结构可靠性设计统一标准》GB50068-2018"
                Case "GB50870"
                    Return "《建筑施工安全技术统一规范》GB50870-2013"
                Case "GB50009"
                    Return "《建筑结构荷载规范》GB50009-2012"
                Case "GB50017"
                    Return "《钢结构设计标准》GB50017-2017"
                Case "GB50010"
                    Return "《混凝土结构设计标准》GB/T50010-2010(2024年版)"
                Case "GB50007"
                    Return "《建筑地基基础设计规范》GB50007-2011"
                Case "JGJ128"
                    Return "《建筑施工门式钢管脚手架安全技术标准》JGJ/T128-2019"
                Case "JGJ130"
                    Return "《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011"
                Case "JGJ162"
                    Return "《建筑施工模板安全技术规范》JGJ162-2008"
                Case "JGJ164"
                    Return "《建筑施工木脚手架安全技术规范》JGJ164-2008"
                Case "JGJ166"
                    Return "《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016"
                Case "JGJ231"
                    Return "《建筑施工承插型盘扣式钢管脚手架安全技术标准》JGJ/T231-2021"
                Case "山西轮扣"
                    Return "《轮扣式钢管脚手架安全技术标准》DBJ04/T 400-2020 "
                Case "江苏悬挑"
                    Return "《建筑施工悬挑式钢管脚手架安全技术规程》DGJ32/J121-2011"
                Case "江苏盘扣"
                    Return "《建筑施工承插型盘扣式钢管支架安全技术规程》DB32/T 4073-2021"
                Case "福建盘扣"
                    Return "《建筑施工承插型盘扣式钢管支架安全技术规程》DBJ/T 13-318-2019"
                Case "广东套扣"
                    Return "《建筑施工承插型套扣式钢管脚手架安全技术规程》DBJ/T 15-98-2019"
                Case "浙江扣件"
                    Return "《建筑施工扣件式钢管模板支架技术规程》DB33/T 1035-2018"
                Case "北京轮扣"
                    Return "《建筑工程轮扣式钢管脚手架安全技术规程》DB11/T 1871-2021"
                Case "JGJ16111"
                    Return ""
                Case "JGJ16111"
                    Return ""
                Case "JGJ16111"
                    Return ""
                Case "JGJ16111"
                    Return ""
                Case Else
                    Return ""
            End Select
        Else
            Select Case str
                Case "GB55023"
                    Return "General Code for Scaffold in Construction, GB55023-2022"
                Case "GB55006"
                    Return "General Code for Steel Structures, GB55006-2021"
                Case "GB55008"
                    Return "General Code for Concrete Structures, GB55008-2021"
                Case "GB55005"
                    Return "General Code for Timber Structures, GB55005-2021"
                Case "GB55001"
                    Return "General Code for Engineering Structures, GB55001-2021"
                Case "GB55007"
                    Return "General Code for Composite Structures, GB55004-2021"
                Case "GB51210"
                    Return "Unified Standard for Safety of Scaffold in Construction, GB51210-2016"
                Case "GB50068"
                    Return "Unified Standard for Reliability Design of Building Structures, GB50068-2018"
                Case "GB50870"
                    Return "Unified Code for Technique for Constructional Safety, GB50870-2013"
                Case "GB50009"
                    Return "Load Code for the Design of Building Structures, GB50009-2012"
                Case "GB50017"
                    Return "Standard for Design of Steel Structures, GB50017-2017"
                Case "GB50010"
                    Return "Code for Design of Concrete Structures, GB/T50010-2010(2024)"
                Case "GB50007"
                    Return "Code for Design of Building Foundation, GB50007-2011"
                Case "JGJ128"
                    Return "Technical Standard for Safety of Frame Scaffold with Steel Tubules in Construction, JGJ/T128-2019"
                Case "JGJ130"
                    Return "Technical Code for Safety of Steel Tubular Scaffold with Couplers in Construction, JGJ130-2011"
                Case "JGJ162"
                    Return "Technical Code for Safety of Forms in Construction, JGJ 162-2008"
                Case "JGJ164"
                    Return "Technical Code for Safety of Wooden Scaffold in Construction, JGJ164-2008"
                Case "JGJ166"
                    Return "Technical Code for Safety of Cuplock Steel Tubular Scaffolding in Construction, JGJ166-2016"
                Case "JGJ231"
                    Return "Technical Standard for Safety of Disk Lock Steel Tubular Scaffold in Construction, JGJ/T231-2021"
                Case "山西轮扣"
                    Return "Safety Technical Standard for Wheel-buckle Steel Pipe Scaffold, DBJ04/T 400-2020 "
                Case "江苏悬挑"
                    Return "Technical Specification for Safety of Cantilever steel tubular scaffolding in construction,DGJ32/J121-2011"
                Case "江苏盘扣"
                    Return "Technical Standard for Safety of Disk Lock Steel Tubular Scaffold in Construction, DB32/T 4073-2021"
                Case "福建盘扣"
                    Return "Technical Specification for Safety of Disk Lock Steel Tubular Scaffold in Construction,DBJ/T 13-318-2019"
                Case "广东套扣"
                    Return "Technical Specification for Safety of Nested Steel Tubular Scaffold in Construction, DBJ/T 15-98-2019"
                Case "浙江扣件"
                    Return "Technical Rule for Steel Tubular Formwork Support with Couplers in Building Construction,DB33/T 1035-2018"
                Case "北京轮扣"
                    Return "Technical Specification for safety of wheel-coupler type scaffold in building engineering, DB11/T 1871-2021"
                Case "JGJ16111"
                    Return ""
                Case "JGJ16111"
                    Return ""
                Case "JGJ16111"
                    Return ""
                Case "JGJ16111"
                    Return ""
                Case Else
                    Return ""
            End Select
        End If
    End Function

    ''' <summary>
    ''' For Index 1 it looks among processes named WinWord, and for Index 2 among processes named
    ''' wpsoffice, for a main window whose title starts with the file name of str. It brings the
    ''' first match to the front. Any other Index opens str through the shell. The result is -1 once
    ''' that path completes, even when no window matched, and 0 when an error jumps to the handler.
    ''' </summary>
    Public Function WordActive(ByVal str As String, Optional ByVal Index As Integer = 1) As Integer
        On Error GoTo Err_WordActive

        If Index = 1 Then
            ' GetProcessesByName takes the process name without its .exe extension.
            Dim p() As System.Diagnostics.Process = Process.GetProcessesByName("WinWord")
            If p.Length > 0 Then
                Dim fName As String = System.IO.Path.GetFileName(str)
                Dim i As Integer
                For i = 0 To p.Length - 1
                    ' Matching is by title prefix only, so nothing is activated unless the
                    ' document is already open in that program.
                    If p(i).MainWindowTitle.StartsWith(fName) Then
                        AppActivate(p(i).Id) '当文档已经打开将直接激活
                        Exit For
                    End If
                Next
            End If
        Else
            If Index = 2 Then
                Dim p() As System.Diagnostics.Process = Process.GetProcessesByName("wpsoffice")
                If p.Length > 0 Then
                    Dim fName As String = System.IO.Path.GetFileName(str)
                    Dim i As Integer
                    For i = 0 To p.Length - 1
                        If p(i).MainWindowTitle.StartsWith(fName) Then
                            AppActivate(p(i).Id) '当文档已经打开将直接激活
                            Exit For
                        End If
                    Next
                End If
            Else

                ' Process.Start with a document path lets the shell choose the program registered
                ' for the file's extension.
                System.Diagnostics.Process.Start(str)

            End If

        End If

        WordActive = -1
        Exit Function
Err_WordActive:

    End Function
    Public Function WordIsOpen(ByVal path_string As String) As Boolean
        Try
            ' Opening for Read with the default FileShare.Read fails if another process holds the
            ' file open for writing. Any exception at all is reported as True, so an unreadable or
            ' invalid path also counts as open. A file that does not exist yet is created empty by
            ' OpenOrCreate and reported as not open.
            Dim fs As New IO.FileStream(path_string, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
            fs.Dispose()
            Return False
        Catch ex As Exception
            Return True
        End Try

    End Function
    ''' <summary>
    ''' Packs the colour the way Win32 COLORREF values are laid out, with blue in the high byte. For
    ''' R = 255, G = 128, B = 0 the result is 0 × 65536 + 128 × 256 + 255 = 33023. Alpha is dropped.
    ''' </summary>
    Public Function ColorToBGR(ByVal color As System.Drawing.Color) As Integer
        Return CInt(color.B) * CInt(65536) + color.G * 256 + color.R
    End Function

    Public Function getWorkPath() As String
        On Error GoTo ERR_getWorkPath
        Dim str As String
        ' Builds the application folder plus "WorkDir", with no trailing separator. If reading
        ' app.path fails, the handler returns whatever str held at that point, which is Nothing
        ' when the failure came first.
        str = app.path
        If Right(str, 1) <> "\" Then str = str & "\"
        str = str & "WorkDir"
ERR_getWorkPath:
        getWorkPath = str
    End Function

    ''' <summary>
    ''' Returns app.path with a trailing backslash added only when it is missing, so C:\Prog becomes
    ''' C:\Prog\. Unlike getWorkPath, it has no error handler.
    ''' </summary>
    Public Function getCFGPath() As String
        Dim str As String
        str = app.path
        If Right(str, 1) <> "\" Then str = str & "\"
        getCFGPath = str
    End Function

    ''' <summary>
    ''' No return type is declared, so the result is an Object holding the Double from Math.Abs.
    ''' With Option Strict Off it converts back wherever a number is expected.
    ''' </summary>
    Public Function Abs(ByVal dblT As Double)
        '绝对值
        Abs = Math.Abs(dblT)
    End Function

    Public Function Max(ByVal Num1 As Double, ByVal Num2 As Double) As Double
        Max = Math.Max(Num1, Num2)
    End Function

    Public Function Min(ByVal Num1 As Double, ByVal Num2 As Double) As Double
        Min = Math.Min(Num1, Num2)
    End Function

    ''' <summary>
    ''' Pads strT to len bytes as counted by LenB. replceChar is added at the end by default, or at
    ''' the front when blnBack is False. Text that is already len bytes or longer is returned
    ''' unchanged and is never cut. Example: formatStr("3", 15) gives "3" followed by 14 "#"
    ''' characters, the fixed-width field MainBeam and SecondBeam write.
    ''' </summary>
    Public Function formatStr(ByVal strT As String, Optional ByVal len As Long = 15, _
                              Optional ByVal replceChar As String = "#", _
                              Optional ByVal blnBack As Boolean = True) As String
        If LenB(strT) < len Then
            len = len - LenB(strT)
            ' One copy of replceChar is added per missing byte, so a multi-character replceChar
            ' makes the result longer than len.
            For I As Long = 0 To len - 1
                If blnBack = True Then
                    strT = strT & replceChar
                Else
                    strT = replceChar & strT
                End If
            Next I

        End If
        formatStr = strT
    End Function

    Public Function LenB(ByVal oString As String) As Integer
        '=====================================================================
        '   在Visual Basic里边，只有Len函数获取字串长度而lenb函数不能获取字串的长度。
        '   对于单字节字符和双字节字符(中文)的获取，一般函数不一样。本例显示一个方案
        '   得到真正的长度和字符个数（中文也算一个字符）
        '=====================================================================
        Dim objEncoding As System.Text.Encoding = System.Text.Encoding.Default '得到一个默认的
        ' Counts bytes in Encoding.Default, so the width depends on the machine's code page. Under
        ' a double-byte code page such as GBK, "ab中" counts 4 while Len gives 3. formatStr relies
        ' on this to pad mixed Chinese and Latin text to the same printed width.
        Dim By As Byte() = objEncoding.GetBytes(oString)
        Dim NewStrLen As Integer

        NewStrLen = By.Length
        LenB = NewStrLen
    End Function

    ''' <summary>
    ''' Counts fields, not separators: the result is the separator count plus one, and an empty
    ''' string gives 0. Examples: "a,b,c" gives 3, "a,,b" gives 3 and "abc" gives 1. Each character
    ''' is compared with strChar on its own, so only a single-character strChar can match.
    ''' </summary>
    Public Function getNumStr(ByVal strT As String, Optional ByVal strChar As String = ",") As Long
        Dim I As Integer
        Dim Num As Integer
        If strT = "" Then
            getNumStr = 0
            Exit Function
        End If
        Num = 1

        For I = 1 To Len(strT)
            If Mid$(strT, I, 1) = strChar Then Num = Num + 1
        Next I

        getNumStr = Num

    End Function

    Public Function Change2Num(ByVal lngNum As Long) As String
        ' Chinese numerals cover 1 to 20 only. Zero, negative numbers and anything above 20 all
        ' get the same fallback label.
        Select Case lngNum
            Case 1 : Change2Num = "一"
            Case 2 : Change2Num = "二"
            Case 3 : Change2Num = "三"
            Case 4 : Change2Num = "四"
            Case 5 : Change2Num = "五"
            Case 6 : Change2Num = "六"
            Case 7 : Change2Num = "七"
            Case 8 : Change2Num = "八"
            Case 9 : Change2Num = "九"
            Case 10 : Change2Num = "十"
            Case 11 : Change2Num = "十一"
            Case 12 : Change2Num = "十二"
            Case 13 : Change2Num = "十三"
            Case 14 : Change2Num = "十四"
            Case 15 : Change2Num = "十五"
            Case 16 : Change2Num = "十六"
            Case 17 : Change2Num = "十七"
            Case 18 : Change2Num = "十八"
            Case 19 : Change2Num = "十九"
            Case 20 : Change2Num = "二十"
            Case Else : Change2Num = "补项(超过二十)"
        End Select
    End Function

    Public Function GetSubStr(ByVal strT As String, ByVal lngT As Long, Optional ByVal strChar As String = ",") As String
        '获取strchar分开的某一段
        Dim I As Long
        Dim strt1 As String

        ' Returns field number lngT (counting from 1) of strT split by strChar. Example
        ' GetSubStr("a,b,c", 2): the first pass drops "a", then "b,c" is cut at its first comma,
        ' giving "b". An lngT of 1 or less returns the first field. The last field is returned
        ' whole. Asking past the end gives "", e.g. GetSubStr("a,b", 3).
        strt1 = strT
        For I = 1 To lngT - 1
            If InStr(1, strt1, strChar) Then
                ' Only the first separator is swapped for 】, so strRight cuts there and later
                ' separators stay untouched for the next pass.
                strt1 = Replace(strt1, strChar, "】", 1, 1)
                strt1 = strRight(strt1, "】")
            Else
                If I < lngT Then
                    GetSubStr = ""
                    Exit Function
                End If
            End If
        Next I

        If InStr(1, strt1, strChar) Then
            strt1 = Replace(strt1, strChar, "】", 1, 1)
            strt1 = strLeft(strt1, "】")
            GetSubStr = strt1
        Else
            GetSubStr = strt1
        End If
    End Function

    ''' <summary>
    ''' Expands a comma list whose items may be written value*count into the full list, and returns
    ''' the expanded item count through lngNum. Example: "10*3,16*2" becomes "10,10,10,16,16" with
    ''' lngNum = 5. Items without * pass through unchanged, so "5,7*2" becomes "5,7,7". Empty input
    ''' gives "" and 0.
    ''' </summary>
    Public Function DealStr(ByVal strT As String, Optional ByRef lngNum As Long = Nothing) As String
        '函数目的：生成10*300,16*123,41*321
        '函数的输入:10*3
        Dim I As Long
        Dim J As Long
        Dim strTemp As String
        Dim strTT As String
        Dim strReturn As String
        strTemp = ""
        strReturn = ""

        If getNumStr(strT) = 1 Then
            strReturn = DealOneStr(strT)
        Else
            For I = 1 To getNumStr(strT)
                strTT = GetSubStr(strT, I)
                If strReturn = "" Then
                    strReturn = DealOneStr(strTT)
                Else
                    strReturn = strReturn & "," & DealOneStr(strTT)
                End If

            Next I
        End If
        DealStr = strReturn
        ' The count is taken from the expanded text, not from the input.
        lngNum = getNumStr(strReturn)
    End Function

    ''' <summary>
    ''' Splits one item at * into a Single value and a Long repeat count, then repeats the value
    ''' that many times separated by commas. A count of 0 or less yields "". The value goes through
    ''' Single, so "2.50*2" comes back as "2.5,2.5". Non-numeric parts raise a conversion error to
    ''' the caller.
    ''' </summary>
    Private Function DealOneStr(ByVal strT As String) As String
        Dim strReturn As String
        Dim Num1 As Single
        Dim Num2 As Long
        Dim Num3 As Long
        Dim J As Long
        Dim strTemp As String

        DealOneStr = ""
        strTemp = ""
        If InStr(strT, "*") = 0 Then
            DealOneStr = strT
            Exit Function
        End If
        Num1 = CSng(GetSubStr(strT, 1, "*"))
        Num2 = CLng(GetSubStr(strT, 2, "*"))

        Num3 = Num2
        For J = 1 To Num3

            If strTemp = "" Then
                strTemp = Num1
            Else
                strTemp = strTemp & "," & Num1
            End If
        Next J
        DealOneStr = strTemp
    End Function

    ''' <summary>
    ''' Returns the text before the first strChar. The separator must be present: a zero InStr
    ''' result hands -1 to Left, which raises. GetSubStr calls it only after confirming a separator
    ''' is there.
    ''' </summary>
    Private Function strLeft(ByVal strT As String, ByVal strChar As String) As String
        Dim I As Long
        Dim INum As Long
        INum = InStr(strT, strChar)
        strLeft = Left(strT, INum - 1)
    End Function
    Public Function GetRightStr(ByVal strT As String, ByVal strChar As String, Optional ByVal lngNum As Long = 1) As String
        '例如：GetRightStr("C20/25 C20/30 C20/35", " ", 2) = "C20/35"
        Dim strTemp As String
        Dim J As Long

        ' Each pass drops everything up to and including the next strChar. Once no separator
        ' remains, strRight returns the rest unchanged, so a larger lngNum keeps returning the
        ' last field. An lngNum of 0 or less returns "".
        strTemp = ""
        For J = 1 To lngNum
            strTemp = strRight(strT, strChar)
            strT = strTemp
        Next J
        GetRightStr = strTemp

    End Function
    ''' <summary>
    ''' Returns the text after the first strChar. When strChar is absent, InStr gives 0 and the
    ''' whole string comes back.
    ''' </summary>
    Private Function strRight(ByVal strT As String, ByVal strChar As String) As String
        Dim I As Long
        Dim INum As Long
        INum = InStr(strT, strChar)
        strRight = Right(strT, Len(strT) - INum)
    End Function

    Public Function GetProInfo() As String
        '**
        '函数目的：生成计算书所需要的参数工程信息,内容为:工程名称,设计单位,计算者,校核者,负责者,项目
        '函数的输入:无
        Dim j As Long
        Dim strTemp As String
        strTemp = ""

        ' Joins five project values, each read through Data.FindValue and Data.getdata, with
        ' commas, and appends an empty sixth field. A result therefore looks like
        ' "Proj,Unit,Calc,Check,Mat,". A comma inside any value shifts the positions GetSubStr
        ' would read.
        GetProInfo = Data.getdata(Data.FindValue("工程信息工程名称", "")) & "," & Data.getdata(Data.FindValue("工程信息施工单位", "")) & _
                        "," & Data.getdata(Data.FindValue("工程信息计算人", "")) & "," & Data.getdata(Data.FindValue("工程信息审核人", "")) & _
                        "," & Data.getdata(Data.FindValue("工程信息材料特性", "")) & "," & strTemp
    End Function
    ''' <summary>
    ''' When blnT is True it swaps each digit 0–9 for a lower-case letter a–j, so "2017" becomes
    ''' "cabh"; when False it swaps back. The reverse direction also turns any a–j already in the
    ''' text into digits. It therefore restores a string exactly only if the string held none of
    ''' those letters before encoding.
    ''' </summary>
    Public Function Change2Key(ByVal strT As String, Optional ByVal blnT As Boolean = True) As String

        If blnT Then
            strT = Replace(strT, "0", "a")
            strT = Replace(strT, "1", "b")
            strT = Replace(strT, "2", "c")
            strT = Replace(strT, "3", "d")
            strT = Replace(strT, "4", "e")
            strT = Replace(strT, "5", "f")
            strT = Replace(strT, "6", "g")
            strT = Replace(strT, "7", "h")
            strT = Replace(strT, "8", "i")
            strT = Replace(strT, "9", "j")
        Else
            strT = Replace(strT, "a", "0")
            strT = Replace(strT, "b", "1")
            strT = Replace(strT, "c", "2")
            strT = Replace(strT, "d", "3")
            strT = Replace(strT, "e", "4")
            strT = Replace(strT, "f", "5")
            strT = Replace(strT, "g", "6")
            strT = Replace(strT, "h", "7")
            strT = Replace(strT, "i", "8")
            strT = Replace(strT, "j", "9")
        End If
        Change2Key = strT

    End Function

    Public Function c2dbl(ByVal strTemp As String) As Double
        ' 将字符型转为数值型，证值转为数值型，其他类型值(包括空值)转换值：0
        '
        On Error GoTo IsErr
        '
        If Trim$(strTemp) = "" Then
            c2dbl = 0.0#
        Else
            ' CDbl follows the current culture, so decimal and group separators are read by that
            ' culture's rules. Any conversion error lands in IsErr and gives 0.
            c2dbl = CDbl(strTemp)
        End If
        Exit Function
IsErr:
        c2dbl = 0.0#
    End Function

    Public Function c2Int(ByVal strTemp As String) As Integer
        ' 将字符型转为整型，整值转为整型，其他类型值(包括空值)转换值：0
        '
        On Error GoTo IsErr
        '
        If Trim$(strTemp) = "" Then
            c2Int = 0&
        Else
            ' Values outside the Integer range also end up as 0 through the handler. CInt rounds
            ' halves to even, so "2.5" gives 2 and "3.5" gives 4.
            c2Int = CInt(strTemp)
        End If
        '
        Exit Function
IsErr:
        c2Int = 0&
    End Function
    '**
    '函数目的：在表格x1到x2中，已知X,求Y
    '函数的输入:X1,Y1 ;X2,Y2
    Public Function GetInsertValue(ByVal X1 As Double, ByVal Y1 As Double, _
                                   ByVal X2 As Double, ByVal Y2 As Double, _
                                   ByVal X As Double)
        '并没有对X在x1,x2之间做判断！
        If X2 <> X1 Then
            ' Draws a straight line through (X1, Y1) and (X2, Y2) and reads Y at X; an X outside
            ' that interval extrapolates along the same line. Example: X1 = 250, Y1 = 213, X2 =
            ' 300, Y2 = 251, X = 275 gives 25 × 38 / 50 + 213 = 232. No return type is declared,
            ' so the Double arrives as an Object.
            GetInsertValue = ((X - X1) * (Y2 - Y1) / (X2 - X1) + Y1)
        Else
            ' Equal X values would divide by zero, so Y1 is returned instead.
            GetInsertValue = Y1
        End If
    End Function

    '默认颜色
    Public Function RGB(ByVal lng1 As Integer, ByVal lng2 As Integer, ByVal lng3 As Integer) As Color
        ' Returns a System.Drawing.Color rather than an Integer. Color.FromArgb raises for any
        ' component outside 0–255.
        RGB = Color.FromArgb(lng1, lng2, lng3)
    End Function

    Public Function GetEfficientD(ByVal d As Integer, Optional ByRef Ae As Double = Nothing) As Double
        '**
        '函数的输入:d为实际采用的直径值，如数据库中GJ_lib的值
        '有效直径h,ae是单肢钢筋的毛截面面积
        Dim I As Int16
        Dim iMin As Int16
        Dim iMax As Int16
        Dim AeTemp() As Double
        Dim RealDTemp() As Double
        Dim RealD As Double
        ' Looks d up in the table of standard diameters from 12 to 100 and returns the matching
        ' effective diameter, setting Ae to the tabulated area. The three arrays are parallel and
        ' must keep the same length and order. Example: d = 20 sits at index 4, so the result is
        ' 16.93 with Ae = 225.
        Dim ReturnD() As Integer = {12, 14, 16, 18, 20, 22, 24, _
                          27, 30, 33, 36, 39, 42, 45, 48, 52, _
                          56, 60, 64, 68, 72, 76, 80, 85, 90, 95, 100}


        RealDTemp = {9.85, 11.55, 13.55, 14.93, 16.93, 19.83, 21.185, _
                  24.185, 26.716, 29.716, 32.247, 35.247, 37.778, 40.778, _
                  43.309, 47.309, 50.84, 54.84, 58.371, 62.371, 66.371, 70.371, 74.371, 79.371, 84.371, 89.371, 94.371}

        AeTemp = {76, 105, 144, 174, 225, 282, 352.5, 459.4, 560.6, 693.6, 816.7, _
                   975.8, 1121, 1306, 1473, 1758, 2030, 2362, 2676, 3055, 3460, 3889, 4344, 4948, 5591, 6273, 6995}

        iMin = 0
        iMax = UBound(ReturnD)

        For I = iMin To iMax
            If d = ReturnD(I) Then
                RealD = RealDTemp(I)
                Ae = AeTemp(I)
                GoTo Label_GetEfficientD
            End If
        Next I

        '若没有返回值，则可能是非标准值
        RealD = d * 0.9
        Ae = d * 0.9 * (d * 0.9) * 3.14159 / 4


Label_GetEfficientD:
        GetEfficientD = RealD
    End Function

    '*************************************************************
    '函数：OpenAcad()
    '功能：打开CAd
    '注意：此处程序可能不能用于XP！！
    '
    Public Function OpenAcad(ByVal strPram As String) As Boolean
        '
        Dim strNewAcad As String  'DZLACAD2002.EXE的路径
        Dim strOldAcad As String  'ACAD.EXE的路径
        Dim strACADRX As String   'ACAD.RX的路径
        Dim strACADRX0 As String   'ACAD.RX0的路径
        Dim dlzArx As String  'dzlAcad_DZL.ARX的路径
        Dim OutputDat As String  'XXX.dat的路径
        Dim strACADPATH As String  'Acad的安装路径
        Dim strAcadDWGName As String  'acad打开的dwg文件名
        Dim iFile As Integer '文件号

        ' Launch sequence: read the CAD install folder from the registry and keep a copy of its
        ' ACAD.RX as ACAD.RX0. Then overwrite ACAD.RX with one line naming the ARX in the
        ' application folder, and start ACAD.EXE with the drawing named by the first comma field
        ' of strPram. The result is RunProcess's result, or False when the install path is not
        ' found.
        OpenAcad = False

        dlzArx = app.path & "\dzlAcad_DZL.ARX"
        OutputDat = app.path & "\XXX.dat"
        strAcadDWGName = app.path & "\aaa.dwg"

        strAcadDWGName = GetSubStr(strPram, 1)                      '画图的dwg文件，包括路径
        strACADPATH = GetString("HKEY_LOCAL_MACHINE\SOFTWARE\Autodesk\AutoCAD\R16.1\ACAD-301:804", "AcadLocation")
        If strACADPATH = "" Then
            MsgBox("请安装AutoCAD2000或AutoCAD2002!")
            Exit Function
        End If

        '
        strOldAcad = strACADPATH & "\ACAD.EXE"
        strACADRX = strACADPATH & "\ACAD.RX"
        strACADRX0 = strACADPATH & "\ACAD.RX0"
        If Dir(strACADRX) <> "" Then
            FileCopy(strACADRX, strACADRX0)             '改名备份，为了测试版，不破坏AC2000的设置，好还原
        End If

        iFile = FreeFile()
        ' OpenMode.Output truncates ACAD.RX, so its previous contents survive only in ACAD.RX0.
        FileOpen(iFile, strACADRX, OpenMode.Output)
        PrintLine(iFile, dlzArx)                '写入路径
        FileClose(iFile)

        ' An empty first field in strPram starts the program with no drawing argument.
        If strAcadDWGName <> "" Then
            strOldAcad = strOldAcad & " " & strAcadDWGName
        End If
        OpenAcad = RunProcess(strOldAcad) '打开Acad

        Exit Function
        '
    End Function

    ''' <summary>
    ''' Registry.GetValue returns the "" default when the key exists but the value does not, and
    ''' Nothing when the key itself is missing. VB treats Nothing as equal to "", so a caller's = ""
    ''' test covers both cases. The return type is Object.
    ''' </summary>
    Private Function GetString(ByVal strPath As String, ByVal strValue As String)
        GetString = My.Computer.Registry.GetValue(strPath, strValue, "")
    End Function

    ''' <summary>
    ''' Solves three linear equations held in rows and columns 1–3 of a, with column 4 holding the
    ''' right-hand sides. Row and column 0 are copied but take no part in elimination, and the
    ''' answers land in ReturnValue(1) to ReturnValue(3). Example: rows [2,1,0|3], [1,3,1|5],
    ''' [0,1,2|3] normalise and eliminate to x3 = 1, then x2 = 1.4 − 0.4 = 1 and x1 = 1.5 − 0.5 = 1.
    ''' </summary>
    Public Sub GaussElimination(ByVal a(,) As Double, ByRef ReturnValue() As Double)

        '*************************************************************
        '函数：GaussElimination()
        '功能：高斯淆元法求线性方程组
        '调用了函数：abs() ,求绝对值函数
        'a()是个二维数组，最后一列的值通过GaussElimination返回
        '方程的具体赋值形式： a[i][0]*x[0]+a[i][0]*x[0]+... = a[i][n]不会理解请看配套文件


        Dim b(3, 4) As Double
        Dim I As Long
        Dim J As Long
        Dim K As Long
        Dim n As Long
        Dim nR As Long
        Dim d As Single

        ' The input is copied into the local 4 × 5 array b, so only that shape is handled.
        For I = 0 To 3
            For J = 0 To 4
                b(I, J) = a(I, J)
            Next J
        Next

        ' Before elimination, only the first of the three diagonal entries found below 0.0001 is
        ' repaired. It gets another row added to it, namely the row with a non-zero entry in that
        ' column, or else the remaining row. Adding one equation to another leaves the solution
        ' unchanged.
        If Abs(a(1, 1)) < 0.0001 Then
            If a(2, 1) <> 0 Then
                For J = 0 To 4
                    b(1, J) = a(1, J) + a(2, J)
                Next J
            Else
                For J = 0 To 4
                    b(1, J) = a(1, J) + a(3, J)
                Next J
            End If
        Else
            If Abs(a(2, 2)) < 0.0001 Then
                If a(1, 2) <> 0.0# Then
                    For J = 0 To 4
                        b(2, J) = a(2, J) + a(1, J)
                    Next J
                Else
                    For J = 0 To 4
                        b(2, J) = a(2, J) + a(3, J)
                    Next J
                End If
            Else
                If Abs(a(3, 3)) < 0.0001 Then
                    If a(1, 3) <> 0 Then
                        For J = 0 To 4
                            b(3, J) = a(3, J) + a(1, J)
                        Next J
                    Else
                        For J = 0 To 4
                            b(3, J) = a(3, J) + a(2, J)
                        Next J
                    End If
                End If
            End If
        End If

        ' n is 3, and nR = 4 is the right-hand-side column.
        n = UBound(b, 1)
        For I = 1 To n
            For J = 1 To n + 1
                b(I, J) = CDbl(String.Format(b(I, J), "####0.0000"))
            Next J
        Next I
        nR = n + 1
        ' ReDim discards whatever the caller's array held and sizes it 0–3. Index 0 stays 0.
        ReDim ReturnValue(n)

        For I = 1 To n
            ' Same idea during elimination: for row 2 or 3, another row is added until the pivot's
            ' magnitude reaches 0.0001 or an addition moves it by less than that.
            Do While Abs(b(I, I)) < 0.0001
                ' For row 1 no branch adds a row, so b(1,1) stays the same and the loop exits on
                ' its first test. A near-zero first pivot is then divided out as 0.0001 below.
                d = CSng(b(I, I))
                If I = 2 Then
                    If Abs(b(3, 2)) > 0.0001 Then
                        For J = 0 To 4
                            b(I, J) = b(I, J) + b(3, J)
                        Next J
                    Else
                        For J = 0 To 4
                            b(I, J) = b(I, J) + b(1, J)
                        Next J
                    End If
                ElseIf I = 3 Then
                    If Abs(b(2, 3)) > 0.0001 Then
                        For J = 0 To 4
                            b(I, J) = b(I, J) + b(2, J)
                        Next J
                    Else
                        For J = 0 To 4
                            b(I, J) = b(I, J) + b(1, J)
                        Next J
                    End If
                End If
                If Abs(b(I, I) - d) < 0.0001 Then Exit Do
            Loop
            ' d is a Single, so each row is divided by a pivot held to about seven digits. A pivot
            ' still below 0.0001 in magnitude is replaced by +0.0001 to avoid dividing by zero,
            ' which scales that row by 10000.
            d = CSng(b(I, I))
            d = CType(String.Format(d, "####0.0000"), Single)
            If Abs(d) < 0.0001 Then
                d = CSng(0.0001)
            End If
            If d <> 1 Then
                For K = 1 To nR
                    b(I, K) = b(I, K) / d
                Next K
            End If

            For J = I + 1 To n
                d = CSng(b(J, I))
                d = CType(String.Format(d, "####0.0000"), Single)
                If d <> 0 Then
                    For K = 1 To nR
                        b(J, K) = b(J, K) - b(I, K) * d
                    Next K
                End If
            Next J
        Next I
        ' Back substitution from row 3 upward. Each unknown is its right-hand side minus the
        ' already-known unknowns times their coefficients, because every pivot row was divided by
        ' its pivot.
        For I = n To 1 Step -1
            ReturnValue(I) = (CDbl(b(I, nR)))
            For J = I + 1 To n
                ReturnValue(I) = (ReturnValue(I)) - CDbl(b(I, J)) * ReturnValue(J)
            Next J
        Next I


    End Sub

    ''' <summary>
    ''' Multiplies all comma-separated factors in strTemp into Sigma, then returns 40 × (1 −
    ''' 2.718^(−0.01·d)) × Sigma, i.e. 0.0004 × (…) × Sigma divided by 0.00001. Example: strTemp
    ''' "1,1" and d = 100 give Sigma = 1 and about 40 × 0.632 = 25.28.
    ''' </summary>
    Public Function CalcuT(ByVal strTemp As String, ByVal d As Integer) As Double
        '**
        '函数目的：计算剩余预拉力的功能
        Dim DJPL As Double 'DJPL是顶进排量
        Dim ABc As Double '代表abc值，系数
        Dim Sigma As Double  '计算应力松弛结果

        '上面计算应力松弛
        Dim n As Long
        Sigma = 1 '先赋值
        n = InStr(1, strTemp, ",")  '0开始计算
        While n <> 0
            Dim strres As Double

            ' Leading factors go through c2dbl, so a non-numeric one becomes 0 and zeroes the
            ' product. The last factor, taken after the loop, uses CDbl directly and raises on bad
            ' text.
            strres = CDbl(String.Format(CStr(c2dbl(Left(strTemp, n - 1))), "####0.00"))
            Sigma = Sigma * strres    '#  将k2,k3提取,相乘
            strTemp = Right(strTemp, Len(strTemp) - n)
            n = InStr(1, strTemp, ",")
        End While

        Sigma = Sigma * CDbl(strTemp)     'k1提取,相乘
        '计算松弛如下：
        Dim sigma1 As Double   '应力松弛失拉量
        ABc = 0.01
        DJPL = 0.0004
        sigma1 = DJPL * (1 - 2.718 ^ (-ABc * d)) * Sigma
        CalcuT = sigma1 / 0.00001
    End Function

    'I2INPUT（控制input电子表格程序使用）
    Sub Input_Mult(ByVal nFileNum As Integer, ByRef strT1 As String, Optional ByRef strT2 As String = "", _
                   Optional ByRef strT3 As String = "", Optional ByRef strT4 As String = "", Optional ByRef strT5 As String = "", _
                   Optional ByRef strT6 As String = "", Optional ByRef strT7 As String = "", Optional ByRef strT8 As String = "", _
                   Optional ByRef strT9 As String = "")
        '**
        '函数目的：处理 LineInput(nFileNum)语句产生的一行字符串除去空格
        '将空格相邻的字符值赋予指定的变量中

        Dim strTemp As String
        Dim I As Integer

        strTemp = LineInput(nFileNum)
        strTemp = Trim(strTemp)
        '获取strT1
        I = InStr(1, strTemp, " ")

        If I <> 0 Then
            strT1 = Left(strTemp, I)
        Else
            strT1 = strTemp
        End If

        '获取strT2
        strTemp = Mid(strTemp, I + 1)
        strTemp = LTrim(strTemp)
        I = InStr(1, strTemp, " ")
        If I <> 0 Then
            strT2 = Left(strTemp, I)
        Else
            strT2 = strTemp
        End If

        '获取strT3
        strTemp = Mid(strTemp, I + 1)
        strTemp = LTrim(strTemp)
        I = InStr(1, strTemp, " ")
        If I <> 0 Then
            strT3 = Left(strTemp, I)
        Else
            strT3 = strTemp
        End If

        '获取strT4
        strTemp = Mid(strTemp, I + 1)
        strTemp = LTrim(strTemp)
        I = InStr(1, strTemp, " ")
        If I <> 0 Then
            strT4 = Left(strTemp, I)
        Else
            strT4 = strTemp
        End If

        '获取strT5
        strTemp = Mid(strTemp, I + 1)
        strTemp = LTrim(strTemp)
        I = InStr(1, strTemp, " ")
        If I <> 0 Then
            strT5 = Left(strTemp, I)
        Else
            strT5 = strTemp
        End If

        '获取strT6
        strTemp = Mid(strTemp, I + 1)
        strTemp = LTrim(strTemp)
        I = InStr(1, strTemp, " ")
        If I <> 0 Then
            strT6 = Left(strTemp, I)
        Else
            strT6 = strTemp
        End If

        '获取strT7
        strTemp = Mid(strTemp, I + 1)
        strTemp = LTrim(strTemp)
        I = InStr(1, strTemp, " ")
        If I <> 0 Then
            strT7 = Left(strTemp, I)
        Else
            strT7 = strTemp
        End If

        '获取strT8
        strTemp = Mid(strTemp, I + 1)
        strTemp = LTrim(strTemp)
        I = InStr(1, strTemp, " ")
        If I <> 0 Then
            strT8 = Left(strTemp, I)
        Else
            strT8 = strTemp
        End If

        '获取strT9
        strTemp = Mid(strTemp, I + 1)
        strTemp = LTrim(strTemp)
        I = InStr(1, strTemp, " ")
        If I <> 0 Then
            strT9 = Left(strTemp, I)
        Else
            strT9 = strTemp
        End If

        strTemp = Mid(strTemp, I + 1)
        strTemp = LTrim(strTemp)

    End Sub

    Public Function GetLeftStr(ByVal strT As String, ByVal strChar As String, Optional ByVal lngNum As Long = 1) As String
        Dim strTemp As String
        Dim J As Long

        ' Rebuilds the first lngNum fields joined by strChar, so GetLeftStr("a,b,c", ",", 2) gives
        ' "a,b". Asking for more fields than exist appends empty ones: lngNum = 4 gives "a,b,c,".
        strTemp = ""
        For J = 1 To lngNum
            If J = 1 Then
                strTemp = GetSubStr(strT, J, strChar)
            Else
                strTemp = strTemp & strChar & GetSubStr(strT, J, strChar)
            End If
        Next J
        GetLeftStr = strTemp

    End Function
    Public Sub WriteTip(ByVal TT As String)
        ' Shows the text in an alert on the main form's alert control, after GetShowText strips #
        ' and &.
        MdiMain.frmM.AlertControl1.Show(MdiMain.frmM, "参数信息", GetShowText(TT), "", MdiMain.frmM.ImageList1.Images("i.png"))
    End Sub
    '************ 20170103******************
    '写入最近文件
    Public Sub WriteRecentFiles(ByVal OpenFileName As String)
        Dim Tmps As String
        Dim I As Integer
        Dim arrRetn(,) As String
        Dim Temp As String

        If OpenFileName <> "" Then
            ' GetAllSettings returns Nothing when the section does not exist yet; in that case
            ' only the final SaveSetting runs.
            arrRetn = GetAllSettings(MdiMain.ThisApp, MdiMain.ThisKey)
            If Not arrRetn Is Nothing Then
                If arrRetn.Length = 0 Then
                    Temp = "LastFile"
                Else
                    If arrRetn.Length > 0 Then
                        ' UBound on the two-column array gives the last row index. Length counts
                        ' both columns, so it is only tested against zero.
                        For I = UBound(arrRetn) To 0 Step -1
                            If UCase(arrRetn(I, 1)) = UCase(OpenFileName) Then DeleteSetting(MdiMain.ThisApp, MdiMain.ThisKey, arrRetn(I, 0))
                        Next I
                    End If
                    arrRetn = GetAllSettings(MdiMain.ThisApp, MdiMain.ThisKey)
                    If Not arrRetn Is Nothing Then
                        If arrRetn.Length > 0 Then
                            For I = UBound(arrRetn) To 0 Step -1
                                Tmps = GetSetting(MdiMain.ThisApp, MdiMain.ThisKey, arrRetn(I, 0), "")
                                If Tmps <> "" Then
                                    Temp = "LastFile" & I + 1
                                    SaveSetting(MdiMain.ThisApp, MdiMain.ThisKey, Temp, Tmps)
                                End If
                            Next I
                        End If
                    End If
                End If
            End If
            SaveSetting(MdiMain.ThisApp, MdiMain.ThisKey, "LastFile", OpenFileName)
        End If
    End Sub
    '***************************************20170103************
    Public Function CheckFileType(ByVal strTemp As String) As Boolean
        ' Accepts only names ending in .XAJS or .XML, in any case. The file must then load as XML
        ' whose root element name matches the expected tag, also in any case. Every failure shows
        ' the same message box and returns False.
        If Right(UCase$(strTemp), 5) <> ".XAJS" And Right(UCase$(strTemp), 4) <> ".XML" Then
            MsgBox("这不是正确的XAJS数据文件,不能载入数据!", vbOKOnly, "错误")
            CheckFileType = False
            Exit Function
        Else
            Try
                Dim m_xmlDoc As New Xml.XmlDocument
                ' With XmlResolver set to Nothing, the document loads without fetching external
                ' DTDs or entities.
                m_xmlDoc.XmlResolver = Nothing
                m_xmlDoc.Load(strTemp)

                Dim root As Xml.XmlElement
                root = m_xmlDoc.DocumentElement
                If UCase$(root.Name) <> "PKPM" Then
                    MsgBox("这不是正确的XAJS数据文件,不能载入数据!", vbOKOnly, "错误")
                    CheckFileType = False
                    Exit Function
                End If
                CheckFileType = True
                root = Nothing
                m_xmlDoc = Nothing

            Catch ex As Exception
                MsgBox("这不是正确的XAJS数据文件,不能载入数据!", vbOKOnly, "错误")
                CheckFileType = False
                Exit Function
            End Try
        End If


    End Function
    '得到显示文字
    Public Function GetShowText(ByVal strT As String) As String
        '让#,&等特殊符号显示正确！20170419
        Dim str1, strT1, strT2 As String
        str1 = strT

        strT2 = ""
        ' Removes every # and & so alert text does not display them; e.g. "A&B#1" becomes "AB1".
        strT1 = Replace(strT, "#", "")
        strT1 = Replace(strT1, "&", "")
        GetShowText = strT1
    End Function
    Public Function ShowWord(ByVal pSN As String) As Boolean
        ' Creates a new frmParamShow on each call and shows the parameters for pSN through its
        ' ShowMe.
        Dim f As New frmParamShow
        f.ShowMe(pSN)

    End Function

    '检查是否存在.XAJS文件 
    Public Function getFile(ByVal strTemp As String)
        On Error Resume Next

        ' Dir$ returns the file name when a normal file matches the path or pattern, and ""
        ' otherwise. Under On Error Resume Next, a failing call leaves the Object result
        ' unassigned, i.e. Nothing.
        getFile = Dir$(strTemp, FileAttribute.Normal)

    End Function
    '*******************************************************************************
    ' 检查指定的进程是否存在。本函数存在优化空间。
    ' 2016  03 02,更新,调用方法:bln=FindAppProcess("excel.exe")
    Public Function FindAppProcess(ByVal AppName As String) As Boolean
        Dim bln, blnFind As Boolean
        Dim p, p1 As System.Diagnostics.Process
        Dim procs As System.Diagnostics.Process()

        ' Scans every process on the local machine and compares Process.ProcessName with AppName
        ' case-insensitively, returning True at the first match. With no match the result stays
        ' False. ProcessName carries no file extension. Processes whose name cannot be read are
        ' skipped by the empty Catch.
        bln = False
        blnFind = False
        p = New System.Diagnostics.Process
        procs = System.Diagnostics.Process.GetProcesses(".")
        For Each p1 In procs
            p = p1
            Try
                If p.ProcessName.ToLower() = AppName.ToLower() Then
                    FindAppProcess = True
                    Exit Function
                End If
            Catch ex As Exception
            End Try
        Next
    End Function
    Public Function IsTableJSS(ByVal calType As Integer) As Boolean

        ' Returns True, after warning the user, only when calType is 1 and the table-style report
        ' (gblnTable) is selected.
        If calType = 1 And gblnTable = True Then
            MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
            Return True
        Else
            Return False
        End If
    End Function
    '20040618
    '功能：测定用户电脑上是否安装Word
    Public Sub IsWordInstall()
        On Error GoTo Err_IsWordInstall

        Dim strKey As String
        ' Sets gblnInstWord from the App Paths registry entry for Winword.exe. A missing key and a
        ' missing Path value both compare equal to "" and give False, and so does any error.
        strKey = GetString("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\Winword.exe", "Path")
        '
        If strKey = "" Then
            gblnInstWord = False
        Else
            gblnInstWord = True
        End If

        Exit Sub
Err_IsWordInstall:
        gblnInstWord = False
    End Sub
    Public Function Getab(ByVal strS As String, ByVal yl As Double) As String

        Dim r1, r2, b1, a2, b2 As Double
        Dim a1 As String

        ' Returns "a,b" for cement type strS at yl. At 250 or below the 250 row is used; between
        ' the table points 250…550 both columns are interpolated with GetInsertValue. Example for
        ' 普通水泥 at yl = 325: a = 178 + 25 × 15 / 50 = 185.5 and b = 0.112 + 25 × 0.003 / 50 =
        ' 0.1135, giving about "185.5,0.1135".
        If yl <= 250 Then
            Getab = Getab1(strS, 250)
        ElseIf (250 < yl) And (yl <= 300) Then
            r1 = CDbl(GetSubStr(Getab1(strS, 250), 1))
            r2 = CDbl(GetSubStr(Getab1(strS, 300), 1))
            a1 = CType(GetInsertValue(250, r1, 300, r2, yl), String)
            b1 = CDbl(GetSubStr(Getab1(strS, 250), 2))
            b2 = CDbl(GetSubStr(Getab1(strS, 300), 2))
            a2 = CDbl(GetInsertValue(250, b1, 300, b2, yl))
            Getab = a1 & "," & a2
        ElseIf (yl > 300) And (yl <= 350) Then
            r1 = CDbl(GetSubStr(Getab1(strS, 300), 1))
            r2 = CDbl(GetSubStr(Getab1(strS, 350), 1))
            a1 = CType(GetInsertValue(300, r1, 350, r2, yl), String)
            b1 = CDbl(GetSubStr(Getab1(strS, 300), 2))
            b2 = CDbl(GetSubStr(Getab1(strS, 350), 2))
            a2 = CDbl(GetInsertValue(300, b1, 350, b2, yl))
            Getab = a1 & "," & a2
        ElseIf (yl > 350) And (yl <= 400) Then
            r1 = CDbl(GetSubStr(Getab1(strS, 350), 1))
            r2 = CDbl(GetSubStr(Getab1(strS, 400), 1))
            a1 = CType(GetInsertValue(350, r1, 400, r2, yl), String)
            b1 = CDbl(GetSubStr(Getab1(strS, 350), 2))
            b2 = CDbl(GetSubStr(Getab1(strS, 400), 2))
            a2 = CDbl(GetInsertValue(350, b1, 400, b2, yl))
            Getab = a1 & "," & a2
        ElseIf (yl > 400) And (yl <= 450) Then
            r1 = CDbl(GetSubStr(Getab1(strS, 400), 1))
            r2 = CDbl(GetSubStr(Getab1(strS, 450), 1))
            a1 = CType(GetInsertValue(400, r1, 450, r2, yl), String)
            b1 = CDbl(GetSubStr(Getab1(strS, 400), 2))
            b2 = CDbl(GetSubStr(Getab1(strS, 450), 2))
            a2 = CDbl(GetInsertValue(400, b1, 450, b2, yl))
            Getab = a1 & "," & a2
        ElseIf (yl > 450) And (yl <= 500) Then
            r1 = CDbl(GetSubStr(Getab1(strS, 450), 1))
            r2 = CDbl(GetSubStr(Getab1(strS, 500), 1))
            a1 = CType(GetInsertValue(450, r1, 500, r2, yl), String)
            b1 = CDbl(GetSubStr(Getab1(strS, 450), 2))
            b2 = CDbl(GetSubStr(Getab1(strS, 500), 2))
            a2 = CDbl(GetInsertValue(450, b1, 500, b2, yl))
            Getab = a1 & "," & a2
        ElseIf (yl > 500) And (yl <= 550) Then
            r1 = CDbl(GetSubStr(Getab1(strS, 500), 1))
            r2 = CDbl(GetSubStr(Getab1(strS, 550), 1))
            a1 = CType(GetInsertValue(500, r1, 550, r2, yl), String)
            b1 = CDbl(GetSubStr(Getab1(strS, 500), 2))
            b2 = CDbl(GetSubStr(Getab1(strS, 550), 2))
            a2 = CDbl(GetInsertValue(500, b1, 550, b2, yl))
            Getab = a1 & "," & a2
        ElseIf yl > 500 Then
            Getab = Getab1(strS, 550)
        Else
            Getab = Getab1(strS, 500)
        End If


    End Function
    ''' <summary>
    ''' Plain table lookup: only the exact values 250, 300, …, 550 together with the three cement
    ''' names listed return "a,b". Any other name or value returns "". Getab calls it only at those
    ''' points.
    ''' </summary>
    Private Function Getab1(ByVal strS As String, ByVal yl As Double) As String
        Dim X, Y, Z As Double

        Getab1 = ""

        ' The cement name must match a Case label exactly; an unlisted name leaves Getab1 as the
        ' empty string set above.
        Select Case strS
            Case "硅酸盐水泥"
                X = yl
                If X = 250 Then
                    Getab1 = "213,0.131"
                ElseIf X = 300 Then
                    Getab1 = "251,0.136"
                ElseIf X = 350 Then
                    Getab1 = "289,0.141"
                ElseIf X = 400 Then
                    Getab1 = "327,0.146"
                ElseIf X = 450 Then
                    Getab1 = "366,0.151"
                ElseIf X = 500 Then
                    Getab1 = "405,0.157"
                ElseIf X = 550 Then
                    Getab1 = "443,0.162"
                End If
            Case "普通水泥"
                Y = yl
                If Y = 250 Then
                    Getab1 = "164,0.110"
                ElseIf Y = 300 Then
                    Getab1 = "178,0.112"
                ElseIf Y = 350 Then
                    Getab1 = "193,0.115"
                ElseIf Y = 400 Then
                    Getab1 = "208,0.118"
                ElseIf Y = 450 Then
                    Getab1 = "224,0.112"
                ElseIf Y = 500 Then
                    Getab1 = "240,0.126"
                ElseIf Y = 550 Then
                    Getab1 = "256,0.130"
                End If
            Case "矿渣水泥"
                Z = yl
                If Z = 250 Then
                    Getab1 = "104,0.116"
                ElseIf Z = 300 Then
                    Getab1 = "125,0.118"
                ElseIf Z = 350 Then
                    Getab1 = "148,0.120"
                ElseIf Z = 400 Then
                    Getab1 = "171,0.123"
                ElseIf Z = 450 Then
                    Getab1 = "194,0.126"
                ElseIf Z = 500 Then
                    Getab1 = "216,0.130"
                ElseIf Z = 550 Then
                    Getab1 = "236,0.135"
                End If
        End Select
    End Function
    ''' <summary>
    ''' Deletes tmpresult.tmp and tmppara.tmp from the application folder if they exist, adding a
    ''' backslash only when app.path lacks one. File.Delete raises if a file is locked, and that
    ''' error is not caught here.
    ''' </summary>
    Public Sub zKilltmpFile()
        Dim filename As String
        If app.path.EndsWith("\") Then
            filename = app.path & "tmpresult.tmp"
        Else
            filename = app.path & "\tmpresult.tmp"
        End If
        If System.IO.File.Exists(filename) = True Then
            System.IO.File.Delete(filename)
        End If
        If app.path.EndsWith("\") Then
            filename = app.path & "tmppara.tmp"
        Else
            filename = app.path & "\tmppara.tmp"
        End If
        If System.IO.File.Exists(filename) = True Then
            System.IO.File.Delete(filename)
        End If


    End Sub
    ''' <summary>
    ''' Writes the support-beam record into the open file nFileNum: the material type code, a
    ''' section code, then four dimension or property values chosen by type. Type 0 writes the raw
    ''' I-beam model. Types 1, 2, 4 and 5 add 200, 300, 400 and 600 to the channel or tube model.
    ''' Types 3, 6, 7, 8 and 9 write fixed 100, 500, 700, 750 and 900. With bln True, each line is
    ''' padded to 15 characters with #.
    ''' </summary>
    Public Sub MainBeam(ByVal nFileNum As Integer, Optional ByVal bln As Boolean = False)
        If bln = False Then
            '20180417
            If Data.FindValue("顶托内托梁材料类型", "") <> -1 Then
                PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁材料类型", "")))
                '  堆载预压
                If CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 0 Then
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁工字钢钢型号", "")))
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 3 Then
                    PrintLine(nFileNum, "100")
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 1 Then
                    ' Example: type 1 with horizontal channel model 10 writes 210.
                    PrintLine(nFileNum, Val(Data.getdata(Data.FindValue("顶托内托梁水平槽钢型号", ""))) + 200)
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 2 Then
                    PrintLine(nFileNum, Val(Data.getdata(Data.FindValue("顶托内托梁竖直槽钢型号", ""))) + 300)
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 4 Then
                    PrintLine(nFileNum, Val(Data.getdata(Data.FindValue("顶托内托梁钢管型号", ""))) + 400)
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 5 Then '双钢管
                    PrintLine(nFileNum, Val(Data.getdata(Data.FindValue("顶托内托梁单钢管型号", ""))) + 600)
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 6 Then
                    PrintLine(nFileNum, "500") '普通重载顶托
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 7 Then
                    PrintLine(nFileNum, "700") '斜撑
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 8 Then
                    PrintLine(nFileNum, "750") '重型斜撑
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 9 Then
                    PrintLine(nFileNum, "900") '荷载仪器
                End If

                ' Types 3, 7, 8 and 9 have their own four property lines, with type 3 padding its
                ' two sizes with two zeros. Every other type, including 0, 1, 2, 4, 5 and 6,
                ' writes the square-tube width, second width, thickness and a 0.
                If Val(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 3 Then
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁木方宽", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁木方高", "")))
                    PrintLine(nFileNum, "0")
                    PrintLine(nFileNum, "0")
                ElseIf Val(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 7 Then
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁C钢管高", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁C钢管宽", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁C钢管卷高", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁C钢管壁厚", "")))
                ElseIf Val(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 8 Then
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁C钢管高竖直", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁C钢管宽竖直", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁C钢管卷高竖直", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁C钢管壁厚竖直", "")))
                ElseIf Val(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 9 Then
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁I", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁W", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁E", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁f", "")))
                Else
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁方钢管宽", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁方钢管宽1", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("顶托内托梁方钢管厚", "")))
                    PrintLine(nFileNum, "0")
                End If
            Else
                ' Default record used when the material-type key is missing. It has the same
                ' six-line shape as a recognised type, so the reader of the file finds the same
                ' number of lines.
                PrintLine(nFileNum, "3")
                PrintLine(nFileNum, "100")
                PrintLine(nFileNum, "100")
                PrintLine(nFileNum, "100")
                PrintLine(nFileNum, "0")
                PrintLine(nFileNum, "0")
            End If
        Else '标识生成计算书20170110
            '20180417
            If Data.FindValue("顶托内托梁材料类型", "") <> -1 Then
                ' Same record as above, but each value passes through formatStr so it fills 15
                ' characters; e.g. 210 becomes "210" plus 12 "#".
                PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁材料类型", "")), 15))
                If CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 0 Then
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁工字钢钢型号", "")), 15))
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 3 Then
                    PrintLine(nFileNum, formatStr("100", 15))
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 1 Then
                    PrintLine(nFileNum, formatStr(Val(Data.getdata(Data.FindValue("顶托内托梁水平槽钢型号", ""))) + 200, 15))
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 2 Then
                    PrintLine(nFileNum, formatStr(Val(Data.getdata(Data.FindValue("顶托内托梁竖直槽钢型号", ""))) + 300, 15))
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 4 Then
                    PrintLine(nFileNum, formatStr(Val(Data.getdata(Data.FindValue("顶托内托梁钢管型号", ""))) + 400, 15))
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 5 Then
                    PrintLine(nFileNum, formatStr(Val(Data.getdata(Data.FindValue("顶托内托梁单钢管型号", ""))) + 600, 15))
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 6 Then
                    PrintLine(nFileNum, formatStr("500", 15)) '普通重载顶托
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 7 Then
                    PrintLine(nFileNum, formatStr("700", 15)) '斜撑
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 8 Then
                    PrintLine(nFileNum, formatStr("750", 15)) '重型斜撑
                ElseIf CDbl(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 9 Then
                    PrintLine(nFileNum, formatStr("900", 15)) '荷载仪器
                End If

                If Val(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 3 Then
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁木方宽", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁木方高", "")), 15))
                    PrintLine(nFileNum, formatStr("0", 15))
                    PrintLine(nFileNum, formatStr("0", 15))
                ElseIf Val(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 7 Then
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁C钢管高", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁C钢管宽", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁C钢管卷高", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁C钢管壁厚", "")), 15))
                ElseIf Val(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 8 Then
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁C钢管高竖直", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁C钢管宽竖直", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁C钢管卷高竖直", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁C钢管壁厚竖直", "")), 15))
                ElseIf Val(Data.getdata(Data.FindValue("顶托内托梁材料类型", ""))) = 9 Then
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁I", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁W", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁E", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁f", "")), 15))
                Else
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁方钢管宽", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁方钢管宽1", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("顶托内托梁方钢管厚", "")), 15))
                    PrintLine(nFileNum, formatStr("0", 15))
                End If
            Else
                PrintLine(nFileNum, formatStr("3", 15))
                PrintLine(nFileNum, formatStr("100", 15))
                PrintLine(nFileNum, formatStr("100", 15))
                PrintLine(nFileNum, formatStr("100", 15))
                PrintLine(nFileNum, formatStr("0", 15))
                PrintLine(nFileNum, formatStr("0", 15))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the secondary-beam record with the same layout and type codes as MainBeam, reading
    ''' the 次龙骨 keys. Only the default record differs, giving 100, 60 and 80 for the three size
    ''' lines.
    ''' </summary>
    Public Sub SecondBeam(ByVal nFileNum As Integer, Optional ByVal bln As Boolean = False)
        If bln = False Then
            '20180417
            If Data.FindValue("次龙骨材料类型", "") <> -1 Then
                PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨材料类型", "")))
                ' Val reads leading digits only, so a stored "3.0" or "3abc" is taken as 3 here.
                ' MainBeam's CDbl comparisons accept "3.0" but raise on "3abc".
                Select Case Val(Data.getdata(Data.FindValue("次龙骨材料类型", "")))
                    Case 0
                        PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨工字钢钢型号", "")))
                    Case 3
                        PrintLine(nFileNum, "100")
                    Case 1
                        PrintLine(nFileNum, Val(Data.getdata(Data.FindValue("次龙骨水平槽钢型号", ""))) + 200)
                    Case 2
                        PrintLine(nFileNum, Val(Data.getdata(Data.FindValue("次龙骨竖直槽钢型号", ""))) + 300)
                    Case 4
                        PrintLine(nFileNum, Val(Data.getdata(Data.FindValue("次龙骨钢管型号", ""))) + 400)
                    Case 5
                        PrintLine(nFileNum, Val(Data.getdata(Data.FindValue("次龙骨单钢管型号", ""))) + 600)
                    Case 6
                        PrintLine(nFileNum, "500") '普通重载顶托
                    Case 7
                        PrintLine(nFileNum, "700") '斜撑
                    Case 8
                        PrintLine(nFileNum, "750") '重型斜撑
                    Case 9
                        PrintLine(nFileNum, "900") '荷载仪器
                End Select
                If Val(Data.getdata(Data.FindValue("次龙骨材料类型", ""))) = 3 Then
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨木方宽", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨木方高", "")))
                    PrintLine(nFileNum, "0")
                    PrintLine(nFileNum, "0")
                ElseIf Val(Data.getdata(Data.FindValue("次龙骨材料类型", ""))) = 7 Then
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨C钢管高", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨C钢管宽", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨C钢管卷高", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨C钢管壁厚", "")))
                ElseIf Val(Data.getdata(Data.FindValue("次龙骨材料类型", ""))) = 8 Then
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨C钢管高竖直", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨C钢管宽竖直", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨C钢管卷高竖直", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨C钢管壁厚竖直", "")))
                ElseIf Val(Data.getdata(Data.FindValue("次龙骨材料类型", ""))) = 9 Then
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨I", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨W", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨E", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨f", "")))
                Else
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨方钢管宽", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨方钢管宽1", "")))
                    PrintLine(nFileNum, Data.getdata(Data.FindValue("次龙骨方钢管厚", "")))
                    PrintLine(nFileNum, "0")
                End If
            Else
                PrintLine(nFileNum, "3")
                PrintLine(nFileNum, "100")
                PrintLine(nFileNum, "60")
                PrintLine(nFileNum, "80")
                PrintLine(nFileNum, "0")
                PrintLine(nFileNum, "0")
            End If
        Else '标识生成计算书20170110
            '20180417
            If Data.FindValue("次龙骨材料类型", "") <> -1 Then
                PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨材料类型", "")), 15))
                Select Case Val(Data.getdata(Data.FindValue("次龙骨材料类型", "")))
                    Case 0
                        PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨工字钢钢型号", "")), 15))
                    Case 3
                        PrintLine(nFileNum, formatStr("100", 15))
                    Case 1
                        PrintLine(nFileNum, formatStr(Val(Data.getdata(Data.FindValue("次龙骨水平槽钢型号", ""))) + 200, 15))
                    Case 2
                        PrintLine(nFileNum, formatStr(Val(Data.getdata(Data.FindValue("次龙骨竖直槽钢型号", ""))) + 300, 15))
                    Case 4
                        PrintLine(nFileNum, formatStr(Val(Data.getdata(Data.FindValue("次龙骨钢管型号", ""))) + 400, 15))
                    Case 5
                        PrintLine(nFileNum, formatStr(Val(Data.getdata(Data.FindValue("次龙骨单钢管型号", ""))) + 600, 15))
                    Case 6
                        PrintLine(nFileNum, formatStr("500", 15)) '重载顶托
                    Case 7
                        PrintLine(nFileNum, formatStr("700", 15)) '斜撑
                    Case 8
                        PrintLine(nFileNum, formatStr("750", 15)) '重型斜撑
                    Case 9
                        PrintLine(nFileNum, formatStr("900", 15)) '荷载仪器

                End Select
                If Val(Data.getdata(Data.FindValue("次龙骨材料类型", ""))) = 3 Then
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨木方宽", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨木方高", "")), 15))
                    PrintLine(nFileNum, formatStr("0", 15))
                    PrintLine(nFileNum, formatStr("0", 15))
                ElseIf Val(Data.getdata(Data.FindValue("次龙骨材料类型", ""))) = 7 Then
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨C钢管高", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨C钢管宽", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨C钢管卷高", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨C钢管壁厚", "")), 15))
                ElseIf Val(Data.getdata(Data.FindValue("次龙骨材料类型", ""))) = 8 Then
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨C钢管高竖直", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨C钢管宽竖直", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨C钢管卷高竖直", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨C钢管壁厚竖直", "")), 15))
                ElseIf Val(Data.getdata(Data.FindValue("次龙骨材料类型", ""))) = 9 Then
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨I", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨W", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨E", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨f", "")), 15))
                Else
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨方钢管宽", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨方钢管宽1", "")), 15))
                    PrintLine(nFileNum, formatStr(Data.getdata(Data.FindValue("次龙骨方钢管厚", "")), 15))
                    PrintLine(nFileNum, formatStr("0", 15))
                End If
            Else
                PrintLine(nFileNum, formatStr("3", 15))
                PrintLine(nFileNum, formatStr("100", 15))
                PrintLine(nFileNum, formatStr("60", 15))
                PrintLine(nFileNum, formatStr("80", 15))
                PrintLine(nFileNum, formatStr("0", 15))
                PrintLine(nFileNum, formatStr("0", 15))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens mConn first unless it is already open, fetching or executing. It then fills a fresh
    ''' DataSet with the query result under strTabName and returns that table. Any failure, whether
    ''' opening the connection or running a bad query, returns Nothing, so callers must test for
    ''' Nothing. The connection is left open for later calls.
    ''' </summary>
    Public Function GetSQLiteData(ByVal mConn As System.Data.SQLite.SQLiteConnection, _
                                         ByVal strSel As String, _
                                         Optional ByVal strTabName As String = "Table") As System.Data.DataTable
        Dim ds As New System.Data.DataSet
        Dim sqlda As System.Data.SQLite.SQLiteDataAdapter
        Try
            If mConn.State <> ConnectionState.Open _
              And mConn.State <> ConnectionState.Fetching _
              And mConn.State <> ConnectionState.Executing Then
                mConn.Open()
            End If

            sqlda = New System.Data.SQLite.SQLiteDataAdapter(strSel, mConn)

            sqlda.Fill(ds, strTabName)
            sqlda.Dispose()
            sqlda = Nothing
            Return ds.Tables(strTabName)
        Catch ex As Exception
            Dim strCode As String
            strCode = ex.ToString
            Return Nothing
            Exit Function
        Finally
            ds = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the first column of the first row as text. No row, a NULL value or any exception
    ''' gives "". Only that one value is read, however many rows the query returns.
    ''' </summary>
    Public Function GetSQLiteString(ByVal mConn As System.Data.SQLite.SQLiteConnection, ByVal strSel As String) As String
        GetSQLiteString = ""
        Try
            Dim mcmd As System.Data.SQLite.SQLiteCommand
            Dim objRst As System.Data.SQLite.SQLiteDataReader
            Dim strCode As String
            Try
                If mConn.State <> ConnectionState.Open _
                       And mConn.State <> ConnectionState.Fetching _
                       And mConn.State <> ConnectionState.Executing Then
                    mConn.Open()
                End If

                mcmd = New System.Data.SQLite.SQLiteCommand(strSel, mConn)
                objRst = mcmd.ExecuteReader()

                objRst.Read()
                ' Read has already been called, so HasRows catches an empty result before GetValue
                ' is touched.
                If objRst.HasRows = False Then
                    GetSQLiteString = ""
                ElseIf IsDBNull(objRst.GetValue(0)) = True Then
                    GetSQLiteString = ""
                Else
                    GetSQLiteString = objRst.GetValue(0).ToString
                End If
                objRst.Close()
                mcmd.Dispose()
                Exit Function
            Catch ex As Exception
                GetSQLiteString = ""
                strCode = ex.ToString
                Exit Function
            End Try
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Runs a non-query and returns the affected-row count from ExecuteNonQuery. A failing command
    ''' returns 0, the same value as a statement that changed no rows. Opening the connection
    ''' happens outside the Try, so an open failure raises to the caller. The command is disposed in
    ''' Finally on both paths.
    ''' </summary>
    Public Function DoSQLiteCommand(ByVal mConn As System.Data.SQLite.SQLiteConnection, ByVal strCmd As String) As Integer
        Dim cmd As System.Data.SQLite.SQLiteCommand

        If mConn.State <> ConnectionState.Open _
            And mConn.State <> ConnectionState.Fetching _
            And mConn.State <> ConnectionState.Executing Then
            mConn.Open()
        End If
        DoSQLiteCommand = 0

        cmd = New System.Data.SQLite.SQLiteCommand(strCmd, mConn)
        Try
            DoSQLiteCommand = cmd.ExecuteNonQuery
            Return DoSQLiteCommand
        Catch ex As Exception
            Dim strCode As String
            strCode = ex.ToString
            Exit Function
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Ratio of the desktop's physical width to the width GDI reports to this process for the
    ''' screen DC. For a process that is not DPI-aware on a 1920-pixel display at 125 % scaling, GDI
    ''' reports 1536, so the result is 1920 / 1536 = 1.25. At 100 % the result is 1.
    ''' </summary>
    Public Function ScaleX() As Single
        Dim dc As IntPtr
        Dim nDeskHorz, nHorz As Int32
        dc = GetDC(IntPtr.Zero)
        nDeskHorz = GetDeviceCaps(dc, DESKTOPHORZRES)
        nHorz = GetDeviceCaps(dc, HORZRES)

        ScaleX = GetDeviceCaps(dc, DESKTOPHORZRES) / GetDeviceCaps(dc, HORZRES)
        ReleaseDC(IntPtr.Zero, dc)
    End Function

    Public Function ScaleY() As Single
        '20170628

        Dim dc As IntPtr
        dc = GetDC(IntPtr.Zero)
        ' Same ratio for the vertical axis: DESKTOPVERTRES over VERTRES.
        ScaleY = GetDeviceCaps(dc, DESKTOPVERTRES) / GetDeviceCaps(dc, VERTRES)
        ReleaseDC(IntPtr.Zero, dc)
    End Function

    Public Enum WorkStateConstant
        WS_Undefined = 0    '初始状态,未知
        WS_Start = 1    '初始开始状态
        WS_ShowDir = 2  '列目录状态
        WS_ShowTab = 3  '显示表格
        WS_ShowDoc = 4  '阅读表格
        WS_NewDoc = 5   '新表格
        WS_EditDoc = 6  '编辑表格
        WS_ShowTmpl = 7 '显示表格模板
        WS_NewTmpl = 8  '新表格模板
        WS_EditTmpl = 9 '编辑表格模板
        WS_ShowFolder = 10  '显示目录（校核中）
        WS_ShowLink = 11    '显示链接
        WS_NewLink = 12     '新建链接
        WS_EditLink = 13    '编辑链接
    End Enum
End Module
