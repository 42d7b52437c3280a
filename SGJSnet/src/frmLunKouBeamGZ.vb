' Designer-managed half of a form derived from BaseForm. It declares the labels, tabs, picture and
' popup controls, plus public settings fields that other code can set. The constructor builds the
' controls, and Dispose releases the designer's component container.
Imports DevExpress.XtraEditors
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLunKouBeamGZ
    Inherits BaseForm

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared WithEvents, so any Handles clauses attach when a control is assigned here.
    ''' </summary>
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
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
    Friend WithEvents PopupContainerControl9 As DevExpress.XtraEditors.PopupContainerControl

    ''' <summary>
    ''' Starts at 0 unless a caller changes it; the string fields below start as Nothing.
    ''' </summary>
    Public nGuiFanType As Integer = 0
    Public mstrParam As String
    Public mstrDis As String
    Public mstrDisSave As String

    ''' <summary>
    ''' InitializeComponent must run first, because the control fields are Nothing until it assigns
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when no container was created, and it is released only on an
        ' explicit dispose.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always called, so BaseForm still runs its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

End Class
