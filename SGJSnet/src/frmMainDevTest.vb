' Partial designer half of a DevExpress XtraForm, holding its bar button and image list fields,
' form-level state fields, a constructor that runs InitializeComponent, and disposal of the
' designer component container.
Imports System.Data.SQLite
Imports Microsoft.Win32
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Web
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Web.Script.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainDevTest
    Inherits DevExpress.XtraEditors.XtraForm

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses on these bar items attach automatically whenever a field is
    ''' assigned.
    ''' </summary>
    Friend WithEvents iPopUpload As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents iProjUpload As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents iDSRef As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents iElec As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents iJSJ As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents iShop As DevExpress.XtraBars.BarButtonItem

#Region "全局变量"
    Dim ListHit As DevExpress.XtraTreeList.TreeListHitInfo    '计算书节点
    Dim moldLabelText As String = ""
    Dim mblnDoubleClick As Boolean = False
    Private m_ChildFormNumber As Integer = 0
    ''' <summary>
    ''' Starts at construction time, so any elapsed-time comparison before the first update measures
    ''' from form creation.
    ''' </summary>
    Public m_LastClick As DateTime = DateTime.Now   '上一次的点击时间
    Dim ProjStyle, ToolBoxStyle, FangAnStyle, FastCalStyle As System.Drawing.Size   '2018停靠链接条宽度
    Public SelFont As Font
    Public SelColor As Color
    Dim SelectFont As Font '控制当前选中的Font属性
    Dim m_CurTab As String = ""    '当前激活的TAB名称
#End Region

    '类的声明
    Dim arMRUList As MRUArrayList = Nothing
    Dim cp As ColorPopup

    ''' <summary>
    ''' Any WithEvents field that InitializeComponent does not assign stays Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, and only if a container exists; the
        ' base Dispose still runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
