Imports TXTextControl
Partial Public Class frmClingJSJ_YN
    Inherits BaseForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'GroupControl2
        '
        Me.GroupControl2.Size = New System.Drawing.Size(380, 583)
        Me.GroupControl2.TabIndex = 2
        Me.GroupControl2.Text = "飘板计算参数"
        '
        'PictureEdit9
        '
        Me.PictureEdit9.Location = New System.Drawing.Point(5, 215)
        Me.PictureEdit9.Name = "PictureEdit9"
        Me.PictureEdit9.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit9.Size = New System.Drawing.Size(370, 363)
        Me.PictureEdit9.TabIndex = 183
        '
        'TextEdit13
        '
        Me.TextEdit13.EditValue = "200"
        Me.TextEdit13.EnterMoveNextControl = True
        Me.TextEdit13.Location = New System.Drawing.Point(276, 110)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit13.Properties.Appearance.Options.UseFont = True
        Me.TextEdit13.Properties.Mask.EditMask = "d"
        Me.TextEdit13.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit13.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit13.TabIndex = 186
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(10, 112)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(197, 12)
        Me.Label14.TabIndex = 187
        Me.Label14.Text = "架体荷载作用线与飘板外缘距离(mm)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(10, 31)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 12)
        Me.Label20.TabIndex = 180
        Me.Label20.Text = "飘板厚度(mm)"
        '
        'TextEdit51
        '
        Me.TextEdit51.EditValue = "120"
        Me.TextEdit51.EnterMoveNextControl = True
        Me.TextEdit51.Location = New System.Drawing.Point(276, 29)
        Me.TextEdit51.Name = "TextEdit51"
        Me.TextEdit51.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit51.Properties.Appearance.Options.UseFont = True
        Me.TextEdit51.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit51.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit51.Properties.Mask.EditMask = "d"
        Me.TextEdit51.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit51.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit51.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit51.TabIndex = 0
        Me.TextEdit51.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit51.ToolTipController = Me.ToolTipController1
        Me.TextEdit51.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'TextEdit52
        '
        Me.TextEdit52.EditValue = "1000"
        Me.TextEdit52.EnterMoveNextControl = True
        Me.TextEdit52.Location = New System.Drawing.Point(276, 56)
        Me.TextEdit52.Name = "TextEdit52"
        Me.TextEdit52.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit52.Properties.Appearance.Options.UseFont = True
        Me.TextEdit52.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit52.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit52.Properties.Mask.EditMask = "d"
        Me.TextEdit52.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit52.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit52.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit52.TabIndex = 1
        Me.TextEdit52.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit52.ToolTipController = Me.ToolTipController1
        Me.TextEdit52.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'TextEdit53
        '
        Me.TextEdit53.EditValue = "300"
        Me.TextEdit53.EnterMoveNextControl = True
        Me.TextEdit53.Location = New System.Drawing.Point(276, 83)
        Me.TextEdit53.Name = "TextEdit53"
        Me.TextEdit53.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit53.Properties.Appearance.Options.UseFont = True
        Me.TextEdit53.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit53.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit53.Properties.Mask.EditMask = "d"
        Me.TextEdit53.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit53.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit53.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit53.TabIndex = 2
        Me.TextEdit53.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit53.ToolTipController = Me.ToolTipController1
        Me.TextEdit53.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'TextEdit54
        '
        Me.TextEdit54.EditValue = "628"
        Me.TextEdit54.EnterMoveNextControl = True
        Me.TextEdit54.Location = New System.Drawing.Point(276, 136)
        Me.TextEdit54.Name = "TextEdit54"
        Me.TextEdit54.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit54.Properties.Appearance.Options.UseFont = True
        Me.TextEdit54.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit54.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit54.Properties.Mask.EditMask = "d"
        Me.TextEdit54.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit54.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit54.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit54.TabIndex = 3
        Me.TextEdit54.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit54.ToolTipController = Me.ToolTipController1
        Me.TextEdit54.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'TextEdit55
        '
        Me.TextEdit55.EditValue = "8"
        Me.TextEdit55.EnterMoveNextControl = True
        Me.TextEdit55.Location = New System.Drawing.Point(276, 164)
        Me.TextEdit55.Name = "TextEdit55"
        Me.TextEdit55.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit55.Properties.Appearance.Options.UseFont = True
        Me.TextEdit55.Properties.Mask.EditMask = "d"
        Me.TextEdit55.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit55.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit55.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(10, 166)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(161, 12)
        Me.Label33.TabIndex = 185
        Me.Label33.Text = "飘板截面钢筋保护层厚度(mm)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(10, 58)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(101, 12)
        Me.Label35.TabIndex = 181
        Me.Label35.Text = "飘板计算宽度(mm)"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(10, 85)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(101, 12)
        Me.Label37.TabIndex = 182
        Me.Label37.Text = "飘板伸出长度(mm)"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(10, 139)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(155, 12)
        Me.Label39.TabIndex = 183
        Me.Label39.Text = "飘板截面受拉钢筋面积(mm2)"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.TextEdit15)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Controls.Add(Me.TextEdit16)
        Me.GroupControl1.Controls.Add(Me.TextEdit17)
        Me.GroupControl1.Controls.Add(Me.TextEdit18)
        Me.GroupControl1.Controls.Add(Me.Label11)
        Me.GroupControl1.Controls.Add(Me.TextEdit19)
        Me.GroupControl1.Controls.Add(Me.Label12)
        Me.GroupControl1.Controls.Add(Me.TextEdit20)
        Me.GroupControl1.Controls.Add(Me.Label13)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.GroupControl1.Controls.Add(Me.Label16)
        Me.GroupControl1.Controls.Add(Me.TextEdit28)
        Me.GroupControl1.Controls.Add(Me.Label17)
        Me.GroupControl1.Controls.Add(Me.Label18)
        Me.GroupControl1.Controls.Add(Me.TextEdit47)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(386, 583)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "混凝土梁和墙板参数"
        '
        'TextEdit15
        '
        Me.TextEdit15.EditValue = "0.95"
        Me.TextEdit15.EnterMoveNextControl = True
        Me.TextEdit15.Location = New System.Drawing.Point(281, 217)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit15.Properties.Appearance.Options.UseFont = True
        Me.TextEdit15.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit15.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit15.Properties.Mask.EditMask = "f"
        Me.TextEdit15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit15.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit15.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit15.TabIndex = 190
        Me.TextEdit15.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit15.ToolTipController = Me.ToolTipController1
        Me.TextEdit15.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(10, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 12)
        Me.Label7.TabIndex = 180
        Me.Label7.Text = "混凝土梁截面宽度(mm)"
        '
        'TextEdit16
        '
        Me.TextEdit16.EditValue = "200"
        Me.TextEdit16.EnterMoveNextControl = True
        Me.TextEdit16.Location = New System.Drawing.Point(281, 28)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit16.Properties.Appearance.Options.UseFont = True
        Me.TextEdit16.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit16.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit16.Properties.Mask.EditMask = "d"
        Me.TextEdit16.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit16.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit16.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit16.TabIndex = 0
        Me.TextEdit16.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit16.ToolTipController = Me.ToolTipController1
        Me.TextEdit16.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'TextEdit17
        '
        Me.TextEdit17.EditValue = "400"
        Me.TextEdit17.EnterMoveNextControl = True
        Me.TextEdit17.Location = New System.Drawing.Point(281, 55)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit17.Properties.Appearance.Options.UseFont = True
        Me.TextEdit17.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit17.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit17.Properties.Mask.EditMask = "d"
        Me.TextEdit17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit17.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit17.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit17.TabIndex = 1
        Me.TextEdit17.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit17.ToolTipController = Me.ToolTipController1
        Me.TextEdit17.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'TextEdit18
        '
        Me.TextEdit18.EditValue = "628"
        Me.TextEdit18.EnterMoveNextControl = True
        Me.TextEdit18.Location = New System.Drawing.Point(281, 108)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit18.Properties.Appearance.Options.UseFont = True
        Me.TextEdit18.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit18.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit18.Properties.Mask.EditMask = "d"
        Me.TextEdit18.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit18.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit18.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit18.TabIndex = 2
        Me.TextEdit18.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit18.ToolTipController = Me.ToolTipController1
        Me.TextEdit18.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(10, 220)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(155, 12)
        Me.Label11.TabIndex = 187
        Me.Label11.Text = "升降架机位与梁左端距离(m)"
        '
        'TextEdit19
        '
        Me.TextEdit19.EditValue = "20"
        Me.TextEdit19.EnterMoveNextControl = True
        Me.TextEdit19.Location = New System.Drawing.Point(281, 136)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit19.Properties.Appearance.Options.UseFont = True
        Me.TextEdit19.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit19.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit19.Properties.Mask.EditMask = "d"
        Me.TextEdit19.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit19.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit19.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit19.TabIndex = 3
        Me.TextEdit19.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit19.ToolTipController = Me.ToolTipController1
        Me.TextEdit19.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(10, 85)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 12)
        Me.Label12.TabIndex = 186
        Me.Label12.Text = "混凝土梁跨度(m)"
        '
        'TextEdit20
        '
        Me.TextEdit20.EditValue = "900"
        Me.TextEdit20.EnterMoveNextControl = True
        Me.TextEdit20.Location = New System.Drawing.Point(281, 163)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit20.Properties.Appearance.Options.UseFont = True
        Me.TextEdit20.Properties.Mask.EditMask = "d"
        Me.TextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit20.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit20.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(10, 166)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 12)
        Me.Label13.TabIndex = 185
        Me.Label13.Text = "单向板截面宽度(mm)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(10, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(125, 12)
        Me.Label15.TabIndex = 181
        Me.Label15.Text = "混凝土梁截面高度(mm)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(10, 192)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 12)
        Me.Label16.TabIndex = 184
        Me.Label16.Text = "单向板截面高度(mm)"
        '
        'TextEdit28
        '
        Me.TextEdit28.EditValue = "4.5"
        Me.TextEdit28.EnterMoveNextControl = True
        Me.TextEdit28.Location = New System.Drawing.Point(281, 82)
        Me.TextEdit28.Name = "TextEdit28"
        Me.TextEdit28.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit28.Properties.Appearance.Options.UseFont = True
        Me.TextEdit28.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit28.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit28.Properties.Mask.EditMask = "f"
        Me.TextEdit28.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit28.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit28.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit28.TabIndex = 8
        Me.TextEdit28.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit28.ToolTipController = Me.ToolTipController1
        Me.TextEdit28.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(10, 112)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(143, 12)
        Me.Label17.TabIndex = 182
        Me.Label17.Text = "梁截面受拉钢筋面积(mm2)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(10, 139)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(149, 12)
        Me.Label18.TabIndex = 183
        Me.Label18.Text = "梁截面钢筋保护层厚度(mm)"
        '
        'TextEdit47
        '
        Me.TextEdit47.EditValue = "120"
        Me.TextEdit47.EnterMoveNextControl = True
        Me.TextEdit47.Location = New System.Drawing.Point(281, 190)
        Me.TextEdit47.Name = "TextEdit47"
        Me.TextEdit47.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit47.Properties.Appearance.Options.UseFont = True
        Me.TextEdit47.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit47.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit47.Properties.Mask.EditMask = "d"
        Me.TextEdit47.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit47.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit47.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit47.TabIndex = 7
        Me.TextEdit47.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit47.ToolTipController = Me.ToolTipController1
        Me.TextEdit47.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Hand
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.TabControl1)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(778, 591)
        Me.XtraTabPage6.Text = "附图示例"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(766, 584)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PictureEdit4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(758, 558)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "实际架体图"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PictureEdit4
        '
        Me.PictureEdit4.Location = New System.Drawing.Point(3, 3)
        Me.PictureEdit4.Name = "PictureEdit4"
        Me.PictureEdit4.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit4.Size = New System.Drawing.Size(750, 549)
        Me.PictureEdit4.TabIndex = 183
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PictureEdit5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(758, 558)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "水平桁架图"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureEdit5
        '
        Me.PictureEdit5.Location = New System.Drawing.Point(3, 3)
        Me.PictureEdit5.Name = "PictureEdit5"
        Me.PictureEdit5.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit5.Size = New System.Drawing.Size(750, 549)
        Me.PictureEdit5.TabIndex = 183
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.PictureEdit8)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(758, 558)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "附墙局部图"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'PictureEdit8
        '
        Me.PictureEdit8.Location = New System.Drawing.Point(5, 3)
        Me.PictureEdit8.Name = "PictureEdit8"
        Me.PictureEdit8.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit8.Size = New System.Drawing.Size(748, 549)
        Me.PictureEdit8.TabIndex = 184
        '
        'OkCancel1
        '
        Me.OkCancel1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OkCancel1.Location = New System.Drawing.Point(785, 24)
        Me.OkCancel1.Name = "OkCancel1"
        Me.OkCancel1.Size = New System.Drawing.Size(94, 117)
        Me.OkCancel1.TabIndex = 86
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.SimpleButton1)
        Me.Panel1.Controls.Add(Me.XtraTabControl1)
        Me.Panel1.Controls.Add(Me.OkCancel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(891, 626)
        Me.Panel1.TabIndex = 87
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Enabled = False
        Me.SimpleButton2.Location = New System.Drawing.Point(787, 213)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(91, 35)
        Me.SimpleButton2.TabIndex = 88
        Me.SimpleButton2.Text = "方案附件生成"
        Me.SimpleButton2.Visible = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Enabled = False
        Me.SimpleButton1.Location = New System.Drawing.Point(787, 171)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(91, 35)
        Me.SimpleButton1.TabIndex = 87
        Me.SimpleButton1.Text = "方案生成"
        Me.SimpleButton1.Visible = False
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.ForeColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.Appearance.Options.UseForeColor = True
        '
        'frmClingJSJ_YN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(891, 626)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Name = "frmClingJSJ_YN"
        Me.Text = "集成式全钢附着式脚手架"
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fProp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.GroupControl8.PerformLayout()
        CType(Me.PopupContainerEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit36.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.TextEdit32.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.GroupControl9.PerformLayout()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit35.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit34.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit33.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit37.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.PictureEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.PictureEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        CType(Me.TextEdit38.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit40.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl11.ResumeLayout(False)
        Me.GroupControl11.PerformLayout()
        CType(Me.ComboBoxEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit39.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit41.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl12.ResumeLayout(False)
        Me.GroupControl12.PerformLayout()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit42.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl13.ResumeLayout(False)
        Me.GroupControl13.PerformLayout()
        CType(Me.TextEdit43.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit44.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit45.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit46.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.PictureEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit51.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit52.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit53.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit54.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit55.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit47.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage6.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.PictureEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PictureEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.PictureEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
