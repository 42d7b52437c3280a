Partial Class frmParamTable11
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Me._lblTitle_25.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_25.TabIndex = 36
        Me._lblTitle_25.Text = "地名"
        Me._lblTitle_24.AutoSize = True
        Me._lblTitle_24.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_24, CType(24, Short))
        Me._lblTitle_24.Location = New System.Drawing.Point(33, 84)
        Me._lblTitle_24.Name = "_lblTitle_24"
        Me._lblTitle_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_24.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_24.TabIndex = 35
        Me._lblTitle_24.Text = "北     京"
        Me._lblTitle_18.AutoSize = True
        Me._lblTitle_18.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_18, CType(18, Short))
        Me._lblTitle_18.Location = New System.Drawing.Point(33, 106)
        Me._lblTitle_18.Name = "_lblTitle_18"
        Me._lblTitle_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_18.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_18.TabIndex = 34
        Me._lblTitle_18.Text = "上     海"
        Me._lblTitle_17.AutoSize = True
        Me._lblTitle_17.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_17, CType(17, Short))
        Me._lblTitle_17.Location = New System.Drawing.Point(33, 126)
        Me._lblTitle_17.Name = "_lblTitle_17"
        Me._lblTitle_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_17.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_17.TabIndex = 33
        Me._lblTitle_17.Text = "天     津"
        Me._Line7_11.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_11, CType(11, Short))
        Me._Line7_11.Location = New System.Drawing.Point(367, 82)
        Me._Line7_11.Name = "_Line7_11"
        Me._Line7_11.Size = New System.Drawing.Size(34, 1)
        Me._Line7_11.TabIndex = 106
        Me._Line7_11.Visible = False
        Me._Line7_10.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_10, CType(10, Short))
        Me._Line7_10.Location = New System.Drawing.Point(366, 82)
        Me._Line7_10.Name = "_Line7_10"
        Me._Line7_10.Size = New System.Drawing.Size(1, 19)
        Me._Line7_10.TabIndex = 107
        Me._Line7_10.Visible = False
        Me._Line7_9.BackColor = System.Drawing.Color.Black
        Me.Line7.SetIndex(Me._Line7_9, CType(9, Short))
        Me._Line7_9.Location = New System.Drawing.Point(367, 101)
        Me._Line7_9.Name = "_Line7_9"
        Me._Line7_9.Size = New System.Drawing.Size(34, 1)
        Me._Line7_9.TabIndex = 108
        Me._Line7_9.Visible = False
        Me._Line7_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line7.SetIndex(Me._Line7_8, CType(8, Short))
        Me._Line7_8.Location = New System.Drawing.Point(400, 82)
        Me._Line7_8.Name = "_Line7_8"
        Me._Line7_8.Size = New System.Drawing.Size(1, 22)
        Me._Line7_8.TabIndex = 109
        Me._Line7_8.Visible = False
        Me._Line2_7.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_7, CType(7, Short))
        Me._Line2_7.Location = New System.Drawing.Point(186, 46)
        Me._Line2_7.Name = "_Line2_7"
        Me._Line2_7.Size = New System.Drawing.Size(1, 260)
        Me._Line2_7.TabIndex = 110
        Me._Line2_6.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_6, CType(6, Short))
        Me._Line2_6.Location = New System.Drawing.Point(252, 45)
        Me._Line2_6.Name = "_Line2_6"
        Me._Line2_6.Size = New System.Drawing.Size(1, 262)
        Me._Line2_6.TabIndex = 111
        Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_1.Controls.Add(_lblTitle_13)
        Me._Frame1_1.Controls.Add(_Line2_5)
        Me._Frame1_1.Controls.Add(_LabValue_8)
        Me._Frame1_1.Controls.Add(_LabValue_7)
        Me._Frame1_1.Controls.Add(_LabValue_6)
        Me._Frame1_1.Controls.Add(_Line2_3)
        Me._Frame1_1.Controls.Add(_lblTitle_12)
        Me._Frame1_1.Controls.Add(_Line7_3)
        Me._Frame1_1.Controls.Add(_Line7_2)
        Me._Frame1_1.Controls.Add(_Line7_1)
        Me._Frame1_1.Controls.Add(_Line7_0)
        Me._Frame1_1.Controls.Add(_LabValue_5)
        Me._Frame1_1.Controls.Add(_LabValue_4)
        Me._Frame1_1.Controls.Add(_LabValue_3)
        Me._Frame1_1.Controls.Add(_lblTitle_11)
        Me._Frame1_1.Controls.Add(_lblTitle_10)
        Me._Frame1_1.Controls.Add(_lblTitle_9)
        Me._Frame1_1.Controls.Add(_lblTitle_8)
        Me._Frame1_1.Controls.Add(_lblTitle_7)
        Me._Frame1_1.Controls.Add(_Line2_1)
        Me._Frame1_1.Controls.Add(_Line2_0)
        Me._Frame1_1.Controls.Add(_l_2)
        Me._Frame1_1.Controls.Add(_l_1)
        Me._Frame1_1.Controls.Add(_l_0)
        Me._Frame1_1.Controls.Add(_lblTitle_6)
        Me._Frame1_1.Controls.Add(_lblTitle_5)
        Me._Frame1_1.Controls.Add(_lblTitle_4)
        Me._Frame1_1.Controls.Add(_lblTitle_3)
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_1, CType(1, Short))
        Me._Frame1_1.Location = New System.Drawing.Point(96, 449)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(501, 179)
        Me._Frame1_1.TabIndex = 14
        Me._Frame1_1.TabStop = False
        Me._Frame1_1.Visible = False
        Me._lblTitle_13.AutoSize = True
        Me._lblTitle_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_13, CType(13, Short))
        Me._lblTitle_13.Location = New System.Drawing.Point(383, 53)
        Me._lblTitle_13.Name = "_lblTitle_13"
        Me._lblTitle_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_13.Size = New System.Drawing.Size(77, 12)
        Me._lblTitle_13.TabIndex = 31
        Me._lblTitle_13.Text = "计算温度(℃)"
        Me._Line2_5.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_5, CType(5, Short))
        Me._Line2_5.Location = New System.Drawing.Point(375, 46)
        Me._Line2_5.Name = "_Line2_5"
        Me._Line2_5.Size = New System.Drawing.Size(1, 102)
        Me._Line2_5.TabIndex = 32
        Me._LabValue_8.AutoSize = True
        Me._LabValue_8.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_8, CType(8, Short))
        Me._LabValue_8.Location = New System.Drawing.Point(405, 123)
        Me._LabValue_8.Name = "_LabValue_8"
        Me._LabValue_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_8.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_8.TabIndex = 30
        Me._LabValue_8.Text = "+22"
        Me._LabValue_7.AutoSize = True
        Me._LabValue_7.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_7, CType(7, Short))
        Me._LabValue_7.Location = New System.Drawing.Point(405, 105)
        Me._LabValue_7.Name = "_LabValue_7"
        Me._LabValue_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_7.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_7.TabIndex = 29
        Me._LabValue_7.Text = "+20"
        Me._LabValue_6.AutoSize = True
        Me._LabValue_6.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_6, CType(6, Short))
        Me._LabValue_6.Location = New System.Drawing.Point(405, 84)
        Me._LabValue_6.Name = "_LabValue_6"
        Me._LabValue_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_6.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_6.TabIndex = 28
        Me._LabValue_6.Text = "+25"
        Me._Line2_3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_3, CType(3, Short))
        Me._Line2_3.Location = New System.Drawing.Point(254, 46)
        Me._Line2_3.Name = "_Line2_3"
        Me._Line2_3.Size = New System.Drawing.Size(1, 102)
        Me._Line2_3.TabIndex = 33
        Me._lblTitle_12.AutoSize = True
        Me._lblTitle_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_12, CType(12, Short))
        Me._lblTitle_12.Location = New System.Drawing.Point(280, 56)
        Me._lblTitle_12.Name = "_lblTitle_12"
        Me._lblTitle_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_12.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_12.TabIndex = 27
        Me._lblTitle_12.Text = "房屋名称"
        Me._Line7_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line7.SetIndex(Me._Line7_3, CType(3, Short))
        Me._Line7_3.Location = New System.Drawing.Point(400, 82)
        Me._Line7_3.Name = "_Line7_3"
        Me._Line7_3.Size = New System.Drawing.Size(1, 22)
        Me._Line7_3.TabIndex = 34
        Me._Line7_3.Visible = False
        Me._Line7_2.BackColor = System.Drawing.Color.Black
        Me.Line7.SetIndex(Me._Line7_2, CType(2, Short))
        Me._Line7_2.Location = New System.Drawing.Point(367, 101)
        Me._Line7_2.Name = "_Line7_2"
        Me._Line7_2.Size = New System.Drawing.Size(34, 1)
        Me._Line7_2.TabIndex = 35
        Me._Line7_2.Visible = False
        Me._Line7_1.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_1, CType(1, Short))
        Me._Line7_1.Location = New System.Drawing.Point(366, 82)
        Me._Line7_1.Name = "_Line7_1"
        Me._Line7_1.Size = New System.Drawing.Size(1, 19)
        Me._Line7_1.TabIndex = 36
        Me._Line7_1.Visible = False
        Me._Line7_0.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_0, CType(0, Short))
        Me._Line7_0.Location = New System.Drawing.Point(367, 82)
        Me._Line7_0.Name = "_Line7_0"
        Me._Line7_0.Size = New System.Drawing.Size(34, 1)
        Me._Line7_0.TabIndex = 37
        Me._Line7_0.Visible = False
        Me._LabValue_5.AutoSize = True
        Me._LabValue_5.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_5, CType(5, Short))
        Me._LabValue_5.Location = New System.Drawing.Point(198, 125)
        Me._LabValue_5.Name = "_LabValue_5"
        Me._LabValue_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_5.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_5.TabIndex = 26
        Me._LabValue_5.Text = "+15"
        Me._LabValue_4.AutoSize = True
        Me._LabValue_4.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_4, CType(4, Short))
        Me._LabValue_4.Location = New System.Drawing.Point(198, 107)
        Me._LabValue_4.Name = "_LabValue_4"
        Me._LabValue_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_4.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_4.TabIndex = 25
        Me._LabValue_4.Text = "+16"
        Me._LabValue_3.AutoSize = True
        Me._LabValue_3.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_3, CType(3, Short))
        Me._LabValue_3.Location = New System.Drawing.Point(198, 86)
        Me._LabValue_3.Name = "_LabValue_3"
        Me._LabValue_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_3.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_3.TabIndex = 24
        Me._LabValue_3.Text = "+18"
        Me._lblTitle_11.AutoSize = True
        Me._lblTitle_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_11, CType(11, Short))
        Me._lblTitle_11.Location = New System.Drawing.Point(179, 55)
        Me._lblTitle_11.Name = "_lblTitle_11"
        Me._lblTitle_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_11.Size = New System.Drawing.Size(77, 12)
        Me._lblTitle_11.TabIndex = 23
        Me._lblTitle_11.Text = "计算温度(℃)"
        Me._lblTitle_10.AutoSize = True
        Me._lblTitle_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_10, CType(10, Short))
        Me._lblTitle_10.Location = New System.Drawing.Point(33, 126)
        Me._lblTitle_10.Name = "_lblTitle_10"
        Me._lblTitle_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_10.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_10.TabIndex = 22
        Me._lblTitle_10.Text = "厨房"
        Me._lblTitle_9.AutoSize = True
        Me._lblTitle_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_9, CType(9, Short))
        Me._lblTitle_9.Location = New System.Drawing.Point(33, 106)
        Me._lblTitle_9.Name = "_lblTitle_9"
        Me._lblTitle_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_9.Size = New System.Drawing.Size(143, 12)
        Me._lblTitle_9.TabIndex = 21
        Me._lblTitle_9.Text = "食堂,俱乐部,会议室,厕所"
        Me._lblTitle_8.AutoSize = True
        Me._lblTitle_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_8, CType(8, Short))
        Me._lblTitle_8.Location = New System.Drawing.Point(33, 85)
        Me._lblTitle_8.Name = "_lblTitle_8"
        Me._lblTitle_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_8.Size = New System.Drawing.Size(89, 12)
        Me._lblTitle_8.TabIndex = 20
        Me._lblTitle_8.Text = "宿舍办公室走廊"
        Me._lblTitle_7.AutoSize = True
        Me._lblTitle_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_7, CType(7, Short))
        Me._lblTitle_7.Location = New System.Drawing.Point(54, 54)
        Me._lblTitle_7.Name = "_lblTitle_7"
        Me._lblTitle_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_7.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_7.TabIndex = 19
        Me._lblTitle_7.Text = "房屋名称"
        Me._Line2_1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_1, CType(1, Short))
        Me._Line2_1.Location = New System.Drawing.Point(252, 47)
        Me._Line2_1.Name = "_Line2_1"
        Me._Line2_1.Size = New System.Drawing.Size(1, 102)
        Me._Line2_1.TabIndex = 38
        Me._Line2_0.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_0, CType(0, Short))
        Me._Line2_0.Location = New System.Drawing.Point(173, 46)
        Me._Line2_0.Name = "_Line2_0"
        Me._Line2_0.Size = New System.Drawing.Size(1, 102)
        Me._Line2_0.TabIndex = 39
        Me._l_2.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_2, CType(2, Short))
        Me._l_2.Location = New System.Drawing.Point(24, 148)
        Me._l_2.Name = "_l_2"
        Me._l_2.Size = New System.Drawing.Size(435, 1)
        Me._l_2.TabIndex = 40
        Me._l_1.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_1, CType(1, Short))
        Me._l_1.Location = New System.Drawing.Point(22, 74)
        Me._l_1.Name = "_l_1"
        Me._l_1.Size = New System.Drawing.Size(437, 1)
        Me._l_1.TabIndex = 41
        Me._l_0.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_0, CType(0, Short))
        Me._l_0.Location = New System.Drawing.Point(23, 46)
        Me._l_0.Name = "_l_0"
        Me._l_0.Size = New System.Drawing.Size(436, 1)
        Me._l_0.TabIndex = 42
        Me._lblTitle_6.AutoSize = True
        Me._lblTitle_6.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_6.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.SetIndex(Me._lblTitle_6, CType(6, Short))
        Me._lblTitle_6.Location = New System.Drawing.Point(197, 20)
        Me._lblTitle_6.Name = "_lblTitle_6"
        Me._lblTitle_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_6.Size = New System.Drawing.Size(129, 14)
        Me._lblTitle_6.TabIndex = 18
        Me._lblTitle_6.Text = "室内计算温度(tn)"
        Me._lblTitle_5.AutoSize = True
        Me._lblTitle_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_5, CType(5, Short))
        Me._lblTitle_5.Location = New System.Drawing.Point(288, 81)
        Me._lblTitle_5.Name = "_lblTitle_5"
        Me._lblTitle_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_5.Size = New System.Drawing.Size(41, 12)
        Me._lblTitle_5.TabIndex = 17
        Me._lblTitle_5.Text = "手术室"
        Me._lblTitle_4.AutoSize = True
        Me._lblTitle_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_4, CType(4, Short))
        Me._lblTitle_4.Location = New System.Drawing.Point(289, 103)
        Me._lblTitle_4.Name = "_lblTitle_4"
        Me._lblTitle_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_4.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_4.TabIndex = 16
        Me._lblTitle_4.Text = "成人病室"
        Me._lblTitle_3.AutoSize = True
        Me._lblTitle_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_3, CType(3, Short))
        Me._lblTitle_3.Location = New System.Drawing.Point(289, 127)
        Me._lblTitle_3.Name = "_lblTitle_3"
        Me._lblTitle_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_3.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_3.TabIndex = 15
        Me._lblTitle_3.Text = "儿童病室"
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(_lblTitle_2)
        Me._Frame1_0.Controls.Add(_lblTitle_1)
        Me._Frame1_0.Controls.Add(_lblTitle_0)
        Me._Frame1_0.Controls.Add(_lblTitle_19)
        Me._Frame1_0.Controls.Add(_l_15)
        Me._Frame1_0.Controls.Add(_l_16)
        Me._Frame1_0.Controls.Add(_l_19)
        Me._Frame1_0.Controls.Add(_Line2_2)
        Me._Frame1_0.Controls.Add(_Line2_4)
        Me._Frame1_0.Controls.Add(_lblTitle_20)
        Me._Frame1_0.Controls.Add(_lblTitle_21)
        Me._Frame1_0.Controls.Add(_lblTitle_22)
        Me._Frame1_0.Controls.Add(_lblTitle_23)
        Me._Frame1_0.Controls.Add(_lblTitle_30)
        Me._Frame1_0.Controls.Add(_lblTitle_172)
        Me._Frame1_0.Controls.Add(_LabValue_0)
        Me._Frame1_0.Controls.Add(_LabValue_1)
        Me._Frame1_0.Controls.Add(_LabValue_2)
        Me._Frame1_0.Controls.Add(_Line7_4)
        Me._Frame1_0.Controls.Add(_Line7_5)
        Me._Frame1_0.Controls.Add(_Line7_6)
        Me._Frame1_0.Controls.Add(_Line7_7)
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_0, CType(0, Short))
        Me._Frame1_0.Location = New System.Drawing.Point(11, 490)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_0.Size = New System.Drawing.Size(479, 179)
        Me._Frame1_0.TabIndex = 0
        Me._Frame1_0.TabStop = False
        Me._Frame1_0.Visible = False
        Me._lblTitle_2.AutoSize = True
        Me._lblTitle_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_2, CType(2, Short))
        Me._lblTitle_2.Location = New System.Drawing.Point(140, 129)
        Me._lblTitle_2.Name = "_lblTitle_2"
        Me._lblTitle_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_2.Size = New System.Drawing.Size(77, 12)
        Me._lblTitle_2.TabIndex = 13
        Me._lblTitle_2.Text = "地板的内表面"
        Me._lblTitle_1.AutoSize = True
        Me._lblTitle_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_1, CType(1, Short))
        Me._lblTitle_1.Location = New System.Drawing.Point(140, 105)
        Me._lblTitle_1.Name = "_lblTitle_1"
        Me._lblTitle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_1.Size = New System.Drawing.Size(143, 12)
        Me._lblTitle_1.TabIndex = 12
        Me._lblTitle_1.Text = "屋顶,顶棚或外墙的内表面"
        Me._lblTitle_0.AutoSize = True
        Me._lblTitle_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_0, CType(0, Short))
        Me._lblTitle_0.Location = New System.Drawing.Point(140, 83)
        Me._lblTitle_0.Name = "_lblTitle_0"
        Me._lblTitle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_0.Size = New System.Drawing.Size(113, 12)
        Me._lblTitle_0.TabIndex = 11
        Me._lblTitle_0.Text = "外墙和屋顶的外表面"
        Me._lblTitle_19.AutoSize = True
        Me._lblTitle_19.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_19.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.SetIndex(Me._lblTitle_19, CType(19, Short))
        Me._lblTitle_19.Location = New System.Drawing.Point(93, 18)
        Me._lblTitle_19.Name = "_lblTitle_19"
        Me._lblTitle_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_19.Size = New System.Drawing.Size(188, 14)
        Me._lblTitle_19.TabIndex = 10
        Me._lblTitle_19.Text = "围护结构的内表面的热阻Rn"
        Me._l_15.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_15, CType(15, Short))
        Me._l_15.Location = New System.Drawing.Point(22, 46)
        Me._l_15.Name = "_l_15"
        Me._l_15.Size = New System.Drawing.Size(412, 1)
        Me._l_15.TabIndex = 14
        Me._l_16.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_16, CType(16, Short))
        Me._l_16.Location = New System.Drawing.Point(22, 74)
        Me._l_16.Name = "_l_16"
        Me._l_16.Size = New System.Drawing.Size(412, 1)
        Me._l_16.TabIndex = 15
        Me._l_19.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_19, CType(19, Short))
        Me._l_19.Location = New System.Drawing.Point(24, 148)
        Me._l_19.Name = "_l_19"
        Me._l_19.Size = New System.Drawing.Size(410, 1)
        Me._l_19.TabIndex = 16
        Me._Line2_2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_2, CType(2, Short))
        Me._Line2_2.Location = New System.Drawing.Point(132, 46)
        Me._Line2_2.Name = "_Line2_2"
        Me._Line2_2.Size = New System.Drawing.Size(1, 102)
        Me._Line2_2.TabIndex = 17
        Me._Line2_4.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_4, CType(4, Short))
        Me._Line2_4.Location = New System.Drawing.Point(339, 46)
        Me._Line2_4.Name = "_Line2_4"
        Me._Line2_4.Size = New System.Drawing.Size(1, 102)
        Me._Line2_4.TabIndex = 18
        Me._lblTitle_20.AutoSize = True
        Me._lblTitle_20.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_20, CType(20, Short))
        Me._lblTitle_20.Location = New System.Drawing.Point(54, 54)
        Me._lblTitle_20.Name = "_lblTitle_20"
        Me._lblTitle_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_20.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_20.TabIndex = 9
        Me._lblTitle_20.Text = "项次"
        Me._lblTitle_21.AutoSize = True
        Me._lblTitle_21.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_21, CType(21, Short))
        Me._lblTitle_21.Location = New System.Drawing.Point(54, 85)
        Me._lblTitle_21.Name = "_lblTitle_21"
        Me._lblTitle_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_21.Size = New System.Drawing.Size(11, 12)
        Me._lblTitle_21.TabIndex = 8
        Me._lblTitle_21.Text = "1"
        Me._lblTitle_22.AutoSize = True
        Me._lblTitle_22.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_22, CType(22, Short))
        Me._lblTitle_22.Location = New System.Drawing.Point(54, 106)
        Me._lblTitle_22.Name = "_lblTitle_22"
        Me._lblTitle_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_22.Size = New System.Drawing.Size(11, 12)
        Me._lblTitle_22.TabIndex = 7
        Me._lblTitle_22.Text = "2"
        Me._lblTitle_23.AutoSize = True
        Me._lblTitle_23.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_23, CType(23, Short))
        Me._lblTitle_23.Location = New System.Drawing.Point(54, 126)
        Me._lblTitle_23.Name = "_lblTitle_23"
        Me._lblTitle_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_23.Size = New System.Drawing.Size(11, 12)
        Me._lblTitle_23.TabIndex = 6
        Me._lblTitle_23.Text = "3"
        Me._lblTitle_30.AutoSize = True
        Me._lblTitle_30.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_30, CType(30, Short))
        Me._lblTitle_30.Location = New System.Drawing.Point(350, 54)
        Me._lblTitle_30.Name = "_lblTitle_30"
        Me._lblTitle_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_30.Size = New System.Drawing.Size(77, 12)
        Me._lblTitle_30.TabIndex = 5
        Me._lblTitle_30.Text = "热阻(m2.K/w)"
        Me._lblTitle_172.AutoSize = True
        Me._lblTitle_172.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_172.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_172.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_172, CType(172, Short))
        Me._lblTitle_172.Location = New System.Drawing.Point(177, 55)
        Me._lblTitle_172.Name = "_lblTitle_172"
        Me._lblTitle_172.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_172.Size = New System.Drawing.Size(113, 12)
        Me._lblTitle_172.TabIndex = 4
        Me._lblTitle_172.Text = "围护结构表面的类别"
        Me._LabValue_0.AutoSize = True
        Me._LabValue_0.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_0, CType(0, Short))
        Me._LabValue_0.Location = New System.Drawing.Point(373, 84)
        Me._LabValue_0.Name = "_LabValue_0"
        Me._LabValue_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_0.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_0.TabIndex = 3
        Me._LabValue_0.Text = "0.043"
        Me._LabValue_1.AutoSize = True
        Me._LabValue_1.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_1, CType(1, Short))
        Me._LabValue_1.Location = New System.Drawing.Point(373, 105)
        Me._LabValue_1.Name = "_LabValue_1"
        Me._LabValue_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_1.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_1.TabIndex = 2
        Me._LabValue_1.Text = "0.144"
        Me._LabValue_2.AutoSize = True
        Me._LabValue_2.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_2, CType(2, Short))
        Me._LabValue_2.Location = New System.Drawing.Point(373, 123)
        Me._LabValue_2.Name = "_LabValue_2"
        Me._LabValue_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_2.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_2.TabIndex = 1
        Me._LabValue_2.Text = "0.172"
        Me._Line7_4.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_4, CType(4, Short))
        Me._Line7_4.Location = New System.Drawing.Point(367, 82)
        Me._Line7_4.Name = "_Line7_4"
        Me._Line7_4.Size = New System.Drawing.Size(34, 1)
        Me._Line7_4.TabIndex = 19
        Me._Line7_4.Visible = False
        Me._Line7_5.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_5, CType(5, Short))
        Me._Line7_5.Location = New System.Drawing.Point(366, 82)
        Me._Line7_5.Name = "_Line7_5"
        Me._Line7_5.Size = New System.Drawing.Size(1, 19)
        Me._Line7_5.TabIndex = 20
        Me._Line7_5.Visible = False
        Me._Line7_6.BackColor = System.Drawing.Color.Black
        Me.Line7.SetIndex(Me._Line7_6, CType(6, Short))
        Me._Line7_6.Location = New System.Drawing.Point(367, 101)
        Me._Line7_6.Name = "_Line7_6"
        Me._Line7_6.Size = New System.Drawing.Size(34, 1)
        Me._Line7_6.TabIndex = 21
        Me._Line7_6.Visible = False
        Me._Line7_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line7.SetIndex(Me._Line7_7, CType(7, Short))
        Me._Line7_7.Location = New System.Drawing.Point(400, 82)
        Me._Line7_7.Name = "_Line7_7"
        Me._Line7_7.Size = New System.Drawing.Size(1, 22)
        Me._Line7_7.TabIndex = 22
        Me._Line7_7.Visible = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1060, 680)
        Me.Controls.Add(_Frame1_9)
        Me.Controls.Add(_Frame1_8)
        Me.Controls.Add(_Frame1_7)
        Me.Controls.Add(_Frame1_6)
        Me.Controls.Add(_Frame1_5)
        Me.Controls.Add(_Frame1_4)
        Me.Controls.Add(_Frame1_3)
        Me.Controls.Add(_Frame1_2)
        Me.Controls.Add(_Frame1_1)
        Me.Controls.Add(_Frame1_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParamTable11"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "参数表"
        Me._Frame1_9.ResumeLayout(False)
        Me._Frame1_9.PerformLayout()
        Me._Frame1_8.ResumeLayout(False)
        Me._Frame1_8.PerformLayout()
        Me._Frame1_7.ResumeLayout(False)
        Me._Frame1_7.PerformLayout()
        Me._Frame1_6.ResumeLayout(False)
        Me._Frame1_6.PerformLayout()
        Me._Frame1_5.ResumeLayout(False)
        Me._Frame1_5.PerformLayout()
        Me._Frame1_4.ResumeLayout(False)
        Me._Frame1_4.PerformLayout()
        Me._Frame1_3.ResumeLayout(False)
        Me._Frame1_3.PerformLayout()
        Me._Frame1_2.ResumeLayout(False)
        Me._Frame1_2.PerformLayout()
        Me._Frame1_1.ResumeLayout(False)
        Me._Frame1_1.PerformLayout()
        Me._Frame1_0.ResumeLayout(False)
        Me._Frame1_0.PerformLayout()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LabValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
