Partial Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me._LabValue1_433.Location = New System.Drawing.Point(98, 148)
        Me._LabValue1_433.Name = "_LabValue1_433"
        Me._LabValue1_433.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_433.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_433.TabIndex = 538
        Me._LabValue1_433.Tag = "1"
        Me._LabValue1_433.Text = "0.5"
        Me._LabValue1_432.AutoSize = True
        Me._LabValue1_432.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_432.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_432.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_432.Location = New System.Drawing.Point(163, 148)
        Me._LabValue1_432.Name = "_LabValue1_432"
        Me._LabValue1_432.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_432.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_432.TabIndex = 537
        Me._LabValue1_432.Tag = "1"
        Me._LabValue1_432.Text = "71.83"
        Me._LabValue1_431.AutoSize = True
        Me._LabValue1_431.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_431.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_431.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_431.Location = New System.Drawing.Point(231, 148)
        Me._LabValue1_431.Name = "_LabValue1_431"
        Me._LabValue1_431.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_431.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_431.TabIndex = 536
        Me._LabValue1_431.Tag = "1"
        Me._LabValue1_431.Text = "67.52"
        Me._LabValue1_430.AutoSize = True
        Me._LabValue1_430.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_430.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_430.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_430.Location = New System.Drawing.Point(313, 148)
        Me._LabValue1_430.Name = "_LabValue1_430"
        Me._LabValue1_430.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_430.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_430.TabIndex = 535
        Me._LabValue1_430.Tag = "1"
        Me._LabValue1_430.Text = "100.5"
        Me._LabValue1_429.AutoSize = True
        Me._LabValue1_429.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_429.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_429.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_429.Location = New System.Drawing.Point(392, 127)
        Me._LabValue1_429.Name = "_LabValue1_429"
        Me._LabValue1_429.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_429.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_429.TabIndex = 534
        Me._LabValue1_429.Tag = "1"
        Me._LabValue1_429.Text = "51.4"
        Me._LabValue1_428.AutoSize = True
        Me._LabValue1_428.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_428.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_428.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_428.Location = New System.Drawing.Point(465, 127)
        Me._LabValue1_428.Name = "_LabValue1_428"
        Me._LabValue1_428.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_428.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_428.TabIndex = 533
        Me._LabValue1_428.Tag = "1"
        Me._LabValue1_428.Text = "14.7"
        Me._LabValue1_427.AutoSize = True
        Me._LabValue1_427.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_427.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_427.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_427.Location = New System.Drawing.Point(541, 127)
        Me._LabValue1_427.Name = "_LabValue1_427"
        Me._LabValue1_427.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_427.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_427.TabIndex = 532
        Me._LabValue1_427.Tag = "1"
        Me._LabValue1_427.Text = "12.3"
        Me._LabValue1_426.AutoSize = True
        Me._LabValue1_426.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_426.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_426.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_426.Location = New System.Drawing.Point(615, 127)
        Me._LabValue1_426.Name = "_LabValue1_426"
        Me._LabValue1_426.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_426.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_426.TabIndex = 531
        Me._LabValue1_426.Tag = "1"
        Me._LabValue1_426.Text = "6.4"
        Me._LabValue1_425.AutoSize = True
        Me._LabValue1_425.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_425.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_425.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_425.Location = New System.Drawing.Point(688, 127)
        Me._LabValue1_425.Name = "_LabValue1_425"
        Me._LabValue1_425.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_425.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_425.TabIndex = 530
        Me._LabValue1_425.Tag = "1"
        Me._LabValue1_425.Text = "5.1"
        Me._LabValue1_424.AutoSize = True
        Me._LabValue1_424.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_424.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_424.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_424.Location = New System.Drawing.Point(29, 127)
        Me._LabValue1_424.Name = "_LabValue1_424"
        Me._LabValue1_424.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_424.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_424.TabIndex = 529
        Me._LabValue1_424.Tag = "1"
        Me._LabValue1_424.Text = "11.0"
        Me._LabValue1_423.AutoSize = True
        Me._LabValue1_423.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_423.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_423.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_423.Location = New System.Drawing.Point(98, 127)
        Me._LabValue1_423.Name = "_LabValue1_423"
        Me._LabValue1_423.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_423.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_423.TabIndex = 528
        Me._LabValue1_423.Tag = "1"
        Me._LabValue1_423.Text = "0.4"
        Me._LabValue1_422.AutoSize = True
        Me._LabValue1_422.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_422.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_422.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_422.Location = New System.Drawing.Point(162, 127)
        Me._LabValue1_422.Name = "_LabValue1_422"
        Me._LabValue1_422.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_422.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_422.TabIndex = 527
        Me._LabValue1_422.Tag = "1"
        Me._LabValue1_422.Text = "45.97"
        Me._LabValue1_421.AutoSize = True
        Me._LabValue1_421.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_421.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_421.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_421.Location = New System.Drawing.Point(231, 127)
        Me._LabValue1_421.Name = "_LabValue1_421"
        Me._LabValue1_421.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_421.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_421.TabIndex = 526
        Me._LabValue1_421.Tag = "1"
        Me._LabValue1_421.Text = "43.21"
        Me._LabValue1_420.AutoSize = True
        Me._LabValue1_420.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_420.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_420.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_420.Location = New System.Drawing.Point(313, 127)
        Me._LabValue1_420.Name = "_LabValue1_420"
        Me._LabValue1_420.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_420.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_420.TabIndex = 525
        Me._LabValue1_420.Tag = "1"
        Me._LabValue1_420.Text = "64.3"
        Me._lblTitle_64.AutoSize = True
        Me._lblTitle_64.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_64.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_64.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_64.Location = New System.Drawing.Point(684, 93)
        Me._lblTitle_64.Name = "_lblTitle_64"
        Me._lblTitle_64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_64.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_64.TabIndex = 524
        Me._lblTitle_64.Text = "K=10"
        Me._lblTitle_63.AutoSize = True
        Me._lblTitle_63.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_63.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_63.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_63.Location = New System.Drawing.Point(612, 92)
        Me._lblTitle_63.Name = "_lblTitle_63"
        Me._lblTitle_63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_63.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_63.TabIndex = 523
        Me._lblTitle_63.Text = "K=8"
        Me._Line6_26.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_26.Location = New System.Drawing.Point(670, 76)
        Me._Line6_26.Name = "_Line6_26"
        Me._Line6_26.Size = New System.Drawing.Size(1, 541)
        Me._Line6_26.TabIndex = 759
        Me._lblTitle_62.AutoSize = True
        Me._lblTitle_62.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_62.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_62.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_62.Location = New System.Drawing.Point(540, 92)
        Me._lblTitle_62.Name = "_lblTitle_62"
        Me._lblTitle_62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_62.Size = New System.Drawing.Size(23, 12)
        Me._lblTitle_62.TabIndex = 522
        Me._lblTitle_62.Text = "K=5"
        Me._Line6_25.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_25.Location = New System.Drawing.Point(596, 76)
        Me._Line6_25.Name = "_Line6_25"
        Me._Line6_25.Size = New System.Drawing.Size(1, 541)
        Me._Line6_25.TabIndex = 760
        Me._lblTitle_61.AutoSize = True
        Me._lblTitle_61.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_61.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_61.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_61.Location = New System.Drawing.Point(465, 92)
        Me._lblTitle_61.Name = "_lblTitle_61"
        Me._lblTitle_61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_61.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_61.TabIndex = 521
        Me._lblTitle_61.Text = "K=3.5"
        Me._Line6_24.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_24.Location = New System.Drawing.Point(521, 76)
        Me._Line6_24.Name = "_Line6_24"
        Me._Line6_24.Size = New System.Drawing.Size(1, 541)
        Me._Line6_24.TabIndex = 761
        Me._lblTitle_60.AutoSize = True
        Me._lblTitle_60.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_60.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_60.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_60.Location = New System.Drawing.Point(462, 52)
        Me._lblTitle_60.Name = "_lblTitle_60"
        Me._lblTitle_60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_60.Size = New System.Drawing.Size(215, 12)
        Me._lblTitle_60.TabIndex = 520
        Me._lblTitle_60.Text = "安全系数K在下列数值时的容许拉力(kN)"
        Me._Line6_23.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_23.Location = New System.Drawing.Point(443, 48)
        Me._Line6_23.Name = "_Line6_23"
        Me._Line6_23.Size = New System.Drawing.Size(1, 569)
        Me._Line6_23.TabIndex = 762
        Me._lblTitle_59.AutoSize = True
        Me._lblTitle_59.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_59.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_59.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_59.Location = New System.Drawing.Point(379, 103)
        Me._lblTitle_59.Name = "_lblTitle_59"
        Me._lblTitle_59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_59.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_59.TabIndex = 519
        Me._lblTitle_59.Text = "破断拉力"
        Me._lblTitle_58.AutoSize = True
        Me._lblTitle_58.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_58.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_58.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_58.Location = New System.Drawing.Point(378, 82)
        Me._lblTitle_58.Name = "_lblTitle_58"
        Me._lblTitle_58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_58.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_58.TabIndex = 518
        Me._lblTitle_58.Text = "整根绳的"
        Me._lblTitle_57.AutoSize = True
        Me._lblTitle_57.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_57.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_57.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_57.Location = New System.Drawing.Point(300, 103)
        Me._lblTitle_57.Name = "_lblTitle_57"
        Me._lblTitle_57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_57.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_57.TabIndex = 517
        Me._lblTitle_57.Text = "拉力总和"
        Me._lblTitle_56.AutoSize = True
        Me._lblTitle_56.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_56.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_56.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_56.Location = New System.Drawing.Point(299, 82)
        Me._lblTitle_56.Name = "_lblTitle_56"
        Me._lblTitle_56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_56.Size = New System.Drawing.Size(53, 12)
        Me._lblTitle_56.TabIndex = 516
        Me._lblTitle_56.Text = "钢丝破断"
        Me._Line6_22.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_22.Location = New System.Drawing.Point(367, 76)
        Me._Line6_22.Name = "_Line6_22"
        Me._Line6_22.Size = New System.Drawing.Size(1, 541)
        Me._Line6_22.TabIndex = 763
        Me._lblTitle_55.AutoSize = True
        Me._lblTitle_55.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_55.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_55.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_55.Location = New System.Drawing.Point(307, 54)
        Me._lblTitle_55.Name = "_lblTitle_55"
        Me._lblTitle_55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_55.Size = New System.Drawing.Size(77, 12)
        Me._lblTitle_55.TabIndex = 515
        Me._lblTitle_55.Text = "破断拉力(kN)"
        Me._lblTitle_54.AutoSize = True
        Me._lblTitle_54.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_54.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_54.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_54.Location = New System.Drawing.Point(327, 28)
        Me._lblTitle_54.Name = "_lblTitle_54"
        Me._lblTitle_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_54.Size = New System.Drawing.Size(185, 12)
        Me._lblTitle_54.TabIndex = 514
        Me._lblTitle_54.Text = "钢丝绳公称抗拉强度为1400 MPa时"
        Me._lblTitle_53.AutoSize = True
        Me._lblTitle_53.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_53.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_53.Location = New System.Drawing.Point(218, 87)
        Me._lblTitle_53.Name = "_lblTitle_53"
        Me._lblTitle_53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_53.Size = New System.Drawing.Size(59, 12)
        Me._lblTitle_53.TabIndex = 513
        Me._lblTitle_53.Text = "(kg/100m)"
        Me._lblTitle_52.AutoSize = True
        Me._lblTitle_52.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_52.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_52.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_52.Location = New System.Drawing.Point(227, 65)
        Me._lblTitle_52.Name = "_lblTitle_52"
        Me._lblTitle_52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_52.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_52.TabIndex = 512
        Me._lblTitle_52.Text = "质 量"
        Me._lblTitle_51.AutoSize = True
        Me._lblTitle_51.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_51.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_51.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_51.Location = New System.Drawing.Point(227, 38)
        Me._lblTitle_51.Name = "_lblTitle_51"
        Me._lblTitle_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_51.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_51.TabIndex = 511
        Me._lblTitle_51.Text = "参 考"
        Me._lblTitle_50.AutoSize = True
        Me._lblTitle_50.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_50.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_50.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_50.Location = New System.Drawing.Point(162, 89)
        Me._lblTitle_50.Name = "_lblTitle_50"
        Me._lblTitle_50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_50.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_50.TabIndex = 510
        Me._lblTitle_50.Text = "(mm2)"
        Me._lblTitle_49.AutoSize = True
        Me._lblTitle_49.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_49.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_49.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_49.Location = New System.Drawing.Point(159, 66)
        Me._lblTitle_49.Name = "_lblTitle_49"
        Me._lblTitle_49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_49.Size = New System.Drawing.Size(41, 12)
        Me._lblTitle_49.TabIndex = 509
        Me._lblTitle_49.Text = "断面积"
        Me._lblTitle_48.AutoSize = True
        Me._lblTitle_48.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_48.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_48.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_48.Location = New System.Drawing.Point(160, 38)
        Me._lblTitle_48.Name = "_lblTitle_48"
        Me._lblTitle_48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_48.Size = New System.Drawing.Size(41, 12)
        Me._lblTitle_48.TabIndex = 508
        Me._lblTitle_48.Text = "钢丝总"
        Me._lblTitle_47.AutoSize = True
        Me._lblTitle_47.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_47.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_47.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_47.Location = New System.Drawing.Point(93, 85)
        Me._lblTitle_47.Name = "_lblTitle_47"
        Me._lblTitle_47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_47.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_47.TabIndex = 507
        Me._lblTitle_47.Text = "钢丝"
        Me._lblTitle_46.AutoSize = True
        Me._lblTitle_46.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_46.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_46.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_46.Location = New System.Drawing.Point(27, 85)
        Me._lblTitle_46.Name = "_lblTitle_46"
        Me._lblTitle_46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_46.Size = New System.Drawing.Size(41, 12)
        Me._lblTitle_46.TabIndex = 506
        Me._lblTitle_46.Text = "钢丝绳"
        Me._lblTitle_45.AutoSize = True
        Me._lblTitle_45.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_45.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_45.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_45.Location = New System.Drawing.Point(57, 45)
        Me._lblTitle_45.Name = "_lblTitle_45"
        Me._lblTitle_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_45.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_45.TabIndex = 505
        Me._lblTitle_45.Text = "(mm)"
        Me._lblTitle_44.AutoSize = True
        Me._lblTitle_44.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_44.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_44.Location = New System.Drawing.Point(55, 27)
        Me._lblTitle_44.Name = "_lblTitle_44"
        Me._lblTitle_44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_44.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_44.TabIndex = 504
        Me._lblTitle_44.Text = "直 径"
        Me._Line5_25.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_25.Location = New System.Drawing.Point(19, 64)
        Me._Line5_25.Name = "_Line5_25"
        Me._Line5_25.Size = New System.Drawing.Size(126, 1)
        Me._Line5_25.TabIndex = 764
        Me._Line6_21.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_21.Location = New System.Drawing.Point(285, 23)
        Me._Line6_21.Name = "_Line6_21"
        Me._Line6_21.Size = New System.Drawing.Size(1, 594)
        Me._Line6_21.TabIndex = 765
        Me._Line6_20.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_20.Location = New System.Drawing.Point(210, 21)
        Me._Line6_20.Name = "_Line6_20"
        Me._Line6_20.Size = New System.Drawing.Size(1, 596)
        Me._Line6_20.TabIndex = 766
        Me._Line6_19.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_19.Location = New System.Drawing.Point(146, 21)
        Me._Line6_19.Name = "_Line6_19"
        Me._Line6_19.Size = New System.Drawing.Size(1, 596)
        Me._Line6_19.TabIndex = 767
        Me._Line5_24.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_24.Location = New System.Drawing.Point(286, 76)
        Me._Line5_24.Name = "_Line5_24"
        Me._Line5_24.Size = New System.Drawing.Size(464, 1)
        Me._Line5_24.TabIndex = 768
        Me._Line5_23.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_23.Location = New System.Drawing.Point(286, 48)
        Me._Line5_23.Name = "_Line5_23"
        Me._Line5_23.Size = New System.Drawing.Size(464, 1)
        Me._Line5_23.TabIndex = 769
        Me._Line6_18.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_18.Location = New System.Drawing.Point(75, 64)
        Me._Line6_18.Name = "_Line6_18"
        Me._Line6_18.Size = New System.Drawing.Size(1, 553)
        Me._Line6_18.TabIndex = 770
        Me._Line5_22.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_22.Location = New System.Drawing.Point(15, 120)
        Me._Line5_22.Name = "_Line5_22"
        Me._Line5_22.Size = New System.Drawing.Size(735, 1)
        Me._Line5_22.TabIndex = 771
        Me._l_5.BackColor = System.Drawing.Color.Red
        Me._l_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._l_5.ForeColor = System.Drawing.Color.Black
        Me._l_5.Location = New System.Drawing.Point(17, 21)
        Me._l_5.Name = "_l_5"
        Me._l_5.Size = New System.Drawing.Size(730, 1)
        Me._l_5.TabIndex = 772
        Me._l_5.Text = "_l_5"
        Me._Frame1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_2.Controls.Add(Me._l_4)
        Me._Frame1_2.Controls.Add(Me._Line5_21)
        Me._Frame1_2.Controls.Add(Me._Line6_17)
        Me._Frame1_2.Controls.Add(Me._Line5_20)
        Me._Frame1_2.Controls.Add(Me._Line5_19)
        Me._Frame1_2.Controls.Add(Me._Line6_16)
        Me._Frame1_2.Controls.Add(Me._Line6_15)
        Me._Frame1_2.Controls.Add(Me._Line6_14)
        Me._Frame1_2.Controls.Add(Me._Line5_18)
        Me._Frame1_2.Controls.Add(Me._lblTitle_43)
        Me._Frame1_2.Controls.Add(Me._lblTitle_42)
        Me._Frame1_2.Controls.Add(Me._lblTitle_41)
        Me._Frame1_2.Controls.Add(Me._lblTitle_40)
        Me._Frame1_2.Controls.Add(Me._lblTitle_39)
        Me._Frame1_2.Controls.Add(Me._lblTitle_38)
        Me._Frame1_2.Controls.Add(Me._lblTitle_37)
        Me._Frame1_2.Controls.Add(Me._lblTitle_36)
        Me._Frame1_2.Controls.Add(Me._lblTitle_35)
        Me._Frame1_2.Controls.Add(Me._lblTitle_34)
        Me._Frame1_2.Controls.Add(Me._lblTitle_33)
        Me._Frame1_2.Controls.Add(Me._lblTitle_32)
        Me._Frame1_2.Controls.Add(Me._Line6_13)
        Me._Frame1_2.Controls.Add(Me._lblTitle_31)
        Me._Frame1_2.Controls.Add(Me._lblTitle_30)
        Me._Frame1_2.Controls.Add(Me._lblTitle_29)
        Me._Frame1_2.Controls.Add(Me._lblTitle_28)
        Me._Frame1_2.Controls.Add(Me._Line6_12)
        Me._Frame1_2.Controls.Add(Me._lblTitle_27)
        Me._Frame1_2.Controls.Add(Me._Line6_11)
        Me._Frame1_2.Controls.Add(Me._lblTitle_26)
        Me._Frame1_2.Controls.Add(Me._Line6_10)
        Me._Frame1_2.Controls.Add(Me._lblTitle_25)
        Me._Frame1_2.Controls.Add(Me._Line6_8)
        Me._Frame1_2.Controls.Add(Me._lblTitle_24)
        Me._Frame1_2.Controls.Add(Me._lblTitle_23)
        Me._Frame1_2.Controls.Add(Me._LabValue1_419)
        Me._Frame1_2.Controls.Add(Me._LabValue1_418)
        Me._Frame1_2.Controls.Add(Me._LabValue1_417)
        Me._Frame1_2.Controls.Add(Me._LabValue1_416)
        Me._Frame1_2.Controls.Add(Me._LabValue1_415)
        Me._Frame1_2.Controls.Add(Me._LabValue1_414)
        Me._Frame1_2.Controls.Add(Me._LabValue1_413)
        Me._Frame1_2.Controls.Add(Me._LabValue1_412)
        Me._Frame1_2.Controls.Add(Me._LabValue1_411)
        Me._Frame1_2.Controls.Add(Me._LabValue1_410)
        Me._Frame1_2.Controls.Add(Me._LabValue1_409)
        Me._Frame1_2.Controls.Add(Me._LabValue1_408)
        Me._Frame1_2.Controls.Add(Me._LabValue1_407)
        Me._Frame1_2.Controls.Add(Me._LabValue1_406)
        Me._Frame1_2.Controls.Add(Me._LabValue1_405)
        Me._Frame1_2.Controls.Add(Me._LabValue1_404)
        Me._Frame1_2.Controls.Add(Me._LabValue1_403)
        Me._Frame1_2.Controls.Add(Me._LabValue1_402)
        Me._Frame1_2.Controls.Add(Me._LabValue1_401)
        Me._Frame1_2.Controls.Add(Me._LabValue1_400)
        Me._Frame1_2.Controls.Add(Me._LabValue1_399)
        Me._Frame1_2.Controls.Add(Me._LabValue1_398)
        Me._Frame1_2.Controls.Add(Me._LabValue1_397)
        Me._Frame1_2.Controls.Add(Me._LabValue1_396)
        Me._Frame1_2.Controls.Add(Me._LabValue1_395)
        Me._Frame1_2.Controls.Add(Me._LabValue1_394)
        Me._Frame1_2.Controls.Add(Me._LabValue1_393)
        Me._Frame1_2.Controls.Add(Me._LabValue1_392)
        Me._Frame1_2.Controls.Add(Me._LabValue1_391)
        Me._Frame1_2.Controls.Add(Me._LabValue1_390)
        Me._Frame1_2.Controls.Add(Me._LabValue1_389)
        Me._Frame1_2.Controls.Add(Me._LabValue1_388)
        Me._Frame1_2.Controls.Add(Me._LabValue1_387)
        Me._Frame1_2.Controls.Add(Me._LabValue1_386)
        Me._Frame1_2.Controls.Add(Me._LabValue1_385)
        Me._Frame1_2.Controls.Add(Me._LabValue1_384)
        Me._Frame1_2.Controls.Add(Me._LabValue1_383)
        Me._Frame1_2.Controls.Add(Me._LabValue1_382)
        Me._Frame1_2.Controls.Add(Me._LabValue1_381)
        Me._Frame1_2.Controls.Add(Me._LabValue1_380)
        Me._Frame1_2.Controls.Add(Me._LabValue1_379)
        Me._Frame1_2.Controls.Add(Me._LabValue1_378)
        Me._Frame1_2.Controls.Add(Me._LabValue1_377)
        Me._Frame1_2.Controls.Add(Me._LabValue1_376)
        Me._Frame1_2.Controls.Add(Me._LabValue1_375)
        Me._Frame1_2.Controls.Add(Me._LabValue1_374)
        Me._Frame1_2.Controls.Add(Me._LabValue1_373)
        Me._Frame1_2.Controls.Add(Me._LabValue1_372)
        Me._Frame1_2.Controls.Add(Me._LabValue1_371)
        Me._Frame1_2.Controls.Add(Me._LabValue1_370)
        Me._Frame1_2.Controls.Add(Me._LabValue1_369)
        Me._Frame1_2.Controls.Add(Me._LabValue1_368)
        Me._Frame1_2.Controls.Add(Me._LabValue1_367)
        Me._Frame1_2.Controls.Add(Me._LabValue1_366)
        Me._Frame1_2.Controls.Add(Me._LabValue1_365)
        Me._Frame1_2.Controls.Add(Me._LabValue1_364)
        Me._Frame1_2.Controls.Add(Me._LabValue1_363)
        Me._Frame1_2.Controls.Add(Me._LabValue1_362)
        Me._Frame1_2.Controls.Add(Me._LabValue1_361)
        Me._Frame1_2.Controls.Add(Me._LabValue1_360)
        Me._Frame1_2.Controls.Add(Me._LabValue1_359)
        Me._Frame1_2.Controls.Add(Me._LabValue1_358)
        Me._Frame1_2.Controls.Add(Me._LabValue1_357)
        Me._Frame1_2.Controls.Add(Me._LabValue1_356)
        Me._Frame1_2.Controls.Add(Me._LabValue1_355)
        Me._Frame1_2.Controls.Add(Me._LabValue1_354)
        Me._Frame1_2.Controls.Add(Me._LabValue1_353)
        Me._Frame1_2.Controls.Add(Me._LabValue1_352)
        Me._Frame1_2.Controls.Add(Me._LabValue1_351)
        Me._Frame1_2.Controls.Add(Me._LabValue1_350)
        Me._Frame1_2.Controls.Add(Me._LabValue1_349)
        Me._Frame1_2.Controls.Add(Me._LabValue1_348)
        Me._Frame1_2.Controls.Add(Me._LabValue1_347)
        Me._Frame1_2.Controls.Add(Me._LabValue1_346)
        Me._Frame1_2.Controls.Add(Me._LabValue1_345)
        Me._Frame1_2.Controls.Add(Me._LabValue1_344)
        Me._Frame1_2.Controls.Add(Me._LabValue1_343)
        Me._Frame1_2.Controls.Add(Me._LabValue1_342)
        Me._Frame1_2.Controls.Add(Me._LabValue1_341)
        Me._Frame1_2.Controls.Add(Me._LabValue1_340)
        Me._Frame1_2.Controls.Add(Me._LabValue1_339)
        Me._Frame1_2.Controls.Add(Me._LabValue1_338)
        Me._Frame1_2.Controls.Add(Me._LabValue1_337)
        Me._Frame1_2.Controls.Add(Me._LabValue1_336)
        Me._Frame1_2.Controls.Add(Me._LabValue1_335)
        Me._Frame1_2.Controls.Add(Me._LabValue1_334)
        Me._Frame1_2.Controls.Add(Me._LabValue1_333)
        Me._Frame1_2.Controls.Add(Me._LabValue1_332)
        Me._Frame1_2.Controls.Add(Me._LabValue1_331)
        Me._Frame1_2.Controls.Add(Me._LabValue1_330)
        Me._Frame1_2.Controls.Add(Me._LabValue1_329)
        Me._Frame1_2.Controls.Add(Me._LabValue1_328)
        Me._Frame1_2.Controls.Add(Me._LabValue1_327)
        Me._Frame1_2.Controls.Add(Me._LabValue1_326)
        Me._Frame1_2.Controls.Add(Me._LabValue1_325)
        Me._Frame1_2.Controls.Add(Me._LabValue1_324)
        Me._Frame1_2.Controls.Add(Me._LabValue1_323)
        Me._Frame1_2.Controls.Add(Me._LabValue1_322)
        Me._Frame1_2.Controls.Add(Me._LabValue1_321)
        Me._Frame1_2.Controls.Add(Me._LabValue1_320)
        Me._Frame1_2.Controls.Add(Me._LabValue1_319)
        Me._Frame1_2.Controls.Add(Me._LabValue1_318)
        Me._Frame1_2.Controls.Add(Me._LabValue1_317)
        Me._Frame1_2.Controls.Add(Me._LabValue1_316)
        Me._Frame1_2.Controls.Add(Me._LabValue1_315)
        Me._Frame1_2.Controls.Add(Me._LabValue1_314)
        Me._Frame1_2.Controls.Add(Me._LabValue1_313)
        Me._Frame1_2.Controls.Add(Me._LabValue1_312)
        Me._Frame1_2.Controls.Add(Me._LabValue1_311)
        Me._Frame1_2.Controls.Add(Me._LabValue1_310)
        Me._Frame1_2.Controls.Add(Me._LabValue1_309)
        Me._Frame1_2.Controls.Add(Me._LabValue1_308)
        Me._Frame1_2.Controls.Add(Me._LabValue1_307)
        Me._Frame1_2.Controls.Add(Me._LabValue1_306)
        Me._Frame1_2.Controls.Add(Me._LabValue1_305)
        Me._Frame1_2.Controls.Add(Me._LabValue1_304)
        Me._Frame1_2.Controls.Add(Me._LabValue1_303)
        Me._Frame1_2.Controls.Add(Me._LabValue1_302)
        Me._Frame1_2.Controls.Add(Me._LabValue1_301)
        Me._Frame1_2.Controls.Add(Me._LabValue1_300)
        Me._Frame1_2.Controls.Add(Me._LabValue1_299)
        Me._Frame1_2.Controls.Add(Me._LabValue1_298)
        Me._Frame1_2.Controls.Add(Me._LabValue1_297)
        Me._Frame1_2.Controls.Add(Me._LabValue1_296)
        Me._Frame1_2.Controls.Add(Me._LabValue1_295)
        Me._Frame1_2.Controls.Add(Me._LabValue1_294)
        Me._Frame1_2.Controls.Add(Me._LabValue1_293)
        Me._Frame1_2.Controls.Add(Me._LabValue1_292)
        Me._Frame1_2.Controls.Add(Me._LabValue1_291)
        Me._Frame1_2.Controls.Add(Me._LabValue1_290)
        Me._Frame1_2.Controls.Add(Me._LabValue1_289)
        Me._Frame1_2.Controls.Add(Me._LabValue1_288)
        Me._Frame1_2.Controls.Add(Me._LabValue1_287)
        Me._Frame1_2.Controls.Add(Me._LabValue1_286)
        Me._Frame1_2.Controls.Add(Me._LabValue1_285)
        Me._Frame1_2.Controls.Add(Me._LabValue1_284)
        Me._Frame1_2.Controls.Add(Me._LabValue1_283)
        Me._Frame1_2.Controls.Add(Me._LabValue1_282)
        Me._Frame1_2.Controls.Add(Me._LabValue1_281)
        Me._Frame1_2.Controls.Add(Me._LabValue1_280)
        Me._Frame1_2.Controls.Add(Me._LabValue1_279)
        Me._Frame1_2.Controls.Add(Me._LabValue1_278)
        Me._Frame1_2.Controls.Add(Me._LabValue1_277)
        Me._Frame1_2.Controls.Add(Me._LabValue1_276)
        Me._Frame1_2.Controls.Add(Me._LabValue1_275)
        Me._Frame1_2.Controls.Add(Me._LabValue1_274)
        Me._Frame1_2.Controls.Add(Me._LabValue1_273)
        Me._Frame1_2.Controls.Add(Me._LabValue1_272)
        Me._Frame1_2.Controls.Add(Me._LabValue1_271)
        Me._Frame1_2.Controls.Add(Me._LabValue1_270)
        Me._Frame1_2.Controls.Add(Me._LabValue1_269)
        Me._Frame1_2.Controls.Add(Me._LabValue1_268)
        Me._Frame1_2.Controls.Add(Me._LabValue1_267)
        Me._Frame1_2.Controls.Add(Me._LabValue1_266)
        Me._Frame1_2.Controls.Add(Me._LabValue1_265)
        Me._Frame1_2.Controls.Add(Me._LabValue1_264)
        Me._Frame1_2.Controls.Add(Me._LabValue1_263)
        Me._Frame1_2.Controls.Add(Me._LabValue1_262)
        Me._Frame1_2.Controls.Add(Me._LabValue1_261)
        Me._Frame1_2.Controls.Add(Me._LabValue1_260)
        Me._Frame1_2.Controls.Add(Me._LabValue1_259)
        Me._Frame1_2.Controls.Add(Me._LabValue1_258)
        Me._Frame1_2.Controls.Add(Me._LabValue1_257)
        Me._Frame1_2.Controls.Add(Me._LabValue1_256)
        Me._Frame1_2.Controls.Add(Me._LabValue1_255)
        Me._Frame1_2.Controls.Add(Me._LabValue1_254)
        Me._Frame1_2.Controls.Add(Me._LabValue1_253)
        Me._Frame1_2.Controls.Add(Me._LabValue1_252)
        Me._Frame1_2.Controls.Add(Me._LabValue1_251)
        Me._Frame1_2.Controls.Add(Me._LabValue1_250)
        Me._Frame1_2.Controls.Add(Me._LabValue1_249)
        Me._Frame1_2.Controls.Add(Me._LabValue1_248)
        Me._Frame1_2.Controls.Add(Me._LabValue1_247)
        Me._Frame1_2.Controls.Add(Me._LabValue1_246)
        Me._Frame1_2.Controls.Add(Me._LabValue1_245)
        Me._Frame1_2.Controls.Add(Me._LabValue1_244)
        Me._Frame1_2.Controls.Add(Me._LabValue1_243)
        Me._Frame1_2.Controls.Add(Me._LabValue1_242)
        Me._Frame1_2.Controls.Add(Me._LabValue1_241)
        Me._Frame1_2.Controls.Add(Me._LabValue1_240)
        Me._Frame1_2.Controls.Add(Me._LabValue1_239)
        Me._Frame1_2.Controls.Add(Me._LabValue1_238)
        Me._Frame1_2.Controls.Add(Me._LabValue1_237)
        Me._Frame1_2.Controls.Add(Me._LabValue1_236)
        Me._Frame1_2.Controls.Add(Me._LabValue1_235)
        Me._Frame1_2.Controls.Add(Me._LabValue1_234)
        Me._Frame1_2.Controls.Add(Me._LabValue1_233)
        Me._Frame1_2.Controls.Add(Me._LabValue1_232)
        Me._Frame1_2.Controls.Add(Me._LabValue1_231)
        Me._Frame1_2.Controls.Add(Me._LabValue1_230)
        Me._Frame1_2.Controls.Add(Me._LabValue1_229)
        Me._Frame1_2.Controls.Add(Me._LabValue1_228)
        Me._Frame1_2.Controls.Add(Me._LabValue1_227)
        Me._Frame1_2.Controls.Add(Me._LabValue1_226)
        Me._Frame1_2.Controls.Add(Me._LabValue1_225)
        Me._Frame1_2.Controls.Add(Me._LabValue1_224)
        Me._Frame1_2.Controls.Add(Me._LabValue1_223)
        Me._Frame1_2.Controls.Add(Me._LabValue1_222)
        Me._Frame1_2.Controls.Add(Me._LabValue1_221)
        Me._Frame1_2.Controls.Add(Me._LabValue1_220)
        Me._Frame1_2.Controls.Add(Me._LabValue1_219)
        Me._Frame1_2.Controls.Add(Me._LabValue1_218)
        Me._Frame1_2.Controls.Add(Me._LabValue1_217)
        Me._Frame1_2.Controls.Add(Me._LabValue1_216)
        Me._Frame1_2.Controls.Add(Me._LabValue1_215)
        Me._Frame1_2.Controls.Add(Me._LabValue1_214)
        Me._Frame1_2.Controls.Add(Me._LabValue1_213)
        Me._Frame1_2.Controls.Add(Me._LabValue1_212)
        Me._Frame1_2.Controls.Add(Me._LabValue1_211)
        Me._Frame1_2.Controls.Add(Me._LabValue1_210)
        Me._Frame1_2.Controls.Add(Me._Line5_17)
        Me._Frame1_2.Controls.Add(Me._Line5_16)
        Me._Frame1_2.Controls.Add(Me._Line5_15)
        Me._Frame1_2.Controls.Add(Me._l_3)
        Me._Frame1_2.Controls.Add(Me._Label1_19)
        Me._Frame1_2.Controls.Add(Me._Label1_18)
        Me._Frame1_2.Controls.Add(Me._lblTitle_22)
        Me._Frame1_2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._Frame1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_2.Location = New System.Drawing.Point(812, 29)
        Me._Frame1_2.Name = "_Frame1_2"
        Me._Frame1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_2.Size = New System.Drawing.Size(791, 754)
        Me._Frame1_2.TabIndex = 753
        Me._Frame1_2.TabStop = False
        Me._Frame1_2.Text = "钢丝绳的允许拉力　　　(　6×37+1　钢丝绳容许拉力)"
        Me._l_4.BackColor = System.Drawing.Color.Red
        Me._l_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._l_4.ForeColor = System.Drawing.Color.Black
        Me._l_4.Location = New System.Drawing.Point(17, 34)
        Me._l_4.Name = "_l_4"
        Me._l_4.Size = New System.Drawing.Size(730, 1)
        Me._l_4.TabIndex = 0
        Me._l_4.Text = "_l_4"
        Me._Line5_21.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_21.Location = New System.Drawing.Point(15, 153)
        Me._Line5_21.Name = "_Line5_21"
        Me._Line5_21.Size = New System.Drawing.Size(735, 1)
        Me._Line5_21.TabIndex = 1
        Me._Line6_17.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_17.Location = New System.Drawing.Point(76, 94)
        Me._Line6_17.Name = "_Line6_17"
        Me._Line6_17.Size = New System.Drawing.Size(1, 567)
        Me._Line6_17.TabIndex = 2
        Me._Line5_20.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_20.Location = New System.Drawing.Point(286, 72)
        Me._Line5_20.Name = "_Line5_20"
        Me._Line5_20.Size = New System.Drawing.Size(464, 1)
        Me._Line5_20.TabIndex = 3
        Me._Line5_19.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_19.Location = New System.Drawing.Point(286, 106)
        Me._Line5_19.Name = "_Line5_19"
        Me._Line5_19.Size = New System.Drawing.Size(464, 1)
        Me._Line5_19.TabIndex = 4
        Me._Line6_16.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_16.Location = New System.Drawing.Point(145, 34)
        Me._Line6_16.Name = "_Line6_16"
        Me._Line6_16.Size = New System.Drawing.Size(1, 628)
        Me._Line6_16.TabIndex = 5
        Me._Line6_15.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_15.Location = New System.Drawing.Point(210, 34)
        Me._Line6_15.Name = "_Line6_15"
        Me._Line6_15.Size = New System.Drawing.Size(1, 628)
        Me._Line6_15.TabIndex = 6
        Me._Line6_14.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line6_14.Location = New System.Drawing.Point(285, 36)
        Me._Line6_14.Name = "_Line6_14"
        Me._Line6_14.Size = New System.Drawing.Size(1, 625)
        Me._Line6_14.TabIndex = 7
        Me._Line5_18.BackColor = System.Drawing.SystemColors.WindowText
        Me._Line5_18.Location = New System.Drawing.Point(22, 92)
        Me._Line5_18.Name = "_Line5_18"
        Me._Line5_18.Size = New System.Drawing.Size(122, 1)
        Me._Line5_18.TabIndex = 8
        Me._lblTitle_43.AutoSize = True
        Me._lblTitle_43.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_43.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_43.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_43.Location = New System.Drawing.Point(55, 49)
        Me._lblTitle_43.Name = "_lblTitle_43"
        Me._lblTitle_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_43.Size = New System.Drawing.Size(35, 12)
        Me._lblTitle_43.TabIndex = 502
        Me._lblTitle_43.Text = "直 径"
        Me._lblTitle_42.AutoSize = True
        Me._lblTitle_42.BackColor = System.Drawing.SystemColors.Control
        Me._lblTitle_42.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblTitle_42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblTitle_42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._lblTitle_42.Location = New System.Drawing.Point(57, 68)
        Me._lblTitle_42.Name = "_lblTitle_42"
        Me._lblTitle_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblTitle_42.Size = New System.Drawing.Size(29, 12)
        Me._lblTitle_42.TabIndex = 501
    End Sub

End Class
