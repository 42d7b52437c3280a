' Designer-side part of a DevExpress-based form class: it declares the form's labels, group
' control and popup container as event-capable fields, disposes the designer component container,
' and exposes two public string fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDbPanKouBeam2021
    Inherits BaseForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only managed cleanup happens when disposing is true, and components stays Nothing when
        ' no designer components need it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup must run in every case, including finalizer calls.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls.
    ''' </summary>
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents LxMat As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl9 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label_GuiFan As System.Windows.Forms.Label

    ''' <summary>
    ''' Stays Nothing until a caller holding the form assigns it.
    ''' </summary>
    Public mstrParam As String
    Public mstrDis As String

End Class
