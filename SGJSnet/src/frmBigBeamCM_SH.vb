' Designer half of a form derived from BaseForm: the constructor builds the controls through
' InitializeComponent, and Dispose releases the components container before passing control to the
' base class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBigBeamCM_SH
    Inherits BaseForm

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerEdit1 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents Label36 As System.Windows.Forms.Label

    Dim mblnSH As Boolean

    Public m_fLiveL_XiShu As Double

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only when disposing is True, so a finalizer call leaves them
        ' alone; the Nothing check covers a form whose designer created no container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs in both cases so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
