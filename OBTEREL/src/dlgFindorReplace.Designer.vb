<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFindorReplace
#Region "Windows 窗体设计器生成的代码 "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'窗体重写 Dispose，以清理组件列表。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows 窗体设计器所必需
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents chkCaseMatch As System.Windows.Forms.CheckBox
	Public WithEvents cmboDirect As System.Windows.Forms.ComboBox
	Public WithEvents chkWholeWord As System.Windows.Forms.CheckBox
	Public WithEvents _optWholeFile_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optWholeFile_0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdReplace As System.Windows.Forms.Button
	Public WithEvents cmdFindNext As System.Windows.Forms.Button
	Public WithEvents cmboFindorReplace As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents optWholeFile As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'注意:  以下过程是 Windows 窗体设计器所必须的
	'可以使用 Windows 窗体设计器修改它。  不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.chkCaseMatch = New System.Windows.Forms.CheckBox()
		Me.cmboDirect = New System.Windows.Forms.ComboBox()
		Me.chkWholeWord = New System.Windows.Forms.CheckBox()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me._optWholeFile_1 = New System.Windows.Forms.RadioButton()
		Me._optWholeFile_0 = New System.Windows.Forms.RadioButton()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.cmdReplace = New System.Windows.Forms.Button()
		Me.cmdFindNext = New System.Windows.Forms.Button()
		Me.cmboFindorReplace = New System.Windows.Forms.ComboBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.optWholeFile = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.Frame1.SuspendLayout()
		CType(Me.optWholeFile, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.chkCaseMatch.BackColor = System.Drawing.Color.Transparent
		Me.chkCaseMatch.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCaseMatch.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCaseMatch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCaseMatch.Location = New System.Drawing.Point(163, 79)
		Me.chkCaseMatch.Name = "chkCaseMatch"
		Me.chkCaseMatch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCaseMatch.Size = New System.Drawing.Size(152, 28)
		Me.chkCaseMatch.TabIndex = 11
		Me.chkCaseMatch.Text = "区分大小写(&U)"
		Me.chkCaseMatch.UseVisualStyleBackColor = False
		Me.cmboDirect.BackColor = System.Drawing.SystemColors.Window
		Me.cmboDirect.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmboDirect.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmboDirect.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmboDirect.Items.AddRange(New Object(){"向下", "向上"})
		Me.cmboDirect.Location = New System.Drawing.Point(92, 125)
		Me.cmboDirect.Name = "cmboDirect"
		Me.cmboDirect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmboDirect.Size = New System.Drawing.Size(171, 20)
		Me.cmboDirect.TabIndex = 10
		Me.chkWholeWord.BackColor = System.Drawing.Color.Transparent
		Me.chkWholeWord.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkWholeWord.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkWholeWord.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkWholeWord.Location = New System.Drawing.Point(163, 40)
		Me.chkWholeWord.Name = "chkWholeWord"
		Me.chkWholeWord.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkWholeWord.Size = New System.Drawing.Size(159, 28)
		Me.chkWholeWord.TabIndex = 8
		Me.chkWholeWord.Text = "全字匹配(&O)"
		Me.chkWholeWord.UseVisualStyleBackColor = False
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me._optWholeFile_1)
		Me.Frame1.Controls.Add(Me._optWholeFile_0)
		Me.Frame1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(7, 33)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(139, 79)
		Me.Frame1.TabIndex = 5
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "搜索"
		Me._optWholeFile_1.BackColor = System.Drawing.Color.Transparent
		Me._optWholeFile_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optWholeFile_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optWholeFile.SetIndex(Me._optWholeFile_1, CType(1, Short))
		Me._optWholeFile_1.Location = New System.Drawing.Point(7, 52)
		Me._optWholeFile_1.Name = "_optWholeFile_1"
		Me._optWholeFile_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optWholeFile_1.Size = New System.Drawing.Size(112, 21)
		Me._optWholeFile_1.TabIndex = 7
		Me._optWholeFile_1.TabStop = True
		Me._optWholeFile_1.Text = "选定文本"
		Me._optWholeFile_1.UseVisualStyleBackColor = False
		Me._optWholeFile_0.BackColor = System.Drawing.Color.Transparent
		Me._optWholeFile_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optWholeFile_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optWholeFile.SetIndex(Me._optWholeFile_0, CType(0, Short))
		Me._optWholeFile_0.Location = New System.Drawing.Point(7, 20)
		Me._optWholeFile_0.Name = "_optWholeFile_0"
		Me._optWholeFile_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optWholeFile_0.Size = New System.Drawing.Size(119, 21)
		Me._optWholeFile_0.TabIndex = 6
		Me._optWholeFile_0.TabStop = True
		Me._optWholeFile_0.Text = "整个文件"
		Me._optWholeFile_0.UseVisualStyleBackColor = False
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(341, 92)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(126, 28)
		Me.cmdCancel.TabIndex = 4
		Me.cmdCancel.Text = "取消"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdReplace.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReplace.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReplace.Enabled = False
		Me.cmdReplace.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdReplace.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReplace.Location = New System.Drawing.Point(341, 50)
		Me.cmdReplace.Name = "cmdReplace"
		Me.cmdReplace.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReplace.Size = New System.Drawing.Size(126, 28)
		Me.cmdReplace.TabIndex = 3
		Me.cmdReplace.Text = "替换(&R)..."
		Me.cmdReplace.UseVisualStyleBackColor = True
		Me.cmdFindNext.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFindNext.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFindNext.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdFindNext.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFindNext.Location = New System.Drawing.Point(341, 7)
		Me.cmdFindNext.Name = "cmdFindNext"
		Me.cmdFindNext.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFindNext.Size = New System.Drawing.Size(126, 28)
		Me.cmdFindNext.TabIndex = 2
		Me.cmdFindNext.Text = "查找下一个(&N)"
		Me.cmdFindNext.UseVisualStyleBackColor = True
		Me.cmboFindorReplace.BackColor = System.Drawing.SystemColors.Window
		Me.cmboFindorReplace.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmboFindorReplace.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmboFindorReplace.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmboFindorReplace.Location = New System.Drawing.Point(125, 7)
		Me.cmboFindorReplace.Name = "cmboFindorReplace"
		Me.cmboFindorReplace.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmboFindorReplace.Size = New System.Drawing.Size(171, 20)
		Me.cmboFindorReplace.TabIndex = 1
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(7, 125)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(73, 28)
		Me.Label2.TabIndex = 9
		Me.Label2.Text = "方向(&D):"
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(7, 10)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(112, 21)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "查找内容(&F):"
		Me.AcceptButton = Me.cmdFindNext
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(476, 157)
		Me.Controls.Add(Me.chkCaseMatch)
		Me.Controls.Add(Me.cmboDirect)
		Me.Controls.Add(Me.chkWholeWord)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdReplace)
		Me.Controls.Add(Me.cmdFindNext)
		Me.Controls.Add(Me.cmboFindorReplace)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(261, 615)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgFindorReplace"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "查找或替换"
		Me.Frame1.ResumeLayout(False)
		CType(Me.optWholeFile, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
