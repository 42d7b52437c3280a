<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalcuRo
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
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LabelR = New System.Windows.Forms.Label()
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
        Me.Label1.Text = "基坑形状"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(200, 12)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit1.TabIndex = 1
        Me.ComboBoxEdit1.EditValue = "矩形"
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"矩形", "圆形", "不规则形"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.AutoSize = True
        Me.Label2.Text = "基坑长边a(m)"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(200, 38)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit1.TabIndex = 3
        Me.TextEdit1.EditValue = "10.00"
        Me.TextEdit1.EnterMoveNextControl = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.AutoSize = True
        Me.Label3.Text = "基坑短边b(m)"
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(200, 64)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit2.TabIndex = 5
        Me.TextEdit2.EditValue = "8.00"
        Me.TextEdit2.EnterMoveNextControl = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.AutoSize = True
        Me.Label4.Text = "基坑面积A(m2)"
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(200, 90)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit3.TabIndex = 7
        Me.TextEdit3.EditValue = "80.00"
        Me.TextEdit3.EnterMoveNextControl = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.AutoSize = True
        Me.Label5.Text = "基坑半径r(m)"
        '
        'TextEdit4
        '
        Me.TextEdit4.Location = New System.Drawing.Point(200, 116)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit4.TabIndex = 9
        Me.TextEdit4.EditValue = "5.00"
        Me.TextEdit4.EnterMoveNextControl = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.AutoSize = True
        Me.Label6.Text = "基坑等效半径r0(m)"
        '
        'LabelR
        '
        Me.LabelR.Location = New System.Drawing.Point(200, 145)
        Me.LabelR.Name = "LabelR"
        Me.LabelR.TabIndex = 11
        Me.LabelR.AutoSize = True
        Me.LabelR.Text = ""
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(150, 172)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(78, 25)
        Me.SimpleButton1.TabIndex = 12
        Me.SimpleButton1.Text = "确定"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(238, 172)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(78, 25)
        Me.SimpleButton2.TabIndex = 13
        Me.SimpleButton2.Text = "取消"
        '
        'frmCalcuRo
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LabelR)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Name = "frmCalcuRo"
        Me.ClientSize = New System.Drawing.Size(330, 208)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "基坑等效半径"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelR As System.Windows.Forms.Label
    Public WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
