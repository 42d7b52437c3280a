' Partial designer half of a form built on BaseForm: it declares the form's controls, two public
' strings callers can set, and a private integer starting at 1, and frees its component container
' on disposal.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBJLunKouBeamA
    Inherits Global.SGJSnet.BaseForm

    Public mstrParam As String
    Public mstrDis As String
    ''' <summary>
    ''' Set to 1 by the field initializer before the constructor body runs.
    ''' </summary>
    Private nGuiFanType As Integer = 1

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed cleanup happens only on an explicit Dispose and only if the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup runs last and in every case.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind these controls' events.
    ''' </summary>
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
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl9 As DevExpress.XtraEditors.PopupContainerControl

End Class
