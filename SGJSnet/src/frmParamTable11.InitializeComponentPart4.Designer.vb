Partial Class frmParamTable11
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        '注意: 以下过程是 Windows 窗体设计器所必需的
        '可以使用 Windows 窗体设计器修改它。
        '不要使用代码编辑器修改它。
        Me._Frame1_5.TabStop = False
        Me._Frame1_5.Visible = False
        Me._LabValue_68.AutoSize = True
        Me._LabValue_68.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_68.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_68, CType(68, Short))
        Me._LabValue_68.Location = New System.Drawing.Point(385, 210)
        Me._LabValue_68.Name = "_LabValue_68"
        Me._LabValue_68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_68.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_68.TabIndex = 218
        Me._LabValue_68.Text = "8～10"
        Me._LabValue_67.AutoSize = True
        Me._LabValue_67.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_67.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_67, CType(67, Short))
        Me._LabValue_67.Location = New System.Drawing.Point(394, 166)
        Me._LabValue_67.Name = "_LabValue_67"
        Me._LabValue_67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_67.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_67.TabIndex = 217
        Me._LabValue_67.Text = "12"
        Me._l_18.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(_l_18, CType(18, Short))
        Me._l_18.Location = New System.Drawing.Point(25, 187)
        Me._l_18.Name = "_l_18"
        Me._l_18.Size = New System.Drawing.Size(410, 1)
        Me._l_18.TabIndex = 219
        Me._l_17.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(_l_17, CType(17, Short))
        Me._l_17.Location = New System.Drawing.Point(22, 132)
        Me._l_17.Name = "_l_17"
        Me._l_17.Size = New System.Drawing.Size(410, 1)
        Me._l_17.TabIndex = 220
        Me._lblTitle_142.AutoSize = True
        Me._lblTitle_142.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_142.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_142.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_142, CType(142, Short))
        Me._lblTitle_142.Location = New System.Drawing.Point(262, 163)
        Me._lblTitle_142.Name = "_lblTitle_142"
        Me._lblTitle_142.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_142.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_142.TabIndex = 216
        Me._lblTitle_142.Text = "旧绳"
        Me._Line7_23.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Line7.SetIndex(_Line7_23, CType(23, Short))
        Me._Line7_23.Location = New System.Drawing.Point(400, 82)
        Me._Line7_23.Name = "_Line7_23"
        Me._Line7_23.Size = New System.Drawing.Size(1, 22)
        Me._Line7_23.TabIndex = 221
        Me._Line7_23.Visible = False
        Me._Line7_22.BackColor = System.Drawing.Color.Black
        Me.Line7.SetIndex(_Line7_22, CType(22, Short))
        Me._Line7_22.Location = New System.Drawing.Point(367, 101)
        Me._Line7_22.Name = "_Line7_22"
        Me._Line7_22.Size = New System.Drawing.Size(34, 1)
        Me._Line7_22.TabIndex = 222
        Me._Line7_22.Visible = False
        Me._Line7_21.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(_Line7_21, CType(21, Short))
        Me._Line7_21.Location = New System.Drawing.Point(366, 82)
        Me._Line7_21.Name = "_Line7_21"
        Me._Line7_21.Size = New System.Drawing.Size(1, 19)
        Me._Line7_21.TabIndex = 223
        Me._Line7_21.Visible = False
        Me._Line7_20.BackColor = System.Drawing.Color.White
        Me.Line7.SetIndex(_Line7_20, CType(20, Short))
        Me._Line7_20.Location = New System.Drawing.Point(367, 82)
        Me._Line7_20.Name = "_Line7_20"
        Me._Line7_20.Size = New System.Drawing.Size(34, 1)
        Me._Line7_20.TabIndex = 224
        Me._Line7_20.Visible = False
        Me._LabValue_66.AutoSize = True
        Me._LabValue_66.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_66.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_66, CType(66, Short))
        Me._LabValue_66.Location = New System.Drawing.Point(397, 141)
        Me._LabValue_66.Name = "_LabValue_66"
        Me._LabValue_66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_66.Size = New System.Drawing.Size(11, 12)
        Me._LabValue_66.TabIndex = 215
        Me._LabValue_66.Text = "6"
        Me._LabValue_65.AutoSize = True
        Me._LabValue_65.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_65.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_65, CType(65, Short))
        Me._LabValue_65.Location = New System.Drawing.Point(397, 105)
        Me._LabValue_65.Name = "_LabValue_65"
        Me._LabValue_65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_65.Size = New System.Drawing.Size(11, 12)
        Me._LabValue_65.TabIndex = 214
        Me._LabValue_65.Text = "6"
        Me._LabValue_64.AutoSize = True
        Me._LabValue_64.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_64.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_64, CType(64, Short))
        Me._LabValue_64.Location = New System.Drawing.Point(397, 84)
        Me._LabValue_64.Name = "_LabValue_64"
        Me._LabValue_64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_64.Size = New System.Drawing.Size(11, 12)
        Me._LabValue_64.TabIndex = 213
        Me._LabValue_64.Text = "3"
        Me._lblTitle_141.AutoSize = True
        Me._lblTitle_141.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_141.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_141.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_141, CType(141, Short))
        Me._lblTitle_141.Location = New System.Drawing.Point(250, 54)
        Me._lblTitle_141.Name = "_lblTitle_141"
        Me._lblTitle_141.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_141.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_141.TabIndex = 212
        Me._lblTitle_141.Text = "使用程度"
        Me._lblTitle_140.AutoSize = True
        Me._lblTitle_140.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_140.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_140.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_140, CType(140, Short))
        Me._lblTitle_140.Location = New System.Drawing.Point(367, 55)
        Me._lblTitle_140.Name = "_lblTitle_140"
        Me._lblTitle_140.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_140.Size = New System.Drawing.Size(71, 12)
        Me._lblTitle_140.TabIndex = 211
        Me._lblTitle_140.Text = "安全系数值K"
        Me._lblTitle_139.AutoSize = True
        Me._lblTitle_139.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_139.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_139.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_139, CType(139, Short))
        Me._lblTitle_139.Location = New System.Drawing.Point(42, 211)
        Me._lblTitle_139.Name = "_lblTitle_139"
        Me._lblTitle_139.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_139.Size = New System.Drawing.Size(161, 12)
        Me._lblTitle_139.TabIndex = 210
        Me._lblTitle_139.Text = "作捆绑吊索或重要的起重吊装"
        Me._lblTitle_138.AutoSize = True
        Me._lblTitle_138.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_138.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_138.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_138, CType(138, Short))
        Me._lblTitle_138.Location = New System.Drawing.Point(63, 149)
        Me._lblTitle_138.Name = "_lblTitle_138"
        Me._lblTitle_138.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_138.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_138.TabIndex = 209
        Me._lblTitle_138.Text = "作缆风绳"
        Me._lblTitle_137.AutoSize = True
        Me._lblTitle_137.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_137.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_137.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_137, CType(137, Short))
        Me._lblTitle_137.Location = New System.Drawing.Point(65, 94)
        Me._lblTitle_137.Name = "_lblTitle_137"
        Me._lblTitle_137.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_137.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_137.TabIndex = 208
        Me._lblTitle_137.Text = "一般吊装"
        Me._lblTitle_136.AutoSize = True
        Me._lblTitle_136.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_136.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_136.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_136, CType(136, Short))
        Me._lblTitle_136.Location = New System.Drawing.Point(65, 54)
        Me._lblTitle_136.Name = "_lblTitle_136"
        Me._lblTitle_136.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_136.Size = New System.Drawing.Size(65, 12)
        Me._lblTitle_136.TabIndex = 207
        Me._lblTitle_136.Text = "麻绳的用途"
        Me._Line2_24.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_24, CType(24, Short))
        Me._Line2_24.Location = New System.Drawing.Point(352, 45)
        Me._Line2_24.Name = "_Line2_24"
        Me._Line2_24.Size = New System.Drawing.Size(1, 203)
        Me._Line2_24.TabIndex = 225
        Me._Line2_23.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_23, CType(23, Short))
        Me._Line2_23.Location = New System.Drawing.Point(231, 47)
        Me._Line2_23.Name = "_Line2_23"
        Me._Line2_23.Size = New System.Drawing.Size(1, 203)
        Me._Line2_23.TabIndex = 226
        Me._l_14.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(_l_14, CType(14, Short))
        Me._l_14.Location = New System.Drawing.Point(26, 250)
        Me._l_14.Name = "_l_14"
        Me._l_14.Size = New System.Drawing.Size(410, 1)
        Me._l_14.TabIndex = 227
        Me._l_13.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(_l_13, CType(13, Short))
        Me._l_13.Location = New System.Drawing.Point(22, 78)
        Me._l_13.Name = "_l_13"
        Me._l_13.Size = New System.Drawing.Size(412, 1)
        Me._l_13.TabIndex = 228
        Me._l_12.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(_l_12, CType(12, Short))
        Me._l_12.Location = New System.Drawing.Point(22, 46)
        Me._l_12.Name = "_l_12"
        Me._l_12.Size = New System.Drawing.Size(412, 1)
        Me._l_12.TabIndex = 229
        Me._lblTitle_135.AutoSize = True
        Me._lblTitle_135.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_135.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_135.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_135.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.SetIndex(_lblTitle_135, CType(135, Short))
        Me._lblTitle_135.Location = New System.Drawing.Point(179, 19)
        Me._lblTitle_135.Name = "_lblTitle_135"
        Me._lblTitle_135.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_135.Size = New System.Drawing.Size(97, 14)
        Me._lblTitle_135.TabIndex = 206
        Me._lblTitle_135.Text = "麻绳安全系数"
        Me._lblTitle_134.AutoSize = True
        Me._lblTitle_134.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_134.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_134.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_134, CType(134, Short))
        Me._lblTitle_134.Location = New System.Drawing.Point(262, 85)
        Me._lblTitle_134.Name = "_lblTitle_134"
        Me._lblTitle_134.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_134.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_134.TabIndex = 205
        Me._lblTitle_134.Text = "新绳"
        Me._lblTitle_133.AutoSize = True
        Me._lblTitle_133.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_133.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_133.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_133, CType(133, Short))
        Me._lblTitle_133.Location = New System.Drawing.Point(262, 107)
        Me._lblTitle_133.Name = "_lblTitle_133"
        Me._lblTitle_133.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_133.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_133.TabIndex = 204
        Me._lblTitle_133.Text = "旧绳"
        Me._lblTitle_132.AutoSize = True
        Me._lblTitle_132.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_132.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_132.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_132, CType(132, Short))
        Me._lblTitle_132.Location = New System.Drawing.Point(262, 139)
        Me._lblTitle_132.Name = "_lblTitle_132"
        Me._lblTitle_132.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_132.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_132.TabIndex = 203
        Me._lblTitle_132.Text = "新绳"
        Me._Frame1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_4.Controls.Add(Me._LabValue_63)
        Me._Frame1_4.Controls.Add(Me._LabValue_62)
        Me._Frame1_4.Controls.Add(Me._lblTitle_131)
        Me._Frame1_4.Controls.Add(Me._lblTitle_130)
        Me._Frame1_4.Controls.Add(Me._lblTitle_129)
        Me._Frame1_4.Controls.Add(Me._lblTitle_128)
        Me._Frame1_4.Controls.Add(Me._lblTitle_127)
        Me._Frame1_4.Controls.Add(Me._lblTitle_126)
        Me._Frame1_4.Controls.Add(Me._lblTitle_125)
        Me._Frame1_4.Controls.Add(Me._lblTitle_124)
        Me._Frame1_4.Controls.Add(Me._lblTitle_123)
        Me._Frame1_4.Controls.Add(Me._lblTitle_122)
        Me._Frame1_4.Controls.Add(Me._lblTitle_121)
        Me._Frame1_4.Controls.Add(Me._lblTitle_120)
        Me._Frame1_4.Controls.Add(Me._lblTitle_119)
        Me._Frame1_4.Controls.Add(Me._lblTitle_118)
        Me._Frame1_4.Controls.Add(Me._lblTitle_117)
        Me._Frame1_4.Controls.Add(Me._lblTitle_116)
        Me._Frame1_4.Controls.Add(Me._Line2_22)
        Me._Frame1_4.Controls.Add(Me._Line2_21)
        Me._Frame1_4.Controls.Add(Me._lblTitle_115)
        Me._Frame1_4.Controls.Add(Me._lblTitle_114)
        Me._Frame1_4.Controls.Add(Me._lblTitle_113)
        Me._Frame1_4.Controls.Add(Me._lblTitle_112)
        Me._Frame1_4.Controls.Add(Me._lblTitle_111)
        Me._Frame1_4.Controls.Add(Me._lblTitle_110)
        Me._Frame1_4.Controls.Add(Me._lblTitle_109)
        Me._Frame1_4.Controls.Add(Me._lblTitle_108)
        Me._Frame1_4.Controls.Add(Me._lblTitle_107)
        Me._Frame1_4.Controls.Add(Me._lblTitle_106)
        Me._Frame1_4.Controls.Add(Me._lblTitle_105)
        Me._Frame1_4.Controls.Add(Me._lblTitle_104)
        Me._Frame1_4.Controls.Add(Me._lblTitle_103)
        Me._Frame1_4.Controls.Add(Me._lblTitle_102)
        Me._Frame1_4.Controls.Add(Me._Line2_15)
        Me._Frame1_4.Controls.Add(Me._lblTitle_101)
        Me._Frame1_4.Controls.Add(Me._lblTitle_100)
        Me._Frame1_4.Controls.Add(Me._lblTitle_99)
        Me._Frame1_4.Controls.Add(Me._LabValue_61)
        Me._Frame1_4.Controls.Add(Me._LabValue_60)
        Me._Frame1_4.Controls.Add(Me._LabValue_59)
        Me._Frame1_4.Controls.Add(Me._LabValue_58)
        Me._Frame1_4.Controls.Add(Me._LabValue_57)
        Me._Frame1_4.Controls.Add(Me._LabValue_56)
        Me._Frame1_4.Controls.Add(Me._LabValue_55)
        Me._Frame1_4.Controls.Add(Me._LabValue_54)
        Me._Frame1_4.Controls.Add(Me._lblTitle_98)
        Me._Frame1_4.Controls.Add(Me._lblTitle_97)
        Me._Frame1_4.Controls.Add(Me._lblTitle_96)
        Me._Frame1_4.Controls.Add(Me._lblTitle_95)
        Me._Frame1_4.Controls.Add(Me._lblTitle_94)
        Me._Frame1_4.Controls.Add(Me._lblTitle_93)
        Me._Frame1_4.Controls.Add(Me._lblTitle_92)
        Me._Frame1_4.Controls.Add(Me._lblTitle_91)
        Me._Frame1_4.Controls.Add(Me._lblTitle_90)
        Me._Frame1_4.Controls.Add(Me._lblTitle_89)
        Me._Frame1_4.Controls.Add(Me._lblTitle_88)
        Me._Frame1_4.Controls.Add(Me._lblTitle_87)
        Me._Frame1_4.Controls.Add(Me._lblTitle_86)
        Me._Frame1_4.Controls.Add(Me._lblTitle_85)
        Me._Frame1_4.Controls.Add(Me._lblTitle_84)
        Me._Frame1_4.Controls.Add(Me._lblTitle_83)
        Me._Frame1_4.Controls.Add(Me._Line2_20)
        Me._Frame1_4.Controls.Add(Me._Line2_19)
        Me._Frame1_4.Controls.Add(Me._lblTitle_71)
        Me._Frame1_4.Controls.Add(Me._lblTitle_67)
        Me._Frame1_4.Controls.Add(Me._lblTitle_66)
        Me._Frame1_4.Controls.Add(Me._lblTitle_63)
        Me._Frame1_4.Controls.Add(Me._lblTitle_82)
        Me._Frame1_4.Controls.Add(Me._lblTitle_81)
        Me._Frame1_4.Controls.Add(Me._lblTitle_80)
        Me._Frame1_4.Controls.Add(Me._lblTitle_79)
        Me._Frame1_4.Controls.Add(Me._lblTitle_78)
        Me._Frame1_4.Controls.Add(Me._lblTitle_77)
        Me._Frame1_4.Controls.Add(Me._lblTitle_76)
        Me._Frame1_4.Controls.Add(Me._lblTitle_75)
        Me._Frame1_4.Controls.Add(Me._lblTitle_74)
        Me._Frame1_4.Controls.Add(Me._lblTitle_73)
        Me._Frame1_4.Controls.Add(Me._lblTitle_72)
        Me._Frame1_4.Controls.Add(Me._l_11)
        Me._Frame1_4.Controls.Add(Me._l_10)
        Me._Frame1_4.Controls.Add(Me._l_9)
        Me._Frame1_4.Controls.Add(Me._Line2_18)
        Me._Frame1_4.Controls.Add(Me._Line2_17)
        Me._Frame1_4.Controls.Add(Me._lblTitle_70)
        Me._Frame1_4.Controls.Add(Me._lblTitle_69)
        Me._Frame1_4.Controls.Add(Me._lblTitle_68)
        Me._Frame1_4.Controls.Add(Me._LabValue_53)
        Me._Frame1_4.Controls.Add(Me._LabValue_52)
        Me._Frame1_4.Controls.Add(Me._LabValue_51)
        Me._Frame1_4.Controls.Add(Me._Line7_16)
        Me._Frame1_4.Controls.Add(Me._Line7_17)
        Me._Frame1_4.Controls.Add(Me._Line7_18)
        Me._Frame1_4.Controls.Add(Me._Line7_19)
        Me._Frame1_4.Controls.Add(Me._Line2_16)
        Me._Frame1_4.Controls.Add(Me._LabValue_50)
        Me._Frame1_4.Controls.Add(Me._LabValue_49)
        Me._Frame1_4.Controls.Add(Me._LabValue_48)
        Me._Frame1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(_Frame1_4, CType(4, Short))
        Me._Frame1_4.Location = New System.Drawing.Point(327, 397)
        Me._Frame1_4.Name = "_Frame1_4"
        Me._Frame1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_4.Size = New System.Drawing.Size(537, 323)
        Me._Frame1_4.TabIndex = 118
        Me._Frame1_4.TabStop = False
        Me._Frame1_4.Visible = False
        Me._LabValue_63.AutoSize = True
        Me._LabValue_63.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_63.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_63, CType(63, Short))
        Me._LabValue_63.Location = New System.Drawing.Point(448, 264)
        Me._LabValue_63.Name = "_LabValue_63"
        Me._LabValue_63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_63.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_63.TabIndex = 201
        Me._LabValue_63.Text = "45.00"
        Me._LabValue_62.AutoSize = True
        Me._LabValue_62.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_62.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_62, CType(62, Short))
        Me._LabValue_62.Location = New System.Drawing.Point(448, 282)
        Me._LabValue_62.Name = "_LabValue_62"
        Me._LabValue_62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_62.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_62.TabIndex = 200
        Me._LabValue_62.Text = "60.00"
        Me._lblTitle_131.AutoSize = True
        Me._lblTitle_131.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_131.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_131.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_131, CType(131, Short))
        Me._lblTitle_131.Location = New System.Drawing.Point(383, 283)
        Me._lblTitle_131.Name = "_lblTitle_131"
        Me._lblTitle_131.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_131.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_131.TabIndex = 199
        Me._lblTitle_131.Text = "330"
        Me._lblTitle_130.AutoSize = True
        Me._lblTitle_130.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_130.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_130.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_130, CType(130, Short))
        Me._lblTitle_130.Location = New System.Drawing.Point(383, 264)
        Me._lblTitle_130.Name = "_lblTitle_130"
        Me._lblTitle_130.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_130.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_130.TabIndex = 198
        Me._lblTitle_130.Text = "290"
        Me._lblTitle_129.AutoSize = True
        Me._lblTitle_129.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_129.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_129.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_129, CType(129, Short))
        Me._lblTitle_129.Location = New System.Drawing.Point(383, 240)
        Me._lblTitle_129.Name = "_lblTitle_129"
        Me._lblTitle_129.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_129.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_129.TabIndex = 197
        Me._lblTitle_129.Text = "250"
        Me._lblTitle_128.AutoSize = True
        Me._lblTitle_128.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_128.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_128.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_128, CType(128, Short))
        Me._lblTitle_128.Location = New System.Drawing.Point(383, 216)
        Me._lblTitle_128.Name = "_lblTitle_128"
        Me._lblTitle_128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_128.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_128.TabIndex = 196
        Me._lblTitle_128.Text = "200"
        Me._lblTitle_127.AutoSize = True
        Me._lblTitle_127.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_127.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_127.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_127, CType(127, Short))
        Me._lblTitle_127.Location = New System.Drawing.Point(383, 194)
        Me._lblTitle_127.Name = "_lblTitle_127"
        Me._lblTitle_127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_127.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_127.TabIndex = 195
        Me._lblTitle_127.Text = "165"
        Me._lblTitle_126.AutoSize = True
        Me._lblTitle_126.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_126.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_126.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_126, CType(126, Short))
        Me._lblTitle_126.Location = New System.Drawing.Point(386, 129)
        Me._lblTitle_126.Name = "_lblTitle_126"
        Me._lblTitle_126.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_126.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_126.TabIndex = 194
        Me._lblTitle_126.Text = "70"
        Me._lblTitle_125.AutoSize = True
        Me._lblTitle_125.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_125.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_125.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_125, CType(125, Short))
        Me._lblTitle_125.Location = New System.Drawing.Point(386, 150)
        Me._lblTitle_125.Name = "_lblTitle_125"
        Me._lblTitle_125.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_125.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_125.TabIndex = 193
        Me._lblTitle_125.Text = "90"
        Me._lblTitle_124.AutoSize = True
        Me._lblTitle_124.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_124.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_124.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_124, CType(124, Short))
        Me._lblTitle_124.Location = New System.Drawing.Point(383, 171)
        Me._lblTitle_124.Name = "_lblTitle_124"
        Me._lblTitle_124.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_124.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_124.TabIndex = 192
        Me._lblTitle_124.Text = "120"
        Me._lblTitle_123.AutoSize = True
        Me._lblTitle_123.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_123.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_123, CType(123, Short))
        Me._lblTitle_123.Location = New System.Drawing.Point(329, 283)
        Me._lblTitle_123.Name = "_lblTitle_123"
        Me._lblTitle_123.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_123.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_123.TabIndex = 191
        Me._lblTitle_123.Text = "160"
        Me._lblTitle_122.AutoSize = True
        Me._lblTitle_122.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_122.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_122.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_122, CType(122, Short))
        Me._lblTitle_122.Location = New System.Drawing.Point(329, 263)
        Me._lblTitle_122.Name = "_lblTitle_122"
        Me._lblTitle_122.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_122.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_122.TabIndex = 190
        Me._lblTitle_122.Text = "138"
        Me._lblTitle_121.AutoSize = True
        Me._lblTitle_121.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_121.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_121.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_121, CType(121, Short))
        Me._lblTitle_121.Location = New System.Drawing.Point(329, 240)
        Me._lblTitle_121.Name = "_lblTitle_121"
        Me._lblTitle_121.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_121.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_121.TabIndex = 189
        Me._lblTitle_121.Text = "129"
        Me._lblTitle_120.AutoSize = True
        Me._lblTitle_120.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_120.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_120.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_120, CType(120, Short))
        Me._lblTitle_120.Location = New System.Drawing.Point(329, 216)
        Me._lblTitle_120.Name = "_lblTitle_120"
        Me._lblTitle_120.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_120.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_120.TabIndex = 188
        Me._lblTitle_120.Text = "119"
        Me._lblTitle_119.AutoSize = True
        Me._lblTitle_119.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_119.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_119.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_119, CType(119, Short))
        Me._lblTitle_119.Location = New System.Drawing.Point(329, 194)
        Me._lblTitle_119.Name = "_lblTitle_119"
        Me._lblTitle_119.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_119.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_119.TabIndex = 187
        Me._lblTitle_119.Text = "103"
        Me._lblTitle_118.AutoSize = True
        Me._lblTitle_118.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_118.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_118, CType(118, Short))
        Me._lblTitle_118.Location = New System.Drawing.Point(332, 129)
        Me._lblTitle_118.Name = "_lblTitle_118"
        Me._lblTitle_118.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_118.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_118.TabIndex = 186
        Me._lblTitle_118.Text = "69"
        Me._lblTitle_117.AutoSize = True
        Me._lblTitle_117.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_117.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_117.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_117, CType(117, Short))
        Me._lblTitle_117.Location = New System.Drawing.Point(332, 150)
        Me._lblTitle_117.Name = "_lblTitle_117"
        Me._lblTitle_117.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_117.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_117.TabIndex = 185
        Me._lblTitle_117.Text = "79"
        Me._lblTitle_116.AutoSize = True
        Me._lblTitle_116.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_116.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_116.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_116, CType(116, Short))
        Me._lblTitle_116.Location = New System.Drawing.Point(332, 172)
        Me._lblTitle_116.Name = "_lblTitle_116"
        Me._lblTitle_116.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_116.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_116.TabIndex = 184
        Me._lblTitle_116.Text = "91"
        Me._Line2_22.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_22, CType(22, Short))
        Me._Line2_22.Location = New System.Drawing.Point(426, 48)
        Me._Line2_22.Name = "_Line2_22"
        Me._Line2_22.Size = New System.Drawing.Size(1, 257)
        Me._Line2_22.TabIndex = 202
        Me._Line2_21.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_21, CType(21, Short))
        Me._Line2_21.Location = New System.Drawing.Point(361, 48)
        Me._Line2_21.Name = "_Line2_21"
        Me._Line2_21.Size = New System.Drawing.Size(1, 257)
        Me._Line2_21.TabIndex = 203
        Me._lblTitle_115.AutoSize = True
        Me._lblTitle_115.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_115.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_115.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_115, CType(115, Short))
        Me._lblTitle_115.Location = New System.Drawing.Point(268, 55)
        Me._lblTitle_115.Name = "_lblTitle_115"
        Me._lblTitle_115.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_115.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_115.TabIndex = 183
        Me._lblTitle_115.Text = "直径"
        Me._lblTitle_114.AutoSize = True
        Me._lblTitle_114.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_114.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_114.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_114, CType(114, Short))
        Me._lblTitle_114.Location = New System.Drawing.Point(324, 55)
        Me._lblTitle_114.Name = "_lblTitle_114"
        Me._lblTitle_114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_114.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_114.TabIndex = 182
        Me._lblTitle_114.Text = "圆周"
        Me._lblTitle_113.AutoSize = True
        Me._lblTitle_113.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_113.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_113.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_113, CType(113, Short))
        Me._lblTitle_113.Location = New System.Drawing.Point(371, 55)
        Me._lblTitle_113.Name = "_lblTitle_113"
        Me._lblTitle_113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_113.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_113.TabIndex = 181
        Me._lblTitle_113.Text = "每卷重量"
        Me._lblTitle_112.AutoSize = True
        Me._lblTitle_112.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_112.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_112.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_112, CType(112, Short))
        Me._lblTitle_112.Location = New System.Drawing.Point(434, 55)
        Me._lblTitle_112.Name = "_lblTitle_112"
        Me._lblTitle_112.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_112.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_112.TabIndex = 180
        Me._lblTitle_112.Text = "破断拉力"
        Me._lblTitle_111.AutoSize = True
        Me._lblTitle_111.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_111.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_111, CType(111, Short))
        Me._lblTitle_111.Location = New System.Drawing.Point(274, 284)
        Me._lblTitle_111.Name = "_lblTitle_111"
        Me._lblTitle_111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_111.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_111.TabIndex = 179
        Me._lblTitle_111.Text = "51"
        Me._lblTitle_110.AutoSize = True
        Me._lblTitle_110.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_110.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_110.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_110, CType(110, Short))
        Me._lblTitle_110.Location = New System.Drawing.Point(274, 264)
        Me._lblTitle_110.Name = "_lblTitle_110"
        Me._lblTitle_110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_110.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_110.TabIndex = 178
        Me._lblTitle_110.Text = "44"
        Me._lblTitle_109.AutoSize = True
        Me._lblTitle_109.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_109.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_109, CType(109, Short))
        Me._lblTitle_109.Location = New System.Drawing.Point(448, 93)
        Me._lblTitle_109.Name = "_lblTitle_109"
        Me._lblTitle_109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_109.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_109.TabIndex = 177
        Me._lblTitle_109.Text = "(kN)"
        Me._lblTitle_108.AutoSize = True
        Me._lblTitle_108.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_108.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_108.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_108, CType(108, Short))
        Me._lblTitle_108.Location = New System.Drawing.Point(383, 92)
        Me._lblTitle_108.Name = "_lblTitle_108"
        Me._lblTitle_108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_108.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_108.TabIndex = 176
        Me._lblTitle_108.Text = "(kg)"
        Me._lblTitle_107.AutoSize = True
        Me._lblTitle_107.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_107.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_107.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_107, CType(107, Short))
        Me._lblTitle_107.Location = New System.Drawing.Point(373, 74)
        Me._lblTitle_107.Name = "_lblTitle_107"
        Me._lblTitle_107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_107.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_107.TabIndex = 175
        Me._lblTitle_107.Text = "(长250m)"
        Me._lblTitle_106.AutoSize = True
        Me._lblTitle_106.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_106.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_106, CType(106, Short))
        Me._lblTitle_106.Location = New System.Drawing.Point(327, 93)
        Me._lblTitle_106.Name = "_lblTitle_106"
        Me._lblTitle_106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_106.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_106.TabIndex = 174
        Me._lblTitle_106.Text = "(mm)"
        Me._lblTitle_105.AutoSize = True
        Me._lblTitle_105.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_105.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_105, CType(105, Short))
        Me._lblTitle_105.Location = New System.Drawing.Point(269, 93)
        Me._lblTitle_105.Name = "_lblTitle_105"
        Me._lblTitle_105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_105.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_105.TabIndex = 173
        Me._lblTitle_105.Text = "(mm)"
        Me._lblTitle_104.AutoSize = True
        Me._lblTitle_104.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_104.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_104.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_104, CType(104, Short))
        Me._lblTitle_104.Location = New System.Drawing.Point(274, 240)
        Me._lblTitle_104.Name = "_lblTitle_104"
        Me._lblTitle_104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_104.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_104.TabIndex = 172
        Me._lblTitle_104.Text = "41"
        Me._lblTitle_103.AutoSize = True
        Me._lblTitle_103.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_103.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_103, CType(103, Short))
        Me._lblTitle_103.Location = New System.Drawing.Point(274, 216)
        Me._lblTitle_103.Name = "_lblTitle_103"
        Me._lblTitle_103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_103.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_103.TabIndex = 171
        Me._lblTitle_103.Text = "38"
        Me._lblTitle_102.AutoSize = True
        Me._lblTitle_102.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_102.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_102, CType(102, Short))
        Me._lblTitle_102.Location = New System.Drawing.Point(274, 194)
        Me._lblTitle_102.Name = "_lblTitle_102"
        Me._lblTitle_102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_102.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_102.TabIndex = 170
        Me._lblTitle_102.Text = "33"
        Me._Line2_15.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(_Line2_15, CType(15, Short))
        Me._Line2_15.Location = New System.Drawing.Point(309, 48)
        Me._Line2_15.Name = "_Line2_15"
        Me._Line2_15.Size = New System.Drawing.Size(1, 257)
        Me._Line2_15.TabIndex = 204
        Me._lblTitle_101.AutoSize = True
        Me._lblTitle_101.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_101.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_101, CType(101, Short))
        Me._lblTitle_101.Location = New System.Drawing.Point(274, 130)
        Me._lblTitle_101.Name = "_lblTitle_101"
        Me._lblTitle_101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_101.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_101.TabIndex = 169
        Me._lblTitle_101.Text = "22"
        Me._lblTitle_100.AutoSize = True
        Me._lblTitle_100.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_100.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_100, CType(100, Short))
        Me._lblTitle_100.Location = New System.Drawing.Point(274, 151)
        Me._lblTitle_100.Name = "_lblTitle_100"
        Me._lblTitle_100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_100.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_100.TabIndex = 168
        Me._lblTitle_100.Text = "25"
        Me._lblTitle_99.AutoSize = True
        Me._lblTitle_99.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_99.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(_lblTitle_99, CType(99, Short))
        Me._lblTitle_99.Location = New System.Drawing.Point(274, 172)
        Me._lblTitle_99.Name = "_lblTitle_99"
        Me._lblTitle_99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_99.Size = New System.Drawing.Size(17, 12)
        Me._lblTitle_99.TabIndex = 167
        Me._lblTitle_99.Text = "29"
        Me._LabValue_61.AutoSize = True
        Me._LabValue_61.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_61.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_61, CType(61, Short))
        Me._LabValue_61.Location = New System.Drawing.Point(448, 130)
        Me._LabValue_61.Name = "_LabValue_61"
        Me._LabValue_61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_61.Size = New System.Drawing.Size(29, 12)
        Me._LabValue_61.TabIndex = 166
        Me._LabValue_61.Text = "18.5"
        Me._LabValue_60.AutoSize = True
        Me._LabValue_60.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_60.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_60, CType(60, Short))
        Me._LabValue_60.Location = New System.Drawing.Point(448, 151)
        Me._LabValue_60.Name = "_LabValue_60"
        Me._LabValue_60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_60.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_60.TabIndex = 165
        Me._LabValue_60.Text = "24.00"
        Me._LabValue_59.AutoSize = True
        Me._LabValue_59.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_59.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_59, CType(59, Short))
        Me._LabValue_59.Location = New System.Drawing.Point(448, 172)
        Me._LabValue_59.Name = "_LabValue_59"
        Me._LabValue_59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_59.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_59.TabIndex = 164
        Me._LabValue_59.Text = "26.00"
        Me._LabValue_58.AutoSize = True
        Me._LabValue_58.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_58.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_58, CType(58, Short))
        Me._LabValue_58.Location = New System.Drawing.Point(448, 194)
        Me._LabValue_58.Name = "_LabValue_58"
        Me._LabValue_58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_58.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_58.TabIndex = 163
        Me._LabValue_58.Text = "29.00"
        Me._LabValue_57.AutoSize = True
        Me._LabValue_57.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_57.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_57, CType(57, Short))
        Me._LabValue_57.Location = New System.Drawing.Point(448, 216)
        Me._LabValue_57.Name = "_LabValue_57"
        Me._LabValue_57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_57.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_57.TabIndex = 162
        Me._LabValue_57.Text = "35.00"
        Me._LabValue_56.AutoSize = True
        Me._LabValue_56.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_56.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_56, CType(56, Short))
        Me._LabValue_56.Location = New System.Drawing.Point(448, 240)
        Me._LabValue_56.Name = "_LabValue_56"
        Me._LabValue_56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_56.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_56.TabIndex = 161
        Me._LabValue_56.Text = "37.00"
        Me._LabValue_55.AutoSize = True
        Me._LabValue_55.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_55.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(_LabValue_55, CType(55, Short))
        Me._LabValue_55.Location = New System.Drawing.Point(205, 263)
        Me._LabValue_55.Name = "_LabValue_55"
        Me._LabValue_55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_55.Size = New System.Drawing.Size(35, 12)
        Me._LabValue_55.TabIndex = 160
        Me._LabValue_55.Text = "13.00"
        Me._LabValue_54.AutoSize = True
    End Sub
#End Region
End Class
