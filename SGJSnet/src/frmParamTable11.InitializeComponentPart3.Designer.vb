Partial Class frmParamTable11
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Me._LabValue_77.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_77, CType(77, Short))
        Me._LabValue_77.Location = New System.Drawing.Point(476, 129)
        Me._LabValue_77.Name = "_LabValue_77"
        Me._LabValue_77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_77.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_77.TabIndex = 275
        Me._LabValue_77.Text = "34300"
        Me._lblTitle_168.AutoSize = True
        Me._lblTitle_168.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_168.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_168.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_168, CType(168, Short))
        Me._lblTitle_168.Location = New System.Drawing.Point(303, 92)
        Me._lblTitle_168.Name = "_lblTitle_168"
        Me._lblTitle_168.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_168.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_168.TabIndex = 274
        Me._lblTitle_168.Text = "(mm)"
        Me._lblTitle_167.AutoSize = True
        Me._lblTitle_167.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_167.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_167.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_167, CType(167, Short))
        Me._lblTitle_167.Location = New System.Drawing.Point(374, 74)
        Me._lblTitle_167.Name = "_lblTitle_167"
        Me._lblTitle_167.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_167.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_167.TabIndex = 273
        Me._lblTitle_167.Text = "计算面积"
        Me._lblTitle_166.AutoSize = True
        Me._lblTitle_166.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_166.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_166.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_166, CType(166, Short))
        Me._lblTitle_166.Location = New System.Drawing.Point(385, 92)
        Me._lblTitle_166.Name = "_lblTitle_166"
        Me._lblTitle_166.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_166.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_166.TabIndex = 272
        Me._lblTitle_166.Text = "(cm2)"
        Me._lblTitle_165.AutoSize = True
        Me._lblTitle_165.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_165.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_165.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_165, CType(165, Short))
        Me._lblTitle_165.Location = New System.Drawing.Point(484, 91)
        Me._lblTitle_165.Name = "_lblTitle_165"
        Me._lblTitle_165.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_165.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_165.TabIndex = 271
        Me._lblTitle_165.Text = "(N)"
        Me._lblTitle_164.AutoSize = True
        Me._lblTitle_164.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_164.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_164.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_164, CType(164, Short))
        Me._lblTitle_164.Location = New System.Drawing.Point(455, 56)
        Me._lblTitle_164.Name = "_lblTitle_164"
        Me._lblTitle_164.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_164.Size = New System.Drawing.Size(77, 12)
        Me._lblTitle_164.TabIndex = 270
        Me._lblTitle_164.Text = "螺栓上所受力"
        Me._lblTitle_163.AutoSize = True
        Me._lblTitle_163.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_163.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_163.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_163, CType(163, Short))
        Me._lblTitle_163.Location = New System.Drawing.Point(362, 56)
        Me._lblTitle_163.Name = "_lblTitle_163"
        Me._lblTitle_163.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_163.Size = New System.Drawing.Size(77, 12)
        Me._lblTitle_163.TabIndex = 269
        Me._lblTitle_163.Text = "螺纹外的断面"
        Me._lblTitle_162.AutoSize = True
        Me._lblTitle_162.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_162.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_162.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_162, CType(162, Short))
        Me._lblTitle_162.Location = New System.Drawing.Point(290, 56)
        Me._lblTitle_162.Name = "_lblTitle_162"
        Me._lblTitle_162.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_162.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_162.TabIndex = 268
        Me._lblTitle_162.Text = "螺栓直径"
        Me._Line2_27.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_27, CType(27, Short))
        Me._Line2_27.Location = New System.Drawing.Point(352, 47)
        Me._Line2_27.Name = "_Line2_27"
        Me._Line2_27.Size = New System.Drawing.Size(1, 168)
        Me._Line2_27.TabIndex = 279
        Me._Line2_25.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_25, CType(25, Short))
        Me._Line2_25.Location = New System.Drawing.Point(447, 47)
        Me._Line2_25.Name = "_Line2_25"
        Me._Line2_25.Size = New System.Drawing.Size(1, 168)
        Me._Line2_25.TabIndex = 280
        Me._lblTitle_161.AutoSize = True
        Me._lblTitle_161.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_161.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_161.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_161, CType(161, Short))
        Me._lblTitle_161.Location = New System.Drawing.Point(304, 171)
        Me._lblTitle_161.Name = "_lblTitle_161"
        Me._lblTitle_161.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_161.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_161.TabIndex = 267
        Me._lblTitle_161.Text = "28.4"
        Me._lblTitle_160.AutoSize = True
        Me._lblTitle_160.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_160.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_160.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_160, CType(160, Short))
        Me._lblTitle_160.Location = New System.Drawing.Point(304, 149)
        Me._lblTitle_160.Name = "_lblTitle_160"
        Me._lblTitle_160.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_160.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_160.TabIndex = 266
        Me._lblTitle_160.Text = "25.4"
        Me._lblTitle_159.AutoSize = True
        Me._lblTitle_159.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_159.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_159.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_159, CType(159, Short))
        Me._lblTitle_159.Location = New System.Drawing.Point(304, 128)
        Me._lblTitle_159.Name = "_lblTitle_159"
        Me._lblTitle_159.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_159.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_159.TabIndex = 265
        Me._lblTitle_159.Text = "22.2"
        Me._lblTitle_158.AutoSize = True
        Me._lblTitle_158.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_158.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_158.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_158, CType(158, Short))
        Me._lblTitle_158.Location = New System.Drawing.Point(304, 193)
        Me._lblTitle_158.Name = "_lblTitle_158"
        Me._lblTitle_158.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_158.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_158.TabIndex = 264
        Me._lblTitle_158.Text = "31.8"
        Me._lblTitle_157.AutoSize = True
        Me._lblTitle_157.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_157.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_157.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_157, CType(157, Short))
        Me._lblTitle_157.Location = New System.Drawing.Point(388, 170)
        Me._lblTitle_157.Name = "_lblTitle_157"
        Me._lblTitle_157.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_157.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_157.TabIndex = 263
        Me._lblTitle_157.Text = "4.49"
        Me._lblTitle_156.AutoSize = True
        Me._lblTitle_156.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_156.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_156.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_156, CType(156, Short))
        Me._lblTitle_156.Location = New System.Drawing.Point(388, 149)
        Me._lblTitle_156.Name = "_lblTitle_156"
        Me._lblTitle_156.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_156.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_156.TabIndex = 262
        Me._lblTitle_156.Text = "3.57"
        Me._lblTitle_155.AutoSize = True
        Me._lblTitle_155.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_155.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_155.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_155, CType(155, Short))
        Me._lblTitle_155.Location = New System.Drawing.Point(388, 128)
        Me._lblTitle_155.Name = "_lblTitle_155"
        Me._lblTitle_155.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_155.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_155.TabIndex = 261
        Me._lblTitle_155.Text = "2.72"
        Me._lblTitle_154.AutoSize = True
        Me._lblTitle_154.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_154.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_154.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_154, CType(154, Short))
        Me._lblTitle_154.Location = New System.Drawing.Point(388, 193)
        Me._lblTitle_154.Name = "_lblTitle_154"
        Me._lblTitle_154.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_154.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_154.TabIndex = 260
        Me._lblTitle_154.Text = "5.77"
        Me._LabValue_90.AutoSize = True
        Me._LabValue_90.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_90.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_90, CType(90, Short))
        Me._LabValue_90.Location = New System.Drawing.Point(214, 193)
        Me._LabValue_90.Name = "_LabValue_90"
        Me._LabValue_90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_90.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_90.TabIndex = 259
        Me._LabValue_90.Text = "24500"
        Me._Line2_33.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_33, CType(33, Short))
        Me._Line2_33.Location = New System.Drawing.Point(276, 46)
        Me._Line2_33.Name = "_Line2_33"
        Me._Line2_33.Size = New System.Drawing.Size(1, 169)
        Me._Line2_33.TabIndex = 281
        Me._Line7_31.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line7.SetIndex(Me._Line7_31, CType(31, Short))
        Me._Line7_31.Location = New System.Drawing.Point(488, 125)
        Me._Line7_31.Name = "_Line7_31"
        Me._Line7_31.Size = New System.Drawing.Size(1, 22)
        Me._Line7_31.TabIndex = 282
        Me._Line7_31.Visible = False
        Me._Line7_30.BackColor = System.Drawing.Color.Black
        Me.Line7.SetIndex(Me._Line7_30, CType(30, Short))
        Me._Line7_30.Location = New System.Drawing.Point(454, 145)
        Me._Line7_30.Name = "_Line7_30"
        Me._Line7_30.Size = New System.Drawing.Size(34, 1)
        Me._Line7_30.TabIndex = 283
        Me._Line7_30.Visible = False
        Me._Line7_29.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_29, CType(29, Short))
        Me._Line7_29.Location = New System.Drawing.Point(453, 126)
        Me._Line7_29.Name = "_Line7_29"
        Me._Line7_29.Size = New System.Drawing.Size(1, 19)
        Me._Line7_29.TabIndex = 284
        Me._Line7_29.Visible = False
        Me._Line7_28.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_28, CType(28, Short))
        Me._Line7_28.Location = New System.Drawing.Point(454, 126)
        Me._Line7_28.Name = "_Line7_28"
        Me._Line7_28.Size = New System.Drawing.Size(34, 1)
        Me._Line7_28.TabIndex = 285
        Me._Line7_28.Visible = False
        Me._LabValue_89.AutoSize = True
        Me._LabValue_89.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_89.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_89, CType(89, Short))
        Me._LabValue_89.Location = New System.Drawing.Point(214, 171)
        Me._LabValue_89.Name = "_LabValue_89"
        Me._LabValue_89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_89.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_89.TabIndex = 258
        Me._LabValue_89.Text = "15190"
        Me._LabValue_88.AutoSize = True
        Me._LabValue_88.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_88.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_88, CType(88, Short))
        Me._LabValue_88.Location = New System.Drawing.Point(217, 150)
        Me._LabValue_88.Name = "_LabValue_88"
        Me._LabValue_88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_88.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_88.TabIndex = 257
        Me._LabValue_88.Text = "7350"
        Me._LabValue_87.AutoSize = True
        Me._LabValue_87.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_87.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_87, CType(87, Short))
        Me._LabValue_87.Location = New System.Drawing.Point(217, 129)
        Me._LabValue_87.Name = "_LabValue_87"
        Me._LabValue_87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_87.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_87.TabIndex = 256
        Me._LabValue_87.Text = "3920"
        Me._Line2_32.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_32, CType(32, Short))
        Me._Line2_32.Location = New System.Drawing.Point(274, 47)
        Me._Line2_32.Name = "_Line2_32"
        Me._Line2_32.Size = New System.Drawing.Size(1, 168)
        Me._Line2_32.TabIndex = 286
        Me._l_28.BackColor = System.Drawing.Color.Red
        Me._l_28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._l_28.ForeColor = System.Drawing.Color.Black
        Me.l.SetIndex(Me._l_28, CType(28, Short))
        Me._l_28.Location = New System.Drawing.Point(22, 215)
        Me._l_28.Name = "_l_28"
        Me._l_28.Size = New System.Drawing.Size(509, 1)
        Me._l_28.TabIndex = 287
        Me._l_28.Text = "_l_28"
        Me._l_27.BackColor = System.Drawing.Color.Red
        Me._l_27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._l_27.ForeColor = System.Drawing.Color.Black
        Me.l.SetIndex(Me._l_27, CType(27, Short))
        Me._l_27.Location = New System.Drawing.Point(24, 112)
        Me._l_27.Name = "_l_27"
        Me._l_27.Size = New System.Drawing.Size(507, 1)
        Me._l_27.TabIndex = 288
        Me._l_27.Text = "_l_27"
        Me._l_26.BackColor = System.Drawing.Color.Red
        Me._l_26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._l_26.ForeColor = System.Drawing.Color.Black
        Me.l.SetIndex(Me._l_26, CType(26, Short))
        Me._l_26.Location = New System.Drawing.Point(23, 45)
        Me._l_26.Name = "_l_26"
        Me._l_26.Size = New System.Drawing.Size(505, 1)
        Me._l_26.TabIndex = 289
        Me._l_26.Text = "_l_26"
        Me._lblTitle_218.AutoSize = True
        Me._lblTitle_218.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_218.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_218.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_218.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.SetIndex(Me._lblTitle_218, CType(218, Short))
        Me._lblTitle_218.Location = New System.Drawing.Point(197, 20)
        Me._lblTitle_218.Name = "_lblTitle_218"
        Me._lblTitle_218.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_218.Size = New System.Drawing.Size(187, 14)
        Me._lblTitle_218.TabIndex = 255
        Me._lblTitle_218.Text = "栓紧绳卡螺帽时螺栓受的力"
        Me._lblTitle_213.AutoSize = True
        Me._lblTitle_213.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_213.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_213.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_213, CType(213, Short))
        Me._lblTitle_213.Location = New System.Drawing.Point(41, 92)
        Me._lblTitle_213.Name = "_lblTitle_213"
        Me._lblTitle_213.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_213.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_213.TabIndex = 254
        Me._lblTitle_213.Text = "(mm)"
        Me._lblTitle_212.AutoSize = True
        Me._lblTitle_212.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_212.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_212.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_212, CType(212, Short))
        Me._lblTitle_212.Location = New System.Drawing.Point(107, 74)
        Me._lblTitle_212.Name = "_lblTitle_212"
        Me._lblTitle_212.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_212.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_212.TabIndex = 253
        Me._lblTitle_212.Text = "计算面积"
        Me._lblTitle_211.AutoSize = True
        Me._lblTitle_211.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_211.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_211.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_211, CType(211, Short))
        Me._lblTitle_211.Location = New System.Drawing.Point(111, 92)
        Me._lblTitle_211.Name = "_lblTitle_211"
        Me._lblTitle_211.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_211.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_211.TabIndex = 252
        Me._lblTitle_211.Text = "(cm2)"
        Me._lblTitle_210.AutoSize = True
        Me._lblTitle_210.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_210.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_210.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_210, CType(210, Short))
        Me._lblTitle_210.Location = New System.Drawing.Point(222, 91)
        Me._lblTitle_210.Name = "_lblTitle_210"
        Me._lblTitle_210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_210.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_210.TabIndex = 251
        Me._lblTitle_210.Text = "(N)"
        Me._lblTitle_207.AutoSize = True
        Me._lblTitle_207.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_207.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_207.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_207, CType(207, Short))
        Me._lblTitle_207.Location = New System.Drawing.Point(193, 56)
        Me._lblTitle_207.Name = "_lblTitle_207"
        Me._lblTitle_207.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_207.Size = New System.Drawing.Size(77, 12)
        Me._lblTitle_207.TabIndex = 250
        Me._lblTitle_207.Text = "螺栓上所受力"
        Me._lblTitle_206.AutoSize = True
        Me._lblTitle_206.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_206.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_206.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_206, CType(206, Short))
        Me._lblTitle_206.Location = New System.Drawing.Point(100, 56)
        Me._lblTitle_206.Name = "_lblTitle_206"
        Me._lblTitle_206.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_206.Size = New System.Drawing.Size(77, 12)
        Me._lblTitle_206.TabIndex = 249
        Me._lblTitle_206.Text = "螺纹外的断面"
        Me._lblTitle_205.AutoSize = True
        Me._lblTitle_205.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_205.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_205.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_205, CType(205, Short))
        Me._lblTitle_205.Location = New System.Drawing.Point(28, 56)
        Me._lblTitle_205.Name = "_lblTitle_205"
        Me._lblTitle_205.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_205.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_205.TabIndex = 248
        Me._lblTitle_205.Text = "螺栓直径"
        Me._Line2_30.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_30, CType(30, Short))
        Me._Line2_30.Location = New System.Drawing.Point(90, 47)
        Me._Line2_30.Name = "_Line2_30"
        Me._Line2_30.Size = New System.Drawing.Size(1, 168)
        Me._Line2_30.TabIndex = 290
        Me._Line2_29.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_29, CType(29, Short))
        Me._Line2_29.Location = New System.Drawing.Point(185, 47)
        Me._Line2_29.Name = "_Line2_29"
        Me._Line2_29.Size = New System.Drawing.Size(1, 168)
        Me._Line2_29.TabIndex = 291
        Me._lblTitle_203.AutoSize = True
        Me._lblTitle_203.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_203.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_203.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_203, CType(203, Short))
        Me._lblTitle_203.Location = New System.Drawing.Point(42, 171)
        Me._lblTitle_203.Name = "_lblTitle_203"
        Me._lblTitle_203.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_203.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_203.TabIndex = 247
        Me._lblTitle_203.Text = "15.8"
        Me._lblTitle_202.AutoSize = True
        Me._lblTitle_202.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_202.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_202.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_202, CType(202, Short))
        Me._lblTitle_202.Location = New System.Drawing.Point(42, 149)
        Me._lblTitle_202.Name = "_lblTitle_202"
        Me._lblTitle_202.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_202.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_202.TabIndex = 246
        Me._lblTitle_202.Text = "12.7"
        Me._lblTitle_201.AutoSize = True
        Me._lblTitle_201.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_201.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_201.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_201, CType(201, Short))
        Me._lblTitle_201.Location = New System.Drawing.Point(45, 128)
        Me._lblTitle_201.Name = "_lblTitle_201"
        Me._lblTitle_201.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_201.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_201.TabIndex = 245
        Me._lblTitle_201.Text = "9.5"
        Me._lblTitle_200.AutoSize = True
        Me._lblTitle_200.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_200.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_200.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_200, CType(200, Short))
        Me._lblTitle_200.Location = New System.Drawing.Point(42, 193)
        Me._lblTitle_200.Name = "_lblTitle_200"
        Me._lblTitle_200.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_200.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_200.TabIndex = 244
        Me._lblTitle_200.Text = "19.0"
        Me._lblTitle_195.AutoSize = True
        Me._lblTitle_195.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_195.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_195.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_195, CType(195, Short))
        Me._lblTitle_195.Location = New System.Drawing.Point(114, 170)
        Me._lblTitle_195.Name = "_lblTitle_195"
        Me._lblTitle_195.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_195.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_195.TabIndex = 243
        Me._lblTitle_195.Text = "1.31"
        Me._lblTitle_194.AutoSize = True
        Me._lblTitle_194.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_194.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_194.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_194, CType(194, Short))
        Me._lblTitle_194.Location = New System.Drawing.Point(114, 149)
        Me._lblTitle_194.Name = "_lblTitle_194"
        Me._lblTitle_194.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_194.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_194.TabIndex = 242
        Me._lblTitle_194.Text = "0.78"
        Me._lblTitle_193.AutoSize = True
        Me._lblTitle_193.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_193.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_193.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_193, CType(193, Short))
        Me._lblTitle_193.Location = New System.Drawing.Point(114, 128)
        Me._lblTitle_193.Name = "_lblTitle_193"
        Me._lblTitle_193.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_193.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_193.TabIndex = 241
        Me._lblTitle_193.Text = "0.44"
        Me._lblTitle_192.AutoSize = True
        Me._lblTitle_192.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_192.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_192.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_192, CType(192, Short))
        Me._lblTitle_192.Location = New System.Drawing.Point(114, 194)
        Me._lblTitle_192.Name = "_lblTitle_192"
        Me._lblTitle_192.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_192.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_192.TabIndex = 240
        Me._lblTitle_192.Text = "1.96"
        Me._Frame1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_6.Controls.Add(Me._LabValue_76)
        Me._Frame1_6.Controls.Add(Me._LabValue_75)
        Me._Frame1_6.Controls.Add(Me._LabValue_74)
        Me._Frame1_6.Controls.Add(Me._lblTitle_153)
        Me._Frame1_6.Controls.Add(Me._lblTitle_152)
        Me._Frame1_6.Controls.Add(Me._l_25)
        Me._Frame1_6.Controls.Add(Me._lblTitle_151)
        Me._Frame1_6.Controls.Add(Me._lblTitle_144)
        Me._Frame1_6.Controls.Add(Me._lblTitle_143)
        Me._Frame1_6.Controls.Add(Me._lblTitle_150)
        Me._Frame1_6.Controls.Add(Me._l_24)
        Me._Frame1_6.Controls.Add(Me._l_23)
        Me._Frame1_6.Controls.Add(Me._l_22)
        Me._Frame1_6.Controls.Add(Me._Line2_26)
        Me._Frame1_6.Controls.Add(Me._lblTitle_149)
        Me._Frame1_6.Controls.Add(Me._lblTitle_148)
        Me._Frame1_6.Controls.Add(Me._lblTitle_147)
        Me._Frame1_6.Controls.Add(Me._lblTitle_146)
        Me._Frame1_6.Controls.Add(Me._lblTitle_145)
        Me._Frame1_6.Controls.Add(Me._LabValue_73)
        Me._Frame1_6.Controls.Add(Me._LabValue_72)
        Me._Frame1_6.Controls.Add(Me._LabValue_71)
        Me._Frame1_6.Controls.Add(Me._Line7_24)
        Me._Frame1_6.Controls.Add(Me._Line7_25)
        Me._Frame1_6.Controls.Add(Me._Line7_26)
        Me._Frame1_6.Controls.Add(Me._Line7_27)
        Me._Frame1_6.Controls.Add(Me._l_21)
        Me._Frame1_6.Controls.Add(Me._l_20)
        Me._Frame1_6.Controls.Add(Me._LabValue_70)
        Me._Frame1_6.Controls.Add(Me._LabValue_69)
        Me._Frame1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_6, CType(6, Short))
        Me._Frame1_6.Location = New System.Drawing.Point(781, 95)
        Me._Frame1_6.Name = "_Frame1_6"
        Me._Frame1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_6.Size = New System.Drawing.Size(466, 322)
        Me._Frame1_6.TabIndex = 219
        Me._Frame1_6.TabStop = False
        Me._Frame1_6.Visible = False
        Me._LabValue_76.AutoSize = True
        Me._LabValue_76.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_76.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_76, CType(76, Short))
        Me._LabValue_76.Location = New System.Drawing.Point(338, 270)
        Me._LabValue_76.Name = "_LabValue_76"
        Me._LabValue_76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_76.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_76.TabIndex = 238
        Me._LabValue_76.Text = "14"
        Me._LabValue_75.AutoSize = True
        Me._LabValue_75.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_75.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_75, CType(75, Short))
        Me._LabValue_75.Location = New System.Drawing.Point(329, 251)
        Me._LabValue_75.Name = "_LabValue_75"
        Me._LabValue_75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_75.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_75.TabIndex = 237
        Me._LabValue_75.Text = "8～10"
        Me._LabValue_74.AutoSize = True
        Me._LabValue_74.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_74.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_74, CType(74, Short))
        Me._LabValue_74.Location = New System.Drawing.Point(333, 230)
        Me._LabValue_74.Name = "_LabValue_74"
        Me._LabValue_74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_74.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_74.TabIndex = 236
        Me._LabValue_74.Text = "5～6"
        Me._lblTitle_153.AutoSize = True
        Me._lblTitle_153.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_153.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_153.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_153, CType(153, Short))
        Me._lblTitle_153.Location = New System.Drawing.Point(66, 270)
        Me._lblTitle_153.Name = "_lblTitle_153"
        Me._lblTitle_153.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_153.Size = New System.Drawing.Size(89, 12)
        Me._lblTitle_153.TabIndex = 235
        Me._lblTitle_153.Text = "用于载人升降机"
        Me._lblTitle_152.AutoSize = True
        Me._lblTitle_152.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_152.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_152.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_152, CType(152, Short))
        Me._lblTitle_152.Location = New System.Drawing.Point(66, 251)
        Me._lblTitle_152.Name = "_lblTitle_152"
        Me._lblTitle_152.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_152.Size = New System.Drawing.Size(65, 12)
        Me._lblTitle_152.TabIndex = 234
        Me._lblTitle_152.Text = "作捆绑吊索"
        Me._l_25.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_25, CType(25, Short))
        Me._l_25.Location = New System.Drawing.Point(29, 220)
        Me._l_25.Name = "_l_25"
        Me._l_25.Size = New System.Drawing.Size(410, 1)
        Me._l_25.TabIndex = 239
        Me._lblTitle_151.AutoSize = True
        Me._lblTitle_151.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_151.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_151.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_151, CType(151, Short))
        Me._lblTitle_151.Location = New System.Drawing.Point(66, 226)
        Me._lblTitle_151.Name = "_lblTitle_151"
        Me._lblTitle_151.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_151.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_151.TabIndex = 233
        Me._lblTitle_151.Text = "作地锚绳"
        Me._lblTitle_144.AutoSize = True
        Me._lblTitle_144.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_144.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_144.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_144, CType(144, Short))
        Me._lblTitle_144.Location = New System.Drawing.Point(112, 194)
        Me._lblTitle_144.Name = "_lblTitle_144"
        Me._lblTitle_144.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_144.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_144.TabIndex = 232
        Me._lblTitle_144.Text = "有绕曲时"
        Me._lblTitle_143.AutoSize = True
        Me._lblTitle_143.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_143.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_143.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_143, CType(143, Short))
        Me._lblTitle_143.Location = New System.Drawing.Point(136, 145)
        Me._lblTitle_143.Name = "_lblTitle_143"
        Me._lblTitle_143.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_143.Size = New System.Drawing.Size(41, 12)
        Me._lblTitle_143.TabIndex = 231
        Me._lblTitle_143.Text = "机动的"
        Me._lblTitle_150.AutoSize = True
        Me._lblTitle_150.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_150.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_150.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_150.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.SetIndex(Me._lblTitle_150, CType(150, Short))
        Me._lblTitle_150.Location = New System.Drawing.Point(179, 19)
        Me._lblTitle_150.Name = "_lblTitle_150"
        Me._lblTitle_150.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_150.Size = New System.Drawing.Size(113, 16)
        Me._lblTitle_150.TabIndex = 230
        Me._lblTitle_150.Text = "钢丝绳安全系数"
        Me._l_24.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_24, CType(24, Short))
        Me._l_24.Location = New System.Drawing.Point(22, 46)
        Me._l_24.Name = "_l_24"
        Me._l_24.Size = New System.Drawing.Size(412, 1)
        Me._l_24.TabIndex = 240
        Me._l_23.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_23, CType(23, Short))
        Me._l_23.Location = New System.Drawing.Point(22, 78)
        Me._l_23.Name = "_l_23"
        Me._l_23.Size = New System.Drawing.Size(412, 1)
        Me._l_23.TabIndex = 241
        Me._l_22.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_22, CType(22, Short))
        Me._l_22.Location = New System.Drawing.Point(27, 298)
        Me._l_22.Name = "_l_22"
        Me._l_22.Size = New System.Drawing.Size(410, 1)
        Me._l_22.TabIndex = 242
        Me._Line2_26.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_26, CType(26, Short))
        Me._Line2_26.Location = New System.Drawing.Point(257, 46)
        Me._Line2_26.Name = "_Line2_26"
        Me._Line2_26.Size = New System.Drawing.Size(1, 251)
        Me._Line2_26.TabIndex = 243
        Me._lblTitle_149.AutoSize = True
        Me._lblTitle_149.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_149.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_149.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_149, CType(149, Short))
        Me._lblTitle_149.Location = New System.Drawing.Point(66, 54)
        Me._lblTitle_149.Name = "_lblTitle_149"
        Me._lblTitle_149.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_149.Size = New System.Drawing.Size(77, 12)
        Me._lblTitle_149.TabIndex = 229
        Me._lblTitle_149.Text = "钢丝绳的用途"
        Me._lblTitle_148.AutoSize = True
        Me._lblTitle_148.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_148.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_148.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_148, CType(148, Short))
        Me._lblTitle_148.Location = New System.Drawing.Point(66, 88)
        Me._lblTitle_148.Name = "_lblTitle_148"
        Me._lblTitle_148.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_148.Size = New System.Drawing.Size(89, 12)
        Me._lblTitle_148.TabIndex = 228
        Me._lblTitle_148.Text = "缆风绳及拖拉绳"
        Me._lblTitle_147.AutoSize = True
        Me._lblTitle_147.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_147.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_147.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_147, CType(147, Short))
        Me._lblTitle_147.Location = New System.Drawing.Point(66, 125)
        Me._lblTitle_147.Name = "_lblTitle_147"
        Me._lblTitle_147.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_147.Size = New System.Drawing.Size(113, 12)
        Me._lblTitle_147.TabIndex = 227
        Me._lblTitle_147.Text = "作于滑车时：手动的"
        Me._lblTitle_146.AutoSize = True
        Me._lblTitle_146.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_146.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_146.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_146, CType(146, Short))
        Me._lblTitle_146.Location = New System.Drawing.Point(66, 173)
        Me._lblTitle_146.Name = "_lblTitle_146"
        Me._lblTitle_146.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_146.Size = New System.Drawing.Size(101, 12)
        Me._lblTitle_146.TabIndex = 226
        Me._lblTitle_146.Text = "作吊索：无绕曲时"
        Me._lblTitle_145.AutoSize = True
        Me._lblTitle_145.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_145.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_145.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_145, CType(145, Short))
        Me._lblTitle_145.Location = New System.Drawing.Point(311, 55)
        Me._lblTitle_145.Name = "_lblTitle_145"
        Me._lblTitle_145.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_145.Size = New System.Drawing.Size(71, 12)
        Me._lblTitle_145.TabIndex = 225
        Me._lblTitle_145.Text = "安全系数值K"
        Me._LabValue_73.AutoSize = True
        Me._LabValue_73.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_73.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_73, CType(73, Short))
        Me._LabValue_73.Location = New System.Drawing.Point(337, 87)
        Me._LabValue_73.Name = "_LabValue_73"
        Me._LabValue_73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_73.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_73.TabIndex = 224
        Me._LabValue_73.Text = "3.5"
        Me._LabValue_72.AutoSize = True
        Me._LabValue_72.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_72.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_72, CType(72, Short))
        Me._LabValue_72.Location = New System.Drawing.Point(337, 121)
        Me._LabValue_72.Name = "_LabValue_72"
        Me._LabValue_72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_72.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_72.TabIndex = 223
        Me._LabValue_72.Text = "4.5"
        Me._LabValue_71.AutoSize = True
        Me._LabValue_71.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_71.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_71, CType(71, Short))
        Me._LabValue_71.Location = New System.Drawing.Point(333, 141)
        Me._LabValue_71.Name = "_LabValue_71"
        Me._LabValue_71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_71.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_71.TabIndex = 222
        Me._LabValue_71.Text = "5～6"
        Me._Line7_24.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_24, CType(24, Short))
        Me._Line7_24.Location = New System.Drawing.Point(293, 82)
        Me._Line7_24.Name = "_Line7_24"
        Me._Line7_24.Size = New System.Drawing.Size(34, 1)
        Me._Line7_24.TabIndex = 244
        Me._Line7_24.Visible = False
        Me._Line7_25.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_25, CType(25, Short))
        Me._Line7_25.Location = New System.Drawing.Point(290, 81)
        Me._Line7_25.Name = "_Line7_25"
        Me._Line7_25.Size = New System.Drawing.Size(1, 19)
        Me._Line7_25.TabIndex = 245
        Me._Line7_25.Visible = False
        Me._Line7_26.BackColor = System.Drawing.Color.Black
        Me.Line7.SetIndex(Me._Line7_26, CType(26, Short))
        Me._Line7_26.Location = New System.Drawing.Point(293, 101)
        Me._Line7_26.Name = "_Line7_26"
        Me._Line7_26.Size = New System.Drawing.Size(34, 1)
        Me._Line7_26.TabIndex = 246
        Me._Line7_26.Visible = False
        Me._Line7_27.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line7.SetIndex(Me._Line7_27, CType(27, Short))
        Me._Line7_27.Location = New System.Drawing.Point(326, 82)
        Me._Line7_27.Name = "_Line7_27"
        Me._Line7_27.Size = New System.Drawing.Size(1, 22)
        Me._Line7_27.TabIndex = 247
        Me._Line7_27.Visible = False
        Me._l_21.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_21, CType(21, Short))
        Me._l_21.Location = New System.Drawing.Point(22, 112)
        Me._l_21.Name = "_l_21"
        Me._l_21.Size = New System.Drawing.Size(410, 1)
        Me._l_21.TabIndex = 248
        Me._l_20.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_20, CType(20, Short))
        Me._l_20.Location = New System.Drawing.Point(26, 162)
        Me._l_20.Name = "_l_20"
        Me._l_20.Size = New System.Drawing.Size(410, 1)
        Me._l_20.TabIndex = 249
        Me._LabValue_70.AutoSize = True
        Me._LabValue_70.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_70.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_70, CType(70, Short))
        Me._LabValue_70.Location = New System.Drawing.Point(332, 172)
        Me._LabValue_70.Name = "_LabValue_70"
        Me._LabValue_70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_70.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_70.TabIndex = 221
        Me._LabValue_70.Text = "5～7"
        Me._LabValue_69.AutoSize = True
        Me._LabValue_69.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_69.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_69, CType(69, Short))
        Me._LabValue_69.Location = New System.Drawing.Point(333, 191)
        Me._LabValue_69.Name = "_LabValue_69"
        Me._LabValue_69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_69.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_69.TabIndex = 220
        Me._LabValue_69.Text = "6～8"
        Me._Frame1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_5.Controls.Add(Me._LabValue_68)
        Me._Frame1_5.Controls.Add(Me._LabValue_67)
        Me._Frame1_5.Controls.Add(Me._l_18)
        Me._Frame1_5.Controls.Add(Me._l_17)
        Me._Frame1_5.Controls.Add(Me._lblTitle_142)
        Me._Frame1_5.Controls.Add(Me._Line7_23)
        Me._Frame1_5.Controls.Add(Me._Line7_22)
        Me._Frame1_5.Controls.Add(Me._Line7_21)
        Me._Frame1_5.Controls.Add(Me._Line7_20)
        Me._Frame1_5.Controls.Add(Me._LabValue_66)
        Me._Frame1_5.Controls.Add(Me._LabValue_65)
        Me._Frame1_5.Controls.Add(Me._LabValue_64)
        Me._Frame1_5.Controls.Add(Me._lblTitle_141)
        Me._Frame1_5.Controls.Add(Me._lblTitle_140)
        Me._Frame1_5.Controls.Add(Me._lblTitle_139)
        Me._Frame1_5.Controls.Add(Me._lblTitle_138)
        Me._Frame1_5.Controls.Add(Me._lblTitle_137)
        Me._Frame1_5.Controls.Add(Me._lblTitle_136)
        Me._Frame1_5.Controls.Add(Me._Line2_24)
        Me._Frame1_5.Controls.Add(Me._Line2_23)
        Me._Frame1_5.Controls.Add(Me._l_14)
        Me._Frame1_5.Controls.Add(Me._l_13)
        Me._Frame1_5.Controls.Add(Me._l_12)
        Me._Frame1_5.Controls.Add(Me._lblTitle_135)
        Me._Frame1_5.Controls.Add(Me._lblTitle_134)
        Me._Frame1_5.Controls.Add(Me._lblTitle_133)
        Me._Frame1_5.Controls.Add(Me._lblTitle_132)
        Me._Frame1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_5, CType(5, Short))
        Me._Frame1_5.Location = New System.Drawing.Point(670, 387)
        Me._Frame1_5.Name = "_Frame1_5"
        Me._Frame1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_5.Size = New System.Drawing.Size(466, 271)
        Me._Frame1_5.TabIndex = 202
    End Sub
#End Region
End Class
