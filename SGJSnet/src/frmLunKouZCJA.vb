' Partial designer form class based on BaseForm that builds its controls in the constructor and
' releases its component container when the form is disposed.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports SGJSnet.mdBridgeCom
Imports SGJSnet.mdCommon
Imports System.Data.SQLite


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLunKouZCJA
    Inherits SGJSnet.BaseForm

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl9 As DevExpress.XtraEditors.PopupContainerControl

    Dim nGuiFanType As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run before any code touches the declared controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skipped when called from finalization or when no components were created; the base
        ' Dispose still runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
