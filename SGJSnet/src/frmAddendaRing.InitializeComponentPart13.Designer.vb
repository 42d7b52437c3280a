Partial Class frmAddendaRing
	Inherits DevExpress.XtraEditors.XtraForm

	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。
	'不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart13()
		Me._LabValue_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabValue_4.Size = New System.Drawing.Size(29, 12)
		Me._LabValue_4.TabIndex = 13
		Me._LabValue_4.Tag = "1"
		Me._LabValue_4.Text = "5～6"
		Me._LabValue_3.AutoSize = True
		Me._LabValue_3.BackColor = System.Drawing.SystemColors.Control
		Me._LabValue_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabValue_3.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabValue_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._LabValue_3.Location = New System.Drawing.Point(257, 241)
		Me._LabValue_3.Name = "_LabValue_3"
		Me._LabValue_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabValue_3.Size = New System.Drawing.Size(23, 12)
		Me._LabValue_3.TabIndex = 12
		Me._LabValue_3.Tag = "1"
		Me._LabValue_3.Text = "4.5"
		Me._LabValue_2.AutoSize = True
		Me._LabValue_2.BackColor = System.Drawing.SystemColors.Control
		Me._LabValue_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabValue_2.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabValue_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._LabValue_2.Location = New System.Drawing.Point(257, 206)
		Me._LabValue_2.Name = "_LabValue_2"
		Me._LabValue_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabValue_2.Size = New System.Drawing.Size(23, 12)
		Me._LabValue_2.TabIndex = 11
		Me._LabValue_2.Tag = "1"
		Me._LabValue_2.Text = "3.5"
		Me._LabValue_1.AutoSize = True
		Me._LabValue_1.BackColor = System.Drawing.SystemColors.Control
		Me._LabValue_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabValue_1.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabValue_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._LabValue_1.Location = New System.Drawing.Point(86, 269)
		Me._LabValue_1.Name = "_LabValue_1"
		Me._LabValue_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabValue_1.Size = New System.Drawing.Size(101, 12)
		Me._LabValue_1.TabIndex = 10
		Me._LabValue_1.Tag = "1"
		Me._LabValue_1.Text = "用于机动起重设备"
		Me._LabValue_0.AutoSize = True
		Me._LabValue_0.BackColor = System.Drawing.SystemColors.Control
		Me._LabValue_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabValue_0.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabValue_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._LabValue_0.Location = New System.Drawing.Point(87, 237)
		Me._LabValue_0.Name = "_LabValue_0"
		Me._LabValue_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabValue_0.Size = New System.Drawing.Size(101, 12)
		Me._LabValue_0.TabIndex = 9
		Me._LabValue_0.Tag = "1"
		Me._LabValue_0.Text = "用于手动起重设备"
		Me._LabValue_19.AutoSize = True
		Me._LabValue_19.BackColor = System.Drawing.SystemColors.Control
		Me._LabValue_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabValue_19.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabValue_19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._LabValue_19.Location = New System.Drawing.Point(89, 209)
		Me._LabValue_19.Name = "_LabValue_19"
		Me._LabValue_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabValue_19.Size = New System.Drawing.Size(65, 12)
		Me._LabValue_19.TabIndex = 8
		Me._LabValue_19.Tag = "1"
		Me._LabValue_19.Text = "用于缆风绳"
		Me._Line5_4.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line5_4.Location = New System.Drawing.Point(79, 290)
		Me._Line5_4.Name = "_Line5_4"
		Me._Line5_4.Size = New System.Drawing.Size(484, 1)
		Me._Line5_4.TabIndex = 36
		Me._Line5_3.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line5_3.Location = New System.Drawing.Point(79, 259)
		Me._Line5_3.Name = "_Line5_3"
		Me._Line5_3.Size = New System.Drawing.Size(484, 1)
		Me._Line5_3.TabIndex = 37
		Me._Line5_2.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line5_2.Location = New System.Drawing.Point(79, 227)
		Me._Line5_2.Name = "_Line5_2"
		Me._Line5_2.Size = New System.Drawing.Size(484, 1)
		Me._Line5_2.TabIndex = 38
		Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me._Label1_6.Location = New System.Drawing.Point(506, 174)
		Me._Label1_6.Name = "_Label1_6"
		Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_6.Size = New System.Drawing.Size(37, 15)
		Me._Label1_6.TabIndex = 7
		Me._Label1_6.Text = "K　值"
		Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me._Label1_5.Location = New System.Drawing.Point(338, 174)
		Me._Label1_5.Name = "_Label1_5"
		Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_5.Size = New System.Drawing.Size(62, 15)
		Me._Label1_5.TabIndex = 6
		Me._Label1_5.Text = "使用情况"
		Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me._Label1_4.Location = New System.Drawing.Point(254, 174)
		Me._Label1_4.Name = "_Label1_4"
		Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_4.Size = New System.Drawing.Size(29, 15)
		Me._Label1_4.TabIndex = 5
		Me._Label1_4.Text = "K 值"
		Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me._Label1_3.Location = New System.Drawing.Point(90, 174)
		Me._Label1_3.Name = "_Label1_3"
		Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_3.Size = New System.Drawing.Size(64, 15)
		Me._Label1_3.TabIndex = 4
		Me._Label1_3.Text = "使用情况"
		Me._Line5_0.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line5_0.Location = New System.Drawing.Point(79, 197)
		Me._Line5_0.Name = "_Line5_0"
		Me._Line5_0.Size = New System.Drawing.Size(484, 1)
		Me._Line5_0.TabIndex = 39
		Me._Line5_1.BackColor = System.Drawing.SystemColors.WindowText
		Me._Line5_1.Location = New System.Drawing.Point(79, 166)
		Me._Line5_1.Name = "_Line5_1"
		Me._Line5_1.Size = New System.Drawing.Size(484, 1)
		Me._Line5_1.TabIndex = 40
		Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label1_2.Location = New System.Drawing.Point(84, 142)
		Me._Label1_2.Name = "_Label1_2"
		Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_2.Size = New System.Drawing.Size(289, 23)
		Me._Label1_2.TabIndex = 3
		Me._Label1_2.Text = "K：钢丝绳的安全系数；可按下列采用："
		Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label1_1.Location = New System.Drawing.Point(30, 117)
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.Size = New System.Drawing.Size(699, 23)
		Me._Label1_1.TabIndex = 2
		Me._Label1_1.Text = "式中  　P：产品规格所保证或试验所得的钢丝绳破断拉力(N)(如　P采用钢丝断拉力总和，则须乘""换算系数"")"
		Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label1_0.Location = New System.Drawing.Point(24, 58)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(344, 23)
		Me._Label1_0.TabIndex = 1
		Me._Label1_0.Text = "钢丝绳的容许拉力，可由下式求得："
		Me._l_0.BackColor = System.Drawing.Color.Red
		Me._l_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._l_0.ForeColor = System.Drawing.Color.Black
		Me._l_0.Location = New System.Drawing.Point(21, 539)
		Me._l_0.Name = "_l_0"
		Me._l_0.Size = New System.Drawing.Size(723, 1)
		Me._l_0.TabIndex = 41
		Me._l_0.Text = "_l_0"
		Me._l_18.BackColor = System.Drawing.Color.Red
		Me._l_18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._l_18.ForeColor = System.Drawing.Color.Black
		Me._l_18.Location = New System.Drawing.Point(20, 41)
		Me._l_18.Name = "_l_18"
		Me._l_18.Size = New System.Drawing.Size(730, 1)
		Me._l_18.TabIndex = 42
		Me._l_18.Text = "_l_18"
		Me.refBook.EditMode = TXTextControl.EditMode.ReadOnly
		Me.refBook.Font = New System.Drawing.Font("Arial", 10.0!)
		Me.refBook.Location = New System.Drawing.Point(2, 35)
		Me.refBook.Name = "refBook"
		Me.refBook.PageMargins.Bottom = 79
		Me.refBook.PageMargins.Left = 79
		Me.refBook.PageMargins.Right = 79
		Me.refBook.PageMargins.Top = 79
		Me.refBook.Size = New System.Drawing.Size(723, 481)
		Me.refBook.TabIndex = 754
		Me.refBook.ViewMode = TXTextControl.ViewMode.PageView
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.AutoScroll = True
		Me.ClientSize = New System.Drawing.Size(730, 520)
		Me.Controls.Add(Me.refBook)
		Me.Controls.Add(Me._Frame1_1)
		Me.Controls.Add(Me._Frame1_2)
		Me.Controls.Add(Me._Frame1_0)
		Me.Controls.Add(Me._Frame1_3)
		Me.Controls.Add(Me.Combo1)
		Me.Controls.Add(Me.Label2)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.LookAndFeel.SkinName = "Office 2007 Blue"
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAddendaRing"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me._Frame1_3.ResumeLayout(False)
		Me._Frame1_3.PerformLayout()
		Me._Frame1_2.ResumeLayout(False)
		Me._Frame1_2.PerformLayout()
		Me._Frame1_1.ResumeLayout(False)
		Me._Frame1_1.PerformLayout()
		Me._Frame1_0.ResumeLayout(False)
		Me._Frame1_0.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
End Class
