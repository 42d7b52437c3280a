' Partial declaration of the main DevExpress ribbon form, which also holds the program's entry
' point. Main starts the message loop on the form's default instance, whose field initializers
' create a named mutex before the constructor registers the bonus skins and builds the controls.
' Win32 and GDI imports for window activation, cursor position and device capabilities sit here
' with their constant arguments, and Dispose releases the designer's component container.
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors
Imports System.Drawing
Imports DevExpress.UserSkins
Imports DevExpress.Skins

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDIMain
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RibbonPage9 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup15 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPage10 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup16 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarButtonGroup1 As DevExpress.XtraBars.BarButtonGroup
    Friend WithEvents BarButtonShop As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents 在线购买 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ContextCopyNode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextPasteNode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopyNode As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPasteNode As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImgTree As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents XtraTabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Pkpmzpx1 As OBTEREL.PKPMZPX
    Friend WithEvents Pkpmgx1 As OBTEREL.PKPMGX
    Friend WithEvents Pkpmfpx1 As OBTEREL.PKPMFPX
    Friend WithEvents BarButtonPKPM As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tsStatusLabelqq As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsStatusLabeltel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsStatusLabelpkpm As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Private curNode As TreeNode
    Public m_MouseClicks As Integer = 0
    Private bnRun As Boolean
    ''' <summary>
    ''' Initializers run in declaration order, so bnRun exists before this named mutex is created
    ''' with the calling thread asking for initial ownership. bnRun then comes back True only if
    ''' that ownership was granted.
    ''' </summary>
    Public mutex As New System.Threading.Mutex(True, Application.ProductName, bnRun)
    Public sCopyKey As String = ""
    ''' <summary>
    ''' Show command value for ShowWindowAsync's cmdShow parameter.
    ''' </summary>
    Private Const WS_SHOWNORMAL As Short = 1

    ''' <summary>
    ''' The cursor tracking fields start at an empty Point and the construction time. They stay that
    ''' way until other code updates them.
    ''' </summary>
    Private lastPoint As Point = New Point
    Private lastMoveTime As DateTime = Now
    ''' <summary>
    ''' Stays Nothing until a list is assigned, so callers must check before using it.
    ''' </summary>
    Private arMRUList As MRUArrayList = Nothing
    Private mnod As TreeNode
    ''' <summary>
    ''' Index values for GetDeviceCaps. The DESKTOP pair gives the physical screen size, while
    ''' HORZRES and VERTRES give the logical size a scaled process sees.
    ''' </summary>
    Const HORZRES As Int32 = 8
    Const VERTRES As Int32 = 10
    Const LOGPIXELSX As Int32 = 88
    Const LOGPIXELSY As Int32 = 90
    Const DESKTOPVERTRES As Int32 = 117
    Const DESKTOPHORZRES As Int32 = 118

    Private Declare Function ShowWindowAsync Lib "User32.dll" (ByVal hWnd As IntPtr, ByVal cmdShow As Short) As Boolean

    Private Declare Function SetForegroundWindow Lib "User32.dll" (ByVal hWnd As IntPtr) As Boolean

    <DllImport("user32.dll")> _
    Private Shared Function GetCursorPos(ByRef lpPoint As System.Drawing.Point) As Boolean
    End Function

    ''' <summary>
    ''' Each device context obtained here must be returned through ReleaseDC once GetDeviceCaps has
    ''' been queried.
    ''' </summary>
    <DllImport("user32.dll")>
    Private Shared Function GetDC(ByVal ptr As IntPtr) As IntPtr
    End Function

    'GetDeviceCaps  
    <DllImport("gdi32.dll")> _
    Private Shared Function GetDeviceCaps(ByVal hdc As IntPtr, ByVal nIndex As Int32) As Int32
    End Function

    'ReleaseDC  
    <DllImport("user32.dll")> _
    Private Shared Function ReleaseDC(ByVal hWnd As IntPtr, ByVal hDc As IntPtr) As IntPtr
    End Function

    <STAThread()> _
    Public Shared Sub Main()
        ' Reading My.Forms.MDIMain builds the default instance at this point, so the mutex and the
        ' skins are set up before the message loop starts.
        Application.Run(My.Forms.MDIMain)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Skins are registered and form skinning is enabled before InitializeComponent, so the
        ' controls it creates can pick them up.
        DevExpress.UserSkins.BonusSkins.Register()
        DevExpress.Skins.SkinManager.EnableFormSkins()

        InitializeComponent()

    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, and the base class is
        ' always called afterward.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
