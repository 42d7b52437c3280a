<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeGou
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
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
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
        Me.Label1.Text = "格构形式"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(150, 12)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(220, 20)
        Me.ComboBoxEdit1.TabIndex = 1
        Me.ComboBoxEdit1.EditValue = "角钢+角钢缀条"
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"角钢+角钢缀条", "槽钢+角钢缀条", "角钢+缀板", "槽钢+缀板", "角钢+钢筋缀条", "槽钢+钢筋缀条"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.AutoSize = True
        Me.Label2.Text = "主肢截面"
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(150, 38)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(220, 20)
        Me.ComboBoxEdit2.TabIndex = 3
        Me.ComboBoxEdit2.EditValue = ""
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.AutoSize = True
        Me.Label3.Text = "缀条截面"
        '
        'ComboBoxEdit3
        '
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(150, 64)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(220, 20)
        Me.ComboBoxEdit3.TabIndex = 5
        Me.ComboBoxEdit3.EditValue = ""
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.AutoSize = True
        Me.Label4.Text = "钢筋缀条直径(mm)"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(150, 90)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit1.TabIndex = 7
        Me.TextEdit1.EditValue = "12"
        Me.TextEdit1.EnterMoveNextControl = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.AutoSize = True
        Me.Label5.Text = "截面尺寸a(m)"
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(150, 116)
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
        Me.Label6.Text = "截面尺寸b(m)"
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(150, 142)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit3.TabIndex = 11
        Me.TextEdit3.EditValue = "0.30"
        Me.TextEdit3.EnterMoveNextControl = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.AutoSize = True
        Me.Label7.Text = "缀板宽(mm)"
        '
        'TextEdit4
        '
        Me.TextEdit4.Location = New System.Drawing.Point(150, 168)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit4.TabIndex = 13
        Me.TextEdit4.EditValue = "30"
        Me.TextEdit4.EnterMoveNextControl = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.AutoSize = True
        Me.Label8.Text = "缀板高(mm)"
        '
        'TextEdit5
        '
        Me.TextEdit5.Location = New System.Drawing.Point(150, 194)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit5.TabIndex = 15
        Me.TextEdit5.EditValue = "300"
        Me.TextEdit5.EnterMoveNextControl = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 16
        Me.Label9.AutoSize = True
        Me.Label9.Text = "缀板间距(mm)"
        '
        'TextEdit6
        '
        Me.TextEdit6.Location = New System.Drawing.Point(150, 220)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit6.TabIndex = 17
        Me.TextEdit6.EditValue = "500"
        Me.TextEdit6.EnterMoveNextControl = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 249)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 18
        Me.Label10.AutoSize = True
        Me.Label10.Text = "格构柱高(m)"
        '
        'TextEdit7
        '
        Me.TextEdit7.Location = New System.Drawing.Point(150, 246)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit7.TabIndex = 19
        Me.TextEdit7.EditValue = "5.00"
        Me.TextEdit7.EnterMoveNextControl = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 275)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 20
        Me.Label11.AutoSize = True
        Me.Label11.Text = "钢材强度设计值(N/mm2)"
        '
        'TextEdit8
        '
        Me.TextEdit8.Location = New System.Drawing.Point(150, 272)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit8.TabIndex = 21
        Me.TextEdit8.EditValue = "215"
        Me.TextEdit8.EnterMoveNextControl = True
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(216, 304)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(78, 25)
        Me.SimpleButton1.TabIndex = 22
        Me.SimpleButton1.Text = "确定"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(302, 304)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(78, 25)
        Me.SimpleButton2.TabIndex = 23
        Me.SimpleButton2.Text = "取消"
        '
        'frmGeGou
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxEdit2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxEdit3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextEdit8)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Name = "frmGeGou"
        Me.ClientSize = New System.Drawing.Size(392, 340)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "格构柱参数"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Public WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
