' Declares the designer-side half of a DevExpress-based form that inherits BaseForm. It holds the
' form's controls: a tab control with two pages, group panels, labels, a picture editor, popup
' containers with a popup edit, combo-box repository items, a timer and an OkCancel_H control. The
' constructor builds them through InitializeComponent, and Dispose releases the component
' container. WithEvents lets handlers in other parts of this partial class attach with Handles
' clauses. Three public strings carry state that callers can read or set.
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPanKouBeamGZ2018
    Inherits BaseForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer created nothing that needs the container. When
        ' disposing is False the call comes from finalization, and managed objects must not be
        ' touched then.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so that BaseForm and Form still release their own
        ' handles and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Repository items are editor settings that in-place editors use, not standalone controls, so
    ''' they are not placed on a panel.
    ''' </summary>
    Friend WithEvents fPro As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents fProp As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Friend WithEvents RepositoryItemComboBox3 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Friend WithEvents RepositoryItemComboBox4 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Friend WithEvents RepositoryItemComboBox5 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Friend WithEvents RepositoryItemComboBox6 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Friend WithEvents RepositoryItemComboBox7 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Friend WithEvents RepositoryItemComboBox8 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Friend WithEvents RepositoryItemComboBox9 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Friend WithEvents RepositoryItemComboBox10 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox

    Friend WithEvents OkCancel_H1 As SGJSnet.OkCancel_H
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can touch these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' These panels appear only as the drop-down contents of a PopupContainerEdit such as
    ''' PopupContainerEdit6, not as visible children of the form.
    ''' </summary>
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl1b As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents PopupContainerControl1a As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerEdit6 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents LBeamKua As System.Windows.Forms.Label

    ''' <summary>
    ''' These public fields have no validation and stay Nothing until a caller assigns them.
    ''' </summary>
    Public mstrParam As String
    Public mstrDis As String
    Public mstrDisSave As String

    ''' <summary>
    ''' Every control field above stays Nothing until InitializeComponent runs, so it must be called
    ''' before any other code uses them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
