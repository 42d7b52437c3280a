<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBKSet
    Inherits DevExpress.XtraEditors.XtraForm

    'XtraForm 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以用窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.ColorEdit1 = New DevExpress.XtraEditors.ColorEdit()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.ColorEdit2 = New DevExpress.XtraEditors.ColorEdit()
        Me.ButtonEdit2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.FontDialog2 = New System.Windows.Forms.FontDialog()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ColorEdit3 = New DevExpress.XtraEditors.ColorEdit()
        Me.ButtonEdit3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.FontDialog3 = New System.Windows.Forms.FontDialog()
        Me.FontDialog4 = New System.Windows.Forms.FontDialog()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.ColorEdit4 = New DevExpress.XtraEditors.ColorEdit()
        Me.ButtonEdit4 = New DevExpress.XtraEditors.ButtonEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.CE2 = New DevExpress.XtraEditors.ColorEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CE1 = New DevExpress.XtraEditors.ColorEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.frmBookOut = New TXTextControl.TextControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.ColorEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.CE2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CE1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.ColorEdit1)
        Me.GroupControl1.Controls.Add(Me.ButtonEdit1)
        Me.GroupControl1.Location = New System.Drawing.Point(102, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(428, 52)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "标题 1 设置"
        '
        'ColorEdit1
        '
        Me.ColorEdit1.EditValue = System.Drawing.Color.Black
        Me.ColorEdit1.Location = New System.Drawing.Point(189, 22)
        Me.ColorEdit1.Name = "ColorEdit1"
        Me.ColorEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit1.Size = New System.Drawing.Size(85, 20)
        Me.ColorEdit1.TabIndex = 5
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(7, 22)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ButtonEdit1.Size = New System.Drawing.Size(153, 20)
        Me.ButtonEdit1.TabIndex = 4
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "标题 1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(16, 34)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"标题 1", "标题 2", "标题 3", "正文", "结论"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(80, 20)
        Me.ComboBoxEdit1.TabIndex = 3
        '
        'FontDialog1
        '
        Me.FontDialog1.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.TextEdit2)
        Me.GroupControl2.Controls.Add(Me.ColorEdit2)
        Me.GroupControl2.Controls.Add(Me.ButtonEdit2)
        Me.GroupControl2.Location = New System.Drawing.Point(721, 132)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(428, 49)
        Me.GroupControl2.TabIndex = 5
        Me.GroupControl2.Text = "标题 2 设置"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(291, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "缩进字符数"
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = "0"
        Me.TextEdit2.Location = New System.Drawing.Point(366, 22)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Mask.EditMask = "n1"
        Me.TextEdit2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit2.Size = New System.Drawing.Size(51, 20)
        Me.TextEdit2.TabIndex = 14
        '
        'ColorEdit2
        '
        Me.ColorEdit2.EditValue = System.Drawing.Color.Black
        Me.ColorEdit2.Location = New System.Drawing.Point(189, 21)
        Me.ColorEdit2.Name = "ColorEdit2"
        Me.ColorEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit2.Size = New System.Drawing.Size(85, 20)
        Me.ColorEdit2.TabIndex = 5
        '
        'ButtonEdit2
        '
        Me.ButtonEdit2.Location = New System.Drawing.Point(9, 22)
        Me.ButtonEdit2.Name = "ButtonEdit2"
        Me.ButtonEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit2.Size = New System.Drawing.Size(151, 20)
        Me.ButtonEdit2.TabIndex = 4
        '
        'FontDialog2
        '
        Me.FontDialog2.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.Label3)
        Me.GroupControl3.Controls.Add(Me.TextEdit3)
        Me.GroupControl3.Controls.Add(Me.Label2)
        Me.GroupControl3.Controls.Add(Me.ColorEdit3)
        Me.GroupControl3.Controls.Add(Me.ButtonEdit3)
        Me.GroupControl3.Location = New System.Drawing.Point(721, 280)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(428, 52)
        Me.GroupControl3.TabIndex = 6
        Me.GroupControl3.Text = "标题 3 设置"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(291, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "缩进字符数"
        '
        'TextEdit3
        '
        Me.TextEdit3.EditValue = "0"
        Me.TextEdit3.Location = New System.Drawing.Point(366, 22)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Mask.EditMask = "n1"
        Me.TextEdit3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit3.Size = New System.Drawing.Size(51, 20)
        Me.TextEdit3.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 12)
        Me.Label2.TabIndex = 9
        '
        'ColorEdit3
        '
        Me.ColorEdit3.EditValue = System.Drawing.Color.Black
        Me.ColorEdit3.Location = New System.Drawing.Point(189, 22)
        Me.ColorEdit3.Name = "ColorEdit3"
        Me.ColorEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit3.Size = New System.Drawing.Size(85, 20)
        Me.ColorEdit3.TabIndex = 5
        '
        'ButtonEdit3
        '
        Me.ButtonEdit3.Location = New System.Drawing.Point(9, 22)
        Me.ButtonEdit3.Name = "ButtonEdit3"
        Me.ButtonEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit3.Size = New System.Drawing.Size(151, 20)
        Me.ButtonEdit3.TabIndex = 4
        '
        'FontDialog3
        '
        Me.FontDialog3.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        '
        'FontDialog4
        '
        Me.FontDialog4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.Label1)
        Me.GroupControl4.Controls.Add(Me.TextEdit4)
        Me.GroupControl4.Controls.Add(Me.ColorEdit4)
        Me.GroupControl4.Controls.Add(Me.ButtonEdit4)
        Me.GroupControl4.Location = New System.Drawing.Point(721, 353)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(428, 49)
        Me.GroupControl4.TabIndex = 7
        Me.GroupControl4.Text = "正文  设置"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(291, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "缩进字符数"
        '
        'TextEdit4
        '
        Me.TextEdit4.EditValue = "0"
        Me.TextEdit4.Location = New System.Drawing.Point(366, 21)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Mask.EditMask = "n1"
        Me.TextEdit4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit4.Size = New System.Drawing.Size(51, 20)
        Me.TextEdit4.TabIndex = 7
        '
        'ColorEdit4
        '
        Me.ColorEdit4.EditValue = System.Drawing.Color.Black
        Me.ColorEdit4.Location = New System.Drawing.Point(189, 21)
        Me.ColorEdit4.Name = "ColorEdit4"
        Me.ColorEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColorEdit4.Size = New System.Drawing.Size(85, 20)
        Me.ColorEdit4.TabIndex = 5
        '
        'ButtonEdit4
        '
        Me.ButtonEdit4.Location = New System.Drawing.Point(7, 21)
        Me.ButtonEdit4.Name = "ButtonEdit4"
        Me.ButtonEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit4.Size = New System.Drawing.Size(153, 20)
        Me.ButtonEdit4.TabIndex = 4
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(552, 28)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(71, 25)
        Me.SimpleButton1.TabIndex = 8
        Me.SimpleButton1.Text = "确定"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(629, 28)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(71, 25)
        Me.SimpleButton2.TabIndex = 9
        Me.SimpleButton2.Text = "取消"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.CE2)
        Me.GroupControl5.Controls.Add(Me.Label6)
        Me.GroupControl5.Controls.Add(Me.Label5)
        Me.GroupControl5.Controls.Add(Me.CE1)
        Me.GroupControl5.Location = New System.Drawing.Point(721, 428)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(342, 52)
        Me.GroupControl5.TabIndex = 10
        Me.GroupControl5.Text = "结论 设置"
        '
        'CE2
        '
        Me.CE2.EditValue = System.Drawing.Color.Red
        Me.CE2.Location = New System.Drawing.Point(242, 22)
        Me.CE2.Name = "CE2"
        Me.CE2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CE2.Size = New System.Drawing.Size(82, 20)
        Me.CE2.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(162, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "不满足要求"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "满足要求"
        '
        'CE1
        '
        Me.CE1.EditValue = System.Drawing.Color.Green
        Me.CE1.Location = New System.Drawing.Point(66, 22)
        Me.CE1.Name = "CE1"
        Me.CE1.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.CE1.Properties.Appearance.Options.UseForeColor = True
        Me.CE1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CE1.Size = New System.Drawing.Size(82, 20)
        Me.CE1.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(739, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 12)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "选择要进行设置的选项"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.frmBookOut)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 74)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(695, 408)
        Me.PanelControl1.TabIndex = 4
        '
        'frmBookOut
        '
        Me.frmBookOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmBookOut.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.frmBookOut.Location = New System.Drawing.Point(2, 2)
        Me.frmBookOut.Name = "frmBookOut"
        Me.frmBookOut.PageMargins.Bottom = 79
        Me.frmBookOut.PageMargins.Left = 79
        Me.frmBookOut.PageMargins.Right = 79
        Me.frmBookOut.PageMargins.Top = 79
        Me.frmBookOut.Size = New System.Drawing.Size(691, 404)
        Me.frmBookOut.TabIndex = 0
        Me.frmBookOut.Text = "TextControl1"
        Me.frmBookOut.ViewMode = TXTextControl.ViewMode.PageView
        '
        'Appearance
        '
        Me.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(714, 497)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmBKSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "样式设置"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.ColorEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.CE2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CE1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ColorEdit1 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ColorEdit2 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ButtonEdit2 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents FontDialog2 As System.Windows.Forms.FontDialog
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ColorEdit3 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ButtonEdit3 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents FontDialog3 As System.Windows.Forms.FontDialog
    Friend WithEvents FontDialog4 As System.Windows.Forms.FontDialog
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ColorEdit4 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents ButtonEdit4 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CE1 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CE2 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents frmBookOut As TXTextControl.TextControl
End Class
