Partial Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Me._LabValue1_212.Location = New System.Drawing.Point(534, 643)
        Me._LabValue1_212.Name = "_LabValue1_212"
        Me._LabValue1_212.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_212.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_212.TabIndex = 274
        Me._LabValue1_212.Tag = "1"
        Me._LabValue1_212.Text = "359.9"
        Me._LabValue1_211.AutoSize = True
        Me._LabValue1_211.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_211.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_211.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_211.Location = New System.Drawing.Point(461, 643)
        Me._LabValue1_211.Name = "_LabValue1_211"
        Me._LabValue1_211.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_211.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_211.TabIndex = 273
        Me._LabValue1_211.Tag = "1"
        Me._LabValue1_211.Text = "514.3"
        Me._LabValue1_210.AutoSize = True
        Me._LabValue1_210.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_210.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_210.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_210.Location = New System.Drawing.Point(387, 643)
        Me._LabValue1_210.Name = "_LabValue1_210"
        Me._LabValue1_210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_210.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_210.TabIndex = 272
        Me._LabValue1_210.Tag = "1"
        Me._LabValue1_210.Text = "1799.9"
        Me._Line5_17.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_17.Location = New System.Drawing.Point(15, 267)
        Me._Line5_17.Name = "_Line5_17"
        Me._Line5_17.Size = New System.Drawing.Size(735, 1)
        Me._Line5_17.TabIndex = 508
        Me._Line5_16.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_16.Location = New System.Drawing.Point(16, 387)
        Me._Line5_16.Name = "_Line5_16"
        Me._Line5_16.Size = New System.Drawing.Size(735, 1)
        Me._Line5_16.TabIndex = 509
        Me._Line5_15.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_15.Location = New System.Drawing.Point(19, 511)
        Me._Line5_15.Name = "_Line5_15"
        Me._Line5_15.Size = New System.Drawing.Size(735, 1)
        Me._Line5_15.TabIndex = 510
        Me._l_3.BackColor = System.Drawing.Color.Red
        Me._l_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._l_3.ForeColor = System.Drawing.Color.Black
        Me._l_3.Location = New System.Drawing.Point(20, 661)
        Me._l_3.Name = "_l_3"
        Me._l_3.Size = New System.Drawing.Size(730, 1)
        Me._l_3.TabIndex = 511
        Me._l_3.Text = "_l_3"
        Me._Label1_19.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_19.Location = New System.Drawing.Point(47, 677)
        Me._Label1_19.Name = "_Label1_19"
        Me._Label1_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_19.Size = New System.Drawing.Size(644, 23)
        Me._Label1_19.TabIndex = 271
        Me._Label1_19.Text = "表列钢丝绳公称抗拉强度系以1400MPa为准，当抗拉强度为其它数值时，容许拉力可按下述进行换算："
        Me._Label1_18.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_18.Location = New System.Drawing.Point(13, 702)
        Me._Label1_18.Name = "_Label1_18"
        Me._Label1_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_18.Size = New System.Drawing.Size(644, 23)
        Me._Label1_18.TabIndex = 270
        Me._Label1_18.Text = "[例]直径为19.5mm的6×37+1钢丝绳，公称抗拉强度为1850MPa，K＝8时，求其容许拉力？"
        Me._lblTitle_22.AutoSize = True
        Me._lblTitle_22.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_22.Location = New System.Drawing.Point(132, 730)
        Me._lblTitle_22.Name = "_lblTitle_22"
        Me._lblTitle_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_22.Size = New System.Drawing.Size(137, 12)
        Me._lblTitle_22.TabIndex = 269
        Me._lblTitle_22.Text = "20.2×1850/1400=26.7kN"
        Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_1.Controls.Add(Me._lblTitle_21)
        Me._Frame1_1.Controls.Add(Me._Label1_17)
        Me._Frame1_1.Controls.Add(Me._Label1_16)
        Me._Frame1_1.Controls.Add(Me._l_2)
        Me._Frame1_1.Controls.Add(Me._Line5_14)
        Me._Frame1_1.Controls.Add(Me._Line5_13)
        Me._Frame1_1.Controls.Add(Me._Line5_12)
        Me._Frame1_1.Controls.Add(Me._LabValue1_209)
        Me._Frame1_1.Controls.Add(Me._LabValue1_208)
        Me._Frame1_1.Controls.Add(Me._LabValue1_207)
        Me._Frame1_1.Controls.Add(Me._LabValue1_206)
        Me._Frame1_1.Controls.Add(Me._LabValue1_205)
        Me._Frame1_1.Controls.Add(Me._LabValue1_204)
        Me._Frame1_1.Controls.Add(Me._LabValue1_203)
        Me._Frame1_1.Controls.Add(Me._LabValue1_202)
        Me._Frame1_1.Controls.Add(Me._LabValue1_201)
        Me._Frame1_1.Controls.Add(Me._LabValue1_200)
        Me._Frame1_1.Controls.Add(Me._LabValue1_199)
        Me._Frame1_1.Controls.Add(Me._LabValue1_198)
        Me._Frame1_1.Controls.Add(Me._LabValue1_197)
        Me._Frame1_1.Controls.Add(Me._LabValue1_196)
        Me._Frame1_1.Controls.Add(Me._LabValue1_195)
        Me._Frame1_1.Controls.Add(Me._LabValue1_194)
        Me._Frame1_1.Controls.Add(Me._LabValue1_193)
        Me._Frame1_1.Controls.Add(Me._LabValue1_192)
        Me._Frame1_1.Controls.Add(Me._LabValue1_191)
        Me._Frame1_1.Controls.Add(Me._LabValue1_190)
        Me._Frame1_1.Controls.Add(Me._LabValue1_189)
        Me._Frame1_1.Controls.Add(Me._LabValue1_188)
        Me._Frame1_1.Controls.Add(Me._LabValue1_187)
        Me._Frame1_1.Controls.Add(Me._LabValue1_186)
        Me._Frame1_1.Controls.Add(Me._LabValue1_185)
        Me._Frame1_1.Controls.Add(Me._LabValue1_184)
        Me._Frame1_1.Controls.Add(Me._LabValue1_183)
        Me._Frame1_1.Controls.Add(Me._LabValue1_182)
        Me._Frame1_1.Controls.Add(Me._LabValue1_181)
        Me._Frame1_1.Controls.Add(Me._LabValue1_180)
        Me._Frame1_1.Controls.Add(Me._LabValue1_179)
        Me._Frame1_1.Controls.Add(Me._LabValue1_178)
        Me._Frame1_1.Controls.Add(Me._LabValue1_177)
        Me._Frame1_1.Controls.Add(Me._LabValue1_176)
        Me._Frame1_1.Controls.Add(Me._LabValue1_175)
        Me._Frame1_1.Controls.Add(Me._LabValue1_174)
        Me._Frame1_1.Controls.Add(Me._LabValue1_173)
        Me._Frame1_1.Controls.Add(Me._LabValue1_172)
        Me._Frame1_1.Controls.Add(Me._LabValue1_171)
        Me._Frame1_1.Controls.Add(Me._LabValue1_170)
        Me._Frame1_1.Controls.Add(Me._LabValue1_169)
        Me._Frame1_1.Controls.Add(Me._LabValue1_168)
        Me._Frame1_1.Controls.Add(Me._LabValue1_167)
        Me._Frame1_1.Controls.Add(Me._LabValue1_166)
        Me._Frame1_1.Controls.Add(Me._LabValue1_165)
        Me._Frame1_1.Controls.Add(Me._LabValue1_164)
        Me._Frame1_1.Controls.Add(Me._LabValue1_163)
        Me._Frame1_1.Controls.Add(Me._LabValue1_162)
        Me._Frame1_1.Controls.Add(Me._LabValue1_161)
        Me._Frame1_1.Controls.Add(Me._LabValue1_160)
        Me._Frame1_1.Controls.Add(Me._LabValue1_159)
        Me._Frame1_1.Controls.Add(Me._LabValue1_158)
        Me._Frame1_1.Controls.Add(Me._LabValue1_157)
        Me._Frame1_1.Controls.Add(Me._LabValue1_156)
        Me._Frame1_1.Controls.Add(Me._LabValue1_155)
        Me._Frame1_1.Controls.Add(Me._LabValue1_154)
        Me._Frame1_1.Controls.Add(Me._LabValue1_153)
        Me._Frame1_1.Controls.Add(Me._LabValue1_152)
        Me._Frame1_1.Controls.Add(Me._LabValue1_151)
        Me._Frame1_1.Controls.Add(Me._LabValue1_150)
        Me._Frame1_1.Controls.Add(Me._LabValue1_149)
        Me._Frame1_1.Controls.Add(Me._LabValue1_148)
        Me._Frame1_1.Controls.Add(Me._LabValue1_147)
        Me._Frame1_1.Controls.Add(Me._LabValue1_146)
        Me._Frame1_1.Controls.Add(Me._LabValue1_145)
        Me._Frame1_1.Controls.Add(Me._LabValue1_144)
        Me._Frame1_1.Controls.Add(Me._LabValue1_143)
        Me._Frame1_1.Controls.Add(Me._LabValue1_142)
        Me._Frame1_1.Controls.Add(Me._LabValue1_141)
        Me._Frame1_1.Controls.Add(Me._LabValue1_140)
        Me._Frame1_1.Controls.Add(Me._LabValue1_139)
        Me._Frame1_1.Controls.Add(Me._LabValue1_138)
        Me._Frame1_1.Controls.Add(Me._LabValue1_137)
        Me._Frame1_1.Controls.Add(Me._LabValue1_136)
        Me._Frame1_1.Controls.Add(Me._LabValue1_135)
        Me._Frame1_1.Controls.Add(Me._LabValue1_134)
        Me._Frame1_1.Controls.Add(Me._LabValue1_133)
        Me._Frame1_1.Controls.Add(Me._LabValue1_132)
        Me._Frame1_1.Controls.Add(Me._LabValue1_131)
        Me._Frame1_1.Controls.Add(Me._LabValue1_130)
        Me._Frame1_1.Controls.Add(Me._LabValue1_129)
        Me._Frame1_1.Controls.Add(Me._LabValue1_128)
        Me._Frame1_1.Controls.Add(Me._LabValue1_127)
        Me._Frame1_1.Controls.Add(Me._LabValue1_126)
        Me._Frame1_1.Controls.Add(Me._LabValue1_125)
        Me._Frame1_1.Controls.Add(Me._LabValue1_124)
        Me._Frame1_1.Controls.Add(Me._LabValue1_123)
        Me._Frame1_1.Controls.Add(Me._LabValue1_122)
        Me._Frame1_1.Controls.Add(Me._LabValue1_121)
        Me._Frame1_1.Controls.Add(Me._LabValue1_120)
        Me._Frame1_1.Controls.Add(Me._LabValue1_119)
        Me._Frame1_1.Controls.Add(Me._LabValue1_118)
        Me._Frame1_1.Controls.Add(Me._LabValue1_117)
        Me._Frame1_1.Controls.Add(Me._LabValue1_116)
        Me._Frame1_1.Controls.Add(Me._LabValue1_115)
        Me._Frame1_1.Controls.Add(Me._LabValue1_114)
        Me._Frame1_1.Controls.Add(Me._LabValue1_113)
        Me._Frame1_1.Controls.Add(Me._LabValue1_112)
        Me._Frame1_1.Controls.Add(Me._LabValue1_111)
        Me._Frame1_1.Controls.Add(Me._LabValue1_110)
        Me._Frame1_1.Controls.Add(Me._LabValue1_109)
        Me._Frame1_1.Controls.Add(Me._LabValue1_108)
        Me._Frame1_1.Controls.Add(Me._LabValue1_107)
        Me._Frame1_1.Controls.Add(Me._LabValue1_106)
        Me._Frame1_1.Controls.Add(Me._LabValue1_105)
        Me._Frame1_1.Controls.Add(Me._LabValue1_104)
        Me._Frame1_1.Controls.Add(Me._LabValue1_103)
        Me._Frame1_1.Controls.Add(Me._LabValue1_102)
        Me._Frame1_1.Controls.Add(Me._LabValue1_101)
        Me._Frame1_1.Controls.Add(Me._LabValue1_100)
        Me._Frame1_1.Controls.Add(Me._LabValue1_99)
        Me._Frame1_1.Controls.Add(Me._LabValue1_98)
        Me._Frame1_1.Controls.Add(Me._LabValue1_97)
        Me._Frame1_1.Controls.Add(Me._LabValue1_96)
        Me._Frame1_1.Controls.Add(Me._LabValue1_95)
        Me._Frame1_1.Controls.Add(Me._LabValue1_94)
        Me._Frame1_1.Controls.Add(Me._LabValue1_93)
        Me._Frame1_1.Controls.Add(Me._LabValue1_92)
        Me._Frame1_1.Controls.Add(Me._LabValue1_91)
        Me._Frame1_1.Controls.Add(Me._LabValue1_90)
        Me._Frame1_1.Controls.Add(Me._LabValue1_89)
        Me._Frame1_1.Controls.Add(Me._LabValue1_88)
        Me._Frame1_1.Controls.Add(Me._LabValue1_87)
        Me._Frame1_1.Controls.Add(Me._LabValue1_86)
        Me._Frame1_1.Controls.Add(Me._LabValue1_85)
        Me._Frame1_1.Controls.Add(Me._LabValue1_84)
        Me._Frame1_1.Controls.Add(Me._LabValue1_83)
        Me._Frame1_1.Controls.Add(Me._LabValue1_82)
        Me._Frame1_1.Controls.Add(Me._LabValue1_81)
        Me._Frame1_1.Controls.Add(Me._LabValue1_80)
        Me._Frame1_1.Controls.Add(Me._LabValue1_79)
        Me._Frame1_1.Controls.Add(Me._LabValue1_78)
        Me._Frame1_1.Controls.Add(Me._LabValue1_77)
        Me._Frame1_1.Controls.Add(Me._LabValue1_76)
        Me._Frame1_1.Controls.Add(Me._LabValue1_75)
        Me._Frame1_1.Controls.Add(Me._LabValue1_74)
        Me._Frame1_1.Controls.Add(Me._LabValue1_73)
        Me._Frame1_1.Controls.Add(Me._LabValue1_72)
        Me._Frame1_1.Controls.Add(Me._LabValue1_71)
        Me._Frame1_1.Controls.Add(Me._LabValue1_70)
        Me._Frame1_1.Controls.Add(Me._LabValue1_69)
        Me._Frame1_1.Controls.Add(Me._LabValue1_68)
        Me._Frame1_1.Controls.Add(Me._LabValue1_67)
        Me._Frame1_1.Controls.Add(Me._LabValue1_66)
        Me._Frame1_1.Controls.Add(Me._LabValue1_65)
        Me._Frame1_1.Controls.Add(Me._LabValue1_64)
        Me._Frame1_1.Controls.Add(Me._LabValue1_63)
        Me._Frame1_1.Controls.Add(Me._LabValue1_62)
        Me._Frame1_1.Controls.Add(Me._LabValue1_61)
        Me._Frame1_1.Controls.Add(Me._LabValue1_60)
        Me._Frame1_1.Controls.Add(Me._LabValue1_59)
        Me._Frame1_1.Controls.Add(Me._LabValue1_58)
        Me._Frame1_1.Controls.Add(Me._LabValue1_57)
        Me._Frame1_1.Controls.Add(Me._LabValue1_56)
        Me._Frame1_1.Controls.Add(Me._LabValue1_55)
        Me._Frame1_1.Controls.Add(Me._LabValue1_54)
        Me._Frame1_1.Controls.Add(Me._LabValue1_48)
        Me._Frame1_1.Controls.Add(Me._LabValue1_47)
        Me._Frame1_1.Controls.Add(Me._LabValue1_46)
        Me._Frame1_1.Controls.Add(Me._LabValue1_45)
        Me._Frame1_1.Controls.Add(Me._LabValue1_44)
        Me._Frame1_1.Controls.Add(Me._LabValue1_43)
        Me._Frame1_1.Controls.Add(Me._LabValue1_42)
        Me._Frame1_1.Controls.Add(Me._LabValue1_41)
        Me._Frame1_1.Controls.Add(Me._LabValue1_40)
        Me._Frame1_1.Controls.Add(Me._LabValue1_39)
        Me._Frame1_1.Controls.Add(Me._LabValue1_38)
        Me._Frame1_1.Controls.Add(Me._LabValue1_37)
        Me._Frame1_1.Controls.Add(Me._LabValue1_36)
        Me._Frame1_1.Controls.Add(Me._LabValue1_35)
        Me._Frame1_1.Controls.Add(Me._LabValue1_34)
        Me._Frame1_1.Controls.Add(Me._LabValue1_33)
        Me._Frame1_1.Controls.Add(Me._LabValue1_32)
        Me._Frame1_1.Controls.Add(Me._LabValue1_31)
        Me._Frame1_1.Controls.Add(Me._LabValue1_30)
        Me._Frame1_1.Controls.Add(Me._LabValue1_29)
        Me._Frame1_1.Controls.Add(Me._LabValue1_28)
        Me._Frame1_1.Controls.Add(Me._LabValue1_27)
        Me._Frame1_1.Controls.Add(Me._LabValue1_26)
        Me._Frame1_1.Controls.Add(Me._LabValue1_25)
        Me._Frame1_1.Controls.Add(Me._LabValue1_24)
        Me._Frame1_1.Controls.Add(Me._LabValue1_23)
        Me._Frame1_1.Controls.Add(Me._LabValue1_22)
        Me._Frame1_1.Controls.Add(Me._LabValue1_21)
        Me._Frame1_1.Controls.Add(Me._LabValue1_20)
        Me._Frame1_1.Controls.Add(Me._LabValue1_19)
        Me._Frame1_1.Controls.Add(Me._LabValue1_18)
        Me._Frame1_1.Controls.Add(Me._LabValue1_17)
        Me._Frame1_1.Controls.Add(Me._LabValue1_16)
        Me._Frame1_1.Controls.Add(Me._LabValue1_15)
        Me._Frame1_1.Controls.Add(Me._LabValue1_14)
        Me._Frame1_1.Controls.Add(Me._LabValue1_13)
        Me._Frame1_1.Controls.Add(Me._LabValue1_12)
        Me._Frame1_1.Controls.Add(Me._LabValue1_11)
        Me._Frame1_1.Controls.Add(Me._LabValue1_10)
        Me._Frame1_1.Controls.Add(Me._LabValue1_9)
        Me._Frame1_1.Controls.Add(Me._LabValue1_8)
        Me._Frame1_1.Controls.Add(Me._LabValue1_7)
        Me._Frame1_1.Controls.Add(Me._LabValue1_6)
        Me._Frame1_1.Controls.Add(Me._LabValue1_5)
        Me._Frame1_1.Controls.Add(Me._LabValue1_4)
        Me._Frame1_1.Controls.Add(Me._LabValue1_3)
        Me._Frame1_1.Controls.Add(Me._LabValue1_2)
        Me._Frame1_1.Controls.Add(Me._LabValue1_1)
        Me._Frame1_1.Controls.Add(Me._LabValue1_0)
        Me._Frame1_1.Controls.Add(Me._LabValue1_49)
        Me._Frame1_1.Controls.Add(Me._LabValue1_50)
        Me._Frame1_1.Controls.Add(Me._LabValue1_51)
        Me._Frame1_1.Controls.Add(Me._LabValue1_52)
        Me._Frame1_1.Controls.Add(Me._LabValue1_53)
        Me._Frame1_1.Controls.Add(Me._lblTitle_20)
        Me._Frame1_1.Controls.Add(Me._lblTitle_19)
        Me._Frame1_1.Controls.Add(Me._Line6_7)
        Me._Frame1_1.Controls.Add(Me._lblTitle_18)
        Me._Frame1_1.Controls.Add(Me._Line6_6)
        Me._Frame1_1.Controls.Add(Me._lblTitle_17)
        Me._Frame1_1.Controls.Add(Me._Line6_5)
        Me._Frame1_1.Controls.Add(Me._lblTitle_16)
        Me._Frame1_1.Controls.Add(Me._Line6_4)
        Me._Frame1_1.Controls.Add(Me._lblTitle_15)
        Me._Frame1_1.Controls.Add(Me._lblTitle_14)
        Me._Frame1_1.Controls.Add(Me._lblTitle_13)
        Me._Frame1_1.Controls.Add(Me._lblTitle_12)
        Me._Frame1_1.Controls.Add(Me._Line6_3)
        Me._Frame1_1.Controls.Add(Me._lblTitle_11)
        Me._Frame1_1.Controls.Add(Me._lblTitle_10)
        Me._Frame1_1.Controls.Add(Me._lblTitle_9)
        Me._Frame1_1.Controls.Add(Me._lblTitle_8)
        Me._Frame1_1.Controls.Add(Me._lblTitle_7)
        Me._Frame1_1.Controls.Add(Me._lblTitle_6)
        Me._Frame1_1.Controls.Add(Me._lblTitle_5)
        Me._Frame1_1.Controls.Add(Me._lblTitle_4)
        Me._Frame1_1.Controls.Add(Me._lblTitle_3)
        Me._Frame1_1.Controls.Add(Me._lblTitle_2)
        Me._Frame1_1.Controls.Add(Me._lblTitle_0)
        Me._Frame1_1.Controls.Add(Me._lblTitle_1)
        Me._Frame1_1.Controls.Add(Me._Line5_11)
        Me._Frame1_1.Controls.Add(Me._Line6_2)
        Me._Frame1_1.Controls.Add(Me._Line6_1)
        Me._Frame1_1.Controls.Add(Me._Line6_0)
        Me._Frame1_1.Controls.Add(Me._Line5_10)
        Me._Frame1_1.Controls.Add(Me._Line5_8)
        Me._Frame1_1.Controls.Add(Me._Line6_9)
        Me._Frame1_1.Controls.Add(Me._Line5_9)
        Me._Frame1_1.Controls.Add(Me._l_1)
        Me._Frame1_1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_1.Location = New System.Drawing.Point(796, 24)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(787, 751)
        Me._Frame1_1.TabIndex = 753
        Me._Frame1_1.TabStop = False
        Me._Frame1_1.Text = "钢丝绳的允许拉力　　　(　6×19+1　钢丝绳容许拉力)"
        Me._lblTitle_21.AutoSize = True
        Me._lblTitle_21.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_21.Location = New System.Drawing.Point(164, 728)
        Me._lblTitle_21.Name = "_lblTitle_21"
        Me._lblTitle_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_21.Size = New System.Drawing.Size(137, 12)
        Me._lblTitle_21.TabIndex = 267
        Me._lblTitle_21.Text = "17.2×1550/1400=19.0kN"
        Me._Label1_17.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_17.Location = New System.Drawing.Point(21, 709)
        Me._Label1_17.Name = "_Label1_17"
        Me._Label1_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_17.Size = New System.Drawing.Size(644, 23)
        Me._Label1_17.TabIndex = 266
        Me._Label1_17.Text = "[例]直径为14mm的6×19+1钢丝绳，公称抗拉强度为1550MPa，K＝5时，求其容许拉力？"
        Me._Label1_16.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_16.Location = New System.Drawing.Point(55, 684)
        Me._Label1_16.Name = "_Label1_16"
        Me._Label1_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_16.Size = New System.Drawing.Size(644, 24)
        Me._Label1_16.TabIndex = 265
        Me._Label1_16.Text = "表列钢丝绳公称抗拉强度系以1400MPa为准，当抗拉强度为其它数值时，容许拉力可按下述进行换算："
        Me._l_2.BackColor = System.Drawing.Color.Red
        Me._l_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._l_2.ForeColor = System.Drawing.Color.Black
        Me._l_2.Location = New System.Drawing.Point(20, 667)
        Me._l_2.Name = "_l_2"
        Me._l_2.Size = New System.Drawing.Size(730, 1)
        Me._l_2.TabIndex = 268
        Me._l_2.Text = "_l_2"
        Me._Line5_14.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_14.Location = New System.Drawing.Point(19, 519)
        Me._Line5_14.Name = "_Line5_14"
        Me._Line5_14.Size = New System.Drawing.Size(735, 1)
        Me._Line5_14.TabIndex = 269
        Me._Line5_13.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_13.Location = New System.Drawing.Point(16, 393)
        Me._Line5_13.Name = "_Line5_13"
        Me._Line5_13.Size = New System.Drawing.Size(735, 1)
        Me._Line5_13.TabIndex = 270
        Me._Line5_12.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_12.Location = New System.Drawing.Point(15, 267)
        Me._Line5_12.Name = "_Line5_12"
        Me._Line5_12.Size = New System.Drawing.Size(735, 1)
        Me._Line5_12.TabIndex = 271
        Me._LabValue1_209.AutoSize = True
        Me._LabValue1_209.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_209.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_209.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_209.Location = New System.Drawing.Point(387, 649)
        Me._LabValue1_209.Name = "_LabValue1_209"
        Me._LabValue1_209.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_209.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_209.TabIndex = 264
        Me._LabValue1_209.Tag = "1"
        Me._LabValue1_209.Text = "956.3"
        Me._LabValue1_208.AutoSize = True
        Me._LabValue1_208.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_208.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_208.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_208.Location = New System.Drawing.Point(461, 649)
        Me._LabValue1_208.Name = "_LabValue1_208"
        Me._LabValue1_208.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_208.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_208.TabIndex = 263
        Me._LabValue1_208.Tag = "1"
        Me._LabValue1_208.Text = "273.2"
        Me._LabValue1_207.AutoSize = True
        Me._LabValue1_207.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_207.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_207.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_207.Location = New System.Drawing.Point(534, 649)
        Me._LabValue1_207.Name = "_LabValue1_207"
        Me._LabValue1_207.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_207.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_207.TabIndex = 262
        Me._LabValue1_207.Tag = "1"
        Me._LabValue1_207.Text = "191.3"
        Me._LabValue1_206.AutoSize = True
        Me._LabValue1_206.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_206.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_206.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_206.Location = New System.Drawing.Point(610, 649)
        Me._LabValue1_206.Name = "_LabValue1_206"
        Me._LabValue1_206.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_206.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_206.TabIndex = 261
        Me._LabValue1_206.Tag = "1"
        Me._LabValue1_206.Text = "119.5"
        Me._LabValue1_205.AutoSize = True
        Me._LabValue1_205.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_205.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_205.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_205.Location = New System.Drawing.Point(685, 649)
        Me._LabValue1_205.Name = "_LabValue1_205"
        Me._LabValue1_205.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_205.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_205.TabIndex = 260
        Me._LabValue1_205.Tag = "1"
        Me._LabValue1_205.Text = "95.6"
        Me._LabValue1_204.AutoSize = True
        Me._LabValue1_204.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_204.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_204.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_204.Location = New System.Drawing.Point(23, 649)
        Me._LabValue1_204.Name = "_LabValue1_204"
        Me._LabValue1_204.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_204.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_204.TabIndex = 259
        Me._LabValue1_204.Tag = "1"
        Me._LabValue1_204.Text = "46.0"
        Me._LabValue1_203.AutoSize = True
        Me._LabValue1_203.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_203.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_203.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_203.Location = New System.Drawing.Point(92, 649)
        Me._LabValue1_203.Name = "_LabValue1_203"
        Me._LabValue1_203.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_203.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_203.TabIndex = 258
        Me._LabValue1_203.Tag = "1"
        Me._LabValue1_203.Text = "3.0"
        Me._LabValue1_202.AutoSize = True
        Me._LabValue1_202.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_202.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_202.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_202.Location = New System.Drawing.Point(156, 649)
        Me._LabValue1_202.Name = "_LabValue1_202"
        Me._LabValue1_202.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_202.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_202.TabIndex = 257
        Me._LabValue1_202.Tag = "1"
        Me._LabValue1_202.Text = "805.41"
        Me._LabValue1_201.AutoSize = True
        Me._LabValue1_201.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_201.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_201.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_201.Location = New System.Drawing.Point(225, 649)
        Me._LabValue1_201.Name = "_LabValue1_201"
        Me._LabValue1_201.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_201.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_201.TabIndex = 256
        Me._LabValue1_201.Tag = "1"
        Me._LabValue1_201.Text = "761.1"
        Me._LabValue1_200.AutoSize = True
        Me._LabValue1_200.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_200.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_200.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_200.Location = New System.Drawing.Point(307, 649)
        Me._LabValue1_200.Name = "_LabValue1_200"
        Me._LabValue1_200.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_200.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_200.TabIndex = 255
        Me._LabValue1_200.Tag = "1"
        Me._LabValue1_200.Text = "1125.0"
        Me._LabValue1_199.AutoSize = True
        Me._LabValue1_199.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_199.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_199.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_199.Location = New System.Drawing.Point(387, 625)
        Me._LabValue1_199.Name = "_LabValue1_199"
        Me._LabValue1_199.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_199.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_199.TabIndex = 254
        Me._LabValue1_199.Tag = "1"
        Me._LabValue1_199.Text = "834.7"
        Me._LabValue1_198.AutoSize = True
        Me._LabValue1_198.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_198.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_198.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_198.Location = New System.Drawing.Point(461, 625)
        Me._LabValue1_198.Name = "_LabValue1_198"
        Me._LabValue1_198.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_198.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_198.TabIndex = 253
        Me._LabValue1_198.Tag = "1"
        Me._LabValue1_198.Text = "238.5"
        Me._LabValue1_197.AutoSize = True
        Me._LabValue1_197.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_197.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_197.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_197.Location = New System.Drawing.Point(535, 625)
        Me._LabValue1_197.Name = "_LabValue1_197"
        Me._LabValue1_197.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_197.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_197.TabIndex = 252
        Me._LabValue1_197.Tag = "1"
        Me._LabValue1_197.Text = "166.9"
        Me._LabValue1_196.AutoSize = True
        Me._LabValue1_196.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_196.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_196.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_196.Location = New System.Drawing.Point(610, 625)
        Me._LabValue1_196.Name = "_LabValue1_196"
        Me._LabValue1_196.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_196.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_196.TabIndex = 251
        Me._LabValue1_196.Tag = "1"
        Me._LabValue1_196.Text = "104.3"
        Me._LabValue1_195.AutoSize = True
        Me._LabValue1_195.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_195.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_195.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_195.Location = New System.Drawing.Point(685, 625)
        Me._LabValue1_195.Name = "_LabValue1_195"
        Me._LabValue1_195.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_195.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_195.TabIndex = 250
        Me._LabValue1_195.Tag = "1"
        Me._LabValue1_195.Text = "83.5"
        Me._LabValue1_194.AutoSize = True
        Me._LabValue1_194.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_194.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_194.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_194.Location = New System.Drawing.Point(24, 625)
        Me._LabValue1_194.Name = "_LabValue1_194"
        Me._LabValue1_194.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_194.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_194.TabIndex = 249
        Me._LabValue1_194.Tag = "1"
        Me._LabValue1_194.Text = "43.0"
        Me._LabValue1_193.AutoSize = True
        Me._LabValue1_193.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_193.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_193.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_193.Location = New System.Drawing.Point(93, 625)
        Me._LabValue1_193.Name = "_LabValue1_193"
        Me._LabValue1_193.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_193.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_193.TabIndex = 248
        Me._LabValue1_193.Tag = "1"
        Me._LabValue1_193.Text = "2.8"
        Me._LabValue1_192.AutoSize = True
        Me._LabValue1_192.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_192.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_192.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_192.Location = New System.Drawing.Point(157, 625)
        Me._LabValue1_192.Name = "_LabValue1_192"
        Me._LabValue1_192.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_192.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_192.TabIndex = 247
        Me._LabValue1_192.Tag = "1"
        Me._LabValue1_192.Text = "701.60"
        Me._LabValue1_191.AutoSize = True
        Me._LabValue1_191.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_191.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_191.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_191.Location = New System.Drawing.Point(226, 625)
        Me._LabValue1_191.Name = "_LabValue1_191"
        Me._LabValue1_191.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_191.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_191.TabIndex = 246
        Me._LabValue1_191.Tag = "1"
        Me._LabValue1_191.Text = "653.0"
        Me._LabValue1_190.AutoSize = True
        Me._LabValue1_190.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_190.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_190.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_190.Location = New System.Drawing.Point(308, 625)
        Me._LabValue1_190.Name = "_LabValue1_190"
        Me._LabValue1_190.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_190.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_190.TabIndex = 245
        Me._LabValue1_190.Tag = "1"
        Me._LabValue1_190.Text = "982.0"
        Me._LabValue1_189.AutoSize = True
        Me._LabValue1_189.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_189.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_189.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_189.Location = New System.Drawing.Point(388, 600)
        Me._LabValue1_189.Name = "_LabValue1_189"
        Me._LabValue1_189.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_189.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_189.TabIndex = 244
        Me._LabValue1_189.Tag = "1"
        Me._LabValue1_189.Text = "719.5"
        Me._LabValue1_188.AutoSize = True
        Me._LabValue1_188.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_188.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_188.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_188.Location = New System.Drawing.Point(462, 600)
        Me._LabValue1_188.Name = "_LabValue1_188"
        Me._LabValue1_188.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_188.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_188.TabIndex = 243
        Me._LabValue1_188.Tag = "1"
        Me._LabValue1_188.Text = "205.6"
        Me._LabValue1_187.AutoSize = True
        Me._LabValue1_187.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_187.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_187.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_187.Location = New System.Drawing.Point(535, 600)
        Me._LabValue1_187.Name = "_LabValue1_187"
        Me._LabValue1_187.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_187.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_187.TabIndex = 242
        Me._LabValue1_187.Tag = "1"
        Me._LabValue1_187.Text = "143.9"
        Me._LabValue1_186.AutoSize = True
        Me._LabValue1_186.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_186.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_186.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_186.Location = New System.Drawing.Point(611, 600)
        Me._LabValue1_186.Name = "_LabValue1_186"
        Me._LabValue1_186.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_186.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_186.TabIndex = 241
        Me._LabValue1_186.Tag = "1"
        Me._LabValue1_186.Text = "89.9"
        Me._LabValue1_185.AutoSize = True
        Me._LabValue1_185.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_185.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_185.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_185.Location = New System.Drawing.Point(686, 600)
        Me._LabValue1_185.Name = "_LabValue1_185"
        Me._LabValue1_185.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_185.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_185.TabIndex = 240
        Me._LabValue1_185.Tag = "1"
        Me._LabValue1_185.Text = "72.0"
        Me._LabValue1_184.AutoSize = True
        Me._LabValue1_184.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_184.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_184.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_184.Location = New System.Drawing.Point(24, 600)
        Me._LabValue1_184.Name = "_LabValue1_184"
        Me._LabValue1_184.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_184.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_184.TabIndex = 239
        Me._LabValue1_184.Tag = "1"
        Me._LabValue1_184.Text = "40.0"
        Me._LabValue1_183.AutoSize = True
        Me._LabValue1_183.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_183.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_183.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_183.Location = New System.Drawing.Point(93, 600)
        Me._LabValue1_183.Name = "_LabValue1_183"
        Me._LabValue1_183.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_183.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_183.TabIndex = 238
        Me._LabValue1_183.Tag = "1"
        Me._LabValue1_183.Text = "2.6"
        Me._LabValue1_182.AutoSize = True
        Me._LabValue1_182.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_182.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_182.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_182.Location = New System.Drawing.Point(157, 600)
        Me._LabValue1_182.Name = "_LabValue1_182"
        Me._LabValue1_182.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_182.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_182.TabIndex = 237
        Me._LabValue1_182.Tag = "1"
        Me._LabValue1_182.Text = "604.95"
        Me._LabValue1_181.AutoSize = True
        Me._LabValue1_181.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_181.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_181.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_181.Location = New System.Drawing.Point(226, 600)
        Me._LabValue1_181.Name = "_LabValue1_181"
        Me._LabValue1_181.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_181.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_181.TabIndex = 236
        Me._LabValue1_181.Tag = "1"
        Me._LabValue1_181.Text = "571.7"
        Me._LabValue1_180.AutoSize = True
        Me._LabValue1_180.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_180.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_180.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_180.Location = New System.Drawing.Point(308, 600)
        Me._LabValue1_180.Name = "_LabValue1_180"
        Me._LabValue1_180.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_180.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_180.TabIndex = 235
        Me._LabValue1_180.Tag = "1"
        Me._LabValue1_180.Text = "846.5"
        Me._LabValue1_179.AutoSize = True
        Me._LabValue1_179.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_179.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_179.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_179.Location = New System.Drawing.Point(388, 576)
        Me._LabValue1_179.Name = "_LabValue1_179"
        Me._LabValue1_179.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_179.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_179.TabIndex = 234
        Me._LabValue1_179.Tag = "1"
        Me._LabValue1_179.Text = "613.3"
        Me._LabValue1_178.AutoSize = True
        Me._LabValue1_178.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_178.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_178.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_178.Location = New System.Drawing.Point(462, 576)
        Me._LabValue1_178.Name = "_LabValue1_178"
        Me._LabValue1_178.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_178.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_178.TabIndex = 233
        Me._LabValue1_178.Tag = "1"
        Me._LabValue1_178.Text = "175.2"
        Me._LabValue1_177.AutoSize = True
        Me._LabValue1_177.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_177.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_177.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_177.Location = New System.Drawing.Point(537, 576)
        Me._LabValue1_177.Name = "_LabValue1_177"
        Me._LabValue1_177.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_177.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_177.TabIndex = 232
        Me._LabValue1_177.Tag = "1"
        Me._LabValue1_177.Text = "122.7"
        Me._LabValue1_176.AutoSize = True
        Me._LabValue1_176.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_176.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_176.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_176.Location = New System.Drawing.Point(611, 576)
        Me._LabValue1_176.Name = "_LabValue1_176"
        Me._LabValue1_176.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_176.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_176.TabIndex = 231
        Me._LabValue1_176.Tag = "1"
        Me._LabValue1_176.Text = "76.7"
        Me._LabValue1_175.AutoSize = True
        Me._LabValue1_175.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_175.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_175.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_175.Location = New System.Drawing.Point(686, 576)
        Me._LabValue1_175.Name = "_LabValue1_175"
        Me._LabValue1_175.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_175.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_175.TabIndex = 230
        Me._LabValue1_175.Tag = "1"
        Me._LabValue1_175.Text = "61.3"
        Me._LabValue1_174.AutoSize = True
        Me._LabValue1_174.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_174.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_174.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_174.Location = New System.Drawing.Point(26, 576)
        Me._LabValue1_174.Name = "_LabValue1_174"
        Me._LabValue1_174.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_174.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_174.TabIndex = 229
        Me._LabValue1_174.Tag = "1"
        Me._LabValue1_174.Text = "37.0"
        Me._LabValue1_173.AutoSize = True
        Me._LabValue1_173.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_173.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_173.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_173.Location = New System.Drawing.Point(94, 576)
        Me._LabValue1_173.Name = "_LabValue1_173"
        Me._LabValue1_173.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_173.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_173.TabIndex = 228
        Me._LabValue1_173.Tag = "1"
        Me._LabValue1_173.Text = "2.4"
        Me._LabValue1_172.AutoSize = True
        Me._LabValue1_172.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_172.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_172.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_172.Location = New System.Drawing.Point(159, 576)
        Me._LabValue1_172.Name = "_LabValue1_172"
        Me._LabValue1_172.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_172.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_172.TabIndex = 227

    End Sub
#End Region
End Class
