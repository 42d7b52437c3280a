Partial Class frmParamTable11
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        '
        '_LabValue_54
        '
        Me._LabValue_54.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_54.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_54, CType(54, Short))
        Me._LabValue_54.Location = New System.Drawing.Point(205, 281)
        Me._LabValue_54.Name = "_LabValue_54"
        Me._LabValue_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_54.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_54.TabIndex = 159
        Me._LabValue_54.Text = "16.00"
        '
        '_lblTitle_98
        '
        Me._lblTitle_98.AutoSize = True
        Me._lblTitle_98.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_98.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_98, CType(98, Short))
        Me._lblTitle_98.Location = New System.Drawing.Point(145, 282)
        Me._lblTitle_98.Name = "_lblTitle_98"
        Me._lblTitle_98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_98.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_98.TabIndex = 158
        Me._lblTitle_98.Text = "60"
        '
        '_lblTitle_97
        '
        Me._lblTitle_97.AutoSize = True
        Me._lblTitle_97.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_97.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_97, CType(97, Short))
        Me._lblTitle_97.Location = New System.Drawing.Point(141, 263)
        Me._lblTitle_97.Name = "_lblTitle_97"
        Me._lblTitle_97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_97.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_97.TabIndex = 157
        Me._lblTitle_97.Text = "52.5"
        '
        '_lblTitle_96
        '
        Me._lblTitle_96.AutoSize = True
        Me._lblTitle_96.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_96.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_96, CType(96, Short))
        Me._lblTitle_96.Location = New System.Drawing.Point(145, 239)
        Me._lblTitle_96.Name = "_lblTitle_96"
        Me._lblTitle_96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_96.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_96.TabIndex = 156
        Me._lblTitle_96.Text = "41"
        '
        '_lblTitle_95
        '
        Me._lblTitle_95.AutoSize = True
        Me._lblTitle_95.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_95.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_95, CType(95, Short))
        Me._lblTitle_95.Location = New System.Drawing.Point(145, 215)
        Me._lblTitle_95.Name = "_lblTitle_95"
        Me._lblTitle_95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_95.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_95.TabIndex = 155
        Me._lblTitle_95.Text = "32"
        '
        '_lblTitle_94
        '
        Me._lblTitle_94.AutoSize = True
        Me._lblTitle_94.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_94.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_94, CType(94, Short))
        Me._lblTitle_94.Location = New System.Drawing.Point(141, 193)
        Me._lblTitle_94.Name = "_lblTitle_94"
        Me._lblTitle_94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_94.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_94.TabIndex = 154
        Me._lblTitle_94.Text = "23.5"
        '
        '_lblTitle_93
        '
        Me._lblTitle_93.AutoSize = True
        Me._lblTitle_93.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_93.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_93, CType(93, Short))
        Me._lblTitle_93.Location = New System.Drawing.Point(144, 128)
        Me._lblTitle_93.Name = "_lblTitle_93"
        Me._lblTitle_93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_93.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_93.TabIndex = 153
        Me._lblTitle_93.Text = "6.5"
        '
        '_lblTitle_92
        '
        Me._lblTitle_92.AutoSize = True
        Me._lblTitle_92.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_92.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_92, CType(92, Short))
        Me._lblTitle_92.Location = New System.Drawing.Point(141, 149)
        Me._lblTitle_92.Name = "_lblTitle_92"
        Me._lblTitle_92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_92.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_92.TabIndex = 152
        Me._lblTitle_92.Text = "10.5"
        '
        '_lblTitle_91
        '
        Me._lblTitle_91.AutoSize = True
        Me._lblTitle_91.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_91.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_91, CType(91, Short))
        Me._lblTitle_91.Location = New System.Drawing.Point(145, 170)
        Me._lblTitle_91.Name = "_lblTitle_91"
        Me._lblTitle_91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_91.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_91.TabIndex = 151
        Me._lblTitle_91.Text = "17"
        '
        '_lblTitle_90
        '
        Me._lblTitle_90.AutoSize = True
        Me._lblTitle_90.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_90.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_90, CType(90, Short))
        Me._lblTitle_90.Location = New System.Drawing.Point(91, 282)
        Me._lblTitle_90.Name = "_lblTitle_90"
        Me._lblTitle_90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_90.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_90.TabIndex = 150
        Me._lblTitle_90.Text = "63"
        '
        '_lblTitle_89
        '
        Me._lblTitle_89.AutoSize = True
        Me._lblTitle_89.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_89.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_89, CType(89, Short))
        Me._lblTitle_89.Location = New System.Drawing.Point(91, 262)
        Me._lblTitle_89.Name = "_lblTitle_89"
        Me._lblTitle_89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_89.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_89.TabIndex = 149
        Me._lblTitle_89.Text = "60"
        '
        '_lblTitle_88
        '
        Me._lblTitle_88.AutoSize = True
        Me._lblTitle_88.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_88.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_88, CType(88, Short))
        Me._lblTitle_88.Location = New System.Drawing.Point(91, 239)
        Me._lblTitle_88.Name = "_lblTitle_88"
        Me._lblTitle_88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_88.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_88.TabIndex = 148
        Me._lblTitle_88.Text = "50"
        '
        '_lblTitle_87
        '
        Me._lblTitle_87.AutoSize = True
        Me._lblTitle_87.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_87.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_87, CType(87, Short))
        Me._lblTitle_87.Location = New System.Drawing.Point(91, 215)
        Me._lblTitle_87.Name = "_lblTitle_87"
        Me._lblTitle_87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_87.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_87.TabIndex = 147
        Me._lblTitle_87.Text = "44"
        '
        '_lblTitle_86
        '
        Me._lblTitle_86.AutoSize = True
        Me._lblTitle_86.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_86.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_86, CType(86, Short))
        Me._lblTitle_86.Location = New System.Drawing.Point(91, 193)
        Me._lblTitle_86.Name = "_lblTitle_86"
        Me._lblTitle_86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_86.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_86.TabIndex = 146
        Me._lblTitle_86.Text = "41"
        '
        '_lblTitle_85
        '
        Me._lblTitle_85.AutoSize = True
        Me._lblTitle_85.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_85.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_85, CType(85, Short))
        Me._lblTitle_85.Location = New System.Drawing.Point(94, 128)
        Me._lblTitle_85.Name = "_lblTitle_85"
        Me._lblTitle_85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_85.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_85.TabIndex = 145
        Me._lblTitle_85.Text = "19"
        '
        '_lblTitle_84
        '
        Me._lblTitle_84.AutoSize = True
        Me._lblTitle_84.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_84.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_84, CType(84, Short))
        Me._lblTitle_84.Location = New System.Drawing.Point(94, 149)
        Me._lblTitle_84.Name = "_lblTitle_84"
        Me._lblTitle_84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_84.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_84.TabIndex = 144
        Me._lblTitle_84.Text = "25"
        '
        '_lblTitle_83
        '
        Me._lblTitle_83.AutoSize = True
        Me._lblTitle_83.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_83.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_83, CType(83, Short))
        Me._lblTitle_83.Location = New System.Drawing.Point(91, 171)
        Me._lblTitle_83.Name = "_lblTitle_83"
        Me._lblTitle_83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_83.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_83.TabIndex = 143
        Me._lblTitle_83.Text = "35"
        '
        '_Line2_20
        '
        Me._Line2_20.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_20, CType(20, Short))
        Me._Line2_20.Location = New System.Drawing.Point(186, 47)
        Me._Line2_20.Name = "_Line2_20"
        Me._Line2_20.Size = New System.Drawing.Size(1, 257)
        Me._Line2_20.TabIndex = 205
        '
        '_Line2_19
        '
        Me._Line2_19.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_19, CType(19, Short))
        Me._Line2_19.Location = New System.Drawing.Point(121, 47)
        Me._Line2_19.Name = "_Line2_19"
        Me._Line2_19.Size = New System.Drawing.Size(1, 257)
        Me._Line2_19.TabIndex = 206
        '
        '_lblTitle_71
        '
        Me._lblTitle_71.AutoSize = True
        Me._lblTitle_71.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_71.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_71, CType(71, Short))
        Me._lblTitle_71.Location = New System.Drawing.Point(28, 54)
        Me._lblTitle_71.Name = "_lblTitle_71"
        Me._lblTitle_71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_71.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_71.TabIndex = 142
        Me._lblTitle_71.Text = "直径"
        '
        '_lblTitle_67
        '
        Me._lblTitle_67.AutoSize = True
        Me._lblTitle_67.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_67.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_67, CType(67, Short))
        Me._lblTitle_67.Location = New System.Drawing.Point(84, 54)
        Me._lblTitle_67.Name = "_lblTitle_67"
        Me._lblTitle_67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_67.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_67.TabIndex = 141
        Me._lblTitle_67.Text = "圆周"
        '
        '_lblTitle_66
        '
        Me._lblTitle_66.AutoSize = True
        Me._lblTitle_66.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_66.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_66, CType(66, Short))
        Me._lblTitle_66.Location = New System.Drawing.Point(131, 54)
        Me._lblTitle_66.Name = "_lblTitle_66"
        Me._lblTitle_66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_66.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_66.TabIndex = 140
        Me._lblTitle_66.Text = "每卷重量"
        '
        '_lblTitle_63
        '
        Me._lblTitle_63.AutoSize = True
        Me._lblTitle_63.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_63.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_63, CType(63, Short))
        Me._lblTitle_63.Location = New System.Drawing.Point(194, 54)
        Me._lblTitle_63.Name = "_lblTitle_63"
        Me._lblTitle_63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_63.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_63.TabIndex = 139
        Me._lblTitle_63.Text = "破断拉力"
        '
        '_lblTitle_82
        '
        Me._lblTitle_82.AutoSize = True
        Me._lblTitle_82.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_82.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_82, CType(82, Short))
        Me._lblTitle_82.Location = New System.Drawing.Point(34, 283)
        Me._lblTitle_82.Name = "_lblTitle_82"
        Me._lblTitle_82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_82.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_82.TabIndex = 138
        Me._lblTitle_82.Text = "20"
        '
        '_lblTitle_81
        '
        Me._lblTitle_81.AutoSize = True
        Me._lblTitle_81.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_81.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_81, CType(81, Short))
        Me._lblTitle_81.Location = New System.Drawing.Point(34, 263)
        Me._lblTitle_81.Name = "_lblTitle_81"
        Me._lblTitle_81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_81.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_81.TabIndex = 137
        Me._lblTitle_81.Text = "19"
        '
        '_lblTitle_80
        '
        Me._lblTitle_80.AutoSize = True
        Me._lblTitle_80.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_80.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_80.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_80, CType(80, Short))
        Me._lblTitle_80.Location = New System.Drawing.Point(208, 92)
        Me._lblTitle_80.Name = "_lblTitle_80"
        Me._lblTitle_80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_80.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_80.TabIndex = 136
        Me._lblTitle_80.Text = "(kN)"
        '
        '_lblTitle_79
        '
        Me._lblTitle_79.AutoSize = True
        Me._lblTitle_79.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_79.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_79, CType(79, Short))
        Me._lblTitle_79.Location = New System.Drawing.Point(142, 92)
        Me._lblTitle_79.Name = "_lblTitle_79"
        Me._lblTitle_79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_79.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_79.TabIndex = 135
        Me._lblTitle_79.Text = "(kg)"
        '
        '_lblTitle_78
        '
        Me._lblTitle_78.AutoSize = True
        Me._lblTitle_78.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_78.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_78, CType(78, Short))
        Me._lblTitle_78.Location = New System.Drawing.Point(131, 72)
        Me._lblTitle_78.Name = "_lblTitle_78"
        Me._lblTitle_78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_78.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_78.TabIndex = 134
        Me._lblTitle_78.Text = "(长250m)"
        '
        '_lblTitle_77
        '
        Me._lblTitle_77.AutoSize = True
        Me._lblTitle_77.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_77.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_77, CType(77, Short))
        Me._lblTitle_77.Location = New System.Drawing.Point(87, 92)
        Me._lblTitle_77.Name = "_lblTitle_77"
        Me._lblTitle_77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_77.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_77.TabIndex = 133
        Me._lblTitle_77.Text = "(mm)"
        '
        '_lblTitle_76
        '
        Me._lblTitle_76.AutoSize = True
        Me._lblTitle_76.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_76.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_76, CType(76, Short))
        Me._lblTitle_76.Location = New System.Drawing.Point(29, 92)
        Me._lblTitle_76.Name = "_lblTitle_76"
        Me._lblTitle_76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_76.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_76.TabIndex = 132
        Me._lblTitle_76.Text = "(mm)"
        '
        '_lblTitle_75
        '
        Me._lblTitle_75.AutoSize = True
        Me._lblTitle_75.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_75.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_75, CType(75, Short))
        Me._lblTitle_75.Location = New System.Drawing.Point(34, 239)
        Me._lblTitle_75.Name = "_lblTitle_75"
        Me._lblTitle_75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_75.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_75.TabIndex = 131
        Me._lblTitle_75.Text = "16"
        '
        '_lblTitle_74
        '
        Me._lblTitle_74.AutoSize = True
        Me._lblTitle_74.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_74.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_74, CType(74, Short))
        Me._lblTitle_74.Location = New System.Drawing.Point(34, 215)
        Me._lblTitle_74.Name = "_lblTitle_74"
        Me._lblTitle_74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_74.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_74.TabIndex = 130
        Me._lblTitle_74.Text = "14"
        '
        '_lblTitle_73
        '
        Me._lblTitle_73.AutoSize = True
        Me._lblTitle_73.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_73.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_73, CType(73, Short))
        Me._lblTitle_73.Location = New System.Drawing.Point(34, 193)
        Me._lblTitle_73.Name = "_lblTitle_73"
        Me._lblTitle_73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_73.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_73.TabIndex = 129
        Me._lblTitle_73.Text = "13"
        '
        '_lblTitle_72
        '
        Me._lblTitle_72.AutoSize = True
        Me._lblTitle_72.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_72.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_72.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.SetIndex(Me._lblTitle_72, CType(72, Short))
        Me._lblTitle_72.Location = New System.Drawing.Point(197, 20)
        Me._lblTitle_72.Name = "_lblTitle_72"
        Me._lblTitle_72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_72.Size = New System.Drawing.Size(96, 12)
        Me._lblTitle_72.TabIndex = 128
        Me._lblTitle_72.Text = "白棕绳技术性能"
        '
        '_l_11
        '
        Me._l_11.BackColor = System.Drawing.Color.Red
        Me._l_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._l_11.ForeColor = System.Drawing.Color.Black
        Me.l.SetIndex(Me._l_11, CType(11, Short))
        Me._l_11.Location = New System.Drawing.Point(23, 45)
        Me._l_11.Name = "_l_11"
        Me._l_11.Size = New System.Drawing.Size(462, 1)
        Me._l_11.TabIndex = 207
        Me._l_11.Text = "_l_11"
        '
        '_l_10
        '
        Me._l_10.BackColor = System.Drawing.Color.Red
        Me._l_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._l_10.ForeColor = System.Drawing.Color.Black
        Me.l.SetIndex(Me._l_10, CType(10, Short))
        Me._l_10.Location = New System.Drawing.Point(22, 112)
        Me._l_10.Name = "_l_10"
        Me._l_10.Size = New System.Drawing.Size(466, 1)
        Me._l_10.TabIndex = 208
        Me._l_10.Text = "_l_10"
        '
        '_l_9
        '
        Me._l_9.BackColor = System.Drawing.Color.Red
        Me._l_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._l_9.ForeColor = System.Drawing.Color.Black
        Me.l.SetIndex(Me._l_9, CType(9, Short))
        Me._l_9.Location = New System.Drawing.Point(24, 303)
        Me._l_9.Name = "_l_9"
        Me._l_9.Size = New System.Drawing.Size(466, 1)
        Me._l_9.TabIndex = 209
        Me._l_9.Text = "_l_9"
        '
        '_Line2_18
        '
        Me._Line2_18.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_18, CType(18, Short))
        Me._Line2_18.Location = New System.Drawing.Point(69, 47)
        Me._Line2_18.Name = "_Line2_18"
        Me._Line2_18.Size = New System.Drawing.Size(1, 257)
        Me._Line2_18.TabIndex = 210
        '
        '_Line2_17
        '
        Me._Line2_17.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_17, CType(17, Short))
        Me._Line2_17.Location = New System.Drawing.Point(252, 47)
        Me._Line2_17.Name = "_Line2_17"
        Me._Line2_17.Size = New System.Drawing.Size(1, 257)
        Me._Line2_17.TabIndex = 211
        '
        '_lblTitle_70
        '
        Me._lblTitle_70.AutoSize = True
        Me._lblTitle_70.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_70.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_70, CType(70, Short))
        Me._lblTitle_70.Location = New System.Drawing.Point(37, 129)
        Me._lblTitle_70.Name = "_lblTitle_70"
        Me._lblTitle_70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_70.Size = New System.Drawing.Size(11, 12)
        Me._lblTitle_70.TabIndex = 127
        Me._lblTitle_70.Text = "6"
        '
        '_lblTitle_69
        '
        Me._lblTitle_69.AutoSize = True
        Me._lblTitle_69.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_69.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_69, CType(69, Short))
        Me._lblTitle_69.Location = New System.Drawing.Point(37, 150)
        Me._lblTitle_69.Name = "_lblTitle_69"
        Me._lblTitle_69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_69.Size = New System.Drawing.Size(11, 12)
        Me._lblTitle_69.TabIndex = 126
        Me._lblTitle_69.Text = "8"
        '
        '_lblTitle_68
        '
        Me._lblTitle_68.AutoSize = True
        Me._lblTitle_68.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_68.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_68, CType(68, Short))
        Me._lblTitle_68.Location = New System.Drawing.Point(34, 171)
        Me._lblTitle_68.Name = "_lblTitle_68"
        Me._lblTitle_68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_68.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_68.TabIndex = 125
        Me._lblTitle_68.Text = "11"
        '
        '_LabValue_53
        '
        Me._LabValue_53.AutoSize = True
        Me._LabValue_53.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_53.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_53, CType(53, Short))
        Me._LabValue_53.Location = New System.Drawing.Point(208, 129)
        Me._LabValue_53.Name = "_LabValue_53"
        Me._LabValue_53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_53.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_53.TabIndex = 124
        Me._LabValue_53.Text = "2.00"
        '
        '_LabValue_52
        '
        Me._LabValue_52.AutoSize = True
        Me._LabValue_52.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_52.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_52, CType(52, Short))
        Me._LabValue_52.Location = New System.Drawing.Point(208, 150)
        Me._LabValue_52.Name = "_LabValue_52"
        Me._LabValue_52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_52.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_52.TabIndex = 123
        Me._LabValue_52.Text = "3.25"
        '
        '_LabValue_51
        '
        Me._LabValue_51.AutoSize = True
        Me._LabValue_51.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_51.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_51, CType(51, Short))
        Me._LabValue_51.Location = New System.Drawing.Point(208, 171)
        Me._LabValue_51.Name = "_LabValue_51"
        Me._LabValue_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_51.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_51.TabIndex = 122
        Me._LabValue_51.Text = "5.75"
        '
        '_Line7_16
        '
        Me._Line7_16.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_16, CType(16, Short))
        Me._Line7_16.Location = New System.Drawing.Point(485, 126)
        Me._Line7_16.Name = "_Line7_16"
        Me._Line7_16.Size = New System.Drawing.Size(34, 1)
        Me._Line7_16.TabIndex = 212
        Me._Line7_16.Visible = False
        '
        '_Line7_17
        '
        Me._Line7_17.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_17, CType(17, Short))
        Me._Line7_17.Location = New System.Drawing.Point(484, 126)
        Me._Line7_17.Name = "_Line7_17"
        Me._Line7_17.Size = New System.Drawing.Size(1, 19)
        Me._Line7_17.TabIndex = 213
        Me._Line7_17.Visible = False
        '
        '_Line7_18
        '
        Me._Line7_18.BackColor = System.Drawing.Color.Black
        Me.Line7.SetIndex(Me._Line7_18, CType(18, Short))
        Me._Line7_18.Location = New System.Drawing.Point(485, 145)
        Me._Line7_18.Name = "_Line7_18"
        Me._Line7_18.Size = New System.Drawing.Size(34, 1)
        Me._Line7_18.TabIndex = 214
        Me._Line7_18.Visible = False
        '
        '_Line7_19
        '
        Me._Line7_19.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line7.SetIndex(Me._Line7_19, CType(19, Short))
        Me._Line7_19.Location = New System.Drawing.Point(518, 126)
        Me._Line7_19.Name = "_Line7_19"
        Me._Line7_19.Size = New System.Drawing.Size(1, 22)
        Me._Line7_19.TabIndex = 215
        Me._Line7_19.Visible = False
        '
        '_Line2_16
        '
        Me._Line2_16.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_16, CType(16, Short))
        Me._Line2_16.Location = New System.Drawing.Point(254, 46)
        Me._Line2_16.Name = "_Line2_16"
        Me._Line2_16.Size = New System.Drawing.Size(1, 258)
        Me._Line2_16.TabIndex = 216
        '
        '_LabValue_50
        '
        Me._LabValue_50.AutoSize = True
        Me._LabValue_50.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_50.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_50, CType(50, Short))
        Me._LabValue_50.Location = New System.Drawing.Point(208, 193)
        Me._LabValue_50.Name = "_LabValue_50"
        Me._LabValue_50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_50.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_50.TabIndex = 121
        Me._LabValue_50.Text = "8.00"
        '
        '_LabValue_49
        '
        Me._LabValue_49.AutoSize = True
        Me._LabValue_49.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_49.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_49, CType(49, Short))
        Me._LabValue_49.Location = New System.Drawing.Point(208, 215)
        Me._LabValue_49.Name = "_LabValue_49"
        Me._LabValue_49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_49.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_49.TabIndex = 120
        Me._LabValue_49.Text = "9.50"
        '
        '_LabValue_48
        '
        Me._LabValue_48.AutoSize = True
        Me._LabValue_48.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_48.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_48, CType(48, Short))
        Me._LabValue_48.Location = New System.Drawing.Point(205, 239)
        Me._LabValue_48.Name = "_LabValue_48"
        Me._LabValue_48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_48.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_48.TabIndex = 119
        Me._LabValue_48.Text = "11.50"
        '
        '_Frame1_3
        '
        Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_3.Controls.Add(Me._LabValue_47)
        Me._Frame1_3.Controls.Add(Me._LabValue_46)
        Me._Frame1_3.Controls.Add(Me._lblTitle_62)
        Me._Frame1_3.Controls.Add(Me._LabValue_45)
        Me._Frame1_3.Controls.Add(Me._LabValue_44)
        Me._Frame1_3.Controls.Add(Me._LabValue_43)
        Me._Frame1_3.Controls.Add(Me._LabValue_42)
        Me._Frame1_3.Controls.Add(Me._LabValue_41)
        Me._Frame1_3.Controls.Add(Me._lblTitle_61)
        Me._Frame1_3.Controls.Add(Me._lblTitle_60)
        Me._Frame1_3.Controls.Add(Me._Line2_13)
        Me._Frame1_3.Controls.Add(Me._Line7_15)
        Me._Frame1_3.Controls.Add(Me._Line7_14)
        Me._Frame1_3.Controls.Add(Me._Line7_13)
        Me._Frame1_3.Controls.Add(Me._Line7_12)
        Me._Frame1_3.Controls.Add(Me._LabValue_40)
        Me._Frame1_3.Controls.Add(Me._LabValue_39)
        Me._Frame1_3.Controls.Add(Me._LabValue_35)
        Me._Frame1_3.Controls.Add(Me._lblTitle_65)
        Me._Frame1_3.Controls.Add(Me._lblTitle_64)
        Me._Frame1_3.Controls.Add(Me._Line2_14)
        Me._Frame1_3.Controls.Add(Me._l_8)
        Me._Frame1_3.Controls.Add(Me._l_7)
        Me._Frame1_3.Controls.Add(Me._l_6)
        Me._Frame1_3.Controls.Add(Me._lblTitle_59)
        Me._Frame1_3.Controls.Add(Me._lblTitle_58)
        Me._Frame1_3.Controls.Add(Me._lblTitle_57)
        Me._Frame1_3.Controls.Add(Me._lblTitle_56)
        Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_3, CType(3, Short))
        Me._Frame1_3.Location = New System.Drawing.Point(225, 407)
        Me._Frame1_3.Name = "_Frame1_3"
        Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_3.Size = New System.Drawing.Size(550, 232)
        Me._Frame1_3.TabIndex = 98
        Me._Frame1_3.TabStop = False
        Me._Frame1_3.Visible = False
        '
        '_LabValue_47
        '
        Me._LabValue_47.AutoSize = True
        Me._LabValue_47.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_47.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_47.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_47, CType(47, Short))
        Me._LabValue_47.Location = New System.Drawing.Point(466, 183)
        Me._LabValue_47.Name = "_LabValue_47"
        Me._LabValue_47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_47.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_47.TabIndex = 117
        Me._LabValue_47.Text = "1.5"
        '
        '_LabValue_46
        '
        Me._LabValue_46.AutoSize = True
        Me._LabValue_46.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_46.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_46.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_46, CType(46, Short))
        Me._LabValue_46.Location = New System.Drawing.Point(362, 183)
        Me._LabValue_46.Name = "_LabValue_46"
        Me._LabValue_46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_46.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_46.TabIndex = 116
        Me._LabValue_46.Text = "1.3"
        '
        '_lblTitle_62
        '
        Me._lblTitle_62.AutoSize = True
        Me._lblTitle_62.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_62.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_62.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_62, CType(62, Short))
        Me._lblTitle_62.Location = New System.Drawing.Point(22, 183)
        Me._lblTitle_62.Name = "_lblTitle_62"
        Me._lblTitle_62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_62.Size = New System.Drawing.Size(149, 12)
        Me._lblTitle_62.TabIndex = 115
        Me._lblTitle_62.Text = "由不易渗透的保温材料组成"
        '
        '_LabValue_45
        '
        Me._LabValue_45.AutoSize = True
        Me._LabValue_45.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_45.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_45.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_45, CType(45, Short))
        Me._LabValue_45.Location = New System.Drawing.Point(466, 157)
        Me._LabValue_45.Name = "_LabValue_45"
        Me._LabValue_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_45.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_45.TabIndex = 114
        Me._LabValue_45.Text = "1.5"
        '
        '_LabValue_44
        '
        Me._LabValue_44.AutoSize = True
        Me._LabValue_44.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_44.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_44, CType(44, Short))
        Me._LabValue_44.Location = New System.Drawing.Point(466, 129)
        Me._LabValue_44.Name = "_LabValue_44"
        Me._LabValue_44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_44.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_44.TabIndex = 113
        Me._LabValue_44.Text = "1.9"
        '
        '_LabValue_43
        '
        Me._LabValue_43.AutoSize = True
        Me._LabValue_43.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_43.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_43.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_43, CType(43, Short))
        Me._LabValue_43.Location = New System.Drawing.Point(466, 105)
        Me._LabValue_43.Name = "_LabValue_43"
        Me._LabValue_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_43.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_43.TabIndex = 112
        Me._LabValue_43.Text = "2.3"
        '
        '_LabValue_42
        '
        Me._LabValue_42.AutoSize = True
        Me._LabValue_42.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_42.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_42, CType(42, Short))
        Me._LabValue_42.Location = New System.Drawing.Point(466, 83)
        Me._LabValue_42.Name = "_LabValue_42"
        Me._LabValue_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_42.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_42.TabIndex = 111
        Me._LabValue_42.Text = "3.0"
        '
        '_LabValue_41
        '
        Me._LabValue_41.AutoSize = True
        Me._LabValue_41.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_41.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_41, CType(41, Short))
        Me._LabValue_41.Location = New System.Drawing.Point(362, 157)
        Me._LabValue_41.Name = "_LabValue_41"
        Me._LabValue_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_41.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_41.TabIndex = 110
        Me._LabValue_41.Text = "1.3"
        '
        '_lblTitle_61
        '
        Me._lblTitle_61.AutoSize = True
        Me._lblTitle_61.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_61.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_61.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_61, CType(61, Short))
        Me._lblTitle_61.Location = New System.Drawing.Point(423, 54)
        Me._lblTitle_61.Name = "_lblTitle_61"
        Me._lblTitle_61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_61.Size = New System.Drawing.Size(113, 12)
        Me._lblTitle_61.TabIndex = 109
        Me._lblTitle_61.Text = "急风吹袭下的ω值　"
        '
        '_lblTitle_60
        '
        Me._lblTitle_60.AutoSize = True
        Me._lblTitle_60.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_60.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_60.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_60, CType(60, Short))
        Me._lblTitle_60.Location = New System.Drawing.Point(22, 157)
        Me._lblTitle_60.Name = "_lblTitle_60"
        Me._lblTitle_60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_60.Size = New System.Drawing.Size(305, 12)
        Me._lblTitle_60.TabIndex = 108
        Me._lblTitle_60.Text = "易渗透的保温材料内外表面都加一层不易渗透的保温材料"
        '
        '_Line2_13
        '
        Me._Line2_13.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_13, CType(13, Short))
        Me._Line2_13.Location = New System.Drawing.Point(322, 47)
        Me._Line2_13.Name = "_Line2_13"
        Me._Line2_13.Size = New System.Drawing.Size(1, 136)
        Me._Line2_13.TabIndex = 118
        '
        '_Line7_15
        '
        Me._Line7_15.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line7.SetIndex(Me._Line7_15, CType(15, Short))
        Me._Line7_15.Location = New System.Drawing.Point(400, 82)
        Me._Line7_15.Name = "_Line7_15"
        Me._Line7_15.Size = New System.Drawing.Size(1, 22)
        Me._Line7_15.TabIndex = 119
        Me._Line7_15.Visible = False
        '
        '_Line7_14
        '
        Me._Line7_14.BackColor = System.Drawing.Color.Black
        Me.Line7.SetIndex(Me._Line7_14, CType(14, Short))
        Me._Line7_14.Location = New System.Drawing.Point(367, 101)
        Me._Line7_14.Name = "_Line7_14"
        Me._Line7_14.Size = New System.Drawing.Size(34, 1)
        Me._Line7_14.TabIndex = 120
        Me._Line7_14.Visible = False
        '
        '_Line7_13
        '
        Me._Line7_13.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_13, CType(13, Short))
        Me._Line7_13.Location = New System.Drawing.Point(366, 82)
        Me._Line7_13.Name = "_Line7_13"
        Me._Line7_13.Size = New System.Drawing.Size(1, 19)
        Me._Line7_13.TabIndex = 121
        Me._Line7_13.Visible = False
        '
        '_Line7_12
        '
        Me._Line7_12.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(Me._Line7_12, CType(12, Short))
        Me._Line7_12.Location = New System.Drawing.Point(367, 82)
        Me._Line7_12.Name = "_Line7_12"
        Me._Line7_12.Size = New System.Drawing.Size(34, 1)
        Me._Line7_12.TabIndex = 122
        Me._Line7_12.Visible = False
        '
        '_LabValue_40
        '
        Me._LabValue_40.AutoSize = True
        Me._LabValue_40.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_40.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_40.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_40, CType(40, Short))
        Me._LabValue_40.Location = New System.Drawing.Point(362, 129)
        Me._LabValue_40.Name = "_LabValue_40"
        Me._LabValue_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_40.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_40.TabIndex = 107
        Me._LabValue_40.Text = "1.6"
        '
        '_LabValue_39
        '
        Me._LabValue_39.AutoSize = True
        Me._LabValue_39.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_39.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_39.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_39, CType(39, Short))
        Me._LabValue_39.Location = New System.Drawing.Point(362, 105)
        Me._LabValue_39.Name = "_LabValue_39"
        Me._LabValue_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_39.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_39.TabIndex = 106
        Me._LabValue_39.Text = "2.0"
        '
        '_LabValue_35
        '
        Me._LabValue_35.AutoSize = True
        Me._LabValue_35.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_35.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._LabValue_35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_35, CType(35, Short))
        Me._LabValue_35.Location = New System.Drawing.Point(362, 83)
        Me._LabValue_35.Name = "_LabValue_35"
        Me._LabValue_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_35.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_35.TabIndex = 105
        Me._LabValue_35.Text = "2.6"
        '
        '_lblTitle_65
        '
        Me._lblTitle_65.AutoSize = True
        Me._lblTitle_65.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_65.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_65.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_65, CType(65, Short))
        Me._lblTitle_65.Location = New System.Drawing.Point(67, 55)
        Me._lblTitle_65.Name = "_lblTitle_65"
        Me._lblTitle_65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_65.Size = New System.Drawing.Size(89, 12)
        Me._lblTitle_65.TabIndex = 104
        Me._lblTitle_65.Text = "外围结构的种类"
        '
        '_lblTitle_64
        '
        Me._lblTitle_64.AutoSize = True
        Me._lblTitle_64.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_64.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_64.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_64, CType(64, Short))
        Me._lblTitle_64.Location = New System.Drawing.Point(326, 54)
        Me._lblTitle_64.Name = "_lblTitle_64"
        Me._lblTitle_64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_64.Size = New System.Drawing.Size(101, 12)
        Me._lblTitle_64.TabIndex = 103
        Me._lblTitle_64.Text = "一般情况的ω值　"
        '
        '_Line2_14
        '
        Me._Line2_14.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_14, CType(14, Short))
        Me._Line2_14.Location = New System.Drawing.Point(415, 45)
        Me._Line2_14.Name = "_Line2_14"
        Me._Line2_14.Size = New System.Drawing.Size(1, 138)
        Me._Line2_14.TabIndex = 123
        '
        '_l_8
        '
        Me._l_8.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_8, CType(8, Short))
        Me._l_8.Location = New System.Drawing.Point(24, 212)
        Me._l_8.Name = "_l_8"
        Me._l_8.Size = New System.Drawing.Size(502, 1)
        Me._l_8.TabIndex = 124
        '
        '_l_7
        '
        Me._l_7.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_7, CType(7, Short))
        Me._l_7.Location = New System.Drawing.Point(22, 74)
        Me._l_7.Name = "_l_7"
        Me._l_7.Size = New System.Drawing.Size(504, 1)
        Me._l_7.TabIndex = 125
        '
        '_l_6
        '
        Me._l_6.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_6, CType(6, Short))
        Me._l_6.Location = New System.Drawing.Point(22, 46)
        Me._l_6.Name = "_l_6"
        Me._l_6.Size = New System.Drawing.Size(504, 1)
        Me._l_6.TabIndex = 126
        '
        '_lblTitle_59
        '
        Me._lblTitle_59.AutoSize = True
        Me._lblTitle_59.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_59.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_59.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.SetIndex(Me._lblTitle_59, CType(59, Short))
        Me._lblTitle_59.Location = New System.Drawing.Point(239, 21)
        Me._lblTitle_59.Name = "_lblTitle_59"
        Me._lblTitle_59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_59.Size = New System.Drawing.Size(80, 16)
        Me._lblTitle_59.TabIndex = 102
        Me._lblTitle_59.Text = "透风系数ω"
        '
        '_lblTitle_58
        '
        Me._lblTitle_58.AutoSize = True
        Me._lblTitle_58.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_58.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_58.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_58, CType(58, Short))
        Me._lblTitle_58.Location = New System.Drawing.Point(22, 83)
        Me._lblTitle_58.Name = "_lblTitle_58"
        Me._lblTitle_58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_58.Size = New System.Drawing.Size(149, 12)
        Me._lblTitle_58.TabIndex = 101
        Me._lblTitle_58.Text = "由易渗透的保温的材料组成"
    End Sub
#End Region
End Class
