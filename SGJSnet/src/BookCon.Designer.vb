<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BookCon
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程为 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.frmBookOut = New TXTextControl.TextControl()
        Me.SuspendLayout()
        '
        'frmBookOut
        '
        Me.frmBookOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmBookOut.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.frmBookOut.Location = New System.Drawing.Point(0, 0)
        Me.frmBookOut.Name = "frmBookOut"
        Me.frmBookOut.PageMargins.Bottom = 79
        Me.frmBookOut.PageMargins.Left = 79
        Me.frmBookOut.PageMargins.Right = 79
        Me.frmBookOut.PageMargins.Top = 79
        Me.frmBookOut.Size = New System.Drawing.Size(350, 350)
        Me.frmBookOut.TabIndex = 14
        Me.frmBookOut.ViewMode = CType(512, TXTextControl.ViewMode)
        '
        'BookCon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.frmBookOut)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Name = "BookCon"
        Me.Size = New System.Drawing.Size(350, 350)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frmBookOut As TXTextControl.TextControl

End Class
