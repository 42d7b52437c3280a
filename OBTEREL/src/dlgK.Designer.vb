<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgK
#Region "Windows Form Designer generated code "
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
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents tText2 As System.Windows.Forms.TextBox
	Public WithEvents tText1 As System.Windows.Forms.TextBox
	Public WithEvents tText0 As System.Windows.Forms.TextBox
	Public WithEvents _Label3_2 As System.Windows.Forms.Label
	Public WithEvents _Label3_1 As System.Windows.Forms.Label
	Public WithEvents _Label3_0 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgK))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Command1 = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.tText2 = New System.Windows.Forms.TextBox
		Me.tText1 = New System.Windows.Forms.TextBox
		Me.tText0 = New System.Windows.Forms.TextBox
		Me._Label3_2 = New System.Windows.Forms.Label
		Me._Label3_1 = New System.Windows.Forms.Label
		Me._Label3_0 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(225, 238)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(167, 34)
		Me.Command1.TabIndex = 10
		Me.Command1.Text = "通过表选择调整系数"
		Me.Command1.UseVisualStyleBackColor = True
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(201, 293)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(94, 29)
		Me.cmdOK.TabIndex = 9
		Me.cmdOK.Text = "确定"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(304, 293)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(94, 29)
		Me.cmdCancel.TabIndex = 8
		Me.cmdCancel.Text = "取消"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.tText2.AcceptsReturn = True
		Me.tText2.BackColor = System.Drawing.SystemColors.Window
		Me.tText2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tText2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tText2.Location = New System.Drawing.Point(300, 178)
		Me.tText2.MaxLength = 0
		Me.tText2.Name = "tText2"
		Me.tText2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tText2.Size = New System.Drawing.Size(90, 22)
		Me.tText2.TabIndex = 7
		Me.tText2.Text = "25"
		Me.tText1.AcceptsReturn = True
		Me.tText1.BackColor = System.Drawing.SystemColors.Window
		Me.tText1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tText1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tText1.Location = New System.Drawing.Point(300, 138)
		Me.tText1.MaxLength = 0
		Me.tText1.Name = "tText1"
		Me.tText1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tText1.Size = New System.Drawing.Size(90, 22)
		Me.tText1.TabIndex = 6
		Me.tText1.Text = "25"
		Me.tText0.AcceptsReturn = True
		Me.tText0.BackColor = System.Drawing.SystemColors.Window
		Me.tText0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tText0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tText0.Location = New System.Drawing.Point(300, 98)
		Me.tText0.MaxLength = 0
		Me.tText0.Name = "tText0"
		Me.tText0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tText0.Size = New System.Drawing.Size(90, 22)
		Me.tText0.TabIndex = 5
		Me.tText0.Text = "65"
		Me._Label3_2.BackColor = System.Drawing.Color.Transparent
		Me._Label3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_2.Location = New System.Drawing.Point(22, 183)
		Me._Label3_2.Name = "_Label3_2"
		Me._Label3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_2.Size = New System.Drawing.Size(176, 21)
		Me._Label3_2.TabIndex = 4
		Me._Label3_2.Text = "实际环境温度θ2(℃)"
		Me._Label3_1.BackColor = System.Drawing.Color.Transparent
		Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_1.Location = New System.Drawing.Point(21, 145)
		Me._Label3_1.Name = "_Label3_1"
		Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_1.Size = New System.Drawing.Size(271, 21)
		Me._Label3_1.TabIndex = 3
		Me._Label3_1.Text = "对应于额定载流量基准环境温度θ1(℃)"
		Me._Label3_0.BackColor = System.Drawing.Color.Transparent
		Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_0.Location = New System.Drawing.Point(21, 104)
		Me._Label3_0.Name = "_Label3_0"
		Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_0.Size = New System.Drawing.Size(199, 21)
		Me._Label3_0.TabIndex = 2
		Me._Label3_0.Text = "电缆导体最高工作温度θm(℃)"
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(34, 29)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(80, 48)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "计算公式："
		Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
		Me.PictureBox1.Image = Global.OBTEREL.My.Resources.Resources.dlgKp
		Me.PictureBox1.Location = New System.Drawing.Point(113, 12)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(107, 54)
		Me.PictureBox1.TabIndex = 11
		Me.PictureBox1.TabStop = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(413, 344)
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.tText2)
		Me.Controls.Add(Me.tText1)
		Me.Controls.Add(Me.tText0)
		Me.Controls.Add(Me._Label3_2)
		Me.Controls.Add(Me._Label3_1)
		Me.Controls.Add(Me._Label3_0)
		Me.Controls.Add(Me.Label2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "dlgK"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "电缆允许持续载流量调整系数"
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
#End Region 
End Class
