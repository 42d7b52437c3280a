<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBaseGJ_FourPole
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
        Me.Label0 = New System.Windows.Forms.Label()
        Me.LabelD = New System.Windows.Forms.Label()
        Me.LabelF = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextEditN1 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEditD1 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEditF1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextEditN2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEditD2 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEditF2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextEditN3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEditD3 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEditF3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextEditN4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEditD4 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEditF4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextEditN5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEditD5 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEditF5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextEditN6 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEditD6 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEditF6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextEditN7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEditD7 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEditF7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Label0
        '
        Me.Label0.Location = New System.Drawing.Point(80, 6)
        Me.Label0.Name = "Label0"
        Me.Label0.TabIndex = 0
        Me.Label0.AutoSize = True
        Me.Label0.Text = "根数"
        '
        'LabelD
        '
        Me.LabelD.Location = New System.Drawing.Point(170, 6)
        Me.LabelD.Name = "LabelD"
        Me.LabelD.TabIndex = 1
        Me.LabelD.AutoSize = True
        Me.LabelD.Text = "直径(mm)"
        '
        'LabelF
        '
        Me.LabelF.Location = New System.Drawing.Point(260, 6)
        Me.LabelF.Name = "LabelF"
        Me.LabelF.TabIndex = 2
        Me.LabelF.AutoSize = True
        Me.LabelF.Text = "级别"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 3
        Me.Label1.AutoSize = True
        Me.Label1.Text = "第1组钢筋"
        '
        'TextEditN1
        '
        Me.TextEditN1.Location = New System.Drawing.Point(80, 26)
        Me.TextEditN1.Name = "TextEditN1"
        Me.TextEditN1.Size = New System.Drawing.Size(80, 20)
        Me.TextEditN1.TabIndex = 4
        Me.TextEditN1.EditValue = "10"
        Me.TextEditN1.EnterMoveNextControl = True
        '
        'TextEditD1
        '
        Me.TextEditD1.Location = New System.Drawing.Point(170, 26)
        Me.TextEditD1.Name = "TextEditD1"
        Me.TextEditD1.Size = New System.Drawing.Size(80, 20)
        Me.TextEditD1.TabIndex = 5
        Me.TextEditD1.EditValue = "20"
        Me.TextEditD1.EnterMoveNextControl = True
        '
        'ComboBoxEditF1
        '
        Me.ComboBoxEditF1.Location = New System.Drawing.Point(260, 26)
        Me.ComboBoxEditF1.Name = "ComboBoxEditF1"
        Me.ComboBoxEditF1.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxEditF1.TabIndex = 6
        Me.ComboBoxEditF1.EditValue = "HRB400"
        Me.ComboBoxEditF1.Properties.Items.AddRange(New Object() {"HPB300", "HRB335", "HRB400", "HRB500"})
        Me.ComboBoxEditF1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 7
        Me.Label2.AutoSize = True
        Me.Label2.Text = "第2组钢筋"
        '
        'TextEditN2
        '
        Me.TextEditN2.Location = New System.Drawing.Point(80, 52)
        Me.TextEditN2.Name = "TextEditN2"
        Me.TextEditN2.Size = New System.Drawing.Size(80, 20)
        Me.TextEditN2.TabIndex = 8
        Me.TextEditN2.EditValue = "10"
        Me.TextEditN2.EnterMoveNextControl = True
        '
        'TextEditD2
        '
        Me.TextEditD2.Location = New System.Drawing.Point(170, 52)
        Me.TextEditD2.Name = "TextEditD2"
        Me.TextEditD2.Size = New System.Drawing.Size(80, 20)
        Me.TextEditD2.TabIndex = 9
        Me.TextEditD2.EditValue = "20"
        Me.TextEditD2.EnterMoveNextControl = True
        '
        'ComboBoxEditF2
        '
        Me.ComboBoxEditF2.Location = New System.Drawing.Point(260, 52)
        Me.ComboBoxEditF2.Name = "ComboBoxEditF2"
        Me.ComboBoxEditF2.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxEditF2.TabIndex = 10
        Me.ComboBoxEditF2.EditValue = "HRB400"
        Me.ComboBoxEditF2.Properties.Items.AddRange(New Object() {"HPB300", "HRB335", "HRB400", "HRB500"})
        Me.ComboBoxEditF2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 11
        Me.Label3.AutoSize = True
        Me.Label3.Text = "第3组钢筋"
        '
        'TextEditN3
        '
        Me.TextEditN3.Location = New System.Drawing.Point(80, 78)
        Me.TextEditN3.Name = "TextEditN3"
        Me.TextEditN3.Size = New System.Drawing.Size(80, 20)
        Me.TextEditN3.TabIndex = 12
        Me.TextEditN3.EditValue = "10"
        Me.TextEditN3.EnterMoveNextControl = True
        '
        'TextEditD3
        '
        Me.TextEditD3.Location = New System.Drawing.Point(170, 78)
        Me.TextEditD3.Name = "TextEditD3"
        Me.TextEditD3.Size = New System.Drawing.Size(80, 20)
        Me.TextEditD3.TabIndex = 13
        Me.TextEditD3.EditValue = "20"
        Me.TextEditD3.EnterMoveNextControl = True
        '
        'ComboBoxEditF3
        '
        Me.ComboBoxEditF3.Location = New System.Drawing.Point(260, 78)
        Me.ComboBoxEditF3.Name = "ComboBoxEditF3"
        Me.ComboBoxEditF3.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxEditF3.TabIndex = 14
        Me.ComboBoxEditF3.EditValue = "HRB400"
        Me.ComboBoxEditF3.Properties.Items.AddRange(New Object() {"HPB300", "HRB335", "HRB400", "HRB500"})
        Me.ComboBoxEditF3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 15
        Me.Label4.AutoSize = True
        Me.Label4.Text = "第4组钢筋"
        '
        'TextEditN4
        '
        Me.TextEditN4.Location = New System.Drawing.Point(80, 104)
        Me.TextEditN4.Name = "TextEditN4"
        Me.TextEditN4.Size = New System.Drawing.Size(80, 20)
        Me.TextEditN4.TabIndex = 16
        Me.TextEditN4.EditValue = "10"
        Me.TextEditN4.EnterMoveNextControl = True
        '
        'TextEditD4
        '
        Me.TextEditD4.Location = New System.Drawing.Point(170, 104)
        Me.TextEditD4.Name = "TextEditD4"
        Me.TextEditD4.Size = New System.Drawing.Size(80, 20)
        Me.TextEditD4.TabIndex = 17
        Me.TextEditD4.EditValue = "20"
        Me.TextEditD4.EnterMoveNextControl = True
        '
        'ComboBoxEditF4
        '
        Me.ComboBoxEditF4.Location = New System.Drawing.Point(260, 104)
        Me.ComboBoxEditF4.Name = "ComboBoxEditF4"
        Me.ComboBoxEditF4.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxEditF4.TabIndex = 18
        Me.ComboBoxEditF4.EditValue = "HRB400"
        Me.ComboBoxEditF4.Properties.Items.AddRange(New Object() {"HPB300", "HRB335", "HRB400", "HRB500"})
        Me.ComboBoxEditF4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 19
        Me.Label5.AutoSize = True
        Me.Label5.Text = "第5组钢筋"
        '
        'TextEditN5
        '
        Me.TextEditN5.Location = New System.Drawing.Point(80, 130)
        Me.TextEditN5.Name = "TextEditN5"
        Me.TextEditN5.Size = New System.Drawing.Size(80, 20)
        Me.TextEditN5.TabIndex = 20
        Me.TextEditN5.EditValue = "10"
        Me.TextEditN5.EnterMoveNextControl = True
        '
        'TextEditD5
        '
        Me.TextEditD5.Location = New System.Drawing.Point(170, 130)
        Me.TextEditD5.Name = "TextEditD5"
        Me.TextEditD5.Size = New System.Drawing.Size(80, 20)
        Me.TextEditD5.TabIndex = 21
        Me.TextEditD5.EditValue = "20"
        Me.TextEditD5.EnterMoveNextControl = True
        '
        'ComboBoxEditF5
        '
        Me.ComboBoxEditF5.Location = New System.Drawing.Point(260, 130)
        Me.ComboBoxEditF5.Name = "ComboBoxEditF5"
        Me.ComboBoxEditF5.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxEditF5.TabIndex = 22
        Me.ComboBoxEditF5.EditValue = "HRB400"
        Me.ComboBoxEditF5.Properties.Items.AddRange(New Object() {"HPB300", "HRB335", "HRB400", "HRB500"})
        Me.ComboBoxEditF5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 23
        Me.Label6.AutoSize = True
        Me.Label6.Text = "第6组钢筋"
        '
        'TextEditN6
        '
        Me.TextEditN6.Location = New System.Drawing.Point(80, 156)
        Me.TextEditN6.Name = "TextEditN6"
        Me.TextEditN6.Size = New System.Drawing.Size(80, 20)
        Me.TextEditN6.TabIndex = 24
        Me.TextEditN6.EditValue = "10"
        Me.TextEditN6.EnterMoveNextControl = True
        '
        'TextEditD6
        '
        Me.TextEditD6.Location = New System.Drawing.Point(170, 156)
        Me.TextEditD6.Name = "TextEditD6"
        Me.TextEditD6.Size = New System.Drawing.Size(80, 20)
        Me.TextEditD6.TabIndex = 25
        Me.TextEditD6.EditValue = "20"
        Me.TextEditD6.EnterMoveNextControl = True
        '
        'ComboBoxEditF6
        '
        Me.ComboBoxEditF6.Location = New System.Drawing.Point(260, 156)
        Me.ComboBoxEditF6.Name = "ComboBoxEditF6"
        Me.ComboBoxEditF6.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxEditF6.TabIndex = 26
        Me.ComboBoxEditF6.EditValue = "HRB400"
        Me.ComboBoxEditF6.Properties.Items.AddRange(New Object() {"HPB300", "HRB335", "HRB400", "HRB500"})
        Me.ComboBoxEditF6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 27
        Me.Label7.AutoSize = True
        Me.Label7.Text = "第7组钢筋"
        '
        'TextEditN7
        '
        Me.TextEditN7.Location = New System.Drawing.Point(80, 182)
        Me.TextEditN7.Name = "TextEditN7"
        Me.TextEditN7.Size = New System.Drawing.Size(80, 20)
        Me.TextEditN7.TabIndex = 28
        Me.TextEditN7.EditValue = "10"
        Me.TextEditN7.EnterMoveNextControl = True
        '
        'TextEditD7
        '
        Me.TextEditD7.Location = New System.Drawing.Point(170, 182)
        Me.TextEditD7.Name = "TextEditD7"
        Me.TextEditD7.Size = New System.Drawing.Size(80, 20)
        Me.TextEditD7.TabIndex = 29
        Me.TextEditD7.EditValue = "20"
        Me.TextEditD7.EnterMoveNextControl = True
        '
        'ComboBoxEditF7
        '
        Me.ComboBoxEditF7.Location = New System.Drawing.Point(260, 182)
        Me.ComboBoxEditF7.Name = "ComboBoxEditF7"
        Me.ComboBoxEditF7.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxEditF7.TabIndex = 30
        Me.ComboBoxEditF7.EditValue = "HRB400"
        Me.ComboBoxEditF7.Properties.Items.AddRange(New Object() {"HPB300", "HRB335", "HRB400", "HRB500"})
        Me.ComboBoxEditF7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(186, 214)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(78, 25)
        Me.SimpleButton1.TabIndex = 31
        Me.SimpleButton1.Text = "确定"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(272, 214)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(78, 25)
        Me.SimpleButton2.TabIndex = 32
        Me.SimpleButton2.Text = "取消"
        '
        'frmBaseGJ_FourPole
        '
        Me.Controls.Add(Me.Label0)
        Me.Controls.Add(Me.LabelD)
        Me.Controls.Add(Me.LabelF)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextEditN1)
        Me.Controls.Add(Me.TextEditD1)
        Me.Controls.Add(Me.ComboBoxEditF1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextEditN2)
        Me.Controls.Add(Me.TextEditD2)
        Me.Controls.Add(Me.ComboBoxEditF2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextEditN3)
        Me.Controls.Add(Me.TextEditD3)
        Me.Controls.Add(Me.ComboBoxEditF3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextEditN4)
        Me.Controls.Add(Me.TextEditD4)
        Me.Controls.Add(Me.ComboBoxEditF4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextEditN5)
        Me.Controls.Add(Me.TextEditD5)
        Me.Controls.Add(Me.ComboBoxEditF5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextEditN6)
        Me.Controls.Add(Me.TextEditD6)
        Me.Controls.Add(Me.ComboBoxEditF6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextEditN7)
        Me.Controls.Add(Me.TextEditD7)
        Me.Controls.Add(Me.ComboBoxEditF7)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Name = "frmBaseGJ_FourPole"
        Me.ClientSize = New System.Drawing.Size(362, 250)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "桩基础承台配筋"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label0 As System.Windows.Forms.Label
    Friend WithEvents LabelD As System.Windows.Forms.Label
    Friend WithEvents LabelF As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TextEditN1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEditD1 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEditF1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TextEditN2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEditD2 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEditF2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TextEditN3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEditD3 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEditF3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TextEditN4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEditD4 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEditF4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TextEditN5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEditD5 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEditF5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents TextEditN6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEditD6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEditF6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TextEditN7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEditD7 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEditF7 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
