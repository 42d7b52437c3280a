<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWater2Hot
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
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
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
        Me.Label1.Text = "每立方米混凝土水泥用量W(kg)"
        '
        'TextEdit5
        '
        Me.TextEdit5.Location = New System.Drawing.Point(230, 12)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit5.TabIndex = 1
        Me.TextEdit5.EditValue = "275.00"
        Me.TextEdit5.EnterMoveNextControl = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.AutoSize = True
        Me.Label2.Text = "每千克水泥水化热Q(J/kg)"
        '
        'TextEdit7
        '
        Me.TextEdit7.Location = New System.Drawing.Point(230, 38)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit7.TabIndex = 3
        Me.TextEdit7.EditValue = "335.00"
        Me.TextEdit7.EnterMoveNextControl = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.AutoSize = True
        Me.Label3.Text = "混凝土比热c(J/kg·K)"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(230, 64)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit1.TabIndex = 5
        Me.TextEdit1.EditValue = "0.96"
        Me.TextEdit1.EnterMoveNextControl = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.AutoSize = True
        Me.Label4.Text = "混凝土的质量密度ρ(kg/m3)"
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(230, 90)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit3.TabIndex = 7
        Me.TextEdit3.EditValue = "2400.00"
        Me.TextEdit3.EnterMoveNextControl = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.AutoSize = True
        Me.Label5.Text = "经验系数m"
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(230, 116)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit2.TabIndex = 9
        Me.TextEdit2.EditValue = "0.30"
        Me.TextEdit2.EnterMoveNextControl = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.AutoSize = True
        Me.Label6.Text = "龄期τ(d)"
        '
        'PLabelAge
        '
        Me.PLabelAge.Location = New System.Drawing.Point(230, 142)
        Me.PLabelAge.Name = "PLabelAge"
        Me.PLabelAge.TabIndex = 11
        Me.PLabelAge.AutoSize = True
        Me.PLabelAge.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.AutoSize = True
        Me.Label7.Text = "水化热温差T(℃)"
        '
        'PLabelT
        '
        Me.PLabelT.Location = New System.Drawing.Point(230, 168)
        Me.PLabelT.Name = "PLabelT"
        Me.PLabelT.TabIndex = 13
        Me.PLabelT.AutoSize = True
        Me.PLabelT.Text = ""
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(180, 200)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(78, 25)
        Me.SimpleButton1.TabIndex = 14
        Me.SimpleButton1.Text = "确定"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(268, 200)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(78, 25)
        Me.SimpleButton2.TabIndex = 15
        Me.SimpleButton2.Text = "取消"
        '
        'frmWater2Hot
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.PLabelAge)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PLabelT)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Name = "frmWater2Hot"
        Me.ClientSize = New System.Drawing.Size(360, 236)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "水化热绝热温升"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents PLabelAge As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents PLabelT As System.Windows.Forms.Label
    Public WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
