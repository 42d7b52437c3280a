<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaoPoGeneral
    Inherits BaseForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PictureEdit3 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PictureEdit4 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents OkCancel_H1 As SGJSnet.OkCancel_H
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl3 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl4 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl5 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl6 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl7 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl8 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl9 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl10 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl11 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl12 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl13 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl14 As DevExpress.XtraEditors.PopupContainerControl
End Class
