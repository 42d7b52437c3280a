Partial Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        '_LabValue1_366
        '
        _LabValue1_366.Size = New System.Drawing.Size(26, 12)
        _LabValue1_366.TabIndex = 428
        _LabValue1_366.Tag = "1"
        _LabValue1_366.Text = "0.9"
        '
        '_LabValue1_365
        '
        _LabValue1_365.AutoSize = True
        _LabValue1_365.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_365.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_365.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_365.Location = New System.Drawing.Point(28, 273)
        _LabValue1_365.Name = "_LabValue1_365"
        _LabValue1_365.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_365.Size = New System.Drawing.Size(33, 12)
        _LabValue1_365.TabIndex = 427
        _LabValue1_365.Tag = "1"
        _LabValue1_365.Text = "19.5"
        '
        '_LabValue1_364
        '
        _LabValue1_364.AutoSize = True
        _LabValue1_364.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_364.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_364.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_364.Location = New System.Drawing.Point(688, 273)
        _LabValue1_364.Name = "_LabValue1_364"
        _LabValue1_364.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_364.Size = New System.Drawing.Size(33, 12)
        _LabValue1_364.TabIndex = 426
        _LabValue1_364.Tag = "1"
        _LabValue1_364.Text = "16.2"
        '
        '_LabValue1_363
        '
        _LabValue1_363.AutoSize = True
        _LabValue1_363.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_363.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_363.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_363.Location = New System.Drawing.Point(614, 273)
        _LabValue1_363.Name = "_LabValue1_363"
        _LabValue1_363.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_363.Size = New System.Drawing.Size(33, 12)
        _LabValue1_363.TabIndex = 425
        _LabValue1_363.Tag = "1"
        _LabValue1_363.Text = "20.2"
        '
        '_LabValue1_362
        '
        _LabValue1_362.AutoSize = True
        _LabValue1_362.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_362.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_362.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_362.Location = New System.Drawing.Point(539, 273)
        _LabValue1_362.Name = "_LabValue1_362"
        _LabValue1_362.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_362.Size = New System.Drawing.Size(33, 12)
        _LabValue1_362.TabIndex = 424
        _LabValue1_362.Tag = "1"
        _LabValue1_362.Text = "32.4"
        '
        '_LabValue1_361
        '
        _LabValue1_361.AutoSize = True
        _LabValue1_361.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_361.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_361.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_361.Location = New System.Drawing.Point(464, 273)
        _LabValue1_361.Name = "_LabValue1_361"
        _LabValue1_361.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_361.Size = New System.Drawing.Size(33, 12)
        _LabValue1_361.TabIndex = 423
        _LabValue1_361.Tag = "1"
        _LabValue1_361.Text = "46.3"
        '
        '_LabValue1_360
        '
        _LabValue1_360.AutoSize = True
        _LabValue1_360.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_360.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_360.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_360.Location = New System.Drawing.Point(391, 273)
        _LabValue1_360.Name = "_LabValue1_360"
        _LabValue1_360.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_360.Size = New System.Drawing.Size(40, 12)
        _LabValue1_360.TabIndex = 422
        _LabValue1_360.Tag = "1"
        _LabValue1_360.Text = "162.0"
        '
        '_LabValue1_359
        '
        _LabValue1_359.AutoSize = True
        _LabValue1_359.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_359.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_359.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_359.Location = New System.Drawing.Point(310, 296)
        _LabValue1_359.Name = "_LabValue1_359"
        _LabValue1_359.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_359.Size = New System.Drawing.Size(40, 12)
        _LabValue1_359.TabIndex = 421
        _LabValue1_359.Tag = "1"
        _LabValue1_359.Text = "243.5"
        '
        '_LabValue1_358
        '
        _LabValue1_358.AutoSize = True
        _LabValue1_358.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_358.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_358.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_358.Location = New System.Drawing.Point(229, 296)
        _LabValue1_358.Name = "_LabValue1_358"
        _LabValue1_358.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_358.Size = New System.Drawing.Size(40, 12)
        _LabValue1_358.TabIndex = 420
        _LabValue1_358.Tag = "1"
        _LabValue1_358.Text = "163.8"
        '
        '_LabValue1_357
        '
        _LabValue1_357.AutoSize = True
        _LabValue1_357.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_357.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_357.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_357.Location = New System.Drawing.Point(160, 296)
        _LabValue1_357.Name = "_LabValue1_357"
        _LabValue1_357.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_357.Size = New System.Drawing.Size(47, 12)
        _LabValue1_357.TabIndex = 419
        _LabValue1_357.Tag = "1"
        _LabValue1_357.Text = "174.27"
        '
        '_LabValue1_356
        '
        _LabValue1_356.AutoSize = True
        _LabValue1_356.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_356.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_356.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_356.Location = New System.Drawing.Point(96, 296)
        _LabValue1_356.Name = "_LabValue1_356"
        _LabValue1_356.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_356.Size = New System.Drawing.Size(26, 12)
        _LabValue1_356.TabIndex = 418
        _LabValue1_356.Tag = "1"
        _LabValue1_356.Text = "1.0"
        '
        '_LabValue1_355
        '
        _LabValue1_355.AutoSize = True
        _LabValue1_355.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_355.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_355.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_355.Location = New System.Drawing.Point(27, 296)
        _LabValue1_355.Name = "_LabValue1_355"
        _LabValue1_355.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_355.Size = New System.Drawing.Size(33, 12)
        _LabValue1_355.TabIndex = 417
        _LabValue1_355.Tag = "1"
        _LabValue1_355.Text = "21.5"
        '
        '_LabValue1_354
        '
        _LabValue1_354.AutoSize = True
        _LabValue1_354.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_354.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_354.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_354.Location = New System.Drawing.Point(688, 296)
        _LabValue1_354.Name = "_LabValue1_354"
        _LabValue1_354.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_354.Size = New System.Drawing.Size(33, 12)
        _LabValue1_354.TabIndex = 416
        _LabValue1_354.Tag = "1"
        _LabValue1_354.Text = "20.0"
        '
        '_LabValue1_353
        '
        _LabValue1_353.AutoSize = True
        _LabValue1_353.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_353.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_353.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_353.Location = New System.Drawing.Point(612, 296)
        _LabValue1_353.Name = "_LabValue1_353"
        _LabValue1_353.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_353.Size = New System.Drawing.Size(33, 12)
        _LabValue1_353.TabIndex = 415
        _LabValue1_353.Tag = "1"
        _LabValue1_353.Text = "25.0"
        '
        '_LabValue1_352
        '
        _LabValue1_352.AutoSize = True
        _LabValue1_352.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_352.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_352.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_352.Location = New System.Drawing.Point(538, 296)
        _LabValue1_352.Name = "_LabValue1_352"
        _LabValue1_352.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_352.Size = New System.Drawing.Size(33, 12)
        _LabValue1_352.TabIndex = 414
        _LabValue1_352.Tag = "1"
        _LabValue1_352.Text = "39.9"
        '
        '_LabValue1_351
        '
        _LabValue1_351.AutoSize = True
        _LabValue1_351.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_351.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_351.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_351.Location = New System.Drawing.Point(464, 296)
        _LabValue1_351.Name = "_LabValue1_351"
        _LabValue1_351.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_351.Size = New System.Drawing.Size(33, 12)
        _LabValue1_351.TabIndex = 413
        _LabValue1_351.Tag = "1"
        _LabValue1_351.Text = "57.1"
        '
        '_LabValue1_350
        '
        _LabValue1_350.AutoSize = True
        _LabValue1_350.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_350.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_350.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_350.Location = New System.Drawing.Point(390, 296)
        _LabValue1_350.Name = "_LabValue1_350"
        _LabValue1_350.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_350.Size = New System.Drawing.Size(40, 12)
        _LabValue1_350.TabIndex = 412
        _LabValue1_350.Tag = "1"
        _LabValue1_350.Text = "199.7"
        '
        '_LabValue1_349
        '
        _LabValue1_349.AutoSize = True
        _LabValue1_349.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_349.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_349.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_349.Location = New System.Drawing.Point(310, 322)
        _LabValue1_349.Name = "_LabValue1_349"
        _LabValue1_349.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_349.Size = New System.Drawing.Size(40, 12)
        _LabValue1_349.TabIndex = 411
        _LabValue1_349.Tag = "1"
        _LabValue1_349.Text = "295.0"
        '
        '_LabValue1_348
        '
        _LabValue1_348.AutoSize = True
        _LabValue1_348.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_348.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_348.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_348.Location = New System.Drawing.Point(229, 322)
        _LabValue1_348.Name = "_LabValue1_348"
        _LabValue1_348.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_348.Size = New System.Drawing.Size(40, 12)
        _LabValue1_348.TabIndex = 410
        _LabValue1_348.Tag = "1"
        _LabValue1_348.Text = "198.2"
        '
        '_LabValue1_347
        '
        _LabValue1_347.AutoSize = True
        _LabValue1_347.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_347.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_347.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_347.Location = New System.Drawing.Point(160, 322)
        _LabValue1_347.Name = "_LabValue1_347"
        _LabValue1_347.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_347.Size = New System.Drawing.Size(47, 12)
        _LabValue1_347.TabIndex = 409
        _LabValue1_347.Tag = "1"
        _LabValue1_347.Text = "210.87"
        '
        '_LabValue1_346
        '
        _LabValue1_346.AutoSize = True
        _LabValue1_346.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_346.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_346.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_346.Location = New System.Drawing.Point(96, 322)
        _LabValue1_346.Name = "_LabValue1_346"
        _LabValue1_346.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_346.Size = New System.Drawing.Size(26, 12)
        _LabValue1_346.TabIndex = 408
        _LabValue1_346.Tag = "1"
        _LabValue1_346.Text = "1.1"
        '
        '_LabValue1_345
        '
        _LabValue1_345.AutoSize = True
        _LabValue1_345.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_345.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_345.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_345.Location = New System.Drawing.Point(27, 322)
        _LabValue1_345.Name = "_LabValue1_345"
        _LabValue1_345.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_345.Size = New System.Drawing.Size(33, 12)
        _LabValue1_345.TabIndex = 407
        _LabValue1_345.Tag = "1"
        _LabValue1_345.Text = "24.0"
        '
        '_LabValue1_344
        '
        _LabValue1_344.AutoSize = True
        _LabValue1_344.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_344.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_344.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_344.Location = New System.Drawing.Point(687, 322)
        _LabValue1_344.Name = "_LabValue1_344"
        _LabValue1_344.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_344.Size = New System.Drawing.Size(33, 12)
        _LabValue1_344.TabIndex = 406
        _LabValue1_344.Tag = "1"
        _LabValue1_344.Text = "24.2"
        '
        '_LabValue1_343
        '
        _LabValue1_343.AutoSize = True
        _LabValue1_343.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_343.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_343.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_343.Location = New System.Drawing.Point(612, 322)
        _LabValue1_343.Name = "_LabValue1_343"
        _LabValue1_343.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_343.Size = New System.Drawing.Size(33, 12)
        _LabValue1_343.TabIndex = 405
        _LabValue1_343.Tag = "1"
        _LabValue1_343.Text = "30.2"
        '
        '_LabValue1_342
        '
        _LabValue1_342.AutoSize = True
        _LabValue1_342.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_342.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_342.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_342.Location = New System.Drawing.Point(538, 322)
        _LabValue1_342.Name = "_LabValue1_342"
        _LabValue1_342.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_342.Size = New System.Drawing.Size(33, 12)
        _LabValue1_342.TabIndex = 404
        _LabValue1_342.Tag = "1"
        _LabValue1_342.Text = "48.4"
        '
        '_LabValue1_341
        '
        _LabValue1_341.AutoSize = True
        _LabValue1_341.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_341.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_341.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_341.Location = New System.Drawing.Point(463, 322)
        _LabValue1_341.Name = "_LabValue1_341"
        _LabValue1_341.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_341.Size = New System.Drawing.Size(33, 12)
        _LabValue1_341.TabIndex = 403
        _LabValue1_341.Tag = "1"
        _LabValue1_341.Text = "69.1"
        '
        '_LabValue1_340
        '
        _LabValue1_340.AutoSize = True
        _LabValue1_340.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_340.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_340.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_340.Location = New System.Drawing.Point(390, 322)
        _LabValue1_340.Name = "_LabValue1_340"
        _LabValue1_340.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_340.Size = New System.Drawing.Size(40, 12)
        _LabValue1_340.TabIndex = 402
        _LabValue1_340.Tag = "1"
        _LabValue1_340.Text = "241.9"
        '
        '_LabValue1_339
        '
        _LabValue1_339.AutoSize = True
        _LabValue1_339.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_339.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_339.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_339.Location = New System.Drawing.Point(309, 345)
        _LabValue1_339.Name = "_LabValue1_339"
        _LabValue1_339.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_339.Size = New System.Drawing.Size(40, 12)
        _LabValue1_339.TabIndex = 401
        _LabValue1_339.Tag = "1"
        _LabValue1_339.Text = "351.0"
        '
        '_LabValue1_338
        '
        _LabValue1_338.AutoSize = True
        _LabValue1_338.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_338.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_338.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_338.Location = New System.Drawing.Point(227, 345)
        _LabValue1_338.Name = "_LabValue1_338"
        _LabValue1_338.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_338.Size = New System.Drawing.Size(40, 12)
        _LabValue1_338.TabIndex = 400
        _LabValue1_338.Tag = "1"
        _LabValue1_338.Text = "235.9"
        '
        '_LabValue1_337
        '
        _LabValue1_337.AutoSize = True
        _LabValue1_337.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_337.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_337.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_337.Location = New System.Drawing.Point(159, 345)
        _LabValue1_337.Name = "_LabValue1_337"
        _LabValue1_337.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_337.Size = New System.Drawing.Size(47, 12)
        _LabValue1_337.TabIndex = 399
        _LabValue1_337.Tag = "1"
        _LabValue1_337.Text = "250.95"
        '
        '_LabValue1_336
        '
        _LabValue1_336.AutoSize = True
        _LabValue1_336.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_336.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_336.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_336.Location = New System.Drawing.Point(94, 345)
        _LabValue1_336.Name = "_LabValue1_336"
        _LabValue1_336.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_336.Size = New System.Drawing.Size(26, 12)
        _LabValue1_336.TabIndex = 398
        _LabValue1_336.Tag = "1"
        _LabValue1_336.Text = "1.2"
        '
        '_LabValue1_335
        '
        _LabValue1_335.AutoSize = True
        _LabValue1_335.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_335.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_335.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_335.Location = New System.Drawing.Point(26, 345)
        _LabValue1_335.Name = "_LabValue1_335"
        _LabValue1_335.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_335.Size = New System.Drawing.Size(33, 12)
        _LabValue1_335.TabIndex = 397
        _LabValue1_335.Tag = "1"
        _LabValue1_335.Text = "26.0"
        '
        '_LabValue1_334
        '
        _LabValue1_334.AutoSize = True
        _LabValue1_334.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_334.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_334.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_334.Location = New System.Drawing.Point(687, 345)
        _LabValue1_334.Name = "_LabValue1_334"
        _LabValue1_334.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_334.Size = New System.Drawing.Size(33, 12)
        _LabValue1_334.TabIndex = 396
        _LabValue1_334.Tag = "1"
        _LabValue1_334.Text = "28.8"
        '
        '_LabValue1_333
        '
        _LabValue1_333.AutoSize = True
        _LabValue1_333.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_333.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_333.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_333.Location = New System.Drawing.Point(612, 345)
        _LabValue1_333.Name = "_LabValue1_333"
        _LabValue1_333.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_333.Size = New System.Drawing.Size(33, 12)
        _LabValue1_333.TabIndex = 395
        _LabValue1_333.Tag = "1"
        _LabValue1_333.Text = "36.0"
        '
        '_LabValue1_332
        '
        _LabValue1_332.AutoSize = True
        _LabValue1_332.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_332.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_332.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_332.Location = New System.Drawing.Point(537, 345)
        _LabValue1_332.Name = "_LabValue1_332"
        _LabValue1_332.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_332.Size = New System.Drawing.Size(33, 12)
        _LabValue1_332.TabIndex = 394
        _LabValue1_332.Tag = "1"
        _LabValue1_332.Text = "57.6"
        '
        '_LabValue1_331
        '
        _LabValue1_331.AutoSize = True
        _LabValue1_331.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_331.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_331.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_331.Location = New System.Drawing.Point(463, 345)
        _LabValue1_331.Name = "_LabValue1_331"
        _LabValue1_331.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_331.Size = New System.Drawing.Size(33, 12)
        _LabValue1_331.TabIndex = 393
        _LabValue1_331.Tag = "1"
        _LabValue1_331.Text = "82.2"
        '
        '_LabValue1_330
        '
        _LabValue1_330.AutoSize = True
        _LabValue1_330.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_330.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_330.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_330.Location = New System.Drawing.Point(388, 345)
        _LabValue1_330.Name = "_LabValue1_330"
        _LabValue1_330.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_330.Size = New System.Drawing.Size(40, 12)
        _LabValue1_330.TabIndex = 392
        _LabValue1_330.Tag = "1"
        _LabValue1_330.Text = "287.8"
        '
        '_LabValue1_329
        '
        _LabValue1_329.AutoSize = True
        _LabValue1_329.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_329.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_329.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_329.Location = New System.Drawing.Point(310, 372)
        _LabValue1_329.Name = "_LabValue1_329"
        _LabValue1_329.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_329.Size = New System.Drawing.Size(40, 12)
        _LabValue1_329.TabIndex = 391
        _LabValue1_329.Tag = "1"
        _LabValue1_329.Text = "412.0"
        '
        '_LabValue1_328
        '
        _LabValue1_328.AutoSize = True
        _LabValue1_328.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_328.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_328.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_328.Location = New System.Drawing.Point(229, 372)
        _LabValue1_328.Name = "_LabValue1_328"
        _LabValue1_328.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_328.Size = New System.Drawing.Size(40, 12)
        _LabValue1_328.TabIndex = 390
        _LabValue1_328.Tag = "1"
        _LabValue1_328.Text = "276.8"
        '
        '_LabValue1_327
        '
        _LabValue1_327.AutoSize = True
        _LabValue1_327.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_327.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_327.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_327.Location = New System.Drawing.Point(160, 372)
        _LabValue1_327.Name = "_LabValue1_327"
        _LabValue1_327.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_327.Size = New System.Drawing.Size(47, 12)
        _LabValue1_327.TabIndex = 389
        _LabValue1_327.Tag = "1"
        _LabValue1_327.Text = "294.52"
        '
        '_LabValue1_326
        '
        _LabValue1_326.AutoSize = True
        _LabValue1_326.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_326.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_326.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_326.Location = New System.Drawing.Point(96, 372)
        _LabValue1_326.Name = "_LabValue1_326"
        _LabValue1_326.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_326.Size = New System.Drawing.Size(26, 12)
        _LabValue1_326.TabIndex = 388
        _LabValue1_326.Tag = "1"
        _LabValue1_326.Text = "1.3"
        '
        '_LabValue1_325
        '
        _LabValue1_325.AutoSize = True
        _LabValue1_325.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_325.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_325.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_325.Location = New System.Drawing.Point(27, 372)
        _LabValue1_325.Name = "_LabValue1_325"
        _LabValue1_325.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_325.Size = New System.Drawing.Size(33, 12)
        _LabValue1_325.TabIndex = 387
        _LabValue1_325.Tag = "1"
        _LabValue1_325.Text = "28.0"
        '
        '_LabValue1_324
        '
        _LabValue1_324.AutoSize = True
        _LabValue1_324.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_324.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_324.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_324.Location = New System.Drawing.Point(688, 372)
        _LabValue1_324.Name = "_LabValue1_324"
        _LabValue1_324.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_324.Size = New System.Drawing.Size(33, 12)
        _LabValue1_324.TabIndex = 386
        _LabValue1_324.Tag = "1"
        _LabValue1_324.Text = "33.8"
        '
        '_LabValue1_323
        '
        _LabValue1_323.AutoSize = True
        _LabValue1_323.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_323.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_323.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_323.Location = New System.Drawing.Point(612, 372)
        _LabValue1_323.Name = "_LabValue1_323"
        _LabValue1_323.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_323.Size = New System.Drawing.Size(33, 12)
        _LabValue1_323.TabIndex = 385
        _LabValue1_323.Tag = "1"
        _LabValue1_323.Text = "42.2"
        '
        '_LabValue1_322
        '
        _LabValue1_322.AutoSize = True
        _LabValue1_322.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_322.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_322.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_322.Location = New System.Drawing.Point(538, 372)
        _LabValue1_322.Name = "_LabValue1_322"
        _LabValue1_322.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_322.Size = New System.Drawing.Size(33, 12)
        _LabValue1_322.TabIndex = 384
        _LabValue1_322.Tag = "1"
        _LabValue1_322.Text = "67.6"
        '
        '_LabValue1_321
        '
        _LabValue1_321.AutoSize = True
        _LabValue1_321.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_321.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_321.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_321.Location = New System.Drawing.Point(464, 372)
        _LabValue1_321.Name = "_LabValue1_321"
        _LabValue1_321.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_321.Size = New System.Drawing.Size(33, 12)
        _LabValue1_321.TabIndex = 383
        _LabValue1_321.Tag = "1"
        _LabValue1_321.Text = "96.5"
        '
        '_LabValue1_320
        '
        _LabValue1_320.AutoSize = True
        _LabValue1_320.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_320.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_320.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_320.Location = New System.Drawing.Point(390, 372)
        _LabValue1_320.Name = "_LabValue1_320"
        _LabValue1_320.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_320.Size = New System.Drawing.Size(40, 12)
        _LabValue1_320.TabIndex = 382
        _LabValue1_320.Tag = "1"
        _LabValue1_320.Text = "337.8"
        '
        '_LabValue1_319
        '
        _LabValue1_319.AutoSize = True
        _LabValue1_319.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_319.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_319.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_319.Location = New System.Drawing.Point(311, 394)
        _LabValue1_319.Name = "_LabValue1_319"
        _LabValue1_319.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_319.Size = New System.Drawing.Size(40, 12)
        _LabValue1_319.TabIndex = 381
        _LabValue1_319.Tag = "1"
        _LabValue1_319.Text = "478.0"
        '
        '_LabValue1_318
        '
        _LabValue1_318.AutoSize = True
        _LabValue1_318.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_318.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_318.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_318.Location = New System.Drawing.Point(230, 394)
        _LabValue1_318.Name = "_LabValue1_318"
        _LabValue1_318.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_318.Size = New System.Drawing.Size(40, 12)
        _LabValue1_318.TabIndex = 380
        _LabValue1_318.Tag = "1"
        _LabValue1_318.Text = "321.1"
        '
        '_LabValue1_317
        '
        _LabValue1_317.AutoSize = True
        _LabValue1_317.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_317.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_317.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_317.Location = New System.Drawing.Point(161, 394)
        _LabValue1_317.Name = "_LabValue1_317"
        _LabValue1_317.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_317.Size = New System.Drawing.Size(47, 12)
        _LabValue1_317.TabIndex = 379
        _LabValue1_317.Tag = "1"
        _LabValue1_317.Text = "341.57"
        '
        '_LabValue1_316
        '
        _LabValue1_316.AutoSize = True
        _LabValue1_316.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_316.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_316.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_316.Location = New System.Drawing.Point(97, 394)
        _LabValue1_316.Name = "_LabValue1_316"
        _LabValue1_316.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_316.Size = New System.Drawing.Size(26, 12)
        _LabValue1_316.TabIndex = 378
        _LabValue1_316.Tag = "1"
        _LabValue1_316.Text = "1.4"
        '
        '_LabValue1_315
        '
        _LabValue1_315.AutoSize = True
        _LabValue1_315.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_315.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_315.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_315.Location = New System.Drawing.Point(28, 394)
        _LabValue1_315.Name = "_LabValue1_315"
        _LabValue1_315.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_315.Size = New System.Drawing.Size(33, 12)
        _LabValue1_315.TabIndex = 377
        _LabValue1_315.Tag = "1"
        _LabValue1_315.Text = "30.0"
        '
        '_LabValue1_314
        '
        _LabValue1_314.AutoSize = True
        _LabValue1_314.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_314.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_314.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_314.Location = New System.Drawing.Point(688, 394)
        _LabValue1_314.Name = "_LabValue1_314"
        _LabValue1_314.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_314.Size = New System.Drawing.Size(33, 12)
        _LabValue1_314.TabIndex = 376
        _LabValue1_314.Tag = "1"
        _LabValue1_314.Text = "39.2"
        '
        '_LabValue1_313
        '
        _LabValue1_313.AutoSize = True
        _LabValue1_313.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_313.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_313.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_313.Location = New System.Drawing.Point(614, 394)
        _LabValue1_313.Name = "_LabValue1_313"
        _LabValue1_313.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_313.Size = New System.Drawing.Size(33, 12)
        _LabValue1_313.TabIndex = 375
        _LabValue1_313.Tag = "1"
        _LabValue1_313.Text = "49.0"
        '
        '_LabValue1_312
        '
        _LabValue1_312.AutoSize = True
        _LabValue1_312.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_312.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_312.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_312.Location = New System.Drawing.Point(539, 394)
        _LabValue1_312.Name = "_LabValue1_312"
        _LabValue1_312.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_312.Size = New System.Drawing.Size(33, 12)
        _LabValue1_312.TabIndex = 374
        _LabValue1_312.Tag = "1"
        _LabValue1_312.Text = "78.4"
        '
        '_LabValue1_311
        '
        _LabValue1_311.AutoSize = True
        _LabValue1_311.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_311.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_311.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_311.Location = New System.Drawing.Point(464, 395)
        _LabValue1_311.Name = "_LabValue1_311"
        _LabValue1_311.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_311.Size = New System.Drawing.Size(40, 12)
        _LabValue1_311.TabIndex = 373
        _LabValue1_311.Tag = "1"
        _LabValue1_311.Text = "112.0"
        '
        '_LabValue1_310
        '
        _LabValue1_310.AutoSize = True
        _LabValue1_310.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_310.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_310.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_310.Location = New System.Drawing.Point(391, 394)
        _LabValue1_310.Name = "_LabValue1_310"
        _LabValue1_310.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_310.Size = New System.Drawing.Size(40, 12)
        _LabValue1_310.TabIndex = 372
        _LabValue1_310.Tag = "1"
        _LabValue1_310.Text = "391.9"
        '
        '_LabValue1_309
        '
        _LabValue1_309.AutoSize = True
        _LabValue1_309.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_309.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_309.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_309.Location = New System.Drawing.Point(310, 418)
        _LabValue1_309.Name = "_LabValue1_309"
        _LabValue1_309.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_309.Size = New System.Drawing.Size(40, 12)
        _LabValue1_309.TabIndex = 371
        _LabValue1_309.Tag = "1"
        _LabValue1_309.Text = "548.5"
        '
        '_LabValue1_308
        '
        _LabValue1_308.AutoSize = True
        _LabValue1_308.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_308.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_308.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_308.Location = New System.Drawing.Point(229, 418)
        _LabValue1_308.Name = "_LabValue1_308"
        _LabValue1_308.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_308.Size = New System.Drawing.Size(40, 12)
        _LabValue1_308.TabIndex = 370
        _LabValue1_308.Tag = "1"
        _LabValue1_308.Text = "368.6"
        '
        '_LabValue1_307
        '
        _LabValue1_307.AutoSize = True
        _LabValue1_307.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_307.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_307.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_307.Location = New System.Drawing.Point(160, 418)
        _LabValue1_307.Name = "_LabValue1_307"
        _LabValue1_307.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_307.Size = New System.Drawing.Size(47, 12)
        _LabValue1_307.TabIndex = 369
        _LabValue1_307.Tag = "1"
        _LabValue1_307.Text = "392.11"
        '
        '_LabValue1_306
        '
        _LabValue1_306.AutoSize = True
        _LabValue1_306.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_306.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_306.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_306.Location = New System.Drawing.Point(96, 418)
        _LabValue1_306.Name = "_LabValue1_306"
        _LabValue1_306.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_306.Size = New System.Drawing.Size(26, 12)
        _LabValue1_306.TabIndex = 368
        _LabValue1_306.Tag = "1"
        _LabValue1_306.Text = "1.5"
        '
        '_LabValue1_305
        '
        _LabValue1_305.AutoSize = True
        _LabValue1_305.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_305.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_305.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_305.Location = New System.Drawing.Point(27, 418)
        _LabValue1_305.Name = "_LabValue1_305"
        _LabValue1_305.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_305.Size = New System.Drawing.Size(33, 12)
        _LabValue1_305.TabIndex = 367
        _LabValue1_305.Tag = "1"
        _LabValue1_305.Text = "32.5"
        '
        '_LabValue1_304
        '
        _LabValue1_304.AutoSize = True
        _LabValue1_304.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_304.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_304.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_304.Location = New System.Drawing.Point(688, 418)
        _LabValue1_304.Name = "_LabValue1_304"
        _LabValue1_304.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_304.Size = New System.Drawing.Size(33, 12)
        _LabValue1_304.TabIndex = 366
        _LabValue1_304.Tag = "1"
        _LabValue1_304.Text = "45.0"
        '
        '_LabValue1_303
        '
        _LabValue1_303.AutoSize = True
        _LabValue1_303.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_303.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_303.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_303.Location = New System.Drawing.Point(612, 418)
        _LabValue1_303.Name = "_LabValue1_303"
        _LabValue1_303.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_303.Size = New System.Drawing.Size(33, 12)
        _LabValue1_303.TabIndex = 365
        _LabValue1_303.Tag = "1"
        _LabValue1_303.Text = "56.2"
        '
        '_LabValue1_302
        '
        _LabValue1_302.AutoSize = True
        _LabValue1_302.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_302.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_302.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_302.Location = New System.Drawing.Point(538, 418)
        _LabValue1_302.Name = "_LabValue1_302"
        _LabValue1_302.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_302.Size = New System.Drawing.Size(33, 12)
        _LabValue1_302.TabIndex = 364
        _LabValue1_302.Tag = "1"
        _LabValue1_302.Text = "89.9"
        '
        '_LabValue1_301
        '
        _LabValue1_301.AutoSize = True
        _LabValue1_301.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_301.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_301.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_301.Location = New System.Drawing.Point(464, 418)
        _LabValue1_301.Name = "_LabValue1_301"
        _LabValue1_301.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_301.Size = New System.Drawing.Size(40, 12)
        _LabValue1_301.TabIndex = 363
        _LabValue1_301.Tag = "1"
        _LabValue1_301.Text = "128.5"
        '
        '_LabValue1_300
        '
        _LabValue1_300.AutoSize = True
        _LabValue1_300.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_300.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_300.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_300.Location = New System.Drawing.Point(390, 418)
        _LabValue1_300.Name = "_LabValue1_300"
        _LabValue1_300.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_300.Size = New System.Drawing.Size(40, 12)
        _LabValue1_300.TabIndex = 362
        _LabValue1_300.Tag = "1"
        _LabValue1_300.Text = "449.8"
        '
        '_LabValue1_299
        '
        _LabValue1_299.AutoSize = True
        _LabValue1_299.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_299.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_299.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_299.Location = New System.Drawing.Point(310, 443)
        _LabValue1_299.Name = "_LabValue1_299"
        _LabValue1_299.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_299.Size = New System.Drawing.Size(40, 12)
        _LabValue1_299.TabIndex = 361
        _LabValue1_299.Tag = "1"
        _LabValue1_299.Text = "624.5"
        '
        '_LabValue1_298
        '
        _LabValue1_298.AutoSize = True
        _LabValue1_298.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_298.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_298.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_298.Location = New System.Drawing.Point(229, 443)
        _LabValue1_298.Name = "_LabValue1_298"
        _LabValue1_298.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_298.Size = New System.Drawing.Size(40, 12)
        _LabValue1_298.TabIndex = 360
        _LabValue1_298.Tag = "1"
        _LabValue1_298.Text = "419.4"
        '
        '_LabValue1_297
        '
        _LabValue1_297.AutoSize = True
        _LabValue1_297.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_297.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_297.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_297.Location = New System.Drawing.Point(160, 443)
        _LabValue1_297.Name = "_LabValue1_297"
        _LabValue1_297.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_297.Size = New System.Drawing.Size(47, 12)
        _LabValue1_297.TabIndex = 359
        _LabValue1_297.Tag = "1"
        _LabValue1_297.Text = "446.13"
        '
        '_LabValue1_296
        '
        _LabValue1_296.AutoSize = True
        _LabValue1_296.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_296.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_296.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_296.Location = New System.Drawing.Point(96, 443)
        _LabValue1_296.Name = "_LabValue1_296"
        _LabValue1_296.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_296.Size = New System.Drawing.Size(26, 12)
        _LabValue1_296.TabIndex = 358
        _LabValue1_296.Tag = "1"
        _LabValue1_296.Text = "1.6"
        '
        '_LabValue1_295
        '
        _LabValue1_295.AutoSize = True
        _LabValue1_295.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_295.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_295.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_295.Location = New System.Drawing.Point(27, 443)
        _LabValue1_295.Name = "_LabValue1_295"
        _LabValue1_295.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_295.Size = New System.Drawing.Size(33, 12)
        _LabValue1_295.TabIndex = 357
        _LabValue1_295.Tag = "1"
        _LabValue1_295.Text = "34.5"
        '
        '_LabValue1_294
        '
        _LabValue1_294.AutoSize = True
        _LabValue1_294.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_294.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_294.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_294.Location = New System.Drawing.Point(687, 443)
        _LabValue1_294.Name = "_LabValue1_294"
        _LabValue1_294.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_294.Size = New System.Drawing.Size(33, 12)
        _LabValue1_294.TabIndex = 356
        _LabValue1_294.Tag = "1"
        _LabValue1_294.Text = "51.2"
        '
        '_LabValue1_293
        '
        _LabValue1_293.AutoSize = True
        _LabValue1_293.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_293.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_293.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_293.Location = New System.Drawing.Point(612, 443)
        _LabValue1_293.Name = "_LabValue1_293"
        _LabValue1_293.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_293.Size = New System.Drawing.Size(33, 12)
        _LabValue1_293.TabIndex = 355
        _LabValue1_293.Tag = "1"
        _LabValue1_293.Text = "64.0"
        '
        '_LabValue1_292
        '
        _LabValue1_292.AutoSize = True
        _LabValue1_292.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_292.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_292.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_292.Location = New System.Drawing.Point(538, 443)
        _LabValue1_292.Name = "_LabValue1_292"
        _LabValue1_292.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_292.Size = New System.Drawing.Size(40, 12)
        _LabValue1_292.TabIndex = 354
        _LabValue1_292.Tag = "1"
        _LabValue1_292.Text = "102.4"
        '
        '_LabValue1_291
        '
        _LabValue1_291.AutoSize = True
        _LabValue1_291.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_291.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_291.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_291.Location = New System.Drawing.Point(463, 443)
        _LabValue1_291.Name = "_LabValue1_291"
        _LabValue1_291.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_291.Size = New System.Drawing.Size(40, 12)
        _LabValue1_291.TabIndex = 353
        _LabValue1_291.Tag = "1"
        _LabValue1_291.Text = "146.3"
        '
        '_LabValue1_290
        '
        _LabValue1_290.AutoSize = True
        _LabValue1_290.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_290.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_290.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_290.Location = New System.Drawing.Point(390, 443)
        _LabValue1_290.Name = "_LabValue1_290"
        _LabValue1_290.RightToLeft = System.Windows.Forms.RightToLeft.No
        _LabValue1_290.Size = New System.Drawing.Size(40, 12)
        _LabValue1_290.TabIndex = 352
        _LabValue1_290.Tag = "1"
        _LabValue1_290.Text = "512.1"
        '
        '_LabValue1_289
        '
        _LabValue1_289.AutoSize = True
        _LabValue1_289.BackColor = System.Drawing.SystemColors.Control
        _LabValue1_289.Cursor = System.Windows.Forms.Cursors.Default
        _LabValue1_289.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        _LabValue1_289.Location = New System.Drawing.Point(309, 467)
    End Sub
End Class
