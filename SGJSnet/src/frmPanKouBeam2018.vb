' Holds the designer-side half of a form: the constructor builds its controls through
' InitializeComponent, Dispose releases the designer's component container, and public string
' fields carry values alongside the controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPanKouBeam2018
    Inherits BaseForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True, and only if it was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's cleanup runs in every case, after the container is handled.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BtnStructCoff As System.Windows.Forms.Button
    Friend WithEvents LBeamKua As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label

    Public mstrParam As String '---窗体内部加载的参数，关闭窗体时候可以保持
    Public mstrDis As String
End Class
