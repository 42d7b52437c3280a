Partial Class frmParamTable11
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Me.lblTitle.SetIndex(_lblTitle_208, CType(208, Short))
        Me._lblTitle_208.Location = New System.Drawing.Point(145, 213)
        Me._lblTitle_208.Name = "_lblTitle_208"
        Me._lblTitle_208.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_208.Size = New System.Drawing.Size(113, 12)
        Me._lblTitle_208.TabIndex = 324
        Me._lblTitle_208.Text = "经受冻害的室外部件"
        Me._lblTitle_204.AutoSize = True
        Me._lblTitle_204.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_204.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_204.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_204.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_204, CType(204, Short))
        Me._lblTitle_204.Location = New System.Drawing.Point(143, 184)
        Me._lblTitle_204.Name = "_lblTitle_204"
        Me._lblTitle_204.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_204.Size = New System.Drawing.Size(173, 12)
        Me._lblTitle_204.TabIndex = 323
        Me._lblTitle_204.Text = "在非侵蚀性土和(或)水中的部件"
        Me._lblTitle_199.AutoSize = True
        Me._lblTitle_199.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_199.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_199.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_199.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_199, CType(199, Short))
        Me._lblTitle_199.Location = New System.Drawing.Point(144, 164)
        Me._lblTitle_199.Name = "_lblTitle_199"
        Me._lblTitle_199.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_199.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_199.TabIndex = 322
        Me._lblTitle_199.Text = "室外部件"
        Me._lblTitle_198.AutoSize = True
        Me._lblTitle_198.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_198.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_198.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_198.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_198, CType(198, Short))
        Me._lblTitle_198.Location = New System.Drawing.Point(144, 145)
        Me._lblTitle_198.Name = "_lblTitle_198"
        Me._lblTitle_198.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_198.Size = New System.Drawing.Size(77, 12)
        Me._lblTitle_198.TabIndex = 321
        Me._lblTitle_198.Text = "高湿度的屋内"
        Me._Line2_41.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_41, CType(41, Short))
        Me._Line2_41.Location = New System.Drawing.Point(490, 46)
        Me._Line2_41.Name = "_Line2_41"
        Me._Line2_41.Size = New System.Drawing.Size(1, 269)
        Me._Line2_41.TabIndex = 353
        Me._lblTitle_197.AutoSize = True
        Me._lblTitle_197.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_197.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_197.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_197.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_197, CType(197, Short))
        Me._lblTitle_197.Location = New System.Drawing.Point(429, 81)
        Me._lblTitle_197.Name = "_lblTitle_197"
        Me._lblTitle_197.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_197.Size = New System.Drawing.Size(65, 12)
        Me._lblTitle_197.TabIndex = 320
        Me._lblTitle_197.Text = "钢筋混凝土"
        Me._lblTitle_196.AutoSize = True
        Me._lblTitle_196.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_196.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_196.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_196.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_196, CType(196, Short))
        Me._lblTitle_196.Location = New System.Drawing.Point(370, 81)
        Me._lblTitle_196.Name = "_lblTitle_196"
        Me._lblTitle_196.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_196.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_196.TabIndex = 319
        Me._lblTitle_196.Text = "素混凝土"
        Me._Line2_40.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_40, CType(40, Short))
        Me._Line2_40.Location = New System.Drawing.Point(424, 75)
        Me._Line2_40.Name = "_Line2_40"
        Me._Line2_40.Size = New System.Drawing.Size(1, 240)
        Me._Line2_40.TabIndex = 354
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.SetIndex(_Label1_4, CType(4, Short))
        Me._Label1_4.Location = New System.Drawing.Point(148, 278)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(172, 25)
        Me._Label1_4.TabIndex = 318
        Me._Label1_4.Text = "  经受冻害和除冰剂作用的室内和室外部件"
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.SetIndex(_Label1_3, CType(3, Short))
        Me._Label1_3.Location = New System.Drawing.Point(66, 272)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(68, 38)
        Me._Label1_3.TabIndex = 317
        Me._Label1_3.Text = "  有冻害和除冰剂的潮湿环境"
        Me._Line2_39.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_39, CType(39, Short))
        Me._Line2_39.Location = New System.Drawing.Point(22, 269)
        Me._Line2_39.Name = "_Line2_39"
        Me._Line2_39.Size = New System.Drawing.Size(599, 1)
        Me._Line2_39.TabIndex = 355
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.SetIndex(_Label1_2, CType(2, Short))
        Me._Label1_2.Location = New System.Drawing.Point(110, 210)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(18, 48)
        Me._Label1_2.TabIndex = 316
        Me._Label1_2.Text = "有冻害"
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.SetIndex(_Label1_1, CType(1, Short))
        Me._Label1_1.Location = New System.Drawing.Point(110, 150)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(18, 48)
        Me._Label1_1.TabIndex = 315
        Me._Label1_1.Text = "无冻害"
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.SetIndex(_Label1_0, CType(0, Short))
        Me._Label1_0.Location = New System.Drawing.Point(74, 177)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(18, 53)
        Me._Label1_0.TabIndex = 314
        Me._Label1_0.Text = "潮 湿环境"
        Me._Line2_38.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_38, CType(38, Short))
        Me._Line2_38.Location = New System.Drawing.Point(100, 139)
        Me._Line2_38.Name = "_Line2_38"
        Me._Line2_38.Size = New System.Drawing.Size(1, 128)
        Me._Line2_38.TabIndex = 356
        Me._Line2_37.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_37, CType(37, Short))
        Me._Line2_37.Location = New System.Drawing.Point(22, 138)
        Me._Line2_37.Name = "_Line2_37"
        Me._Line2_37.Size = New System.Drawing.Size(599, 1)
        Me._Line2_37.TabIndex = 357
        Me._lblTitle_183.AutoSize = True
        Me._lblTitle_183.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_183.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_183.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_183.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_183, CType(183, Short))
        Me._lblTitle_183.Location = New System.Drawing.Point(147, 120)
        Me._lblTitle_183.Name = "_lblTitle_183"
        Me._lblTitle_183.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_183.Size = New System.Drawing.Size(149, 12)
        Me._lblTitle_183.TabIndex = 313
        Me._lblTitle_183.Text = "正常的居住或办公用房屋内"
        Me._lblTitle_182.AutoSize = True
        Me._lblTitle_182.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_182.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_182.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_182.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_182, CType(182, Short))
        Me._lblTitle_182.Location = New System.Drawing.Point(193, 73)
        Me._lblTitle_182.Name = "_lblTitle_182"
        Me._lblTitle_182.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_182.Size = New System.Drawing.Size(65, 12)
        Me._lblTitle_182.TabIndex = 312
        Me._lblTitle_182.Text = "结构物类别"
        Me._lblTitle_181.AutoSize = True
        Me._lblTitle_181.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_181.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_181.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_181.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_181, CType(181, Short))
        Me._lblTitle_181.Location = New System.Drawing.Point(78, 121)
        Me._lblTitle_181.Name = "_lblTitle_181"
        Me._lblTitle_181.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_181.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_181.TabIndex = 311
        Me._lblTitle_181.Text = "干燥环境"
        Me._Line2_36.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_36, CType(36, Short))
        Me._Line2_36.Location = New System.Drawing.Point(135, 46)
        Me._Line2_36.Name = "_Line2_36"
        Me._Line2_36.Size = New System.Drawing.Size(1, 270)
        Me._Line2_36.TabIndex = 358
        Me._LabValue_95.AutoSize = True
        Me._LabValue_95.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_95.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_95.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_95, CType(95, Short))
        Me._LabValue_95.Location = New System.Drawing.Point(445, 167)
        Me._LabValue_95.Name = "_LabValue_95"
        Me._LabValue_95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_95.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_95.TabIndex = 310
        Me._LabValue_95.Text = "0.60"
        Me._LabValue_91.AutoSize = True
        Me._LabValue_91.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_91.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_91.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_91, CType(91, Short))
        Me._LabValue_91.Location = New System.Drawing.Point(445, 112)
        Me._LabValue_91.Name = "_LabValue_91"
        Me._LabValue_91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_91.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_91.TabIndex = 309
        Me._LabValue_91.Text = "0.65"
        Me._Line2_35.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_35, CType(35, Short))
        Me._Line2_35.Location = New System.Drawing.Point(61, 46)
        Me._Line2_35.Name = "_Line2_35"
        Me._Line2_35.Size = New System.Drawing.Size(1, 269)
        Me._Line2_35.TabIndex = 359
        Me._Line7_39.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line7.SetIndex(_Line7_39, CType(39, Short))
        Me._Line7_39.Location = New System.Drawing.Point(364, 182)
        Me._Line7_39.Name = "_Line7_39"
        Me._Line7_39.Size = New System.Drawing.Size(1, 22)
        Me._Line7_39.TabIndex = 360
        Me._Line7_39.Visible = False
        Me._Line7_38.BackColor = System.Drawing.Color.Black
        Me.Line7.SetIndex(_Line7_38, CType(38, Short))
        Me._Line7_38.Location = New System.Drawing.Point(331, 205)
        Me._Line7_38.Name = "_Line7_38"
        Me._Line7_38.Size = New System.Drawing.Size(34, 1)
        Me._Line7_38.TabIndex = 361
        Me._Line7_38.Visible = False
        Me._Line7_37.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(_Line7_37, CType(37, Short))
        Me._Line7_37.Location = New System.Drawing.Point(323, 179)
        Me._Line7_37.Name = "_Line7_37"
        Me._Line7_37.Size = New System.Drawing.Size(1, 19)
        Me._Line7_37.TabIndex = 362
        Me._Line7_37.Visible = False
        Me._Line7_36.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(_Line7_36, CType(36, Short))
        Me._Line7_36.Location = New System.Drawing.Point(324, 179)
        Me._Line7_36.Name = "_Line7_36"
        Me._Line7_36.Size = New System.Drawing.Size(34, 1)
        Me._Line7_36.TabIndex = 363
        Me._Line7_36.Visible = False
        Me._LabValue_83.AutoSize = True
        Me._LabValue_83.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_83.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_83.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_83, CType(83, Short))
        Me._LabValue_83.Location = New System.Drawing.Point(380, 284)
        Me._LabValue_83.Name = "_LabValue_83"
        Me._LabValue_83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_83.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_83.TabIndex = 308
        Me._LabValue_83.Text = "0.50"
        Me._LabValue_82.AutoSize = True
        Me._LabValue_82.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_82.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_82.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_82, CType(82, Short))
        Me._LabValue_82.Location = New System.Drawing.Point(381, 235)
        Me._LabValue_82.Name = "_LabValue_82"
        Me._LabValue_82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_82.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_82.TabIndex = 307
        Me._LabValue_82.Text = "0.55"
        Me._LabValue_81.AutoSize = True
        Me._LabValue_81.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_81.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_81.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_81, CType(81, Short))
        Me._LabValue_81.Location = New System.Drawing.Point(388, 167)
        Me._LabValue_81.Name = "_LabValue_81"
        Me._LabValue_81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_81.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_81.TabIndex = 306
        Me._LabValue_81.Text = "0.7"
        Me._lblTitle_191.AutoSize = True
        Me._lblTitle_191.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_191.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_191.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_191.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_191, CType(191, Short))
        Me._lblTitle_191.Location = New System.Drawing.Point(24, 74)
        Me._lblTitle_191.Name = "_lblTitle_191"
        Me._lblTitle_191.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_191.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_191.TabIndex = 305
        Me._lblTitle_191.Text = "项次"
        Me._lblTitle_190.AutoSize = True
        Me._lblTitle_190.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_190.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_190.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_190.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_190, CType(190, Short))
        Me._lblTitle_190.Location = New System.Drawing.Point(81, 75)
        Me._lblTitle_190.Name = "_lblTitle_190"
        Me._lblTitle_190.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_190.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_190.TabIndex = 304
        Me._lblTitle_190.Text = "环境条件"
        Me._Line2_34.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_34, CType(34, Short))
        Me._Line2_34.Location = New System.Drawing.Point(364, 46)
        Me._Line2_34.Name = "_Line2_34"
        Me._Line2_34.Size = New System.Drawing.Size(1, 269)
        Me._Line2_34.TabIndex = 364
        Me._l_34.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(_l_34, CType(34, Short))
        Me._l_34.Location = New System.Drawing.Point(24, 314)
        Me._l_34.Name = "_l_34"
        Me._l_34.Size = New System.Drawing.Size(597, 1)
        Me._l_34.TabIndex = 365
        Me._l_33.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(_l_33, CType(33, Short))
        Me._l_33.Location = New System.Drawing.Point(22, 108)
        Me._l_33.Name = "_l_33"
        Me._l_33.Size = New System.Drawing.Size(599, 1)
        Me._l_33.TabIndex = 366
        Me._l_32.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(_l_32, CType(32, Short))
        Me._l_32.Location = New System.Drawing.Point(22, 46)
        Me._l_32.Name = "_l_32"
        Me._l_32.Size = New System.Drawing.Size(599, 1)
        Me._l_32.TabIndex = 367
        Me._lblTitle_189.AutoSize = True
        Me._lblTitle_189.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_189.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_189.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_189.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.SetIndex(_lblTitle_189, CType(189, Short))
        Me._lblTitle_189.Location = New System.Drawing.Point(168, 18)
        Me._lblTitle_189.Name = "_lblTitle_189"
        Me._lblTitle_189.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_189.Size = New System.Drawing.Size(248, 16)
        Me._lblTitle_189.TabIndex = 303
        Me._lblTitle_189.Text = "混凝土的最大水灰比和最小水泥用量"
        Me._lblTitle_188.AutoSize = True
        Me._lblTitle_188.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_188.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_188.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_188.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_188, CType(188, Short))
        Me._lblTitle_188.Location = New System.Drawing.Point(32, 122)
        Me._lblTitle_188.Name = "_lblTitle_188"
        Me._lblTitle_188.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_188.Size = New System.Drawing.Size(11, 12)
        Me._lblTitle_188.TabIndex = 302
        Me._lblTitle_188.Text = "1"
        Me._lblTitle_187.AutoSize = True
        Me._lblTitle_187.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_187.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_187.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_187.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_187, CType(187, Short))
        Me._lblTitle_187.Location = New System.Drawing.Point(32, 185)
        Me._lblTitle_187.Name = "_lblTitle_187"
        Me._lblTitle_187.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_187.Size = New System.Drawing.Size(11, 12)
        Me._lblTitle_187.TabIndex = 301
        Me._lblTitle_187.Text = "2"
        Me._lblTitle_186.AutoSize = True
        Me._lblTitle_186.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_186.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_186.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_186.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_186, CType(186, Short))
        Me._lblTitle_186.Location = New System.Drawing.Point(32, 275)
        Me._lblTitle_186.Name = "_lblTitle_186"
        Me._lblTitle_186.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_186.Size = New System.Drawing.Size(11, 12)
        Me._lblTitle_186.TabIndex = 300
        Me._lblTitle_186.Text = "3"
        Me._lblTitle_185.AutoSize = True
        Me._lblTitle_185.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_185.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_185.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_185.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_185, CType(185, Short))
        Me._lblTitle_185.Location = New System.Drawing.Point(380, 56)
        Me._lblTitle_185.Name = "_lblTitle_185"
        Me._lblTitle_185.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_185.Size = New System.Drawing.Size(65, 12)
        Me._lblTitle_185.TabIndex = 299
        Me._lblTitle_185.Text = "最大水灰比"
        Me._lblTitle_184.AutoSize = True
        Me._lblTitle_184.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_184.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_184.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_184.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_184, CType(184, Short))
        Me._lblTitle_184.Location = New System.Drawing.Point(24, 330)
        Me._lblTitle_184.Name = "_lblTitle_184"
        Me._lblTitle_184.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_184.Size = New System.Drawing.Size(551, 12)
        Me._lblTitle_184.TabIndex = 298
        Me._lblTitle_184.Text = "注： 1.当用活性掺和料取代部分水泥时，表中的最大水灰比及水泥用量即为替换前的水灰比和水泥用量"
        Me._Frame1_8.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_8.Controls.Add(Me._lblTitle_180)
        Me._Frame1_8.Controls.Add(Me._lblTitle_179)
        Me._Frame1_8.Controls.Add(Me._lblTitle_171)
        Me._Frame1_8.Controls.Add(Me._lblTitle_169)
        Me._Frame1_8.Controls.Add(Me._lblTitle_170)
        Me._Frame1_8.Controls.Add(Me._lblTitle_178)
        Me._Frame1_8.Controls.Add(Me._lblTitle_177)
        Me._Frame1_8.Controls.Add(Me._lblTitle_176)
        Me._Frame1_8.Controls.Add(Me._lblTitle_175)
        Me._Frame1_8.Controls.Add(Me._l_31)
        Me._Frame1_8.Controls.Add(Me._l_30)
        Me._Frame1_8.Controls.Add(Me._l_29)
        Me._Frame1_8.Controls.Add(Me._Line2_31)
        Me._Frame1_8.Controls.Add(Me._lblTitle_174)
        Me._Frame1_8.Controls.Add(Me._lblTitle_173)
        Me._Frame1_8.Controls.Add(Me._LabValue_94)
        Me._Frame1_8.Controls.Add(Me._LabValue_93)
        Me._Frame1_8.Controls.Add(Me._LabValue_92)
        Me._Frame1_8.Controls.Add(Me._Line7_32)
        Me._Frame1_8.Controls.Add(Me._Line7_33)
        Me._Frame1_8.Controls.Add(Me._Line7_34)
        Me._Frame1_8.Controls.Add(Me._Line7_35)
        Me._Frame1_8.Controls.Add(Me._Line2_28)
        Me._Frame1_8.Controls.Add(Me._LabValue_86)
        Me._Frame1_8.Controls.Add(Me._LabValue_85)
        Me._Frame1_8.Controls.Add(Me._LabValue_84)
        Me._Frame1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(_Frame1_8, CType(8, Short))
        Me._Frame1_8.Location = New System.Drawing.Point(890, 12)
        Me._Frame1_8.Name = "_Frame1_8"
        Me._Frame1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_8.Size = New System.Drawing.Size(550, 255)
        Me._Frame1_8.TabIndex = 279
        Me._Frame1_8.TabStop = False
        Me._Frame1_8.Visible = False
        Me._lblTitle_180.AutoSize = True
        Me._lblTitle_180.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_180.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_180.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_180.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_180, CType(180, Short))
        Me._lblTitle_180.Location = New System.Drawing.Point(28, 234)
        Me._lblTitle_180.Name = "_lblTitle_180"
        Me._lblTitle_180.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_180.Size = New System.Drawing.Size(329, 12)
        Me._lblTitle_180.TabIndex = 296
        Me._lblTitle_180.Text = "    4.钢筋轻集料混凝土的粉煤灰取代水泥率不宜大于15％。"
        Me._lblTitle_179.AutoSize = True
        Me._lblTitle_179.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_179.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_179.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_179.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_179, CType(179, Short))
        Me._lblTitle_179.Location = New System.Drawing.Point(28, 212)
        Me._lblTitle_179.Name = "_lblTitle_179"
        Me._lblTitle_179.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_179.Size = New System.Drawing.Size(515, 12)
        Me._lblTitle_179.TabIndex = 295
        Me._lblTitle_179.Text = "    3.在预应力混凝土中的取代水泥率，普通硅酸盐水泥不大于15%;矿渣硅酸盐水泥不大于10%。"
        Me._lblTitle_171.AutoSize = True
        Me._lblTitle_171.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_171.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_171.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_171.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_171, CType(171, Short))
        Me._lblTitle_171.Location = New System.Drawing.Point(29, 191)
        Me._lblTitle_171.Name = "_lblTitle_171"
        Me._lblTitle_171.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_171.Size = New System.Drawing.Size(443, 12)
        Me._lblTitle_171.TabIndex = 294
        Me._lblTitle_171.Text = "    2.C20以上混凝土以采用I,II级粉煤灰；C15一下素混凝土可采用III级粉煤灰。"
        Me._lblTitle_169.AutoSize = True
        Me._lblTitle_169.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_169.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_169.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_169.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_169, CType(169, Short))
        Me._lblTitle_169.Location = New System.Drawing.Point(22, 170)
        Me._lblTitle_169.Name = "_lblTitle_169"
        Me._lblTitle_169.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_169.Size = New System.Drawing.Size(479, 12)
        Me._lblTitle_169.TabIndex = 293
        Me._lblTitle_169.Text = "注： 1.以425号水泥配制成的混凝土取表中下限值；以525号水泥配制的混凝土取上限值。"
        Me._lblTitle_170.AutoSize = True
        Me._lblTitle_170.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_170.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_170.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_170.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_170, CType(170, Short))
        Me._lblTitle_170.Location = New System.Drawing.Point(360, 56)
        Me._lblTitle_170.Name = "_lblTitle_170"
        Me._lblTitle_170.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_170.Size = New System.Drawing.Size(173, 12)
        Me._lblTitle_170.TabIndex = 292
        Me._lblTitle_170.Text = "取代矿渣硅酸盐水泥率（％）　"
        Me._lblTitle_178.AutoSize = True
        Me._lblTitle_178.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_178.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_178.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_178.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_178, CType(178, Short))
        Me._lblTitle_178.Location = New System.Drawing.Point(22, 129)
        Me._lblTitle_178.Name = "_lblTitle_178"
        Me._lblTitle_178.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_178.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_178.TabIndex = 291
        Me._lblTitle_178.Text = "C25～C30"
        Me._lblTitle_177.AutoSize = True
        Me._lblTitle_177.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_177.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_177.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_177.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_177, CType(177, Short))
        Me._lblTitle_177.Location = New System.Drawing.Point(22, 105)
        Me._lblTitle_177.Name = "_lblTitle_177"
        Me._lblTitle_177.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_177.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_177.TabIndex = 290
        Me._lblTitle_177.Text = "C20"
        Me._lblTitle_176.AutoSize = True
        Me._lblTitle_176.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_176.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_176.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_176.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_176, CType(176, Short))
        Me._lblTitle_176.Location = New System.Drawing.Point(22, 83)
        Me._lblTitle_176.Name = "_lblTitle_176"
        Me._lblTitle_176.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_176.Size = New System.Drawing.Size(47, 12)
        Me._lblTitle_176.TabIndex = 289
        Me._lblTitle_176.Text = "CL5一下"
        Me._lblTitle_175.AutoSize = True
        Me._lblTitle_175.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_175.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_175.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_175.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.SetIndex(_lblTitle_175, CType(175, Short))
        Me._lblTitle_175.Location = New System.Drawing.Point(239, 21)
        Me._lblTitle_175.Name = "_lblTitle_175"
        Me._lblTitle_175.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_175.Size = New System.Drawing.Size(158, 16)
        Me._lblTitle_175.TabIndex = 288
        Me._lblTitle_175.Text = "粉煤灰取代水泥百分率"
        Me._l_31.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(_l_31, CType(31, Short))
        Me._l_31.Location = New System.Drawing.Point(22, 46)
        Me._l_31.Name = "_l_31"
        Me._l_31.Size = New System.Drawing.Size(504, 1)
        Me._l_31.TabIndex = 297
        Me._l_30.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(_l_30, CType(30, Short))
        Me._l_30.Location = New System.Drawing.Point(22, 74)
        Me._l_30.Name = "_l_30"
        Me._l_30.Size = New System.Drawing.Size(504, 1)
        Me._l_30.TabIndex = 298
        Me._l_29.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(_l_29, CType(29, Short))
        Me._l_29.Location = New System.Drawing.Point(24, 150)
        Me._l_29.Name = "_l_29"
        Me._l_29.Size = New System.Drawing.Size(502, 1)
        Me._l_29.TabIndex = 299
        Me._Line2_31.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_31, CType(31, Short))
        Me._Line2_31.Location = New System.Drawing.Point(345, 45)
        Me._Line2_31.Name = "_Line2_31"
        Me._Line2_31.Size = New System.Drawing.Size(1, 105)
        Me._Line2_31.TabIndex = 300
        Me._lblTitle_174.AutoSize = True
        Me._lblTitle_174.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_174.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_174.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_174.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_174, CType(174, Short))
        Me._lblTitle_174.Location = New System.Drawing.Point(174, 55)
        Me._lblTitle_174.Name = "_lblTitle_174"
        Me._lblTitle_174.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_174.Size = New System.Drawing.Size(173, 12)
        Me._lblTitle_174.TabIndex = 287
        Me._lblTitle_174.Text = "取代普通硅酸盐水泥率（％）　"
        Me._lblTitle_173.AutoSize = True
        Me._lblTitle_173.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_173.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_173.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_173.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_173, CType(173, Short))
        Me._lblTitle_173.Location = New System.Drawing.Point(23, 55)
        Me._lblTitle_173.Name = "_lblTitle_173"
        Me._lblTitle_173.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_173.Size = New System.Drawing.Size(89, 12)
        Me._lblTitle_173.TabIndex = 286
        Me._lblTitle_173.Text = "混凝土强度等级"
        Me._LabValue_94.AutoSize = True
        Me._LabValue_94.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_94.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_94.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_94, CType(94, Short))
        Me._LabValue_94.Location = New System.Drawing.Point(234, 85)
        Me._LabValue_94.Name = "_LabValue_94"
        Me._LabValue_94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_94.Size = New System.Drawing.Size(41, 12)
        Me._LabValue_94.TabIndex = 285
        Me._LabValue_94.Text = "15～25"
        Me._LabValue_93.AutoSize = True
        Me._LabValue_93.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_93.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_93.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_93, CType(93, Short))
        Me._LabValue_93.Location = New System.Drawing.Point(234, 107)
        Me._LabValue_93.Name = "_LabValue_93"
        Me._LabValue_93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_93.Size = New System.Drawing.Size(41, 12)
        Me._LabValue_93.TabIndex = 284
        Me._LabValue_93.Text = "10～15"
        Me._LabValue_92.AutoSize = True
        Me._LabValue_92.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_92.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_92.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_92, CType(92, Short))
        Me._LabValue_92.Location = New System.Drawing.Point(234, 131)
        Me._LabValue_92.Name = "_LabValue_92"
        Me._LabValue_92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_92.Size = New System.Drawing.Size(41, 12)
        Me._LabValue_92.TabIndex = 283
        Me._LabValue_92.Text = "15～20"
        Me._Line7_32.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(_Line7_32, CType(32, Short))
        Me._Line7_32.Location = New System.Drawing.Point(367, 82)
        Me._Line7_32.Name = "_Line7_32"
        Me._Line7_32.Size = New System.Drawing.Size(34, 1)
        Me._Line7_32.TabIndex = 301
        Me._Line7_32.Visible = False
        Me._Line7_33.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(_Line7_33, CType(33, Short))
        Me._Line7_33.Location = New System.Drawing.Point(366, 82)
        Me._Line7_33.Name = "_Line7_33"
        Me._Line7_33.Size = New System.Drawing.Size(1, 19)
        Me._Line7_33.TabIndex = 302
        Me._Line7_33.Visible = False
        Me._Line7_34.BackColor = System.Drawing.Color.Black
        Me.Line7.SetIndex(_Line7_34, CType(34, Short))
        Me._Line7_34.Location = New System.Drawing.Point(367, 101)
        Me._Line7_34.Name = "_Line7_34"
        Me._Line7_34.Size = New System.Drawing.Size(34, 1)
        Me._Line7_34.TabIndex = 303
        Me._Line7_34.Visible = False
        Me._Line7_35.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line7.SetIndex(_Line7_35, CType(35, Short))
        Me._Line7_35.Location = New System.Drawing.Point(400, 82)
        Me._Line7_35.Name = "_Line7_35"
        Me._Line7_35.Size = New System.Drawing.Size(1, 22)
        Me._Line7_35.TabIndex = 304
        Me._Line7_35.Visible = False
        Me._Line2_28.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_28, CType(28, Short))
        Me._Line2_28.Location = New System.Drawing.Point(152, 47)
        Me._Line2_28.Name = "_Line2_28"
        Me._Line2_28.Size = New System.Drawing.Size(1, 103)
        Me._Line2_28.TabIndex = 305
        Me._LabValue_86.AutoSize = True
        Me._LabValue_86.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_86.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_86.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_86, CType(86, Short))
        Me._LabValue_86.Location = New System.Drawing.Point(445, 83)
        Me._LabValue_86.Name = "_LabValue_86"
        Me._LabValue_86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_86.Size = New System.Drawing.Size(41, 12)
        Me._LabValue_86.TabIndex = 282
        Me._LabValue_86.Text = "10～20"
        Me._LabValue_85.AutoSize = True
        Me._LabValue_85.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_85.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_85.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_85, CType(85, Short))
        Me._LabValue_85.Location = New System.Drawing.Point(455, 105)
        Me._LabValue_85.Name = "_LabValue_85"
        Me._LabValue_85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_85.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_85.TabIndex = 281
        Me._LabValue_85.Text = "10"
        Me._LabValue_84.AutoSize = True
        Me._LabValue_84.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_84.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_84.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_84, CType(84, Short))
        Me._LabValue_84.Location = New System.Drawing.Point(445, 129)
        Me._LabValue_84.Name = "_LabValue_84"
        Me._LabValue_84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_84.Size = New System.Drawing.Size(41, 12)
        Me._LabValue_84.TabIndex = 280
        Me._LabValue_84.Text = "10～15"
        Me._Frame1_7.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_7.Controls.Add(Me._LabValue_80)
        Me._Frame1_7.Controls.Add(Me._LabValue_79)
        Me._Frame1_7.Controls.Add(Me._LabValue_78)
        Me._Frame1_7.Controls.Add(Me._LabValue_77)
        Me._Frame1_7.Controls.Add(Me._lblTitle_168)
        Me._Frame1_7.Controls.Add(Me._lblTitle_167)
        Me._Frame1_7.Controls.Add(Me._lblTitle_166)
        Me._Frame1_7.Controls.Add(Me._lblTitle_165)
        Me._Frame1_7.Controls.Add(Me._lblTitle_164)
        Me._Frame1_7.Controls.Add(Me._lblTitle_163)
        Me._Frame1_7.Controls.Add(Me._lblTitle_162)
        Me._Frame1_7.Controls.Add(Me._Line2_27)
        Me._Frame1_7.Controls.Add(Me._Line2_25)
        Me._Frame1_7.Controls.Add(Me._lblTitle_161)
        Me._Frame1_7.Controls.Add(Me._lblTitle_160)
        Me._Frame1_7.Controls.Add(Me._lblTitle_159)
        Me._Frame1_7.Controls.Add(Me._lblTitle_158)
        Me._Frame1_7.Controls.Add(Me._lblTitle_157)
        Me._Frame1_7.Controls.Add(Me._lblTitle_156)
        Me._Frame1_7.Controls.Add(Me._lblTitle_155)
        Me._Frame1_7.Controls.Add(Me._lblTitle_154)
        Me._Frame1_7.Controls.Add(Me._LabValue_90)
        Me._Frame1_7.Controls.Add(Me._Line2_33)
        Me._Frame1_7.Controls.Add(Me._Line7_31)
        Me._Frame1_7.Controls.Add(Me._Line7_30)
        Me._Frame1_7.Controls.Add(Me._Line7_29)
        Me._Frame1_7.Controls.Add(Me._Line7_28)
        Me._Frame1_7.Controls.Add(Me._LabValue_89)
        Me._Frame1_7.Controls.Add(Me._LabValue_88)
        Me._Frame1_7.Controls.Add(Me._LabValue_87)
        Me._Frame1_7.Controls.Add(Me._Line2_32)
        Me._Frame1_7.Controls.Add(Me._l_28)
        Me._Frame1_7.Controls.Add(Me._l_27)
        Me._Frame1_7.Controls.Add(Me._l_26)
        Me._Frame1_7.Controls.Add(Me._lblTitle_218)
        Me._Frame1_7.Controls.Add(Me._lblTitle_213)
        Me._Frame1_7.Controls.Add(Me._lblTitle_212)
        Me._Frame1_7.Controls.Add(Me._lblTitle_211)
        Me._Frame1_7.Controls.Add(Me._lblTitle_210)
        Me._Frame1_7.Controls.Add(Me._lblTitle_207)
        Me._Frame1_7.Controls.Add(Me._lblTitle_206)
        Me._Frame1_7.Controls.Add(Me._lblTitle_205)
        Me._Frame1_7.Controls.Add(Me._Line2_30)
        Me._Frame1_7.Controls.Add(Me._Line2_29)
        Me._Frame1_7.Controls.Add(Me._lblTitle_203)
        Me._Frame1_7.Controls.Add(Me._lblTitle_202)
        Me._Frame1_7.Controls.Add(Me._lblTitle_201)
        Me._Frame1_7.Controls.Add(Me._lblTitle_200)
        Me._Frame1_7.Controls.Add(Me._lblTitle_195)
        Me._Frame1_7.Controls.Add(Me._lblTitle_194)
        Me._Frame1_7.Controls.Add(Me._lblTitle_193)
        Me._Frame1_7.Controls.Add(Me._lblTitle_192)
        Me._Frame1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(_Frame1_7, CType(7, Short))
        Me._Frame1_7.Location = New System.Drawing.Point(843, 55)
        Me._Frame1_7.Name = "_Frame1_7"
        Me._Frame1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_7.Size = New System.Drawing.Size(580, 244)
        Me._Frame1_7.TabIndex = 239
        Me._Frame1_7.TabStop = False
        Me._Frame1_7.Visible = False
        Me._LabValue_80.AutoSize = True
        Me._LabValue_80.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_80.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_80.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_80, CType(80, Short))
        Me._LabValue_80.Location = New System.Drawing.Point(476, 193)
        Me._LabValue_80.Name = "_LabValue_80"
        Me._LabValue_80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_80.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_80.TabIndex = 278
        Me._LabValue_80.Text = "73500"
        Me._LabValue_79.AutoSize = True
        Me._LabValue_79.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_79.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_79, CType(79, Short))
        Me._LabValue_79.Location = New System.Drawing.Point(476, 171)
        Me._LabValue_79.Name = "_LabValue_79"
        Me._LabValue_79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_79.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_79.TabIndex = 277
        Me._LabValue_79.Text = "56840"
        Me._LabValue_78.AutoSize = True
        Me._LabValue_78.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_78.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_78, CType(78, Short))
        Me._LabValue_78.Location = New System.Drawing.Point(476, 150)
        Me._LabValue_78.Name = "_LabValue_78"
        Me._LabValue_78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_78.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_78.TabIndex = 276
        Me._LabValue_78.Text = "45080"
        Me._LabValue_77.AutoSize = True
        Me._LabValue_77.BackColor = System.Drawing.SystemColors.Control
    End Sub
#End Region
End Class
