Partial Class frmDbPanKouXT2021
    Inherits BaseForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        TextEdit36.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit36.EnterMoveNextControl = True
        TextEdit36.Location = New System.Drawing.Point(88, 50)
        TextEdit36.Name = "TextEdit36"
        TextEdit36.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit36.Properties.Appearance.Options.UseFont = True
        TextEdit36.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit36.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit36.Properties.Mask.EditMask = "f"
        TextEdit36.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit36.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit36.Size = New System.Drawing.Size(57, 18)
        TextEdit36.TabIndex = 50
        TextEdit37.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit37.EnterMoveNextControl = True
        TextEdit37.Location = New System.Drawing.Point(128, 26)
        TextEdit37.Name = "TextEdit37"
        TextEdit37.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit37.Properties.Appearance.Options.UseFont = True
        TextEdit37.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit37.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit37.Properties.Mask.EditMask = "f"
        TextEdit37.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit37.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit37.Size = New System.Drawing.Size(56, 18)
        TextEdit37.TabIndex = 49
        TextEdit38.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit38.EnterMoveNextControl = True
        TextEdit38.Location = New System.Drawing.Point(190, 26)
        TextEdit38.Name = "TextEdit38"
        TextEdit38.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit38.Properties.Appearance.Options.UseFont = True
        TextEdit38.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit38.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit38.Properties.Mask.EditMask = "f"
        TextEdit38.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit38.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit38.Size = New System.Drawing.Size(52, 18)
        TextEdit38.TabIndex = 48
        TextEdit39.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit39.EnterMoveNextControl = True
        TextEdit39.Location = New System.Drawing.Point(248, 26)
        TextEdit39.Name = "TextEdit39"
        TextEdit39.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit39.Properties.Appearance.Options.UseFont = True
        TextEdit39.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit39.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit39.Properties.Mask.EditMask = "f"
        TextEdit39.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit39.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit39.Size = New System.Drawing.Size(56, 18)
        TextEdit39.TabIndex = 47
        Label42.AutoSize = True
        Label42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label42.Location = New System.Drawing.Point(5, 101)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(77, 12)
        Label42.TabIndex = 46
        Label42.Text = "锚筋层距(mm)"
        Label43.AutoSize = True
        Label43.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label43.Location = New System.Drawing.Point(170, 77)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(77, 12)
        Label43.TabIndex = 43
        Label43.Text = "锚筋排距(mm)"
        Label44.AutoSize = True
        Label44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label44.Location = New System.Drawing.Point(5, 77)
        Label44.Name = "Label44"
        Label44.Size = New System.Drawing.Size(77, 12)
        Label44.TabIndex = 45
        Label44.Text = "锚筋直径(mm)"
        Label45.AutoSize = True
        Label45.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label45.Location = New System.Drawing.Point(5, 29)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(101, 12)
        Label45.TabIndex = 44
        Label45.Text = "锚板的厚宽高(mm)"
        Label46.AutoSize = True
        Label46.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label46.Location = New System.Drawing.Point(170, 56)
        Label46.Name = "Label46"
        Label46.Size = New System.Drawing.Size(53, 12)
        Label46.TabIndex = 42
        Label46.Text = "锚筋层数"
        Label47.AutoSize = True
        Label47.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label47.Location = New System.Drawing.Point(5, 53)
        Label47.Name = "Label47"
        Label47.Size = New System.Drawing.Size(53, 12)
        Label47.TabIndex = 41
        Label47.Text = "锚筋排数"
        GroupControl8.Controls.Add(Label49)
        GroupControl8.Controls.Add(TextEdit31)
        GroupControl8.Controls.Add(TextEdit30)
        GroupControl8.Controls.Add(TextEdit29)
        GroupControl8.Controls.Add(TextEdit28)
        GroupControl8.Controls.Add(TextEdit27)
        GroupControl8.Controls.Add(TextEdit24)
        GroupControl8.Controls.Add(TextEdit25)
        GroupControl8.Controls.Add(TextEdit26)
        GroupControl8.Controls.Add(Label36)
        GroupControl8.Controls.Add(Label37)
        GroupControl8.Controls.Add(Label38)
        GroupControl8.Controls.Add(Label39)
        GroupControl8.Controls.Add(Label40)
        GroupControl8.Controls.Add(Label41)
        GroupControl8.Location = New System.Drawing.Point(6, 253)
        GroupControl8.Name = "GroupControl8"
        GroupControl8.Size = New System.Drawing.Size(323, 159)
        GroupControl8.TabIndex = 32
        GroupControl8.Text = "下部支杆预埋件参数"
        Label49.AutoSize = True
        Label49.ForeColor = System.Drawing.Color.Red
        Label49.Location = New System.Drawing.Point(126, 0)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(187, 14)
        Label49.TabIndex = 99
        Label49.Text = "如果不考虑支杆，不输入下列参数"
        TextEdit31.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit31.EnterMoveNextControl = True
        TextEdit31.Location = New System.Drawing.Point(88, 99)
        TextEdit31.Name = "TextEdit31"
        TextEdit31.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit31.Properties.Appearance.Options.UseFont = True
        TextEdit31.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit31.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit31.Properties.Mask.EditMask = "f"
        TextEdit31.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit31.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit31.Size = New System.Drawing.Size(57, 18)
        TextEdit31.TabIndex = 40
        TextEdit30.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit30.EnterMoveNextControl = True
        TextEdit30.Location = New System.Drawing.Point(248, 76)
        TextEdit30.Name = "TextEdit30"
        TextEdit30.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit30.Properties.Appearance.Options.UseFont = True
        TextEdit30.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit30.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit30.Properties.Mask.EditMask = "f"
        TextEdit30.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit30.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit30.Size = New System.Drawing.Size(56, 18)
        TextEdit30.TabIndex = 39
        TextEdit29.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit29.EnterMoveNextControl = True
        TextEdit29.Location = New System.Drawing.Point(88, 75)
        TextEdit29.Name = "TextEdit29"
        TextEdit29.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit29.Properties.Appearance.Options.UseFont = True
        TextEdit29.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit29.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit29.Properties.Mask.EditMask = "f"
        TextEdit29.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit29.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit29.Size = New System.Drawing.Size(57, 18)
        TextEdit29.TabIndex = 38
        TextEdit28.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit28.EnterMoveNextControl = True
        TextEdit28.Location = New System.Drawing.Point(248, 52)
        TextEdit28.Name = "TextEdit28"
        TextEdit28.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit28.Properties.Appearance.Options.UseFont = True
        TextEdit28.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit28.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit28.Properties.Mask.EditMask = "f"
        TextEdit28.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit28.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit28.Size = New System.Drawing.Size(56, 18)
        TextEdit28.TabIndex = 37
        TextEdit27.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit27.EnterMoveNextControl = True
        TextEdit27.Location = New System.Drawing.Point(88, 52)
        TextEdit27.Name = "TextEdit27"
        TextEdit27.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit27.Properties.Appearance.Options.UseFont = True
        TextEdit27.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit27.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit27.Properties.Mask.EditMask = "f"
        TextEdit27.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit27.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit27.Size = New System.Drawing.Size(57, 18)
        TextEdit27.TabIndex = 36
        TextEdit24.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit24.EnterMoveNextControl = True
        TextEdit24.Location = New System.Drawing.Point(128, 28)
        TextEdit24.Name = "TextEdit24"
        TextEdit24.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit24.Properties.Appearance.Options.UseFont = True
        TextEdit24.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit24.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit24.Properties.Mask.EditMask = "f"
        TextEdit24.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit24.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit24.Size = New System.Drawing.Size(56, 18)
        TextEdit24.TabIndex = 35
        TextEdit25.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit25.EnterMoveNextControl = True
        TextEdit25.Location = New System.Drawing.Point(190, 28)
        TextEdit25.Name = "TextEdit25"
        TextEdit25.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit25.Properties.Appearance.Options.UseFont = True
        TextEdit25.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit25.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit25.Properties.Mask.EditMask = "f"
        TextEdit25.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit25.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit25.Size = New System.Drawing.Size(52, 18)
        TextEdit25.TabIndex = 34
        TextEdit26.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit26.EnterMoveNextControl = True
        TextEdit26.Location = New System.Drawing.Point(248, 28)
        TextEdit26.Name = "TextEdit26"
        TextEdit26.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit26.Properties.Appearance.Options.UseFont = True
        TextEdit26.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit26.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit26.Properties.Mask.EditMask = "f"
        TextEdit26.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit26.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit26.Size = New System.Drawing.Size(56, 18)
        TextEdit26.TabIndex = 33
        Label36.AutoSize = True
        Label36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label36.Location = New System.Drawing.Point(7, 102)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(77, 12)
        Label36.TabIndex = 32
        Label36.Text = "锚筋层距(mm)"
        Label37.AutoSize = True
        Label37.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label37.Location = New System.Drawing.Point(170, 81)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(77, 12)
        Label37.TabIndex = 29
        Label37.Text = "锚筋排距(mm)"
        Label38.AutoSize = True
        Label38.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label38.Location = New System.Drawing.Point(5, 78)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(77, 12)
        Label38.TabIndex = 31
        Label38.Text = "锚筋直径(mm)"
        Label39.AutoSize = True
        Label39.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label39.Location = New System.Drawing.Point(5, 31)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(101, 12)
        Label39.TabIndex = 30
        Label39.Text = "锚板的厚宽高(mm)"
        Label40.AutoSize = True
        Label40.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label40.Location = New System.Drawing.Point(170, 55)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(53, 12)
        Label40.TabIndex = 28
        Label40.Text = "锚筋层数"
        Label41.AutoSize = True
        Label41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label41.Location = New System.Drawing.Point(5, 55)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(53, 12)
        Label41.TabIndex = 27
        Label41.Text = "锚筋排数"
        GroupControl7.Controls.Add(ComboBoxEdit14)
        GroupControl7.Controls.Add(Label35)
        GroupControl7.Controls.Add(Label34)
        GroupControl7.Controls.Add(Label33)
        GroupControl7.Controls.Add(Label32)
        GroupControl7.Controls.Add(TextEdit23)
        GroupControl7.Controls.Add(ComboBoxEdit13)
        GroupControl7.Controls.Add(TextEdit21)
        GroupControl7.Controls.Add(TextEdit22)
        GroupControl7.Controls.Add(TextEdit20)
        GroupControl7.Controls.Add(TextEdit19)
        GroupControl7.Controls.Add(Label31)
        GroupControl7.Controls.Add(TextEdit18)
        GroupControl7.Controls.Add(Label30)
        GroupControl7.Controls.Add(TextEdit17)
        GroupControl7.Controls.Add(Label29)
        GroupControl7.Controls.Add(TextEdit16)
        GroupControl7.Controls.Add(Label28)
        GroupControl7.Controls.Add(TextEdit15)
        GroupControl7.Controls.Add(Label27)
        GroupControl7.Location = New System.Drawing.Point(8, 7)
        GroupControl7.Name = "GroupControl7"
        GroupControl7.Size = New System.Drawing.Size(321, 240)
        GroupControl7.TabIndex = 31
        ComboBoxEdit14.EditValue = "C15"
        ComboBoxEdit14.Location = New System.Drawing.Point(225, 145)
        ComboBoxEdit14.Name = "ComboBoxEdit14"
        ComboBoxEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBoxEdit14.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit14.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        ComboBoxEdit14.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit14.Size = New System.Drawing.Size(79, 18)
        ComboBoxEdit14.TabIndex = 29
        ComboBoxEdit14.ToolTip = "楼板混凝土号"
        Label35.AutoSize = True
        Label35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label35.Location = New System.Drawing.Point(5, 220)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(113, 12)
        Label35.TabIndex = 26
        Label35.Text = "锚固钢筋的层距(mm)"
        Label34.AutoSize = True
        Label34.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label34.Location = New System.Drawing.Point(5, 196)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(113, 12)
        Label34.TabIndex = 22
        Label34.Text = "锚固钢筋的排距(mm)"
        Label33.AutoSize = True
        Label33.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label33.Location = New System.Drawing.Point(5, 172)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(113, 12)
        Label33.TabIndex = 24
        Label33.Text = "锚固钢筋的直径(mm)"
        Label32.AutoSize = True
        Label32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label32.Location = New System.Drawing.Point(5, 148)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(89, 12)
        Label32.TabIndex = 26
        Label32.Text = "混凝土强度等级"
        TextEdit23.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit23.EnterMoveNextControl = True
        TextEdit23.Location = New System.Drawing.Point(225, 217)
        TextEdit23.Name = "TextEdit23"
        TextEdit23.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit23.Properties.Appearance.Options.UseFont = True
        TextEdit23.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit23.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit23.Properties.Mask.EditMask = "f"
        TextEdit23.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit23.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit23.Size = New System.Drawing.Size(79, 18)
        TextEdit23.TabIndex = 27
        ComboBoxEdit13.EditValue = "Ⅱ级锚筋"
        ComboBoxEdit13.Location = New System.Drawing.Point(225, 25)
        ComboBoxEdit13.Name = "ComboBoxEdit13"
        ComboBoxEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBoxEdit13.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit13.Properties.Items.AddRange(New Object() {"Ⅱ级锚筋", "Ⅲ级锚筋"})
        ComboBoxEdit13.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit13.Size = New System.Drawing.Size(79, 18)
        ComboBoxEdit13.TabIndex = 28
        ComboBoxEdit13.ToolTip = "楼板混凝土号"
        TextEdit21.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit21.EnterMoveNextControl = True
        TextEdit21.Location = New System.Drawing.Point(225, 169)
        TextEdit21.Name = "TextEdit21"
        TextEdit21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit21.Properties.Appearance.Options.UseFont = True
        TextEdit21.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit21.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit21.Properties.Mask.EditMask = "f"
        TextEdit21.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit21.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit21.Size = New System.Drawing.Size(79, 18)
        TextEdit21.TabIndex = 25
        TextEdit22.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit22.EnterMoveNextControl = True
        TextEdit22.Location = New System.Drawing.Point(225, 193)
        TextEdit22.Name = "TextEdit22"
        TextEdit22.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit22.Properties.Appearance.Options.UseFont = True
        TextEdit22.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit22.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit22.Properties.Mask.EditMask = "f"
        TextEdit22.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit22.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit22.Size = New System.Drawing.Size(79, 18)
        TextEdit22.TabIndex = 23
        TextEdit20.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit20.EnterMoveNextControl = True
        TextEdit20.Location = New System.Drawing.Point(248, 121)
        TextEdit20.Name = "TextEdit20"
        TextEdit20.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit20.Properties.Appearance.Options.UseFont = True
        TextEdit20.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit20.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit20.Properties.Mask.EditMask = "f"
        TextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit20.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit20.Size = New System.Drawing.Size(56, 18)
        TextEdit20.TabIndex = 27
        TextEdit19.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit19.EnterMoveNextControl = True
        TextEdit19.Location = New System.Drawing.Point(190, 121)
        TextEdit19.Name = "TextEdit19"
        TextEdit19.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit19.Properties.Appearance.Options.UseFont = True
        TextEdit19.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit19.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit19.Properties.Mask.EditMask = "f"
        TextEdit19.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit19.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit19.Size = New System.Drawing.Size(52, 18)
        TextEdit19.TabIndex = 25
        Label31.AutoSize = True
        Label31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label31.Location = New System.Drawing.Point(5, 124)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(101, 12)
        Label31.TabIndex = 24
        Label31.Text = "锚板的厚宽高(mm)"
        TextEdit18.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit18.EnterMoveNextControl = True
        TextEdit18.Location = New System.Drawing.Point(128, 121)
        TextEdit18.Name = "TextEdit18"
        TextEdit18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit18.Properties.Appearance.Options.UseFont = True
        TextEdit18.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit18.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit18.Properties.Mask.EditMask = "f"
        TextEdit18.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit18.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit18.Size = New System.Drawing.Size(56, 18)
        TextEdit18.TabIndex = 23
        Label30.AutoSize = True
        Label30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label30.Location = New System.Drawing.Point(5, 100)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(89, 12)
        Label30.TabIndex = 22
        Label30.Text = "锚固钢筋的层数"
        TextEdit17.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit17.EnterMoveNextControl = True
        TextEdit17.Location = New System.Drawing.Point(225, 97)
        TextEdit17.Name = "TextEdit17"
        TextEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit17.Properties.Appearance.Options.UseFont = True
        TextEdit17.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit17.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit17.Properties.Mask.EditMask = "f"
        TextEdit17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit17.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit17.Size = New System.Drawing.Size(79, 18)
        TextEdit17.TabIndex = 21
        Label29.AutoSize = True
        Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label29.Location = New System.Drawing.Point(5, 76)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(89, 12)
        Label29.TabIndex = 20
        Label29.Text = "锚固钢筋的排数"
        TextEdit16.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit16.EnterMoveNextControl = True
        TextEdit16.Location = New System.Drawing.Point(225, 73)
        TextEdit16.Name = "TextEdit16"
        TextEdit16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit16.Properties.Appearance.Options.UseFont = True
        TextEdit16.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit16.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit16.Properties.Mask.EditMask = "f"
        TextEdit16.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit16.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit16.Size = New System.Drawing.Size(79, 18)
        TextEdit16.TabIndex = 19
        Label28.AutoSize = True
        Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label28.Location = New System.Drawing.Point(5, 52)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(89, 12)
        Label28.TabIndex = 18
        Label28.Text = "混凝土养护天数"
        TextEdit15.EditValue = My.Resources.Resource1.pkpmcn
        TextEdit15.EnterMoveNextControl = True
        TextEdit15.Location = New System.Drawing.Point(225, 49)
        TextEdit15.Name = "TextEdit15"
        TextEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit15.Properties.Appearance.Options.UseFont = True
        TextEdit15.Properties.DisplayFormat.FormatString = "#.00"
        TextEdit15.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        TextEdit15.Properties.Mask.EditMask = "f"
        TextEdit15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit15.Properties.Mask.UseMaskAsDisplayFormat = True
        TextEdit15.Size = New System.Drawing.Size(79, 18)
        TextEdit15.TabIndex = 17
        Label27.AutoSize = True
        Label27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Label27.Location = New System.Drawing.Point(5, 28)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(53, 12)
        Label27.TabIndex = 16
        Label27.Text = "锚筋级别"
        Picture1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Picture1.Location = New System.Drawing.Point(4, 397)
        Picture1.Name = "Picture1"
        Picture1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlText
        Picture1.Properties.Appearance.Options.UseBackColor = True
        Picture1.Properties.NullText = " "
        Picture1.Size = New System.Drawing.Size(314, 218)
        Picture1.TabIndex = 97
        PictureEdit1.EditValue = My.Resources.Resources.Z4_0_1
        PictureEdit1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        PictureEdit1.Location = New System.Drawing.Point(5, 16)
        PictureEdit1.Name = "PictureEdit1"
        PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        PictureEdit1.Size = New System.Drawing.Size(312, 439)
        PictureEdit1.TabIndex = 97
        Panel1.AutoScroll = True
        Panel1.Controls.Add(SimpleButton2)
        Panel1.Controls.Add(XtraTabControl1)
        Panel1.Controls.Add(ComboBoxEdit15)
        Panel1.Controls.Add(Label51)
        Panel1.Controls.Add(Label23)
        Panel1.Controls.Add(PopupContainerControl1)
        Panel1.Controls.Add(PopupContainerControl2)
        Panel1.Controls.Add(OkCancel1)
        Panel1.Controls.Add(XtraTabControl2)
        Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(785, 750)
        Panel1.TabIndex = 32
        SimpleButton2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        SimpleButton2.Appearance.Options.UseFont = True
        SimpleButton2.Location = New System.Drawing.Point(679, 47)
        SimpleButton2.Name = "SimpleButton2"
        SimpleButton2.Size = New System.Drawing.Size(78, 29)
        SimpleButton2.TabIndex = 142
        SimpleButton2.Text = "危大工程判定"
        XtraTabControl1.Location = New System.Drawing.Point(346, 41)
        XtraTabControl1.Name = "XtraTabControl1"
        XtraTabControl1.SelectedTabPage = XtraTabPage5
        XtraTabControl1.Size = New System.Drawing.Size(326, 647)
        XtraTabControl1.TabIndex = 141
        XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {XtraTabPage5, XtraTabPage6, XtraTabPage7})
        XtraTabPage5.Controls.Add(PictureEdit2)
        XtraTabPage5.Controls.Add(Picture1)
        XtraTabPage5.Name = "XtraTabPage5"
        XtraTabPage5.Size = New System.Drawing.Size(320, 618)
        XtraTabPage5.Text = "架体示意图"
        PictureEdit2.EditValue = My.Resources.Resources.XuanT_18_2
        PictureEdit2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        PictureEdit2.Location = New System.Drawing.Point(4, 6)
        PictureEdit2.Name = "PictureEdit2"
    End Sub

End Class
