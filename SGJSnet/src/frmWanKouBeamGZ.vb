' Designer-side part of a form built on SGJSnet.BaseForm; it holds the form's parameter,
' result-display and save strings and releases its designer components when the form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWanKouBeamGZ
    Inherits SGJSnet.BaseForm

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Public mstrParam As String  '参数记录字符串
    Public mstrDis As String     '计算结果展示用的字符串
    Public mstrDisSave As String     '保存用字符串

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, and the Nothing check covers a
        ' container that was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
