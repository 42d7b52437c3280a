' Declares the designer-generated half of a form derived from BaseForm, with its labels, a
' calculate button, state fields for the form's settings, and a Dispose override that frees the
' components container before base cleanup.
Imports TXTextControl
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSupportBan_SH
    Inherits BaseForm

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btCal As DevExpress.XtraEditors.SimpleButton

    Private mblnWK As Boolean
    ''' <summary>
    ''' Typed Integer so it can hold the three selector values listed alongside.
    ''' </summary>
    Private mblnSH As Integer '0表示梯形抗剪键 1表示圆形抗剪键 梯形剪力槽 2表示圆形剪力槽
    Private mblnShow As Boolean

    Public m_nGuiFan As Integer '计算结果  0表示执行旧规范 1表示新的04版规范
    Public m_fLiveL_XiShu As Double
    Private blnSet As Boolean
    Private OldVal As Double

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are freed only on an explicit Dispose call and only if a container
        ' exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs on both paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
