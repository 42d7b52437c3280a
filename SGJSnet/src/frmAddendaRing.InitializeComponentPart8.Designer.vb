Partial Class frmAddendaRing
    Inherits DevExpress.XtraEditors.XtraForm

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        '_LabValue1_289
        '
        Me._LabValue1_289.Name = "_LabValue1_289"
        Me._LabValue1_289.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_289.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_289.TabIndex = 351
        Me._LabValue1_289.Tag = "1"
        Me._LabValue1_289.Text = "705.0"
        '
        '_LabValue1_288
        '
        Me._LabValue1_288.AutoSize = True
        Me._LabValue1_288.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_288.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_288.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_288.Location = New System.Drawing.Point(227, 467)
        Me._LabValue1_288.Name = "_LabValue1_288"
        Me._LabValue1_288.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_288.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_288.TabIndex = 350
        Me._LabValue1_288.Tag = "1"
        Me._LabValue1_288.Text = "473.4"
        '
        '_LabValue1_287
        '
        Me._LabValue1_287.AutoSize = True
        Me._LabValue1_287.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_287.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_287.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_287.Location = New System.Drawing.Point(159, 467)
        Me._LabValue1_287.Name = "_LabValue1_287"
        Me._LabValue1_287.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_287.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_287.TabIndex = 349
        Me._LabValue1_287.Tag = "1"
        Me._LabValue1_287.Text = "503.64"
        '
        '_LabValue1_286
        '
        Me._LabValue1_286.AutoSize = True
        Me._LabValue1_286.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_286.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_286.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_286.Location = New System.Drawing.Point(94, 467)
        Me._LabValue1_286.Name = "_LabValue1_286"
        Me._LabValue1_286.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_286.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_286.TabIndex = 348
        Me._LabValue1_286.Tag = "1"
        Me._LabValue1_286.Text = "1.7"
        '
        '_LabValue1_285
        '
        Me._LabValue1_285.AutoSize = True
        Me._LabValue1_285.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_285.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_285.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_285.Location = New System.Drawing.Point(26, 467)
        Me._LabValue1_285.Name = "_LabValue1_285"
        Me._LabValue1_285.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_285.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_285.TabIndex = 347
        Me._LabValue1_285.Tag = "1"
        Me._LabValue1_285.Text = "36.5"
        '
        '_LabValue1_284
        '
        Me._LabValue1_284.AutoSize = True
        Me._LabValue1_284.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_284.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_284.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_284.Location = New System.Drawing.Point(687, 467)
        Me._LabValue1_284.Name = "_LabValue1_284"
        Me._LabValue1_284.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_284.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_284.TabIndex = 346
        Me._LabValue1_284.Tag = "1"
        Me._LabValue1_284.Text = "57.8"
        '
        '_LabValue1_283
        '
        Me._LabValue1_283.AutoSize = True
        Me._LabValue1_283.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_283.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_283.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_283.Location = New System.Drawing.Point(612, 467)
        Me._LabValue1_283.Name = "_LabValue1_283"
        Me._LabValue1_283.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_283.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_283.TabIndex = 345
        Me._LabValue1_283.Tag = "1"
        Me._LabValue1_283.Text = "72.3"
        '
        '_LabValue1_282
        '
        Me._LabValue1_282.AutoSize = True
        Me._LabValue1_282.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_282.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_282.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_282.Location = New System.Drawing.Point(537, 467)
        Me._LabValue1_282.Name = "_LabValue1_282"
        Me._LabValue1_282.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_282.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_282.TabIndex = 344
        Me._LabValue1_282.Tag = "1"
        Me._LabValue1_282.Text = "115.6"
        '
        '_LabValue1_281
        '
        Me._LabValue1_281.AutoSize = True
        Me._LabValue1_281.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_281.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_281.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_281.Location = New System.Drawing.Point(467, 467)
        Me._LabValue1_281.Name = "_LabValue1_281"
        Me._LabValue1_281.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_281.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_281.TabIndex = 343
        Me._LabValue1_281.Tag = "1"
        Me._LabValue1_281.Text = "165.2"
        '
        '_LabValue1_280
        '
        Me._LabValue1_280.AutoSize = True
        Me._LabValue1_280.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_280.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_280.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_280.Location = New System.Drawing.Point(390, 467)
        Me._LabValue1_280.Name = "_LabValue1_280"
        Me._LabValue1_280.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_280.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_280.TabIndex = 342
        Me._LabValue1_280.Tag = "1"
        Me._LabValue1_280.Text = "578.1"
        '
        '_LabValue1_279
        '
        Me._LabValue1_279.AutoSize = True
        Me._LabValue1_279.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_279.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_279.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_279.Location = New System.Drawing.Point(309, 495)
        Me._LabValue1_279.Name = "_LabValue1_279"
        Me._LabValue1_279.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_279.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_279.TabIndex = 341
        Me._LabValue1_279.Tag = "1"
        Me._LabValue1_279.Text = "790.0"
        '
        '_LabValue1_278
        '
        Me._LabValue1_278.AutoSize = True
        Me._LabValue1_278.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_278.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_278.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_278.Location = New System.Drawing.Point(227, 495)
        Me._LabValue1_278.Name = "_LabValue1_278"
        Me._LabValue1_278.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_278.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_278.TabIndex = 340
        Me._LabValue1_278.Tag = "1"
        Me._LabValue1_278.Text = "530.8"
        '
        '_LabValue1_277
        '
        Me._LabValue1_277.AutoSize = True
        Me._LabValue1_277.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_277.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_277.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_277.Location = New System.Drawing.Point(160, 495)
        Me._LabValue1_277.Name = "_LabValue1_277"
        Me._LabValue1_277.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_277.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_277.TabIndex = 339
        Me._LabValue1_277.Tag = "1"
        Me._LabValue1_277.Text = "564.63"
        '
        '_LabValue1_276
        '
        Me._LabValue1_276.AutoSize = True
        Me._LabValue1_276.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_276.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_276.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_276.Location = New System.Drawing.Point(94, 495)
        Me._LabValue1_276.Name = "_LabValue1_276"
        Me._LabValue1_276.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_276.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_276.TabIndex = 338
        Me._LabValue1_276.Tag = "1"
        Me._LabValue1_276.Text = "1.8"
        '
        '_LabValue1_275
        '
        Me._LabValue1_275.AutoSize = True
        Me._LabValue1_275.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_275.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_275.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_275.Location = New System.Drawing.Point(26, 495)
        Me._LabValue1_275.Name = "_LabValue1_275"
        Me._LabValue1_275.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_275.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_275.TabIndex = 337
        Me._LabValue1_275.Tag = "1"
        Me._LabValue1_275.Text = "39.0"
        '
        '_LabValue1_274
        '
        Me._LabValue1_274.AutoSize = True
        Me._LabValue1_274.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_274.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_274.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_274.Location = New System.Drawing.Point(687, 495)
        Me._LabValue1_274.Name = "_LabValue1_274"
        Me._LabValue1_274.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_274.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_274.TabIndex = 336
        Me._LabValue1_274.Tag = "1"
        Me._LabValue1_274.Text = "64.8"
        '
        '_LabValue1_273
        '
        Me._LabValue1_273.AutoSize = True
        Me._LabValue1_273.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_273.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_273.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_273.Location = New System.Drawing.Point(611, 495)
        Me._LabValue1_273.Name = "_LabValue1_273"
        Me._LabValue1_273.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_273.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_273.TabIndex = 335
        Me._LabValue1_273.Tag = "1"
        Me._LabValue1_273.Text = "81.0"
        '
        '_LabValue1_272
        '
        Me._LabValue1_272.AutoSize = True
        Me._LabValue1_272.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_272.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_272.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_272.Location = New System.Drawing.Point(537, 495)
        Me._LabValue1_272.Name = "_LabValue1_272"
        Me._LabValue1_272.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_272.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_272.TabIndex = 334
        Me._LabValue1_272.Tag = "1"
        Me._LabValue1_272.Text = "129.6"
        '
        '_LabValue1_271
        '
        Me._LabValue1_271.AutoSize = True
        Me._LabValue1_271.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_271.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_271.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_271.Location = New System.Drawing.Point(463, 495)
        Me._LabValue1_271.Name = "_LabValue1_271"
        Me._LabValue1_271.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_271.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_271.TabIndex = 333
        Me._LabValue1_271.Tag = "1"
        Me._LabValue1_271.Text = "185.1"
        '
        '_LabValue1_270
        '
        Me._LabValue1_270.AutoSize = True
        Me._LabValue1_270.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_270.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_270.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_270.Location = New System.Drawing.Point(388, 495)
        Me._LabValue1_270.Name = "_LabValue1_270"
        Me._LabValue1_270.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_270.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_270.TabIndex = 332
        Me._LabValue1_270.Tag = "1"
        Me._LabValue1_270.Text = "647.8"
        '
        '_LabValue1_269
        '
        Me._LabValue1_269.AutoSize = True
        Me._LabValue1_269.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_269.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_269.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_269.Location = New System.Drawing.Point(310, 521)
        Me._LabValue1_269.Name = "_LabValue1_269"
        Me._LabValue1_269.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_269.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_269.TabIndex = 331
        Me._LabValue1_269.Tag = "1"
        Me._LabValue1_269.Text = "975.5"
        '
        '_LabValue1_268
        '
        Me._LabValue1_268.AutoSize = True
        Me._LabValue1_268.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_268.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_268.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_268.Location = New System.Drawing.Point(229, 521)
        Me._LabValue1_268.Name = "_LabValue1_268"
        Me._LabValue1_268.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_268.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_268.TabIndex = 330
        Me._LabValue1_268.Tag = "1"
        Me._LabValue1_268.Text = "655.3"
        '
        '_LabValue1_267
        '
        Me._LabValue1_267.AutoSize = True
        Me._LabValue1_267.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_267.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_267.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_267.Location = New System.Drawing.Point(160, 520)
        Me._LabValue1_267.Name = "_LabValue1_267"
        Me._LabValue1_267.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_267.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_267.TabIndex = 329
        Me._LabValue1_267.Tag = "1"
        Me._LabValue1_267.Text = "697.08"
        '
        '_LabValue1_266
        '
        Me._LabValue1_266.AutoSize = True
        Me._LabValue1_266.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_266.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_266.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_266.Location = New System.Drawing.Point(96, 521)
        Me._LabValue1_266.Name = "_LabValue1_266"
        Me._LabValue1_266.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_266.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_266.TabIndex = 328
        Me._LabValue1_266.Tag = "1"
        Me._LabValue1_266.Text = "2.0"
        '
        '_LabValue1_265
        '
        Me._LabValue1_265.AutoSize = True
        Me._LabValue1_265.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_265.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_265.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_265.Location = New System.Drawing.Point(27, 521)
        Me._LabValue1_265.Name = "_LabValue1_265"
        Me._LabValue1_265.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_265.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_265.TabIndex = 327
        Me._LabValue1_265.Tag = "1"
        Me._LabValue1_265.Text = "43.0"
        '
        '_LabValue1_264
        '
        Me._LabValue1_264.AutoSize = True
        Me._LabValue1_264.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_264.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_264.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_264.Location = New System.Drawing.Point(687, 521)
        Me._LabValue1_264.Name = "_LabValue1_264"
        Me._LabValue1_264.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_264.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_264.TabIndex = 326
        Me._LabValue1_264.Tag = "1"
        Me._LabValue1_264.Text = "80.0"
        '
        '_LabValue1_263
        '
        Me._LabValue1_263.AutoSize = True
        Me._LabValue1_263.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_263.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_263.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_263.Location = New System.Drawing.Point(612, 521)
        Me._LabValue1_263.Name = "_LabValue1_263"
        Me._LabValue1_263.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_263.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_263.TabIndex = 325
        Me._LabValue1_263.Tag = "1"
        Me._LabValue1_263.Text = "99.9"
        '
        '_LabValue1_262
        '
        Me._LabValue1_262.AutoSize = True
        Me._LabValue1_262.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_262.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_262.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_262.Location = New System.Drawing.Point(538, 521)
        Me._LabValue1_262.Name = "_LabValue1_262"
        Me._LabValue1_262.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_262.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_262.TabIndex = 324
        Me._LabValue1_262.Tag = "1"
        Me._LabValue1_262.Text = "150.0"
        '
        '_LabValue1_261
        '
        Me._LabValue1_261.AutoSize = True
        Me._LabValue1_261.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_261.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_261.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_261.Location = New System.Drawing.Point(463, 523)
        Me._LabValue1_261.Name = "_LabValue1_261"
        Me._LabValue1_261.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_261.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_261.TabIndex = 323
        Me._LabValue1_261.Tag = "1"
        Me._LabValue1_261.Text = "228.5"
        '
        '_LabValue1_260
        '
        Me._LabValue1_260.AutoSize = True
        Me._LabValue1_260.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_260.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_260.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_260.Location = New System.Drawing.Point(390, 521)
        Me._LabValue1_260.Name = "_LabValue1_260"
        Me._LabValue1_260.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_260.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_260.TabIndex = 322
        Me._LabValue1_260.Tag = "1"
        Me._LabValue1_260.Text = "799.9"
        '
        '_LabValue1_259
        '
        Me._LabValue1_259.AutoSize = True
        Me._LabValue1_259.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_259.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_259.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_259.Location = New System.Drawing.Point(309, 545)
        Me._LabValue1_259.Name = "_LabValue1_259"
        Me._LabValue1_259.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_259.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_259.TabIndex = 321
        Me._LabValue1_259.Tag = "1"
        Me._LabValue1_259.Text = "1180.0"
        '
        '_LabValue1_258
        '
        Me._LabValue1_258.AutoSize = True
        Me._LabValue1_258.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_258.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_258.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_258.Location = New System.Drawing.Point(227, 545)
        Me._LabValue1_258.Name = "_LabValue1_258"
        Me._LabValue1_258.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_258.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_258.TabIndex = 320
        Me._LabValue1_258.Tag = "1"
        Me._LabValue1_258.Text = "792.9"
        '
        '_LabValue1_257
        '
        Me._LabValue1_257.AutoSize = True
        Me._LabValue1_257.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_257.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_257.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_257.Location = New System.Drawing.Point(159, 545)
        Me._LabValue1_257.Name = "_LabValue1_257"
        Me._LabValue1_257.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_257.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_257.TabIndex = 319
        Me._LabValue1_257.Tag = "1"
        Me._LabValue1_257.Text = "843.47"
        '
        '_LabValue1_256
        '
        Me._LabValue1_256.AutoSize = True
        Me._LabValue1_256.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_256.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_256.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_256.Location = New System.Drawing.Point(94, 545)
        Me._LabValue1_256.Name = "_LabValue1_256"
        Me._LabValue1_256.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_256.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_256.TabIndex = 318
        Me._LabValue1_256.Tag = "1"
        Me._LabValue1_256.Text = "2.2"
        '
        '_LabValue1_255
        '
        Me._LabValue1_255.AutoSize = True
        Me._LabValue1_255.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_255.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_255.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_255.Location = New System.Drawing.Point(26, 545)
        Me._LabValue1_255.Name = "_LabValue1_255"
        Me._LabValue1_255.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_255.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_255.TabIndex = 317
        Me._LabValue1_255.Tag = "1"
        Me._LabValue1_255.Text = "47.5"
        '
        '_LabValue1_254
        '
        Me._LabValue1_254.AutoSize = True
        Me._LabValue1_254.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_254.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_254.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_254.Location = New System.Drawing.Point(687, 545)
        Me._LabValue1_254.Name = "_LabValue1_254"
        Me._LabValue1_254.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_254.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_254.TabIndex = 316
        Me._LabValue1_254.Tag = "1"
        Me._LabValue1_254.Text = "96.8"
        '
        '_LabValue1_253
        '
        Me._LabValue1_253.AutoSize = True
        Me._LabValue1_253.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_253.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_253.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_253.Location = New System.Drawing.Point(611, 545)
        Me._LabValue1_253.Name = "_LabValue1_253"
        Me._LabValue1_253.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_253.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_253.TabIndex = 315
        Me._LabValue1_253.Tag = "1"
        Me._LabValue1_253.Text = "121.0"
        '
        '_LabValue1_252
        '
        Me._LabValue1_252.AutoSize = True
        Me._LabValue1_252.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_252.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_252.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_252.Location = New System.Drawing.Point(537, 545)
        Me._LabValue1_252.Name = "_LabValue1_252"
        Me._LabValue1_252.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_252.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_252.TabIndex = 314
        Me._LabValue1_252.Tag = "1"
        Me._LabValue1_252.Text = "193.5"
        '
        '_LabValue1_251
        '
        Me._LabValue1_251.AutoSize = True
        Me._LabValue1_251.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_251.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_251.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_251.Location = New System.Drawing.Point(463, 545)
        Me._LabValue1_251.Name = "_LabValue1_251"
        Me._LabValue1_251.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_251.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_251.TabIndex = 313
        Me._LabValue1_251.Tag = "1"
        Me._LabValue1_251.Text = "276.5"
        '
        '_LabValue1_250
        '
        Me._LabValue1_250.AutoSize = True
        Me._LabValue1_250.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_250.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_250.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_250.Location = New System.Drawing.Point(388, 545)
        Me._LabValue1_250.Name = "_LabValue1_250"
        Me._LabValue1_250.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_250.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_250.TabIndex = 312
        Me._LabValue1_250.Tag = "1"
        Me._LabValue1_250.Text = "967.6"
        '
        '_LabValue1_249
        '
        Me._LabValue1_249.AutoSize = True
        Me._LabValue1_249.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_249.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_249.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_249.Location = New System.Drawing.Point(310, 570)
        Me._LabValue1_249.Name = "_LabValue1_249"
        Me._LabValue1_249.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_249.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_249.TabIndex = 311
        Me._LabValue1_249.Tag = "1"
        Me._LabValue1_249.Text = "1405.0"
        '
        '_LabValue1_248
        '
        Me._LabValue1_248.AutoSize = True
        Me._LabValue1_248.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_248.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_248.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_248.Location = New System.Drawing.Point(227, 570)
        Me._LabValue1_248.Name = "_LabValue1_248"
        Me._LabValue1_248.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_248.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_248.TabIndex = 310
        Me._LabValue1_248.Tag = "1"
        Me._LabValue1_248.Text = "943.6"
        '
        '_LabValue1_247
        '
        Me._LabValue1_247.AutoSize = True
        Me._LabValue1_247.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_247.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_247.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_247.Location = New System.Drawing.Point(159, 570)
        Me._LabValue1_247.Name = "_LabValue1_247"
        Me._LabValue1_247.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_247.Size = New System.Drawing.Size(54, 12)
        Me._LabValue1_247.TabIndex = 309
        Me._LabValue1_247.Tag = "1"
        Me._LabValue1_247.Text = "1003.80"
        '
        '_LabValue1_246
        '
        Me._LabValue1_246.AutoSize = True
        Me._LabValue1_246.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_246.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_246.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_246.Location = New System.Drawing.Point(94, 570)
        Me._LabValue1_246.Name = "_LabValue1_246"
        Me._LabValue1_246.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_246.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_246.TabIndex = 308
        Me._LabValue1_246.Tag = "1"
        Me._LabValue1_246.Text = "2.4"
        '
        '_LabValue1_245
        '
        Me._LabValue1_245.AutoSize = True
        Me._LabValue1_245.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_245.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_245.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_245.Location = New System.Drawing.Point(26, 570)
        Me._LabValue1_245.Name = "_LabValue1_245"
        Me._LabValue1_245.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_245.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_245.TabIndex = 307
        Me._LabValue1_245.Tag = "1"
        Me._LabValue1_245.Text = "52.0"
        '
        '_LabValue1_244
        '
        Me._LabValue1_244.AutoSize = True
        Me._LabValue1_244.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_244.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_244.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_244.Location = New System.Drawing.Point(685, 570)
        Me._LabValue1_244.Name = "_LabValue1_244"
        Me._LabValue1_244.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_244.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_244.TabIndex = 306
        Me._LabValue1_244.Tag = "1"
        Me._LabValue1_244.Text = "115.2"
        '
        '_LabValue1_243
        '
        Me._LabValue1_243.AutoSize = True
        Me._LabValue1_243.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_243.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_243.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_243.Location = New System.Drawing.Point(611, 570)
        Me._LabValue1_243.Name = "_LabValue1_243"
        Me._LabValue1_243.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_243.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_243.TabIndex = 305
        Me._LabValue1_243.Tag = "1"
        Me._LabValue1_243.Text = "144.0"
        '
        '_LabValue1_242
        '
        Me._LabValue1_242.AutoSize = True
        Me._LabValue1_242.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_242.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_242.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_242.Location = New System.Drawing.Point(537, 570)
        Me._LabValue1_242.Name = "_LabValue1_242"
        Me._LabValue1_242.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_242.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_242.TabIndex = 304
        Me._LabValue1_242.Tag = "1"
        Me._LabValue1_242.Text = "230.4"
        '
        '_LabValue1_241
        '
        Me._LabValue1_241.AutoSize = True
        Me._LabValue1_241.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_241.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_241.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_241.Location = New System.Drawing.Point(462, 570)
        Me._LabValue1_241.Name = "_LabValue1_241"
        Me._LabValue1_241.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_241.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_241.TabIndex = 303
        Me._LabValue1_241.Tag = "1"
        Me._LabValue1_241.Text = "329.2"
        '
        '_LabValue1_240
        '
        Me._LabValue1_240.AutoSize = True
        Me._LabValue1_240.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_240.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_240.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_240.Location = New System.Drawing.Point(388, 570)
        Me._LabValue1_240.Name = "_LabValue1_240"
        Me._LabValue1_240.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_240.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_240.TabIndex = 302
        Me._LabValue1_240.Tag = "1"
        Me._LabValue1_240.Text = "1152.1"
        '
        '_LabValue1_239
        '
        Me._LabValue1_239.AutoSize = True
        Me._LabValue1_239.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_239.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_239.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_239.Location = New System.Drawing.Point(308, 594)
        Me._LabValue1_239.Name = "_LabValue1_239"
        Me._LabValue1_239.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_239.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_239.TabIndex = 301
        Me._LabValue1_239.Tag = "1"
        Me._LabValue1_239.Text = "1645.0"
        '
        '_LabValue1_238
        '
        Me._LabValue1_238.AutoSize = True
        Me._LabValue1_238.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_238.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_238.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_238.Location = New System.Drawing.Point(226, 594)
        Me._LabValue1_238.Name = "_LabValue1_238"
        Me._LabValue1_238.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_238.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_238.TabIndex = 300
        Me._LabValue1_238.Tag = "1"
        Me._LabValue1_238.Text = "1107.4"
        '
        '_LabValue1_237
        '
        Me._LabValue1_237.AutoSize = True
        Me._LabValue1_237.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_237.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_237.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_237.Location = New System.Drawing.Point(157, 594)
        Me._LabValue1_237.Name = "_LabValue1_237"
        Me._LabValue1_237.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_237.Size = New System.Drawing.Size(54, 12)
        Me._LabValue1_237.TabIndex = 299
        Me._LabValue1_237.Tag = "1"
        Me._LabValue1_237.Text = "1178.07"
        '
        '_LabValue1_236
        '
        Me._LabValue1_236.AutoSize = True
        Me._LabValue1_236.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_236.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_236.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_236.Location = New System.Drawing.Point(93, 594)
        Me._LabValue1_236.Name = "_LabValue1_236"
        Me._LabValue1_236.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_236.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_236.TabIndex = 298
        Me._LabValue1_236.Tag = "1"
        Me._LabValue1_236.Text = "2.6"
        '
        '_LabValue1_235
        '
        Me._LabValue1_235.AutoSize = True
        Me._LabValue1_235.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_235.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_235.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_235.Location = New System.Drawing.Point(24, 594)
        Me._LabValue1_235.Name = "_LabValue1_235"
        Me._LabValue1_235.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_235.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_235.TabIndex = 297
        Me._LabValue1_235.Tag = "1"
        Me._LabValue1_235.Text = "56.0"
        '
        '_LabValue1_234
        '
        Me._LabValue1_234.AutoSize = True
        Me._LabValue1_234.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_234.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_234.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_234.Location = New System.Drawing.Point(686, 594)
        Me._LabValue1_234.Name = "_LabValue1_234"
        Me._LabValue1_234.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_234.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_234.TabIndex = 296
        Me._LabValue1_234.Tag = "1"
        Me._LabValue1_234.Text = "134.9"
        '
        '_LabValue1_233
        '
        Me._LabValue1_233.AutoSize = True
        Me._LabValue1_233.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_233.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_233.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_233.Location = New System.Drawing.Point(611, 594)
        Me._LabValue1_233.Name = "_LabValue1_233"
        Me._LabValue1_233.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_233.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_233.TabIndex = 295
        Me._LabValue1_233.Tag = "1"
        Me._LabValue1_233.Text = "168.6"
        '
        '_LabValue1_232
        '
        Me._LabValue1_232.AutoSize = True
        Me._LabValue1_232.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_232.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_232.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_232.Location = New System.Drawing.Point(535, 594)
        Me._LabValue1_232.Name = "_LabValue1_232"
        Me._LabValue1_232.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_232.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_232.TabIndex = 294
        Me._LabValue1_232.Tag = "1"
        Me._LabValue1_232.Text = "269.8"
        '
        '_LabValue1_231
        '
        Me._LabValue1_231.AutoSize = True
        Me._LabValue1_231.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_231.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_231.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_231.Location = New System.Drawing.Point(462, 594)
        Me._LabValue1_231.Name = "_LabValue1_231"
        Me._LabValue1_231.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_231.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_231.TabIndex = 293
        Me._LabValue1_231.Tag = "1"
        Me._LabValue1_231.Text = "385.5"
        '
        '_LabValue1_230
        '
        Me._LabValue1_230.AutoSize = True
        Me._LabValue1_230.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_230.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_230.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_230.Location = New System.Drawing.Point(388, 594)
        Me._LabValue1_230.Name = "_LabValue1_230"
        Me._LabValue1_230.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_230.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_230.TabIndex = 292
        Me._LabValue1_230.Tag = "1"
        Me._LabValue1_230.Text = "1348.9"
        '
        '_LabValue1_229
        '
        Me._LabValue1_229.AutoSize = True
        Me._LabValue1_229.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_229.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_229.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_229.Location = New System.Drawing.Point(308, 619)
        Me._LabValue1_229.Name = "_LabValue1_229"
        Me._LabValue1_229.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_229.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_229.TabIndex = 291
        Me._LabValue1_229.Tag = "1"
        Me._LabValue1_229.Text = "1910.0"
        '
        '_LabValue1_228
        '
        Me._LabValue1_228.AutoSize = True
        Me._LabValue1_228.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_228.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_228.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_228.Location = New System.Drawing.Point(226, 619)
        Me._LabValue1_228.Name = "_LabValue1_228"
        Me._LabValue1_228.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_228.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_228.TabIndex = 290
        Me._LabValue1_228.Tag = "1"
        Me._LabValue1_228.Text = "1284.3"
        '
        '_LabValue1_227
        '
        Me._LabValue1_227.AutoSize = True
        Me._LabValue1_227.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_227.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_227.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_227.Location = New System.Drawing.Point(157, 619)
        Me._LabValue1_227.Name = "_LabValue1_227"
        Me._LabValue1_227.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_227.Size = New System.Drawing.Size(54, 12)
        Me._LabValue1_227.TabIndex = 289
        Me._LabValue1_227.Tag = "1"
        Me._LabValue1_227.Text = "1366.28"
        '
        '_LabValue1_226
        '
        Me._LabValue1_226.AutoSize = True
        Me._LabValue1_226.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_226.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_226.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_226.Location = New System.Drawing.Point(93, 619)
        Me._LabValue1_226.Name = "_LabValue1_226"
        Me._LabValue1_226.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_226.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_226.TabIndex = 288
        Me._LabValue1_226.Tag = "1"
        Me._LabValue1_226.Text = "2.8"
        '
        '_LabValue1_225
        '
        Me._LabValue1_225.AutoSize = True
        Me._LabValue1_225.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_225.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_225.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_225.Location = New System.Drawing.Point(24, 619)
        Me._LabValue1_225.Name = "_LabValue1_225"
        Me._LabValue1_225.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_225.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_225.TabIndex = 287
        Me._LabValue1_225.Tag = "1"
        Me._LabValue1_225.Text = "60.5"
        '
        '_LabValue1_224
        '
        Me._LabValue1_224.AutoSize = True
        Me._LabValue1_224.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_224.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_224.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_224.Location = New System.Drawing.Point(685, 619)
        Me._LabValue1_224.Name = "_LabValue1_224"
        Me._LabValue1_224.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_224.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_224.TabIndex = 286
        Me._LabValue1_224.Tag = "1"
        Me._LabValue1_224.Text = "156.6"
        '
        '_LabValue1_223
        '
        Me._LabValue1_223.AutoSize = True
        Me._LabValue1_223.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_223.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_223.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_223.Location = New System.Drawing.Point(610, 619)
        Me._LabValue1_223.Name = "_LabValue1_223"
        Me._LabValue1_223.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_223.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_223.TabIndex = 285
        Me._LabValue1_223.Tag = "1"
        Me._LabValue1_223.Text = "195.8"
        '
        '_LabValue1_222
        '
        Me._LabValue1_222.AutoSize = True
        Me._LabValue1_222.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_222.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_222.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_222.Location = New System.Drawing.Point(535, 619)
        Me._LabValue1_222.Name = "_LabValue1_222"
        Me._LabValue1_222.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_222.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_222.TabIndex = 284
        Me._LabValue1_222.Tag = "1"
        Me._LabValue1_222.Text = "313.2"
        '
        '_LabValue1_221
        '
        Me._LabValue1_221.AutoSize = True
        Me._LabValue1_221.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_221.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_221.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_221.Location = New System.Drawing.Point(461, 619)
        Me._LabValue1_221.Name = "_LabValue1_221"
        Me._LabValue1_221.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_221.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_221.TabIndex = 283
        Me._LabValue1_221.Tag = "1"
        Me._LabValue1_221.Text = "447.5"
        '
        '_LabValue1_220
        '
        Me._LabValue1_220.AutoSize = True
        Me._LabValue1_220.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_220.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_220.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_220.Location = New System.Drawing.Point(387, 619)
        Me._LabValue1_220.Name = "_LabValue1_220"
        Me._LabValue1_220.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_220.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_220.TabIndex = 282
        Me._LabValue1_220.Tag = "1"
        Me._LabValue1_220.Text = "1566.2"
        '
        '_LabValue1_219
        '
        Me._LabValue1_219.AutoSize = True
        Me._LabValue1_219.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_219.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_219.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_219.Location = New System.Drawing.Point(307, 643)
        Me._LabValue1_219.Name = "_LabValue1_219"
        Me._LabValue1_219.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_219.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_219.TabIndex = 281
        Me._LabValue1_219.Tag = "1"
        Me._LabValue1_219.Text = "2195.0"
        '
        '_LabValue1_218
        '
        Me._LabValue1_218.AutoSize = True
        Me._LabValue1_218.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_218.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_218.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_218.Location = New System.Drawing.Point(225, 643)
        Me._LabValue1_218.Name = "_LabValue1_218"
        Me._LabValue1_218.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_218.Size = New System.Drawing.Size(47, 12)
        Me._LabValue1_218.TabIndex = 280
        Me._LabValue1_218.Tag = "1"
        Me._LabValue1_218.Text = "1474.3"
        '
        '_LabValue1_217
        '
        Me._LabValue1_217.AutoSize = True
        Me._LabValue1_217.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_217.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_217.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_217.Location = New System.Drawing.Point(156, 643)
        Me._LabValue1_217.Name = "_LabValue1_217"
        Me._LabValue1_217.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_217.Size = New System.Drawing.Size(54, 12)
        Me._LabValue1_217.TabIndex = 279
        Me._LabValue1_217.Tag = "1"
        Me._LabValue1_217.Text = "1568.43"
        '
        '_LabValue1_216
        '
        Me._LabValue1_216.AutoSize = True
        Me._LabValue1_216.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_216.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_216.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_216.Location = New System.Drawing.Point(92, 643)
        Me._LabValue1_216.Name = "_LabValue1_216"
        Me._LabValue1_216.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_216.Size = New System.Drawing.Size(26, 12)
        Me._LabValue1_216.TabIndex = 278
        Me._LabValue1_216.Tag = "1"
        Me._LabValue1_216.Text = "3.0"
        '
        '_LabValue1_215
        '
        Me._LabValue1_215.AutoSize = True
        Me._LabValue1_215.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_215.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_215.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_215.Location = New System.Drawing.Point(23, 643)
        Me._LabValue1_215.Name = "_LabValue1_215"
        Me._LabValue1_215.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_215.Size = New System.Drawing.Size(33, 12)
        Me._LabValue1_215.TabIndex = 277
        Me._LabValue1_215.Tag = "1"
        Me._LabValue1_215.Text = "65.0"
        '
        '_LabValue1_214
        '
        Me._LabValue1_214.AutoSize = True
        Me._LabValue1_214.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_214.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_214.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_214.Location = New System.Drawing.Point(685, 645)
        Me._LabValue1_214.Name = "_LabValue1_214"
        Me._LabValue1_214.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_214.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_214.TabIndex = 276
        Me._LabValue1_214.Tag = "1"
        Me._LabValue1_214.Text = "180.0"
        '
        '_LabValue1_213
        '
        Me._LabValue1_213.AutoSize = True
        Me._LabValue1_213.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_213.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_213.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._LabValue1_213.Location = New System.Drawing.Point(610, 643)
        Me._LabValue1_213.Name = "_LabValue1_213"
        Me._LabValue1_213.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LabValue1_213.Size = New System.Drawing.Size(40, 12)
        Me._LabValue1_213.TabIndex = 275
        Me._LabValue1_213.Tag = "1"
        Me._LabValue1_213.Text = "225.0"
        '
        '_LabValue1_212
        '
        Me._LabValue1_212.AutoSize = True
        Me._LabValue1_212.BackColor = System.Drawing.SystemColors.Control
        Me._LabValue1_212.Cursor = System.Windows.Forms.Cursors.Default
        Me._LabValue1_212.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    End Sub

End Class
