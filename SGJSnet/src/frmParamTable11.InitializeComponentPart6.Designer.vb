Partial Class frmParamTable11
    Inherits System.Windows.Forms.Form
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Me._lblTitle_57.AutoSize = True
        Me._lblTitle_57.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_57.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_57.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_57, CType(57, Short))
        Me._lblTitle_57.Location = New System.Drawing.Point(22, 105)
        Me._lblTitle_57.Name = "_lblTitle_57"
        Me._lblTitle_57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_57.Size = New System.Drawing.Size(257, 12)
        Me._lblTitle_57.TabIndex = 100
        Me._lblTitle_57.Text = "易渗透的保温材料内加一层不易渗透的保温材料"
        Me._lblTitle_56.AutoSize = True
        Me._lblTitle_56.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_56.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_56.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._lblTitle_56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_56, CType(56, Short))
        Me._lblTitle_56.Location = New System.Drawing.Point(22, 129)
        Me._lblTitle_56.Name = "_lblTitle_56"
        Me._lblTitle_56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_56.Size = New System.Drawing.Size(293, 12)
        Me._lblTitle_56.TabIndex = 99
        Me._lblTitle_56.Text = "易渗透的保温材料外侧表面加一层不易渗透的保温材料"
        Me._Frame1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_2.Controls.Add(Me._lblTitle_55)
        Me._Frame1_2.Controls.Add(Me._LabValue_38)
        Me._Frame1_2.Controls.Add(Me._LabValue_37)
        Me._Frame1_2.Controls.Add(Me._LabValue_36)
        Me._Frame1_2.Controls.Add(Me._LabValue_34)
        Me._Frame1_2.Controls.Add(Me._LabValue_33)
        Me._Frame1_2.Controls.Add(Me._LabValue_32)
        Me._Frame1_2.Controls.Add(Me._LabValue_31)
        Me._Frame1_2.Controls.Add(Me._LabValue_16)
        Me._Frame1_2.Controls.Add(Me._LabValue_15)
        Me._Frame1_2.Controls.Add(Me._LabValue_30)
        Me._Frame1_2.Controls.Add(Me._LabValue_29)
        Me._Frame1_2.Controls.Add(Me._LabValue_28)
        Me._Frame1_2.Controls.Add(Me._LabValue_27)
        Me._Frame1_2.Controls.Add(Me._LabValue_26)
        Me._Frame1_2.Controls.Add(Me._LabValue_25)
        Me._Frame1_2.Controls.Add(Me._LabValue_24)
        Me._Frame1_2.Controls.Add(Me._LabValue_23)
        Me._Frame1_2.Controls.Add(Me._LabValue_22)
        Me._Frame1_2.Controls.Add(Me._LabValue_21)
        Me._Frame1_2.Controls.Add(Me._lblTitle_14)
        Me._Frame1_2.Controls.Add(Me._LabValue_20)
        Me._Frame1_2.Controls.Add(Me._LabValue_19)
        Me._Frame1_2.Controls.Add(Me._LabValue_18)
        Me._Frame1_2.Controls.Add(Me._LabValue_17)
        Me._Frame1_2.Controls.Add(Me._LabValue_14)
        Me._Frame1_2.Controls.Add(Me._LabValue_13)
        Me._Frame1_2.Controls.Add(Me._LabValue_12)
        Me._Frame1_2.Controls.Add(Me._LabValue_11)
        Me._Frame1_2.Controls.Add(Me._LabValue_10)
        Me._Frame1_2.Controls.Add(Me._LabValue_9)
        Me._Frame1_2.Controls.Add(Me._lblTitle_16)
        Me._Frame1_2.Controls.Add(Me._Line2_12)
        Me._Frame1_2.Controls.Add(Me._lblTitle_54)
        Me._Frame1_2.Controls.Add(Me._lblTitle_53)
        Me._Frame1_2.Controls.Add(Me._lblTitle_52)
        Me._Frame1_2.Controls.Add(Me._lblTitle_51)
        Me._Frame1_2.Controls.Add(Me._lblTitle_50)
        Me._Frame1_2.Controls.Add(Me._lblTitle_49)
        Me._Frame1_2.Controls.Add(Me._lblTitle_48)
        Me._Frame1_2.Controls.Add(Me._lblTitle_47)
        Me._Frame1_2.Controls.Add(Me._lblTitle_46)
        Me._Frame1_2.Controls.Add(Me._lblTitle_45)
        Me._Frame1_2.Controls.Add(Me._Line2_11)
        Me._Frame1_2.Controls.Add(Me._Line2_10)
        Me._Frame1_2.Controls.Add(Me._lblTitle_44)
        Me._Frame1_2.Controls.Add(Me._lblTitle_43)
        Me._Frame1_2.Controls.Add(Me._lblTitle_42)
        Me._Frame1_2.Controls.Add(Me._lblTitle_41)
        Me._Frame1_2.Controls.Add(Me._lblTitle_40)
        Me._Frame1_2.Controls.Add(Me._lblTitle_39)
        Me._Frame1_2.Controls.Add(Me._lblTitle_38)
        Me._Frame1_2.Controls.Add(Me._lblTitle_29)
        Me._Frame1_2.Controls.Add(Me._lblTitle_28)
        Me._Frame1_2.Controls.Add(Me._lblTitle_27)
        Me._Frame1_2.Controls.Add(Me._lblTitle_15)
        Me._Frame1_2.Controls.Add(Me._lblTitle_37)
        Me._Frame1_2.Controls.Add(Me._lblTitle_36)
        Me._Frame1_2.Controls.Add(Me._lblTitle_35)
        Me._Frame1_2.Controls.Add(Me._lblTitle_34)
        Me._Frame1_2.Controls.Add(Me._lblTitle_33)
        Me._Frame1_2.Controls.Add(Me._lblTitle_32)
        Me._Frame1_2.Controls.Add(Me._lblTitle_31)
        Me._Frame1_2.Controls.Add(Me._lblTitle_26)
        Me._Frame1_2.Controls.Add(Me._l_5)
        Me._Frame1_2.Controls.Add(Me._l_4)
        Me._Frame1_2.Controls.Add(Me._l_3)
        Me._Frame1_2.Controls.Add(Me._Line2_9)
        Me._Frame1_2.Controls.Add(Me._Line2_8)
        Me._Frame1_2.Controls.Add(Me._lblTitle_25)
        Me._Frame1_2.Controls.Add(Me._lblTitle_24)
        Me._Frame1_2.Controls.Add(Me._lblTitle_18)
        Me._Frame1_2.Controls.Add(Me._lblTitle_17)
        Me._Frame1_2.Controls.Add(Me._Line7_11)
        Me._Frame1_2.Controls.Add(Me._Line7_10)
        Me._Frame1_2.Controls.Add(Me._Line7_9)
        Me._Frame1_2.Controls.Add(Me._Line7_8)
        Me._Frame1_2.Controls.Add(Me._Line2_7)
        Me._Frame1_2.Controls.Add(Me._Line2_6)
        Me._Frame1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_2, CType(2, Short))
        Me._Frame1_2.Location = New System.Drawing.Point(172, 435)
        Me._Frame1_2.Name = "_Frame1_2"
        Me._Frame1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_2.Size = New System.Drawing.Size(526, 323)
        Me._Frame1_2.TabIndex = 32
        Me._Frame1_2.TabStop = False
        Me._Frame1_2.Visible = False
        Me._lblTitle_55.AutoSize = True
        Me._lblTitle_55.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_55.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_55, CType(55, Short))
        Me._lblTitle_55.Location = New System.Drawing.Point(411, 54)
        Me._lblTitle_55.Name = "_lblTitle_55"
        Me._lblTitle_55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_55.Size = New System.Drawing.Size(101, 12)
        Me._lblTitle_55.TabIndex = 97
        Me._lblTitle_55.Text = "室外计算温度(℃)"
        Me._LabValue_38.AutoSize = True
        Me._LabValue_38.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_38, CType(38, Short))
        Me._LabValue_38.Location = New System.Drawing.Point(450, 217)
        Me._LabValue_38.Name = "_LabValue_38"
        Me._LabValue_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_38.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_38.TabIndex = 96
        Me._LabValue_38.Text = "+5"
        Me._LabValue_37.AutoSize = True
        Me._LabValue_37.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_37.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_37, CType(37, Short))
        Me._LabValue_37.Location = New System.Drawing.Point(450, 239)
        Me._LabValue_37.Name = "_LabValue_37"
        Me._LabValue_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_37.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_37.TabIndex = 95
        Me._LabValue_37.Text = "+7"
        Me._LabValue_36.AutoSize = True
        Me._LabValue_36.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_36.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_36, CType(36, Short))
        Me._LabValue_36.Location = New System.Drawing.Point(450, 259)
        Me._LabValue_36.Name = "_LabValue_36"
        Me._LabValue_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_36.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_36.TabIndex = 94
        Me._LabValue_36.Text = "+7"
        Me._LabValue_34.AutoSize = True
        Me._LabValue_34.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_34, CType(34, Short))
        Me._LabValue_34.Location = New System.Drawing.Point(452, 84)
        Me._LabValue_34.Name = "_LabValue_34"
        Me._LabValue_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_34.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_34.TabIndex = 93
        Me._LabValue_34.Text = "-1"
        Me._LabValue_33.AutoSize = True
        Me._LabValue_33.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_33, CType(33, Short))
        Me._LabValue_33.Location = New System.Drawing.Point(450, 106)
        Me._LabValue_33.Name = "_LabValue_33"
        Me._LabValue_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_33.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_33.TabIndex = 92
        Me._LabValue_33.Text = "+2"
        Me._LabValue_32.AutoSize = True
        Me._LabValue_32.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_32, CType(32, Short))
        Me._LabValue_32.Location = New System.Drawing.Point(452, 126)
        Me._LabValue_32.Name = "_LabValue_32"
        Me._LabValue_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_32.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_32.TabIndex = 91
        Me._LabValue_32.Text = "-2"
        Me._LabValue_31.AutoSize = True
        Me._LabValue_31.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_31, CType(31, Short))
        Me._LabValue_31.Location = New System.Drawing.Point(452, 152)
        Me._LabValue_31.Name = "_LabValue_31"
        Me._LabValue_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_31.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_31.TabIndex = 90
        Me._LabValue_31.Text = "-1"
        Me._LabValue_16.AutoSize = True
        Me._LabValue_16.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_16, CType(16, Short))
        Me._LabValue_16.Location = New System.Drawing.Point(452, 175)
        Me._LabValue_16.Name = "_LabValue_16"
        Me._LabValue_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_16.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_16.TabIndex = 89
        Me._LabValue_16.Text = "-1"
        Me._LabValue_15.AutoSize = True
        Me._LabValue_15.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_15, CType(15, Short))
        Me._LabValue_15.Location = New System.Drawing.Point(452, 195)
        Me._LabValue_15.Name = "_LabValue_15"
        Me._LabValue_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_15.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_15.TabIndex = 88
        Me._LabValue_15.Text = "-1"
        Me._LabValue_30.AutoSize = True
        Me._LabValue_30.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_30, CType(30, Short))
        Me._LabValue_30.Location = New System.Drawing.Point(292, 217)
        Me._LabValue_30.Name = "_LabValue_30"
        Me._LabValue_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_30.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_30.TabIndex = 87
        Me._LabValue_30.Text = "-23"
        Me._LabValue_29.AutoSize = True
        Me._LabValue_29.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_29, CType(29, Short))
        Me._LabValue_29.Location = New System.Drawing.Point(295, 239)
        Me._LabValue_29.Name = "_LabValue_29"
        Me._LabValue_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_29.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_29.TabIndex = 86
        Me._LabValue_29.Text = "-5"
        Me._LabValue_28.AutoSize = True
        Me._LabValue_28.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_28, CType(28, Short))
        Me._LabValue_28.Location = New System.Drawing.Point(295, 259)
        Me._LabValue_28.Name = "_LabValue_28"
        Me._LabValue_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_28.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_28.TabIndex = 85
        Me._LabValue_28.Text = "-6"
        Me._LabValue_27.AutoSize = True
        Me._LabValue_27.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_27, CType(27, Short))
        Me._LabValue_27.Location = New System.Drawing.Point(293, 282)
        Me._LabValue_27.Name = "_LabValue_27"
        Me._LabValue_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_27.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_27.TabIndex = 84
        Me._LabValue_27.Text = "+3"
        Me._LabValue_26.AutoSize = True
        Me._LabValue_26.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_26, CType(26, Short))
        Me._LabValue_26.Location = New System.Drawing.Point(295, 84)
        Me._LabValue_26.Name = "_LabValue_26"
        Me._LabValue_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_26.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_26.TabIndex = 83
        Me._LabValue_26.Text = "-7"
        Me._LabValue_25.AutoSize = True
        Me._LabValue_25.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_25, CType(25, Short))
        Me._LabValue_25.Location = New System.Drawing.Point(295, 106)
        Me._LabValue_25.Name = "_LabValue_25"
        Me._LabValue_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_25.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_25.TabIndex = 82
        Me._LabValue_25.Text = "-3"
        Me._LabValue_24.AutoSize = True
        Me._LabValue_24.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_24, CType(24, Short))
        Me._LabValue_24.Location = New System.Drawing.Point(295, 126)
        Me._LabValue_24.Name = "_LabValue_24"
        Me._LabValue_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_24.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_24.TabIndex = 81
        Me._LabValue_24.Text = "-3"
        Me._LabValue_23.AutoSize = True
        Me._LabValue_23.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_23, CType(23, Short))
        Me._LabValue_23.Location = New System.Drawing.Point(292, 152)
        Me._LabValue_23.Name = "_LabValue_23"
        Me._LabValue_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_23.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_23.TabIndex = 80
        Me._LabValue_23.Text = "-15"
        Me._LabValue_22.AutoSize = True
        Me._LabValue_22.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_22, CType(22, Short))
        Me._LabValue_22.Location = New System.Drawing.Point(292, 175)
        Me._LabValue_22.Name = "_LabValue_22"
        Me._LabValue_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_22.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_22.TabIndex = 79
        Me._LabValue_22.Text = "-11"
        Me._LabValue_21.AutoSize = True
        Me._LabValue_21.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_21, CType(21, Short))
        Me._LabValue_21.Location = New System.Drawing.Point(292, 195)
        Me._LabValue_21.Name = "_LabValue_21"
        Me._LabValue_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_21.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_21.TabIndex = 78
        Me._LabValue_21.Text = "-13"
        Me._lblTitle_14.AutoSize = True
        Me._lblTitle_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_14, CType(14, Short))
        Me._lblTitle_14.Location = New System.Drawing.Point(254, 54)
        Me._lblTitle_14.Name = "_lblTitle_14"
        Me._lblTitle_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_14.Size = New System.Drawing.Size(101, 12)
        Me._lblTitle_14.TabIndex = 77
        Me._lblTitle_14.Text = "室外计算温度(℃)"
        Me._LabValue_20.AutoSize = True
        Me._LabValue_20.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_20, CType(20, Short))
        Me._LabValue_20.Location = New System.Drawing.Point(129, 217)
        Me._LabValue_20.Name = "_LabValue_20"
        Me._LabValue_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_20.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_20.TabIndex = 76
        Me._LabValue_20.Text = "-20"
        Me._LabValue_19.AutoSize = True
        Me._LabValue_19.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_19, CType(19, Short))
        Me._LabValue_19.Location = New System.Drawing.Point(129, 239)
        Me._LabValue_19.Name = "_LabValue_19"
        Me._LabValue_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_19.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_19.TabIndex = 75
        Me._LabValue_19.Text = "-23"
        Me._LabValue_18.AutoSize = True
        Me._LabValue_18.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_18, CType(18, Short))
        Me._LabValue_18.Location = New System.Drawing.Point(129, 259)
        Me._LabValue_18.Name = "_LabValue_18"
        Me._LabValue_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_18.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_18.TabIndex = 74
        Me._LabValue_18.Text = "-26"
        Me._LabValue_17.AutoSize = True
        Me._LabValue_17.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_17, CType(17, Short))
        Me._LabValue_17.Location = New System.Drawing.Point(132, 282)
        Me._LabValue_17.Name = "_LabValue_17"
        Me._LabValue_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_17.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_17.TabIndex = 73
        Me._LabValue_17.Text = "-5"
        Me._LabValue_14.AutoSize = True
        Me._LabValue_14.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_14, CType(14, Short))
        Me._LabValue_14.Location = New System.Drawing.Point(132, 84)
        Me._LabValue_14.Name = "_LabValue_14"
        Me._LabValue_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_14.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_14.TabIndex = 72
        Me._LabValue_14.Text = "-9"
        Me._LabValue_13.AutoSize = True
        Me._LabValue_13.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_13, CType(13, Short))
        Me._LabValue_13.Location = New System.Drawing.Point(132, 106)
        Me._LabValue_13.Name = "_LabValue_13"
        Me._LabValue_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_13.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_13.TabIndex = 71
        Me._LabValue_13.Text = "-2"
        Me._LabValue_12.AutoSize = True
        Me._LabValue_12.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_12, CType(12, Short))
        Me._LabValue_12.Location = New System.Drawing.Point(132, 126)
        Me._LabValue_12.Name = "_LabValue_12"
        Me._LabValue_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_12.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_12.TabIndex = 70
        Me._LabValue_12.Text = "-9"
        Me._LabValue_11.AutoSize = True
        Me._LabValue_11.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_11, CType(11, Short))
        Me._LabValue_11.Location = New System.Drawing.Point(132, 152)
        Me._LabValue_11.Name = "_LabValue_11"
        Me._LabValue_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_11.Size = New System.Drawing.Size(17, 12)
        Me._LabValue_11.TabIndex = 69
        Me._LabValue_11.Text = "-8"
        Me._LabValue_10.AutoSize = True
        Me._LabValue_10.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_10, CType(10, Short))
        Me._LabValue_10.Location = New System.Drawing.Point(129, 175)
        Me._LabValue_10.Name = "_LabValue_10"
        Me._LabValue_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_10.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_10.TabIndex = 68
        Me._LabValue_10.Text = "-12"
        Me._LabValue_9.AutoSize = True
        Me._LabValue_9.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabValue.SetIndex(Me._LabValue_9, CType(9, Short))
        Me._LabValue_9.Location = New System.Drawing.Point(129, 195)
        Me._LabValue_9.Name = "_LabValue_9"
        Me._LabValue_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue_9.Size = New System.Drawing.Size(23, 12)
        Me._LabValue_9.TabIndex = 67
        Me._LabValue_9.Text = "-20"
        Me._lblTitle_16.AutoSize = True
        Me._lblTitle_16.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_16, CType(16, Short))
        Me._lblTitle_16.Location = New System.Drawing.Point(91, 54)
        Me._lblTitle_16.Name = "_lblTitle_16"
        Me._lblTitle_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_16.Size = New System.Drawing.Size(101, 12)
        Me._lblTitle_16.TabIndex = 66
        Me._lblTitle_16.Text = "室外计算温度(℃)"
        Me._Line2_12.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_12, CType(12, Short))
        Me._Line2_12.Location = New System.Drawing.Point(405, 45)
        Me._Line2_12.Name = "_Line2_12"
        Me._Line2_12.Size = New System.Drawing.Size(1, 261)
        Me._Line2_12.TabIndex = 98
        Me._lblTitle_54.AutoSize = True
        Me._lblTitle_54.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_54.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_54, CType(54, Short))
        Me._lblTitle_54.Location = New System.Drawing.Point(364, 54)
        Me._lblTitle_54.Name = "_lblTitle_54"
        Me._lblTitle_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_54.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_54.TabIndex = 65
        Me._lblTitle_54.Text = "地名"
        Me._lblTitle_53.AutoSize = True
        Me._lblTitle_53.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_53.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_53, CType(53, Short))
        Me._lblTitle_53.Location = New System.Drawing.Point(362, 259)
        Me._lblTitle_53.Name = "_lblTitle_53"
        Me._lblTitle_53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_53.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_53.TabIndex = 64
        Me._lblTitle_53.Text = "南宁"
        Me._lblTitle_52.AutoSize = True
        Me._lblTitle_52.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_52.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_52, CType(52, Short))
        Me._lblTitle_52.Location = New System.Drawing.Point(362, 239)
        Me._lblTitle_52.Name = "_lblTitle_52"
        Me._lblTitle_52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_52.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_52.TabIndex = 63
        Me._lblTitle_52.Text = "广州"
        Me._lblTitle_51.AutoSize = True
        Me._lblTitle_51.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_51.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_51, CType(51, Short))
        Me._lblTitle_51.Location = New System.Drawing.Point(362, 217)
        Me._lblTitle_51.Name = "_lblTitle_51"
        Me._lblTitle_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_51.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_51.TabIndex = 62
        Me._lblTitle_51.Text = "福州"
        Me._lblTitle_50.AutoSize = True
        Me._lblTitle_50.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_50.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_50, CType(50, Short))
        Me._lblTitle_50.Location = New System.Drawing.Point(362, 195)
        Me._lblTitle_50.Name = "_lblTitle_50"
        Me._lblTitle_50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_50.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_50.TabIndex = 61
        Me._lblTitle_50.Text = "杭州"
        Me._lblTitle_49.AutoSize = True
        Me._lblTitle_49.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_49.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_49, CType(49, Short))
        Me._lblTitle_49.Location = New System.Drawing.Point(362, 175)
        Me._lblTitle_49.Name = "_lblTitle_49"
        Me._lblTitle_49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_49.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_49.TabIndex = 60
        Me._lblTitle_49.Text = "南昌"
        Me._lblTitle_48.AutoSize = True
        Me._lblTitle_48.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_48.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_48, CType(48, Short))
        Me._lblTitle_48.Location = New System.Drawing.Point(362, 152)
        Me._lblTitle_48.Name = "_lblTitle_48"
        Me._lblTitle_48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_48.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_48.TabIndex = 59
        Me._lblTitle_48.Text = "长沙"
        Me._lblTitle_47.AutoSize = True
        Me._lblTitle_47.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_47.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_47, CType(47, Short))
        Me._lblTitle_47.Location = New System.Drawing.Point(362, 126)
        Me._lblTitle_47.Name = "_lblTitle_47"
        Me._lblTitle_47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_47.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_47.TabIndex = 58
        Me._lblTitle_47.Text = "武汉"
        Me._lblTitle_46.AutoSize = True
        Me._lblTitle_46.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_46.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_46, CType(46, Short))
        Me._lblTitle_46.Location = New System.Drawing.Point(362, 106)
        Me._lblTitle_46.Name = "_lblTitle_46"
        Me._lblTitle_46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_46.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_46.TabIndex = 57
        Me._lblTitle_46.Text = "成都"
        Me._lblTitle_45.AutoSize = True
        Me._lblTitle_45.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_45.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_45, CType(45, Short))
        Me._lblTitle_45.Location = New System.Drawing.Point(362, 84)
        Me._lblTitle_45.Name = "_lblTitle_45"
        Me._lblTitle_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_45.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_45.TabIndex = 56
        Me._lblTitle_45.Text = "贵阳"
        Me._Line2_11.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_11, CType(11, Short))
        Me._Line2_11.Location = New System.Drawing.Point(350, 45)
        Me._Line2_11.Name = "_Line2_11"
        Me._Line2_11.Size = New System.Drawing.Size(1, 260)
        Me._Line2_11.TabIndex = 99
        Me._Line2_10.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_10, CType(10, Short))
        Me._Line2_10.Location = New System.Drawing.Point(348, 45)
        Me._Line2_10.Name = "_Line2_10"
        Me._Line2_10.Size = New System.Drawing.Size(1, 261)
        Me._Line2_10.TabIndex = 100
        Me._lblTitle_44.AutoSize = True
        Me._lblTitle_44.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_44.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_44, CType(44, Short))
        Me._lblTitle_44.Location = New System.Drawing.Point(196, 282)
        Me._lblTitle_44.Name = "_lblTitle_44"
        Me._lblTitle_44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_44.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_44.TabIndex = 55
        Me._lblTitle_44.Text = "昆     明"
        Me._lblTitle_43.AutoSize = True
        Me._lblTitle_43.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_43.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_43, CType(43, Short))
        Me._lblTitle_43.Location = New System.Drawing.Point(196, 259)
        Me._lblTitle_43.Name = "_lblTitle_43"
        Me._lblTitle_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_43.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_43.TabIndex = 54
        Me._lblTitle_43.Text = "拉     萨"
        Me._lblTitle_42.AutoSize = True
        Me._lblTitle_42.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_42.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_42, CType(42, Short))
        Me._lblTitle_42.Location = New System.Drawing.Point(196, 239)
        Me._lblTitle_42.Name = "_lblTitle_42"
        Me._lblTitle_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_42.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_42.TabIndex = 53
        Me._lblTitle_42.Text = "西     安"
        Me._lblTitle_41.AutoSize = True
        Me._lblTitle_41.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_41.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_41, CType(41, Short))
        Me._lblTitle_41.Location = New System.Drawing.Point(196, 217)
        Me._lblTitle_41.Name = "_lblTitle_41"
        Me._lblTitle_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_41.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_41.TabIndex = 52
        Me._lblTitle_41.Text = "乌鲁木齐"
        Me._lblTitle_40.AutoSize = True
        Me._lblTitle_40.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_40.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_40, CType(40, Short))
        Me._lblTitle_40.Location = New System.Drawing.Point(196, 195)
        Me._lblTitle_40.Name = "_lblTitle_40"
        Me._lblTitle_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_40.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_40.TabIndex = 51
        Me._lblTitle_40.Text = "西     宁"
        Me._lblTitle_39.AutoSize = True
        Me._lblTitle_39.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_39.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_39, CType(39, Short))
        Me._lblTitle_39.Location = New System.Drawing.Point(196, 175)
        Me._lblTitle_39.Name = "_lblTitle_39"
        Me._lblTitle_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_39.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_39.TabIndex = 50
        Me._lblTitle_39.Text = "兰     州"
        Me._lblTitle_38.AutoSize = True
        Me._lblTitle_38.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_38, CType(38, Short))
        Me._lblTitle_38.Location = New System.Drawing.Point(196, 152)
        Me._lblTitle_38.Name = "_lblTitle_38"
        Me._lblTitle_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_38.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_38.TabIndex = 49
        Me._lblTitle_38.Text = "银     川"
        Me._lblTitle_29.AutoSize = True
        Me._lblTitle_29.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_29, CType(29, Short))
        Me._lblTitle_29.Location = New System.Drawing.Point(196, 126)
        Me._lblTitle_29.Name = "_lblTitle_29"
        Me._lblTitle_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_29.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_29.TabIndex = 48
        Me._lblTitle_29.Text = "南     京"
        Me._lblTitle_28.AutoSize = True
        Me._lblTitle_28.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_28, CType(28, Short))
        Me._lblTitle_28.Location = New System.Drawing.Point(196, 106)
        Me._lblTitle_28.Name = "_lblTitle_28"
        Me._lblTitle_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_28.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_28.TabIndex = 47
        Me._lblTitle_28.Text = "合     肥"
        Me._lblTitle_27.AutoSize = True
        Me._lblTitle_27.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_27, CType(27, Short))
        Me._lblTitle_27.Location = New System.Drawing.Point(196, 84)
        Me._lblTitle_27.Name = "_lblTitle_27"
        Me._lblTitle_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_27.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_27.TabIndex = 46
        Me._lblTitle_27.Text = "济     南"
        Me._lblTitle_15.AutoSize = True
        Me._lblTitle_15.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_15, CType(15, Short))
        Me._lblTitle_15.Location = New System.Drawing.Point(207, 54)
        Me._lblTitle_15.Name = "_lblTitle_15"
        Me._lblTitle_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_15.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_15.TabIndex = 45
        Me._lblTitle_15.Text = "地名"
        Me._lblTitle_37.AutoSize = True
        Me._lblTitle_37.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_37.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_37, CType(37, Short))
        Me._lblTitle_37.Location = New System.Drawing.Point(33, 282)
        Me._lblTitle_37.Name = "_lblTitle_37"
        Me._lblTitle_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_37.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_37.TabIndex = 44
        Me._lblTitle_37.Text = "郑     州"
        Me._lblTitle_36.AutoSize = True
        Me._lblTitle_36.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_36.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_36, CType(36, Short))
        Me._lblTitle_36.Location = New System.Drawing.Point(33, 217)
        Me._lblTitle_36.Name = "_lblTitle_36"
        Me._lblTitle_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_36.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_36.TabIndex = 43
        Me._lblTitle_36.Text = "沈     阳"
        Me._lblTitle_35.AutoSize = True
        Me._lblTitle_35.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_35.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_35, CType(35, Short))
        Me._lblTitle_35.Location = New System.Drawing.Point(33, 239)
        Me._lblTitle_35.Name = "_lblTitle_35"
        Me._lblTitle_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_35.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_35.TabIndex = 42
        Me._lblTitle_35.Text = "长     春"
        Me._lblTitle_34.AutoSize = True
        Me._lblTitle_34.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_34, CType(34, Short))
        Me._lblTitle_34.Location = New System.Drawing.Point(33, 259)
        Me._lblTitle_34.Name = "_lblTitle_34"
        Me._lblTitle_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_34.Size = New System.Drawing.Size(65, 12)
        Me._lblTitle_34.TabIndex = 41
        Me._lblTitle_34.Text = "哈  尔  滨"
        Me._lblTitle_33.AutoSize = True
        Me._lblTitle_33.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_33, CType(33, Short))
        Me._lblTitle_33.Location = New System.Drawing.Point(33, 152)
        Me._lblTitle_33.Name = "_lblTitle_33"
        Me._lblTitle_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_33.Size = New System.Drawing.Size(65, 12)
        Me._lblTitle_33.TabIndex = 40
        Me._lblTitle_33.Text = "石  家  庄"
        Me._lblTitle_32.AutoSize = True
        Me._lblTitle_32.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_32, CType(32, Short))
        Me._lblTitle_32.Location = New System.Drawing.Point(33, 175)
        Me._lblTitle_32.Name = "_lblTitle_32"
        Me._lblTitle_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_32.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_32.TabIndex = 39
        Me._lblTitle_32.Text = "太     原"
        Me._lblTitle_31.AutoSize = True
        Me._lblTitle_31.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_31, CType(31, Short))
        Me._lblTitle_31.Location = New System.Drawing.Point(33, 195)
        Me._lblTitle_31.Name = "_lblTitle_31"
        Me._lblTitle_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_31.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_31.TabIndex = 38
        Me._lblTitle_31.Text = "呼和浩特"
        Me._lblTitle_26.AutoSize = True
        Me._lblTitle_26.BackColor = System.Drawing.Color.Transparent
        Me._lblTitle_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_26.Font = New System.Drawing.Font("Arial", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.SetIndex(Me._lblTitle_26, CType(26, Short))
        Me._lblTitle_26.Location = New System.Drawing.Point(112, 21)
        Me._lblTitle_26.Name = "_lblTitle_26"
        Me._lblTitle_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_26.Size = New System.Drawing.Size(287, 16)
        Me._lblTitle_26.TabIndex = 37
        Me._lblTitle_26.Text = "主要代表性城市冬期采暖室外计算温度(td)"
        Me._l_5.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_5, CType(5, Short))
        Me._l_5.Location = New System.Drawing.Point(21, 44)
        Me._l_5.Name = "_l_5"
        Me._l_5.Size = New System.Drawing.Size(485, 1)
        Me._l_5.TabIndex = 101
        Me._l_4.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_4, CType(4, Short))
        Me._l_4.Location = New System.Drawing.Point(22, 76)
        Me._l_4.Name = "_l_4"
        Me._l_4.Size = New System.Drawing.Size(486, 1)
        Me._l_4.TabIndex = 102
        Me._l_3.BackColor = System.Drawing.SystemColors.WindowText
        Me.l.SetIndex(Me._l_3, CType(3, Short))
        Me._l_3.Location = New System.Drawing.Point(26, 306)
        Me._l_3.Name = "_l_3"
        Me._l_3.Size = New System.Drawing.Size(482, 1)
        Me._l_3.TabIndex = 103
        Me._Line2_9.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_9, CType(9, Short))
        Me._Line2_9.Location = New System.Drawing.Point(89, 45)
        Me._Line2_9.Name = "_Line2_9"
        Me._Line2_9.Size = New System.Drawing.Size(1, 261)
        Me._Line2_9.TabIndex = 104
        Me._Line2_8.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line2.SetIndex(Me._Line2_8, CType(8, Short))
        Me._Line2_8.Location = New System.Drawing.Point(184, 47)
        Me._Line2_8.Name = "_Line2_8"
        Me._Line2_8.Size = New System.Drawing.Size(1, 259)
        Me._Line2_8.TabIndex = 105
        Me._lblTitle_25.AutoSize = True
        Me._lblTitle_25.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblTitle.SetIndex(Me._lblTitle_25, CType(25, Short))
        Me._lblTitle_25.Location = New System.Drawing.Point(42, 54)
        Me._lblTitle_25.Name = "_lblTitle_25"
        Me._lblTitle_25.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub
#End Region
End Class
