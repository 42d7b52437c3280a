<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShrinkTem
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PLabelAge = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PLabelT = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.AutoSize = True
        Me.Label1.Text = "修正系数M1,M2,…(逗号分隔)"
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(200, 12)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Size = New System.Drawing.Size(140, 20)
        Me.ButtonEdit1.TabIndex = 1
        Me.ButtonEdit1.EditValue = "1.42,0.93,0.70,0.95"
        Me.ButtonEdit1.EnterMoveNextControl = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 2
        Me.Label6.AutoSize = True
        Me.Label6.Text = "龄期t(d)"
        '
        'PLabelAge
        '
        Me.PLabelAge.Location = New System.Drawing.Point(200, 38)
        Me.PLabelAge.Name = "PLabelAge"
        Me.PLabelAge.TabIndex = 3
        Me.PLabelAge.AutoSize = True
        Me.PLabelAge.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 67)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 4
        Me.Label7.AutoSize = True
        Me.Label7.Text = "收缩当量温差Ty(℃)"
        '
        'PLabelT
        '
        Me.PLabelT.Location = New System.Drawing.Point(200, 64)
        Me.PLabelT.Name = "PLabelT"
        Me.PLabelT.TabIndex = 5
        Me.PLabelT.AutoSize = True
        Me.PLabelT.Text = ""
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(180, 96)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(78, 25)
        Me.SimpleButton1.TabIndex = 6
        Me.SimpleButton1.Text = "确定"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(268, 96)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(78, 25)
        Me.SimpleButton2.TabIndex = 7
        Me.SimpleButton2.Text = "取消"
        '
        'frmShrinkTem
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonEdit1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.PLabelAge)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PLabelT)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Name = "frmShrinkTem"
        Me.ClientSize = New System.Drawing.Size(360, 132)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "收缩当量温差"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents PLabelAge As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents PLabelT As System.Windows.Forms.Label
    Public WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
