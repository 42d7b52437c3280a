<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBJLunKouZCJA
    Inherits BaseForm

    ''' <summary>
    ''' Every field declared below is Nothing until InitializeComponent runs, so any setup that
    ''' reads or sets a control has to follow that call.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        '此调用是 Windows 窗体设计器所必需的。
        '在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, never on the finalizer path
        ' where disposing is False. The field has no initializer and stays Nothing until assigned,
        ' hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call sits outside the If, so it runs on both paths and whether or not components is
        ' Nothing; the base form releases its window handle and child controls here.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents PopupContainerControl9 As DevExpress.XtraEditors.PopupContainerControl

    ''' <summary>
    ''' Dim at class level makes this field Private, yet every partial file of the class can use it.
    ''' Its initializer runs before the constructor body, so InitializeComponent and any handler it
    ''' fires already see 1.
    ''' </summary>
    Dim nGuiFanType As Integer = 1

End Class
