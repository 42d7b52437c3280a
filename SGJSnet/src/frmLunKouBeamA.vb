' Designer-managed part of a form derived from BaseForm: it declares the form's WinForms and
' DevExpress controls and three state fields, builds the controls in the constructor, and releases
' its component container on disposal.
Imports System.Math
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLunKouBeamA
    Inherits BaseForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call, when disposing is True, and
        ' only if it was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's cleanup runs after this form's container is released.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LBeamKua As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl9 As DevExpress.XtraEditors.PopupContainerControl

    ''' <summary>
    ''' Declared with Dim, so it is private to this class; it starts at 0.
    ''' </summary>
    Dim nGuiFanType As Integer = 0 '规范类型
    ''' <summary>
    ''' Both public strings start as Nothing until code outside this part assigns them.
    ''' </summary>
    Public mstrParam As String '声明部分变量,用于保存钢筋参数
    Public mstrDis As String '保存面筋位置

    Public Sub New()

        ' 此调用是窗体设计器所必需的。
        InitializeComponent()

    End Sub

End Class
