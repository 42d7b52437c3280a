Partial Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me._LabValue1_587.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_587.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_587.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_587.Location = New System.Drawing.Point(537, 504)
        Me._LabValue1_587.Name = "_LabValue1_587"
        Me._LabValue1_587.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_587.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_587.TabIndex = 692
        Me._LabValue1_587.Tag = "1"
        Me._LabValue1_587.Text = "311.2"
        '
        '_LabValue1_586
        '
        Me._LabValue1_586.AutoSize = True
        Me._LabValue1_586.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_586.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_586.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_586.Location = New System.Drawing.Point(611, 504)
        Me._LabValue1_586.Name = "_LabValue1_586"
        Me._LabValue1_586.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_586.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_586.TabIndex = 691
        Me._LabValue1_586.Tag = "1"
        Me._LabValue1_586.Text = "194.5"
        '
        '_LabValue1_585
        '
        Me._LabValue1_585.AutoSize = True
        Me._LabValue1_585.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_585.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_585.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_585.Location = New System.Drawing.Point(687, 504)
        Me._LabValue1_585.Name = "_LabValue1_585"
        Me._LabValue1_585.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_585.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_585.TabIndex = 690
        Me._LabValue1_585.Tag = "1"
        Me._LabValue1_585.Text = "155.6"
        '
        '_LabValue1_584
        '
        Me._LabValue1_584.AutoSize = True
        Me._LabValue1_584.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_584.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_584.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_584.Location = New System.Drawing.Point(26, 504)
        Me._LabValue1_584.Name = "_LabValue1_584"
        Me._LabValue1_584.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_584.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_584.TabIndex = 689
        Me._LabValue1_584.Tag = "1"
        Me._LabValue1_584.Text = "61.0"
        '
        '_LabValue1_583
        '
        Me._LabValue1_583.AutoSize = True
        Me._LabValue1_583.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_583.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_583.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_583.Location = New System.Drawing.Point(94, 504)
        Me._LabValue1_583.Name = "_LabValue1_583"
        Me._LabValue1_583.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_583.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_583.TabIndex = 688
        Me._LabValue1_583.Tag = "1"
        Me._LabValue1_583.Text = "2.2"
        '
        '_LabValue1_582
        '
        Me._LabValue1_582.AutoSize = True
        Me._LabValue1_582.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_582.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_582.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_582.Location = New System.Drawing.Point(159, 504)
        Me._LabValue1_582.Name = "_LabValue1_582"
        Me._LabValue1_582.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_582.Size = New System.Drawing.Size(54, 12)
        Me._LabValue1_582.TabIndex = 687
        Me._LabValue1_582.Tag = "1"
        Me._LabValue1_582.Text = "1390.58"
        '
        '_LabValue1_581
        '
        Me._LabValue1_581.AutoSize = True
        Me._LabValue1_581.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_581.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_581.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_581.Location = New System.Drawing.Point(227, 504)
        Me._LabValue1_581.Name = "_LabValue1_581"
        Me._LabValue1_581.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_581.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_581.TabIndex = 686
        Me._LabValue1_581.Tag = "1"
        Me._LabValue1_581.Text = "1307.1"
        '
        '_LabValue1_580
        '
        Me._LabValue1_580.AutoSize = True
        Me._LabValue1_580.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_580.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_580.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_580.Location = New System.Drawing.Point(309, 504)
        Me._LabValue1_580.Name = "_LabValue1_580"
        Me._LabValue1_580.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_580.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_580.TabIndex = 685
        Me._LabValue1_580.Tag = "1"
        Me._LabValue1_580.Text = "1945.0"
        '
        '_LabValue1_579
        '
        Me._LabValue1_579.AutoSize = True
        Me._LabValue1_579.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_579.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_579.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_579.Location = New System.Drawing.Point(390, 481)
        Me._LabValue1_579.Name = "_LabValue1_579"
        Me._LabValue1_579.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_579.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_579.TabIndex = 684
        Me._LabValue1_579.Tag = "1"
        Me._LabValue1_579.Text = "1284.0"
        '
        '_LabValue1_578
        '
        Me._LabValue1_578.AutoSize = True
        Me._LabValue1_578.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_578.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_578.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_578.Location = New System.Drawing.Point(463, 482)
        Me._LabValue1_578.Name = "_LabValue1_578"
        Me._LabValue1_578.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_578.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_578.TabIndex = 683
        Me._LabValue1_578.Tag = "1"
        Me._LabValue1_578.Text = "366.9"
        '
        '_LabValue1_577
        '
        Me._LabValue1_577.AutoSize = True
        Me._LabValue1_577.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_577.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_577.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_577.Location = New System.Drawing.Point(538, 481)
        Me._LabValue1_577.Name = "_LabValue1_577"
        Me._LabValue1_577.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_577.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_577.TabIndex = 682
        Me._LabValue1_577.Tag = "1"
        Me._LabValue1_577.Text = "256.8"
        '
        '_LabValue1_576
        '
        Me._LabValue1_576.AutoSize = True
        Me._LabValue1_576.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_576.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_576.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_576.Location = New System.Drawing.Point(612, 481)
        Me._LabValue1_576.Name = "_LabValue1_576"
        Me._LabValue1_576.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_576.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_576.TabIndex = 681
        Me._LabValue1_576.Tag = "1"
        Me._LabValue1_576.Text = "160.5"
        '
        '_LabValue1_575
        '
        Me._LabValue1_575.AutoSize = True
        Me._LabValue1_575.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_575.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_575.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_575.Location = New System.Drawing.Point(687, 481)
        Me._LabValue1_575.Name = "_LabValue1_575"
        Me._LabValue1_575.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_575.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_575.TabIndex = 680
        Me._LabValue1_575.Tag = "1"
        Me._LabValue1_575.Text = "128.4"
        '
        '_LabValue1_574
        '
        Me._LabValue1_574.AutoSize = True
        Me._LabValue1_574.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_574.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_574.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_574.Location = New System.Drawing.Point(27, 481)
        Me._LabValue1_574.Name = "_LabValue1_574"
        Me._LabValue1_574.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_574.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_574.TabIndex = 679
        Me._LabValue1_574.Tag = "1"
        Me._LabValue1_574.Text = "55.5"
        '
        '_LabValue1_573
        '
        Me._LabValue1_573.AutoSize = True
        Me._LabValue1_573.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_573.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_573.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_573.Location = New System.Drawing.Point(96, 481)
        Me._LabValue1_573.Name = "_LabValue1_573"
        Me._LabValue1_573.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_573.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_573.TabIndex = 678
        Me._LabValue1_573.Tag = "1"
        Me._LabValue1_573.Text = "2.0"
        '
        '_LabValue1_572
        '
        Me._LabValue1_572.AutoSize = True
        Me._LabValue1_572.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_572.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_572.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_572.Location = New System.Drawing.Point(160, 479)
        Me._LabValue1_572.Name = "_LabValue1_572"
        Me._LabValue1_572.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_572.Size = New System.Drawing.Size(54, 12)
        Me._LabValue1_572.TabIndex = 677
        Me._LabValue1_572.Tag = "1"
        Me._LabValue1_572.Text = "1149.24"
        '
        '_LabValue1_571
        '
        Me._LabValue1_571.AutoSize = True
        Me._LabValue1_571.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_571.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_571.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_571.Location = New System.Drawing.Point(229, 481)
        Me._LabValue1_571.Name = "_LabValue1_571"
        Me._LabValue1_571.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_571.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_571.TabIndex = 676
        Me._LabValue1_571.Tag = "1"
        Me._LabValue1_571.Text = "1080.3"
        '
        '_LabValue1_570
        '
        Me._LabValue1_570.AutoSize = True
        Me._LabValue1_570.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_570.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_570.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_570.Location = New System.Drawing.Point(310, 481)
        Me._LabValue1_570.Name = "_LabValue1_570"
        Me._LabValue1_570.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_570.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_570.TabIndex = 675
        Me._LabValue1_570.Tag = "1"
        Me._LabValue1_570.Text = "1605.0"
        '
        '_LabValue1_569
        '
        Me._LabValue1_569.AutoSize = True
        Me._LabValue1_569.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_569.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_569.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_569.Location = New System.Drawing.Point(388, 460)
        Me._LabValue1_569.Name = "_LabValue1_569"
        Me._LabValue1_569.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_569.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_569.TabIndex = 674
        Me._LabValue1_569.Tag = "1"
        Me._LabValue1_569.Text = "1040.0"
        '
        '_LabValue1_568
        '
        Me._LabValue1_568.AutoSize = True
        Me._LabValue1_568.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_568.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_568.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_568.Location = New System.Drawing.Point(463, 460)
        Me._LabValue1_568.Name = "_LabValue1_568"
        Me._LabValue1_568.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_568.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_568.TabIndex = 673
        Me._LabValue1_568.Tag = "1"
        Me._LabValue1_568.Text = "297.1"
        '
        '_LabValue1_567
        '
        Me._LabValue1_567.AutoSize = True
        Me._LabValue1_567.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_567.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_567.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_567.Location = New System.Drawing.Point(537, 460)
        Me._LabValue1_567.Name = "_LabValue1_567"
        Me._LabValue1_567.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_567.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_567.TabIndex = 672
        Me._LabValue1_567.Tag = "1"
        Me._LabValue1_567.Text = "208.0"
        '
        '_LabValue1_566
        '
        Me._LabValue1_566.AutoSize = True
        Me._LabValue1_566.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_566.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_566.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_566.Location = New System.Drawing.Point(611, 460)
        Me._LabValue1_566.Name = "_LabValue1_566"
        Me._LabValue1_566.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_566.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_566.TabIndex = 671
        Me._LabValue1_566.Tag = "1"
        Me._LabValue1_566.Text = "130.0"
        '
        '_LabValue1_565
        '
        Me._LabValue1_565.AutoSize = True
        Me._LabValue1_565.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_565.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_565.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_565.Location = New System.Drawing.Point(687, 460)
        Me._LabValue1_565.Name = "_LabValue1_565"
        Me._LabValue1_565.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_565.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_565.TabIndex = 670
        Me._LabValue1_565.Tag = "1"
        Me._LabValue1_565.Text = "104.0"
        '
        '_LabValue1_564
        '
        Me._LabValue1_564.AutoSize = True
        Me._LabValue1_564.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_564.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_564.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_564.Location = New System.Drawing.Point(26, 460)
        Me._LabValue1_564.Name = "_LabValue1_564"
        Me._LabValue1_564.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_564.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_564.TabIndex = 669
        Me._LabValue1_564.Tag = "1"
        Me._LabValue1_564.Text = "50.0"
        '
        '_LabValue1_563
        '
        Me._LabValue1_563.AutoSize = True
        Me._LabValue1_563.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_563.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_563.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_563.Location = New System.Drawing.Point(94, 460)
        Me._LabValue1_563.Name = "_LabValue1_563"
        Me._LabValue1_563.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_563.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_563.TabIndex = 668
        Me._LabValue1_563.Tag = "1"
        Me._LabValue1_563.Text = "1.8"
        '
        '_LabValue1_562
        '
        Me._LabValue1_562.AutoSize = True
        Me._LabValue1_562.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_562.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_562.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_562.Location = New System.Drawing.Point(160, 460)
        Me._LabValue1_562.Name = "_LabValue1_562"
        Me._LabValue1_562.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_562.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_562.TabIndex = 667
        Me._LabValue1_562.Tag = "1"
        Me._LabValue1_562.Text = "930.88"
        '
        '_LabValue1_561
        '
        Me._LabValue1_561.AutoSize = True
        Me._LabValue1_561.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_561.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_561.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_561.Location = New System.Drawing.Point(227, 460)
        Me._LabValue1_561.Name = "_LabValue1_561"
        Me._LabValue1_561.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_561.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_561.TabIndex = 666
        Me._LabValue1_561.Tag = "1"
        Me._LabValue1_561.Text = "875.0"
        '
        '_LabValue1_560
        '
        Me._LabValue1_560.AutoSize = True
        Me._LabValue1_560.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_560.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_560.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_560.Location = New System.Drawing.Point(309, 460)
        Me._LabValue1_560.Name = "_LabValue1_560"
        Me._LabValue1_560.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_560.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_560.TabIndex = 665
        Me._LabValue1_560.Tag = "1"
        Me._LabValue1_560.Text = "1300.0"
        '
        '_LabValue1_559
        '
        Me._LabValue1_559.AutoSize = True
        Me._LabValue1_559.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_559.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_559.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_559.Location = New System.Drawing.Point(390, 441)
        Me._LabValue1_559.Name = "_LabValue1_559"
        Me._LabValue1_559.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_559.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_559.TabIndex = 664
        Me._LabValue1_559.Tag = "1"
        Me._LabValue1_559.Text = "928.0"
        '
        '_LabValue1_558
        '
        Me._LabValue1_558.AutoSize = True
        Me._LabValue1_558.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_558.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_558.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_558.Location = New System.Drawing.Point(467, 441)
        Me._LabValue1_558.Name = "_LabValue1_558"
        Me._LabValue1_558.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_558.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_558.TabIndex = 663
        Me._LabValue1_558.Tag = "1"
        Me._LabValue1_558.Text = "265.1"
        '
        '_LabValue1_557
        '
        Me._LabValue1_557.AutoSize = True
        Me._LabValue1_557.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_557.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_557.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_557.Location = New System.Drawing.Point(537, 441)
        Me._LabValue1_557.Name = "_LabValue1_557"
        Me._LabValue1_557.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_557.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_557.TabIndex = 662
        Me._LabValue1_557.Tag = "1"
        Me._LabValue1_557.Text = "185.6"
        '
        '_LabValue1_556
        '
        Me._LabValue1_556.AutoSize = True
        Me._LabValue1_556.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_556.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_556.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_556.Location = New System.Drawing.Point(612, 441)
        Me._LabValue1_556.Name = "_LabValue1_556"
        Me._LabValue1_556.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_556.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_556.TabIndex = 661
        Me._LabValue1_556.Tag = "1"
        Me._LabValue1_556.Text = "116.0"
        '
        '_LabValue1_555
        '
        Me._LabValue1_555.AutoSize = True
        Me._LabValue1_555.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_555.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_555.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_555.Location = New System.Drawing.Point(687, 441)
        Me._LabValue1_555.Name = "_LabValue1_555"
        Me._LabValue1_555.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_555.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_555.TabIndex = 660
        Me._LabValue1_555.Tag = "1"
        Me._LabValue1_555.Text = "92.8"
        '
        '_LabValue1_554
        '
        Me._LabValue1_554.AutoSize = True
        Me._LabValue1_554.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_554.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_554.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_554.Location = New System.Drawing.Point(26, 441)
        Me._LabValue1_554.Name = "_LabValue1_554"
        Me._LabValue1_554.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_554.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_554.TabIndex = 659
        Me._LabValue1_554.Tag = "1"
        Me._LabValue1_554.Text = "47.0"
        '
        '_LabValue1_553
        '
        Me._LabValue1_553.AutoSize = True
        Me._LabValue1_553.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_553.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_553.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_553.Location = New System.Drawing.Point(94, 441)
        Me._LabValue1_553.Name = "_LabValue1_553"
        Me._LabValue1_553.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_553.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_553.TabIndex = 658
        Me._LabValue1_553.Tag = "1"
        Me._LabValue1_553.Text = "1.7"
        '
        '_LabValue1_552
        '
        Me._LabValue1_552.AutoSize = True
        Me._LabValue1_552.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_552.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_552.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_552.Location = New System.Drawing.Point(159, 441)
        Me._LabValue1_552.Name = "_LabValue1_552"
        Me._LabValue1_552.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_552.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_552.TabIndex = 657
        Me._LabValue1_552.Tag = "1"
        Me._LabValue1_552.Text = "830.33"
        '
        '_LabValue1_551
        '
        Me._LabValue1_551.AutoSize = True
        Me._LabValue1_551.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_551.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_551.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_551.Location = New System.Drawing.Point(227, 441)
        Me._LabValue1_551.Name = "_LabValue1_551"
        Me._LabValue1_551.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_551.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_551.TabIndex = 656
        Me._LabValue1_551.Tag = "1"
        Me._LabValue1_551.Text = "780.5"
        '
        '_LabValue1_550
        '
        Me._LabValue1_550.AutoSize = True
        Me._LabValue1_550.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_550.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_550.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_550.Location = New System.Drawing.Point(309, 441)
        Me._LabValue1_550.Name = "_LabValue1_550"
        Me._LabValue1_550.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_550.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_550.TabIndex = 655
        Me._LabValue1_550.Tag = "1"
        Me._LabValue1_550.Text = "1160.0"
        '
        '_LabValue1_549
        '
        Me._LabValue1_549.AutoSize = True
        Me._LabValue1_549.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_549.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_549.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_549.Location = New System.Drawing.Point(390, 418)
        Me._LabValue1_549.Name = "_LabValue1_549"
        Me._LabValue1_549.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_549.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_549.TabIndex = 654
        Me._LabValue1_549.Tag = "1"
        Me._LabValue1_549.Text = "820.0"
        '
        '_LabValue1_548
        '
        Me._LabValue1_548.AutoSize = True
        Me._LabValue1_548.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_548.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_548.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_548.Location = New System.Drawing.Point(463, 418)
        Me._LabValue1_548.Name = "_LabValue1_548"
        Me._LabValue1_548.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_548.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_548.TabIndex = 653
        Me._LabValue1_548.Tag = "1"
        Me._LabValue1_548.Text = "234.3"
        '
        '_LabValue1_547
        '
        Me._LabValue1_547.AutoSize = True
        Me._LabValue1_547.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_547.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_547.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_547.Location = New System.Drawing.Point(538, 418)
        Me._LabValue1_547.Name = "_LabValue1_547"
        Me._LabValue1_547.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_547.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_547.TabIndex = 652
        Me._LabValue1_547.Tag = "1"
        Me._LabValue1_547.Text = "164.0"
        '
        '_LabValue1_546
        '
        Me._LabValue1_546.AutoSize = True
        Me._LabValue1_546.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_546.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_546.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_546.Location = New System.Drawing.Point(612, 416)
        Me._LabValue1_546.Name = "_LabValue1_546"
        Me._LabValue1_546.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_546.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_546.TabIndex = 651
        Me._LabValue1_546.Tag = "1"
        Me._LabValue1_546.Text = "102.5"
        '
        '_LabValue1_545
        '
        Me._LabValue1_545.AutoSize = True
        Me._LabValue1_545.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_545.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_545.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_545.Location = New System.Drawing.Point(687, 418)
        Me._LabValue1_545.Name = "_LabValue1_545"
        Me._LabValue1_545.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_545.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_545.TabIndex = 650
        Me._LabValue1_545.Tag = "1"
        Me._LabValue1_545.Text = "82.0"
        '
        '_LabValue1_544
        '
        Me._LabValue1_544.AutoSize = True
        Me._LabValue1_544.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_544.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_544.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_544.Location = New System.Drawing.Point(27, 418)
        Me._LabValue1_544.Name = "_LabValue1_544"
        Me._LabValue1_544.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_544.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_544.TabIndex = 649
        Me._LabValue1_544.Tag = "1"
        Me._LabValue1_544.Text = "44.0"
        '
        '_LabValue1_543
        '
        Me._LabValue1_543.AutoSize = True
        Me._LabValue1_543.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_543.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_543.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_543.Location = New System.Drawing.Point(96, 418)
        Me._LabValue1_543.Name = "_LabValue1_543"
        Me._LabValue1_543.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_543.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_543.TabIndex = 648
        Me._LabValue1_543.Tag = "1"
        Me._LabValue1_543.Text = "1.6"
        '
        '_LabValue1_542
        '
        Me._LabValue1_542.AutoSize = True
        Me._LabValue1_542.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_542.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_542.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_542.Location = New System.Drawing.Point(160, 418)
        Me._LabValue1_542.Name = "_LabValue1_542"
        Me._LabValue1_542.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_542.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_542.TabIndex = 647
        Me._LabValue1_542.Tag = "1"
        Me._LabValue1_542.Text = "735.51"
        '
        '_LabValue1_541
        '
        Me._LabValue1_541.AutoSize = True
        Me._LabValue1_541.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_541.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_541.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_541.Location = New System.Drawing.Point(229, 418)
        Me._LabValue1_541.Name = "_LabValue1_541"
        Me._LabValue1_541.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_541.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_541.TabIndex = 646
        Me._LabValue1_541.Tag = "1"
        Me._LabValue1_541.Text = "691.4"
        '
        '_LabValue1_540
        '
        Me._LabValue1_540.AutoSize = True
        Me._LabValue1_540.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_540.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_540.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_540.Location = New System.Drawing.Point(310, 418)
        Me._LabValue1_540.Name = "_LabValue1_540"
        Me._LabValue1_540.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_540.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_540.TabIndex = 645
        Me._LabValue1_540.Tag = "1"
        Me._LabValue1_540.Text = "1025.0"
        '
        '_LabValue1_539
        '
        Me._LabValue1_539.AutoSize = True
        Me._LabValue1_539.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_539.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_539.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_539.Location = New System.Drawing.Point(390, 392)
        Me._LabValue1_539.Name = "_LabValue1_539"
        Me._LabValue1_539.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_539.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_539.TabIndex = 644
        Me._LabValue1_539.Tag = "1"
        Me._LabValue1_539.Text = "724.0"
        '
        '_LabValue1_538
        '
        Me._LabValue1_538.AutoSize = True
        Me._LabValue1_538.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_538.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_538.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_538.Location = New System.Drawing.Point(464, 392)
        Me._LabValue1_538.Name = "_LabValue1_538"
        Me._LabValue1_538.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_538.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_538.TabIndex = 643
        Me._LabValue1_538.Tag = "1"
        Me._LabValue1_538.Text = "206.9"
        '
        '_LabValue1_537
        '
        Me._LabValue1_537.AutoSize = True
        Me._LabValue1_537.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_537.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_537.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_537.Location = New System.Drawing.Point(538, 392)
        Me._LabValue1_537.Name = "_LabValue1_537"
        Me._LabValue1_537.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_537.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_537.TabIndex = 642
        Me._LabValue1_537.Tag = "1"
        Me._LabValue1_537.Text = "144.8"
        '
        '_LabValue1_536
        '
        Me._LabValue1_536.AutoSize = True
        Me._LabValue1_536.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_536.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_536.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_536.Location = New System.Drawing.Point(612, 392)
        Me._LabValue1_536.Name = "_LabValue1_536"
        Me._LabValue1_536.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_536.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_536.TabIndex = 641
        Me._LabValue1_536.Tag = "1"
        Me._LabValue1_536.Text = "90.5"
        '
        '_LabValue1_535
        '
        Me._LabValue1_535.AutoSize = True
        Me._LabValue1_535.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_535.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_535.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_535.Location = New System.Drawing.Point(688, 392)
        Me._LabValue1_535.Name = "_LabValue1_535"
        Me._LabValue1_535.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_535.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_535.TabIndex = 640
        Me._LabValue1_535.Tag = "1"
        Me._LabValue1_535.Text = "72.4"
        '
        '_LabValue1_534
        '
        Me._LabValue1_534.AutoSize = True
        Me._LabValue1_534.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_534.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_534.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_534.Location = New System.Drawing.Point(27, 392)
        Me._LabValue1_534.Name = "_LabValue1_534"
        Me._LabValue1_534.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_534.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_534.TabIndex = 639
        Me._LabValue1_534.Tag = "1"
        Me._LabValue1_534.Text = "41.5"
        '
        '_LabValue1_533
        '
        Me._LabValue1_533.AutoSize = True
        Me._LabValue1_533.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_533.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_533.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_533.Location = New System.Drawing.Point(96, 392)
        Me._LabValue1_533.Name = "_LabValue1_533"
        Me._LabValue1_533.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_533.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_533.TabIndex = 638
        Me._LabValue1_533.Tag = "1"
        Me._LabValue1_533.Text = "1.5"
        '
        '_LabValue1_532
        '
        Me._LabValue1_532.AutoSize = True
        Me._LabValue1_532.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_532.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_532.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_532.Location = New System.Drawing.Point(160, 392)
        Me._LabValue1_532.Name = "_LabValue1_532"
        Me._LabValue1_532.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_532.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_532.TabIndex = 637
        Me._LabValue1_532.Tag = "1"
        Me._LabValue1_532.Text = "646.45"
        '
        '_LabValue1_531
        '
        Me._LabValue1_531.AutoSize = True
        Me._LabValue1_531.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_531.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_531.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_531.Location = New System.Drawing.Point(229, 392)
        Me._LabValue1_531.Name = "_LabValue1_531"
        Me._LabValue1_531.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_531.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_531.TabIndex = 636
        Me._LabValue1_531.Tag = "1"
        Me._LabValue1_531.Text = "607.7"
        '
        '_LabValue1_530
        '
        Me._LabValue1_530.AutoSize = True
        Me._LabValue1_530.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_530.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_530.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_530.Location = New System.Drawing.Point(310, 392)
        Me._LabValue1_530.Name = "_LabValue1_530"
        Me._LabValue1_530.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_530.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_530.TabIndex = 635
        Me._LabValue1_530.Tag = "1"
        Me._LabValue1_530.Text = "905.0"
        '
        '_LabValue1_529
        '
        Me._LabValue1_529.AutoSize = True
        Me._LabValue1_529.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_529.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_529.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_529.Location = New System.Drawing.Point(391, 369)
        Me._LabValue1_529.Name = "_LabValue1_529"
        Me._LabValue1_529.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_529.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_529.TabIndex = 634
        Me._LabValue1_529.Tag = "1"
        Me._LabValue1_529.Text = "630.4"
        '
        '_LabValue1_528
        '
        Me._LabValue1_528.AutoSize = True
        Me._LabValue1_528.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_528.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_528.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_528.Location = New System.Drawing.Point(464, 370)
        Me._LabValue1_528.Name = "_LabValue1_528"
        Me._LabValue1_528.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_528.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_528.TabIndex = 633
        Me._LabValue1_528.Tag = "1"
        Me._LabValue1_528.Text = "180.1"
        '
        '_LabValue1_527
        '
        Me._LabValue1_527.AutoSize = True
        Me._LabValue1_527.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_527.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_527.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_527.Location = New System.Drawing.Point(539, 369)
        Me._LabValue1_527.Name = "_LabValue1_527"
        Me._LabValue1_527.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_527.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_527.TabIndex = 632
        Me._LabValue1_527.Tag = "1"
        Me._LabValue1_527.Text = "126.1"
        '
        '_LabValue1_526
        '
        Me._LabValue1_526.AutoSize = True
        Me._LabValue1_526.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_526.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_526.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_526.Location = New System.Drawing.Point(614, 369)
        Me._LabValue1_526.Name = "_LabValue1_526"
        Me._LabValue1_526.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_526.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_526.TabIndex = 631
        Me._LabValue1_526.Tag = "1"
        Me._LabValue1_526.Text = "78.8"
        '
        '_LabValue1_525
        '
        Me._LabValue1_525.AutoSize = True
        Me._LabValue1_525.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_525.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_525.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_525.Location = New System.Drawing.Point(688, 369)
        Me._LabValue1_525.Name = "_LabValue1_525"
        Me._LabValue1_525.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_525.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_525.TabIndex = 630
        Me._LabValue1_525.Tag = "1"
        Me._LabValue1_525.Text = "63.1"
        '
        '_LabValue1_524
        '
        Me._LabValue1_524.AutoSize = True
        Me._LabValue1_524.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_524.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_524.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_524.Location = New System.Drawing.Point(28, 369)
        Me._LabValue1_524.Name = "_LabValue1_524"
        Me._LabValue1_524.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_524.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_524.TabIndex = 629
        Me._LabValue1_524.Tag = "1"
        Me._LabValue1_524.Text = "38.5"
        '
        '_LabValue1_523
        '
        Me._LabValue1_523.AutoSize = True
        Me._LabValue1_523.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_523.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_523.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_523.Location = New System.Drawing.Point(97, 369)
        Me._LabValue1_523.Name = "_LabValue1_523"
        Me._LabValue1_523.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_523.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_523.TabIndex = 628
        Me._LabValue1_523.Tag = "1"
        Me._LabValue1_523.Text = "1.4"
        '
        '_LabValue1_522
        '
        Me._LabValue1_522.AutoSize = True
        Me._LabValue1_522.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_522.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_522.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_522.Location = New System.Drawing.Point(161, 369)
        Me._LabValue1_522.Name = "_LabValue1_522"
        Me._LabValue1_522.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_522.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_522.TabIndex = 627
        Me._LabValue1_522.Tag = "1"
        Me._LabValue1_522.Text = "563.13"
        '
        '_LabValue1_521
        '
        Me._LabValue1_521.AutoSize = True
        Me._LabValue1_521.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_521.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_521.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_521.Location = New System.Drawing.Point(230, 369)
        Me._LabValue1_521.Name = "_LabValue1_521"
        Me._LabValue1_521.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_521.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_521.TabIndex = 626
        Me._LabValue1_521.Tag = "1"
        Me._LabValue1_521.Text = "529.3"
        '
        '_LabValue1_520
        '
        Me._LabValue1_520.AutoSize = True
        Me._LabValue1_520.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_520.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_520.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_520.Location = New System.Drawing.Point(311, 369)
        Me._LabValue1_520.Name = "_LabValue1_520"
        Me._LabValue1_520.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_520.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_520.TabIndex = 625
        Me._LabValue1_520.Tag = "1"
        Me._LabValue1_520.Text = "788.0"
        '
        '_LabValue1_519
        '
        Me._LabValue1_519.AutoSize = True
        Me._LabValue1_519.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_519.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_519.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_519.Location = New System.Drawing.Point(390, 345)
        Me._LabValue1_519.Name = "_LabValue1_519"
        Me._LabValue1_519.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_519.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_519.TabIndex = 624
        Me._LabValue1_519.Tag = "1"
        Me._LabValue1_519.Text = "543.6"
        '
        '_LabValue1_518
        '
        Me._LabValue1_518.AutoSize = True
        Me._LabValue1_518.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_518.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_518.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_518.Location = New System.Drawing.Point(464, 345)
        Me._LabValue1_518.Name = "_LabValue1_518"
        Me._LabValue1_518.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_518.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_518.TabIndex = 623
        Me._LabValue1_518.Tag = "1"
        Me._LabValue1_518.Text = "155.3"
        '
        '_LabValue1_517
        '
        Me._LabValue1_517.AutoSize = True
        Me._LabValue1_517.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_517.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_517.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_517.Location = New System.Drawing.Point(538, 345)
        Me._LabValue1_517.Name = "_LabValue1_517"
        Me._LabValue1_517.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_517.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_517.TabIndex = 622
        Me._LabValue1_517.Tag = "1"
        Me._LabValue1_517.Text = "108.7"
        '
        '_LabValue1_516
        '
        Me._LabValue1_516.AutoSize = True
        Me._LabValue1_516.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_516.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_516.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_516.Location = New System.Drawing.Point(612, 345)
        Me._LabValue1_516.Name = "_LabValue1_516"
        Me._LabValue1_516.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_516.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_516.TabIndex = 621
        Me._LabValue1_516.Tag = "1"
        Me._LabValue1_516.Text = "68.0"
        '
        '_LabValue1_515
        '
        Me._LabValue1_515.AutoSize = True
        Me._LabValue1_515.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_515.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_515.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_515.Location = New System.Drawing.Point(688, 345)
        Me._LabValue1_515.Name = "_LabValue1_515"
        Me._LabValue1_515.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_515.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_515.TabIndex = 620
        Me._LabValue1_515.Tag = "1"
        Me._LabValue1_515.Text = "54.4"
        '
        '_LabValue1_514
        '
        Me._LabValue1_514.AutoSize = True
        Me._LabValue1_514.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_514.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_514.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_514.Location = New System.Drawing.Point(27, 345)
        Me._LabValue1_514.Name = "_LabValue1_514"
        Me._LabValue1_514.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_514.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_514.TabIndex = 619
        Me._LabValue1_514.Tag = "1"
        Me._LabValue1_514.Text = "36.0"
        '
        '_LabValue1_513
        '
        Me._LabValue1_513.AutoSize = True
        Me._LabValue1_513.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_513.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_513.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_513.Location = New System.Drawing.Point(96, 345)
        Me._LabValue1_513.Name = "_LabValue1_513"
        Me._LabValue1_513.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_513.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_513.TabIndex = 618
        Me._LabValue1_513.Tag = "1"
        Me._LabValue1_513.Text = "1.3"
        '
        '_LabValue1_512
        '
        Me._LabValue1_512.AutoSize = True
        Me._LabValue1_512.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_512.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_512.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_512.Location = New System.Drawing.Point(160, 345)
        Me._LabValue1_512.Name = "_LabValue1_512"
        Me._LabValue1_512.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_512.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_512.TabIndex = 617
        Me._LabValue1_512.Tag = "1"
        Me._LabValue1_512.Text = "485.55"
        '
        '_LabValue1_511
        '
        Me._LabValue1_511.AutoSize = True
        Me._LabValue1_511.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_511.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_511.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_511.Location = New System.Drawing.Point(229, 345)
        Me._LabValue1_511.Name = "_LabValue1_511"
        Me._LabValue1_511.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_511.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_511.TabIndex = 616
        Me._LabValue1_511.Tag = "1"
        Me._LabValue1_511.Text = "456.4"
        '
        '_LabValue1_510
        '
        Me._LabValue1_510.AutoSize = True
        Me._LabValue1_510.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_510.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
End Class
