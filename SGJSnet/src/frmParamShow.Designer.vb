<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParamShow
    Inherits DevExpress.XtraEditors.XtraForm

    'Form 重写 Dispose，以清理组件列表。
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
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParamShow))
        Me.btSave = New System.Windows.Forms.Button()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.btOpen = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.AxCell1 = New AxCELL50Lib.AxCell()
        Me.refBook = New TXTextControl.TextControl()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxCell1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btSave
        '
        Me.btSave.Location = New System.Drawing.Point(266, 53)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(88, 28)
        Me.btSave.TabIndex = 2
        Me.btSave.Text = "保存"
        Me.btSave.UseVisualStyleBackColor = True
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.btOpen)
        Me.GroupControl1.Controls.Add(Me.TextBox2)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.btSave)
        Me.GroupControl1.Controls.Add(Me.TextBox1)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 91)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(367, 118)
        Me.GroupControl1.TabIndex = 6
        Me.GroupControl1.Text = "内容信息"
        '
        'btOpen
        '
        Me.btOpen.Location = New System.Drawing.Point(266, 27)
        Me.btOpen.Name = "btOpen"
        Me.btOpen.Size = New System.Drawing.Size(88, 28)
        Me.btOpen.TabIndex = 49
        Me.btOpen.Text = "读入..."
        Me.btOpen.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(70, 57)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(155, 22)
        Me.TextBox2.TabIndex = 48
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(9, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 14)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "内容标题"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(9, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 14)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "内容类型"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(70, 85)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(284, 22)
        Me.TextBox1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(9, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 14)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "内容SN"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "显示"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(70, 31)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"显示", "选择"})
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(155, 20)
        Me.ComboBoxEdit1.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'AxCell1
        '
        Me.AxCell1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxCell1.Enabled = True
        Me.AxCell1.Location = New System.Drawing.Point(0, 0)
        Me.AxCell1.Name = "AxCell1"
        Me.AxCell1.OcxState = CType(resources.GetObject("AxCell1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxCell1.Size = New System.Drawing.Size(465, 689)
        Me.AxCell1.TabIndex = 7
        '
        'refBook
        '
        Me.refBook.AcceptsTab = False
        Me.refBook.AccessibleRole = System.Windows.Forms.AccessibleRole.Cursor
        Me.refBook.CausesValidation = False
        Me.refBook.Dock = System.Windows.Forms.DockStyle.Fill
        Me.refBook.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.refBook.Location = New System.Drawing.Point(0, 0)
        Me.refBook.Name = "refBook"
        Me.refBook.PageMargins.Bottom = 79
        Me.refBook.PageMargins.Left = 79
        Me.refBook.PageMargins.Right = 79
        Me.refBook.PageMargins.Top = 79
        Me.refBook.Size = New System.Drawing.Size(465, 689)
        Me.refBook.TabIndex = 0
        Me.refBook.ViewMode = TXTextControl.ViewMode.PageWidth
        '
        'frmParamShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(465, 689)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.refBook)
        Me.Controls.Add(Me.AxCell1)
        Me.MinimizeBox = False
        Me.Name = "frmParamShow"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxCell1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btSave As System.Windows.Forms.Button
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents AxCell1 As AxCELL50Lib.AxCell
    Friend WithEvents btOpen As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents refBook As TXTextControl.TextControl
End Class
