' Holds the designer half of a form derived from BaseForm: public fields a caller can set before
' showing it, a constructor that builds the controls, disposal of the component container, and the
' labels, tab pages, picture and popup controls, kept as WithEvents fields.
Imports System.Data.SQLite
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBJLunKouBeamGZ
    Inherits BaseForm

    ''' <summary>
    ''' Starts at 1 and is public, so a caller can change it after construction.
    ''' </summary>
    Public nGuiFanType As Integer = 1
    Public mstrParam As String
    Public mstrDis As String
    Public mstrDisSave As String   '控制保存内容是否滤掉中间太小的分段

    ''' <summary>
    ''' InitializeComponent must run first, or every control field below stays Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container can be Nothing, and disposing is False when called from the
        ' finalizer, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always called, so the base form releases its own resources in both cases.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses, and assigning a new control moves
    ''' those handlers to it.
    ''' </summary>
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LBeamKua As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl9 As DevExpress.XtraEditors.PopupContainerControl

End Class
