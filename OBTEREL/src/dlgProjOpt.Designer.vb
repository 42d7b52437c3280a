<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class dlgProjOpt
#Region "Windows 窗体设计器生成的代码 "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtDeltaU As System.Windows.Forms.TextBox
	Public WithEvents txtOutV As System.Windows.Forms.TextBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents txtZR As System.Windows.Forms.TextBox
	Public WithEvents txtWorkTem As System.Windows.Forms.TextBox
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'**********************************************************************
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	'**********************************************************************
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgProjOpt))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.cmbWMFType = New System.Windows.Forms.ComboBox
Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
Me.cmdOK = New DevExpress.XtraEditors.SimpleButton
Me.txtDeltaU = New System.Windows.Forms.TextBox
Me.txtOutV = New System.Windows.Forms.TextBox
Me.Command1 = New System.Windows.Forms.Button
Me.txtZR = New System.Windows.Forms.TextBox
Me.txtWorkTem = New System.Windows.Forms.TextBox
Me.Label13 = New System.Windows.Forms.Label
Me.Label11 = New System.Windows.Forms.Label
Me.Label12 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
Me.Label3 = New System.Windows.Forms.Label
Me.cbPE = New System.Windows.Forms.CheckBox
CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'cmbWMFType
'
Me.cmbWMFType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.cmbWMFType.BackColor = System.Drawing.SystemColors.Window
Me.cmbWMFType.Cursor = System.Windows.Forms.Cursors.Default
Me.cmbWMFType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbWMFType.ForeColor = System.Drawing.Color.Blue
Me.cmbWMFType.Items.AddRange(New Object() {"多级配电", "三级配电"})
Me.cmbWMFType.Location = New System.Drawing.Point(119, 79)
Me.cmbWMFType.Name = "cmbWMFType"
Me.cmbWMFType.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmbWMFType.Size = New System.Drawing.Size(96, 22)
Me.cmbWMFType.TabIndex = 59
Me.ToolTip1.SetToolTip(Me.cmbWMFType, "设置临时公店施工图绘图模式")
'
'cmdCancel
'
Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.cmdCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
Me.cmdCancel.Appearance.Options.UseFont = True
Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
Me.cmdCancel.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
Me.cmdCancel.Location = New System.Drawing.Point(412, 104)
Me.cmdCancel.Name = "cmdCancel"
Me.cmdCancel.Size = New System.Drawing.Size(80, 26)
Me.cmdCancel.TabIndex = 58
Me.cmdCancel.Text = "取  消"
'
'cmdOK
'
Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.cmdOK.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
Me.cmdOK.Appearance.Options.UseFont = True
Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
Me.cmdOK.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
Me.cmdOK.Location = New System.Drawing.Point(300, 104)
Me.cmdOK.Name = "cmdOK"
Me.cmdOK.Size = New System.Drawing.Size(80, 26)
Me.cmdOK.TabIndex = 57
Me.cmdOK.Text = "确  定"
'
'txtDeltaU
'
Me.txtDeltaU.AcceptsReturn = True
Me.txtDeltaU.BackColor = System.Drawing.SystemColors.Window
Me.txtDeltaU.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtDeltaU.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtDeltaU.Location = New System.Drawing.Point(119, 49)
Me.txtDeltaU.MaxLength = 0
Me.txtDeltaU.Name = "txtDeltaU"
Me.txtDeltaU.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtDeltaU.Size = New System.Drawing.Size(96, 22)
Me.txtDeltaU.TabIndex = 54
'
'txtOutV
'
Me.txtOutV.AcceptsReturn = True
Me.txtOutV.BackColor = System.Drawing.SystemColors.Window
Me.txtOutV.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtOutV.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtOutV.Location = New System.Drawing.Point(119, 19)
Me.txtOutV.MaxLength = 0
Me.txtOutV.Name = "txtOutV"
Me.txtOutV.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtOutV.Size = New System.Drawing.Size(96, 22)
Me.txtOutV.TabIndex = 53
'
'Command1
'
Me.Command1.BackColor = System.Drawing.SystemColors.Control
Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Command1.Location = New System.Drawing.Point(400, 19)
Me.Command1.Name = "Command1"
Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Command1.Size = New System.Drawing.Size(16, 20)
Me.Command1.TabIndex = 50
Me.Command1.Text = "…"
Me.Command1.UseVisualStyleBackColor = False
'
'txtZR
'
Me.txtZR.AcceptsReturn = True
Me.txtZR.BackColor = System.Drawing.SystemColors.Window
Me.txtZR.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtZR.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtZR.Location = New System.Drawing.Point(416, 49)
Me.txtZR.MaxLength = 0
Me.txtZR.Name = "txtZR"
Me.txtZR.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtZR.Size = New System.Drawing.Size(78, 22)
Me.txtZR.TabIndex = 32
'
'txtWorkTem
'
Me.txtWorkTem.AcceptsReturn = True
Me.txtWorkTem.BackColor = System.Drawing.SystemColors.Window
Me.txtWorkTem.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtWorkTem.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtWorkTem.Location = New System.Drawing.Point(416, 18)
Me.txtWorkTem.MaxLength = 0
Me.txtWorkTem.Name = "txtWorkTem"
Me.txtWorkTem.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtWorkTem.Size = New System.Drawing.Size(78, 22)
Me.txtWorkTem.TabIndex = 28
'
'Label13
'
Me.Label13.AutoSize = True
Me.Label13.BackColor = System.Drawing.Color.Transparent
Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label13.Location = New System.Drawing.Point(304, 54)
Me.Label13.Name = "Label13"
Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label13.Size = New System.Drawing.Size(95, 12)
Me.Label13.TabIndex = 33
Me.Label13.Text = "变压器增容系数:"
'
'Label11
'
Me.Label11.AutoSize = True
Me.Label11.BackColor = System.Drawing.Color.Transparent
Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label11.Location = New System.Drawing.Point(18, 23)
Me.Label11.Name = "Label11"
Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label11.Size = New System.Drawing.Size(95, 12)
Me.Label11.TabIndex = 31
Me.Label11.Text = "场外线路电压kV:"
'
'Label12
'
Me.Label12.AutoSize = True
Me.Label12.BackColor = System.Drawing.Color.Transparent
Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label12.Location = New System.Drawing.Point(232, 23)
Me.Label12.Name = "Label12"
Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label12.Size = New System.Drawing.Size(167, 12)
Me.Label12.TabIndex = 30
Me.Label12.Text = "电缆允许持续载流量调整系数:"
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.BackColor = System.Drawing.Color.Transparent
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(24, 54)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(89, 12)
Me.Label2.TabIndex = 29
Me.Label2.Text = "允许电压降△U:"
'
'Label3
'
Me.Label3.AutoSize = True
Me.Label3.BackColor = System.Drawing.Color.Transparent
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label3.ForeColor = System.Drawing.Color.Blue
Me.Label3.Location = New System.Drawing.Point(18, 84)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label3.Size = New System.Drawing.Size(95, 12)
Me.Label3.TabIndex = 29
Me.Label3.Text = "临电施工图模式:"
'
'cbPE
'
Me.cbPE.AutoSize = True
Me.cbPE.Checked = True
Me.cbPE.CheckState = System.Windows.Forms.CheckState.Checked
Me.cbPE.Location = New System.Drawing.Point(306, 81)
Me.cbPE.Name = "cbPE"
Me.cbPE.Size = New System.Drawing.Size(76, 18)
Me.cbPE.TabIndex = 60
Me.cbPE.Text = "绘制PE线"
Me.cbPE.UseVisualStyleBackColor = True
'
'dlgProjOpt
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(520, 144)
Me.Controls.Add(Me.cbPE)
Me.Controls.Add(Me.cmbWMFType)
Me.Controls.Add(Me.cmdCancel)
Me.Controls.Add(Me.cmdOK)
Me.Controls.Add(Me.txtDeltaU)
Me.Controls.Add(Me.txtOutV)
Me.Controls.Add(Me.Command1)
Me.Controls.Add(Me.txtZR)
Me.Controls.Add(Me.txtWorkTem)
Me.Controls.Add(Me.Label13)
Me.Controls.Add(Me.Label11)
Me.Controls.Add(Me.Label12)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.Label2)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(184, 250)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "dlgProjOpt"
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
Me.Text = "工程设置"
CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
	Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents cmdOK As DevExpress.XtraEditors.SimpleButton
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents cmbWMFType As System.Windows.Forms.ComboBox
    Friend WithEvents cbPE As System.Windows.Forms.CheckBox
#End Region 
End Class
