' Designer half of the main window form, built on DevExpress: dock panels with their control
' containers, two tree lists with columns, ribbon pages, groups and buttons, a tabbed MDI manager,
' file dialogs, an alert control, a timer and image lists. Dispose frees the designer's component
' container before handing off to the base form. A managed cursor-position helper and a set of
' private fields hold window state, such as tracked mouse position and time, a copied tree node,
' brushes and gradient colours, two data tables and a recent-files list.
Imports System.Runtime.InteropServices
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports TXTextControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainDev
    Inherits DevExpress.XtraEditors.XtraForm

    'XtraForm 重写 dispose 以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the managed path, where disposing is True, releases the container, and the Nothing
        ' check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, so the base form releases its own resources even when the managed
        ' cleanup above is skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls with Handles clauses. Each field
    ''' stays Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents DockProj As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents ControlContainer1 As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents DockFangAn As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents ControlContainer3 As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents DockToolBox As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents ControlContainer2 As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents DockFastCal As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents ControlContainer4 As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TLColProjName As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents LstMenu As DevExpress.XtraTreeList.TreeList
    Friend WithEvents TLColName As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents LstFangAn As DevExpress.XtraTreeList.TreeList
    Friend WithEvents TColFAName As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents XtraTabbedMdiManager1 As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents AlertControl1 As DevExpress.XtraBars.Alerter.AlertControl
    Friend WithEvents iDanger As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RP2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RP3 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents iOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents iGraph As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents iEmerg As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents imageCollection2 As DevExpress.Utils.ImageCollection
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents iImport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents iAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents idSave As DevExpress.XtraBars.BarSubItem
    Friend WithEvents RibbonPageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents iSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents iSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents iInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup

    ''' <summary>
    ''' Fills the point with the cursor position in screen coordinates. Read through Windows Forms
    ''' (Control.MousePosition), since user32's GetCursorPos is not there under Mono.
    ''' </summary>
    Private Shared Function GetCursorPos(ByRef lpPoint As Point) As Boolean
        ' Control.MousePosition is in screen coordinates, so a caller must convert it with
        ' PointToClient before using it against a control's client area.
        lpPoint = Control.MousePosition
        ' Always True, so a caller that tests the result for failure never takes its failure
        ' branch.
        Return True
    End Function
    ''' <summary>
    ''' Left unset here, so it is Nothing until a tree-list hit test assigns it.
    ''' </summary>
    Dim ListHit As TreeListHitInfo
    Dim moldLabelText As String = ""
    Private mblnDoubleClick As Boolean = False
    Private m_ChildFormNumber As Integer = 0
    Private Const MaxRecentFiles As Integer = 10                   '最多文档记录数

    ''' <summary>
    ''' Starts at the moment the form object is built rather than at a default date.
    ''' </summary>
    Private m_LastClick As DateTime = DateTime.Now()
    ''' <summary>
    ''' Four sizes whose names follow the four dock panels DockProj, DockToolBox, DockFangAn and
    ''' DockFastCal.
    ''' </summary>
    Dim ProjStyle As Size, ToolBoxStyle As Size, FangAnStyle As Size, FastCalStyle As Size
    Public SelFont As Font, SelColor As Color
    Private SelectFont As Font, m_CurTab As String = ""
    ''' <summary>
    ''' A reference to a tree-list node, or Nothing when no node has been stored.
    ''' </summary>
    Private m_CopyNode As DevExpress.XtraTreeList.Nodes.TreeListNode
    Private _backBrush As Brush
    Private _foreBrush As Brush
    Private bColor1 As Color     '渐变的第一色彩
    Private bColor2 As Color     '渐变的第二色彩
    ''' <summary>
    ''' Starts at (0, 0) until a mouse position is stored.
    ''' </summary>
    Dim lastPoint As New Point  'Store the mouse coordinates
    Dim lastMoveTime As Date = Now 'Store the last time the mouse was moved
    Private dtJS As System.Data.DataTable
    Private dtFA As System.Data.DataTable
    ''' <summary>
    ''' Public and Nothing until code assigns a list.
    ''' </summary>
    Public arMRUList As MRUArrayList = Nothing
    Private cp As ColorPopup

    ''' <summary>
    ''' The only step is InitializeComponent, so no control field above can be used before this
    ''' constructor has run.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
