' Designer-managed half of a form that declares its panel, labels, DevExpress calculate button and
' state fields; the constructor builds the controls through InitializeComponent, and Dispose frees
' the component container before the base form cleans up.
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSuportTemplate_SH
    Inherits BaseForm

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btCal As DevExpress.XtraEditors.SimpleButton

    Private mblnWK As Boolean '是否为完工
    Private mblnSH As Integer  '是否校核   0 为不校核 1为验算 2 为 施工工况
    Public m_nGuiFan As Integer '悬挂规范
    Dim blnSet As Boolean '初始化是否调用
    Private OldVal As Double  '修改前数值

    Public m_fLiveL_XiShu As Double

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization;
        ' components stays Nothing when the designer created no container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
