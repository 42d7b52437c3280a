Partial Class frmPanKouXT2021
    Inherits BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPanKouXT2021))
        '
        'Label39
        '
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(101, 12)
        Me.Label39.TabIndex = 30
        Me.Label39.Text = "锚板的厚宽高(mm)"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(170, 55)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 12)
        Me.Label40.TabIndex = 28
        Me.Label40.Text = "锚筋层数"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(5, 55)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(53, 12)
        Me.Label41.TabIndex = 27
        Me.Label41.Text = "锚筋排数"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.ComboBoxEdit14)
        Me.GroupControl7.Controls.Add(Me.Label35)
        Me.GroupControl7.Controls.Add(Me.Label34)
        Me.GroupControl7.Controls.Add(Me.Label33)
        Me.GroupControl7.Controls.Add(Me.Label32)
        Me.GroupControl7.Controls.Add(Me.TextEdit23)
        Me.GroupControl7.Controls.Add(Me.ComboBoxEdit13)
        Me.GroupControl7.Controls.Add(Me.TextEdit21)
        Me.GroupControl7.Controls.Add(Me.TextEdit22)
        Me.GroupControl7.Controls.Add(Me.TextEdit20)
        Me.GroupControl7.Controls.Add(Me.TextEdit19)
        Me.GroupControl7.Controls.Add(Me.Label31)
        Me.GroupControl7.Controls.Add(Me.TextEdit18)
        Me.GroupControl7.Controls.Add(Me.Label30)
        Me.GroupControl7.Controls.Add(Me.TextEdit17)
        Me.GroupControl7.Controls.Add(Me.Label29)
        Me.GroupControl7.Controls.Add(Me.TextEdit16)
        Me.GroupControl7.Controls.Add(Me.Label28)
        Me.GroupControl7.Controls.Add(Me.TextEdit15)
        Me.GroupControl7.Controls.Add(Me.Label27)
        Me.GroupControl7.Location = New System.Drawing.Point(8, 7)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(321, 240)
        Me.GroupControl7.TabIndex = 31
        '
        'ComboBoxEdit14
        '
        Me.ComboBoxEdit14.EditValue = "C15"
        Me.ComboBoxEdit14.Location = New System.Drawing.Point(225, 145)
        Me.ComboBoxEdit14.Name = "ComboBoxEdit14"
        Me.ComboBoxEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit14.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit14.Properties.Items.AddRange(New Object() {"C7.5", "C10", "C15", "C20", "C25", "C30", "C35", "C40", "C45", "C50", "C55", "C60", "C65", "C70", "C75", "C80"})
        Me.ComboBoxEdit14.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit14.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit14.TabIndex = 29
        Me.ComboBoxEdit14.ToolTip = "楼板混凝土号"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(5, 220)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(113, 12)
        Me.Label35.TabIndex = 26
        Me.Label35.Text = "锚固钢筋的层距(mm)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(5, 196)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(113, 12)
        Me.Label34.TabIndex = 22
        Me.Label34.Text = "锚固钢筋的排距(mm)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(5, 172)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(113, 12)
        Me.Label33.TabIndex = 24
        Me.Label33.Text = "锚固钢筋的直径(mm)"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(5, 148)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(89, 12)
        Me.Label32.TabIndex = 26
        Me.Label32.Text = "混凝土强度等级"
        '
        'TextEdit23
        '
        Me.TextEdit23.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit23.EnterMoveNextControl = True
        Me.TextEdit23.Location = New System.Drawing.Point(225, 217)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit23.Properties.Appearance.Options.UseFont = True
        Me.TextEdit23.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit23.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit23.Properties.Mask.EditMask = "f"
        Me.TextEdit23.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit23.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit23.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit23.TabIndex = 27
        '
        'ComboBoxEdit13
        '
        Me.ComboBoxEdit13.EditValue = "Ⅱ级锚筋"
        Me.ComboBoxEdit13.Location = New System.Drawing.Point(225, 25)
        Me.ComboBoxEdit13.Name = "ComboBoxEdit13"
        Me.ComboBoxEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit13.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit13.Properties.Items.AddRange(New Object() {"Ⅱ级锚筋", "Ⅲ级锚筋"})
        Me.ComboBoxEdit13.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit13.Size = New System.Drawing.Size(79, 18)
        Me.ComboBoxEdit13.TabIndex = 28
        Me.ComboBoxEdit13.ToolTip = "楼板混凝土号"
        '
        'TextEdit21
        '
        Me.TextEdit21.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit21.EnterMoveNextControl = True
        Me.TextEdit21.Location = New System.Drawing.Point(225, 169)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit21.Properties.Appearance.Options.UseFont = True
        Me.TextEdit21.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit21.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit21.Properties.Mask.EditMask = "f"
        Me.TextEdit21.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit21.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit21.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit21.TabIndex = 25
        '
        'TextEdit22
        '
        Me.TextEdit22.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit22.EnterMoveNextControl = True
        Me.TextEdit22.Location = New System.Drawing.Point(225, 193)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit22.Properties.Appearance.Options.UseFont = True
        Me.TextEdit22.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit22.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit22.Properties.Mask.EditMask = "f"
        Me.TextEdit22.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit22.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit22.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit22.TabIndex = 23
        '
        'TextEdit20
        '
        Me.TextEdit20.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit20.EnterMoveNextControl = True
        Me.TextEdit20.Location = New System.Drawing.Point(248, 121)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit20.Properties.Appearance.Options.UseFont = True
        Me.TextEdit20.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit20.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit20.Properties.Mask.EditMask = "f"
        Me.TextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit20.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit20.Size = New System.Drawing.Size(56, 18)
        Me.TextEdit20.TabIndex = 27
        '
        'TextEdit19
        '
        Me.TextEdit19.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit19.EnterMoveNextControl = True
        Me.TextEdit19.Location = New System.Drawing.Point(190, 121)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit19.Properties.Appearance.Options.UseFont = True
        Me.TextEdit19.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit19.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit19.Properties.Mask.EditMask = "f"
        Me.TextEdit19.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit19.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit19.Size = New System.Drawing.Size(52, 18)
        Me.TextEdit19.TabIndex = 25
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(5, 124)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(101, 12)
        Me.Label31.TabIndex = 24
        Me.Label31.Text = "锚板的厚宽高(mm)"
        '
        'TextEdit18
        '
        Me.TextEdit18.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit18.EnterMoveNextControl = True
        Me.TextEdit18.Location = New System.Drawing.Point(128, 121)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit18.Properties.Appearance.Options.UseFont = True
        Me.TextEdit18.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit18.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit18.Properties.Mask.EditMask = "f"
        Me.TextEdit18.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit18.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit18.Size = New System.Drawing.Size(56, 18)
        Me.TextEdit18.TabIndex = 23
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(5, 100)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(89, 12)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "锚固钢筋的层数"
        '
        'TextEdit17
        '
        Me.TextEdit17.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit17.EnterMoveNextControl = True
        Me.TextEdit17.Location = New System.Drawing.Point(225, 97)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit17.Properties.Appearance.Options.UseFont = True
        Me.TextEdit17.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit17.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit17.Properties.Mask.EditMask = "f"
        Me.TextEdit17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit17.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit17.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit17.TabIndex = 21
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(5, 76)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(89, 12)
        Me.Label29.TabIndex = 20
        Me.Label29.Text = "锚固钢筋的排数"
        '
        'TextEdit16
        '
        Me.TextEdit16.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit16.EnterMoveNextControl = True
        Me.TextEdit16.Location = New System.Drawing.Point(225, 73)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit16.Properties.Appearance.Options.UseFont = True
        Me.TextEdit16.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit16.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit16.Properties.Mask.EditMask = "f"
        Me.TextEdit16.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit16.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit16.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit16.TabIndex = 19
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(5, 52)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(89, 12)
        Me.Label28.TabIndex = 18
        Me.Label28.Text = "混凝土养护天数"
        '
        'TextEdit15
        '
        Me.TextEdit15.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit15.EnterMoveNextControl = True
        Me.TextEdit15.Location = New System.Drawing.Point(225, 49)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit15.Properties.Appearance.Options.UseFont = True
        Me.TextEdit15.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit15.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit15.Properties.Mask.EditMask = "f"
        Me.TextEdit15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit15.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit15.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit15.TabIndex = 17
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(5, 28)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 12)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "锚筋级别"
        '
        'ComboBoxEdit16
        '
        Me.ComboBoxEdit16.EditValue = "单扣件连接"
        Me.ComboBoxEdit16.Enabled = False
        Me.ComboBoxEdit16.Location = New System.Drawing.Point(570, 721)
        Me.ComboBoxEdit16.Name = "ComboBoxEdit16"
        Me.ComboBoxEdit16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit16.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit16.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit16.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit16.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit16.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit16.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit16.Properties.Items.AddRange(New Object() {"单扣件连接", "双扣件连接", "焊缝连接", "螺栓连接", "膨胀螺栓", "单排架连墙件", "预埋钢管扣件连接", "预埋钢筋焊缝连接"})
        Me.ComboBoxEdit16.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit16.Size = New System.Drawing.Size(117, 18)
        Me.ComboBoxEdit16.TabIndex = 74
        Me.ComboBoxEdit16.Visible = False
        '
        'ComboBoxEdit17
        '
        Me.ComboBoxEdit17.EditValue = "2步2跨"
        Me.ComboBoxEdit17.Enabled = False
        Me.ComboBoxEdit17.Location = New System.Drawing.Point(607, 694)
        Me.ComboBoxEdit17.Name = "ComboBoxEdit17"
        Me.ComboBoxEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit17.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit17.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit17.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit17.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit17.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit17.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit17.Properties.Items.AddRange(New Object() {"3步3跨", "2步3跨", "1步3跨", "3步2跨", "2步2跨", "1步2跨", "3步1跨", "2步1跨", "1步1跨"})
        Me.ComboBoxEdit17.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit17.Size = New System.Drawing.Size(80, 18)
        Me.ComboBoxEdit17.TabIndex = 73
        Me.ComboBoxEdit17.Visible = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Enabled = False
        Me.Label65.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label65.Location = New System.Drawing.Point(388, 724)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(89, 12)
        Me.Label65.TabIndex = 76
        Me.Label65.Text = "连墙件连接方式"
        Me.Label65.Visible = False
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Enabled = False
        Me.Label66.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label66.Location = New System.Drawing.Point(388, 697)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(65, 12)
        Me.Label66.TabIndex = 75
        Me.Label66.Text = "连墙件布置"
        Me.Label66.Visible = False
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label64.Location = New System.Drawing.Point(28, 711)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(101, 12)
        Me.Label64.TabIndex = 78
        Me.Label64.Text = "钢管强度折减系数"
        Me.Label64.Visible = False
        '
        'TextEdit50
        '
        Me.TextEdit50.EditValue = My.Resources.Resource1.pkpmcn
        Me.TextEdit50.EnterMoveNextControl = True
        Me.TextEdit50.Location = New System.Drawing.Point(247, 709)
        Me.TextEdit50.Name = "TextEdit50"
        Me.TextEdit50.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit50.Properties.Appearance.Options.UseFont = True
        Me.TextEdit50.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit50.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit50.Properties.Mask.EditMask = "f"
        Me.TextEdit50.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit50.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit50.Size = New System.Drawing.Size(80, 18)
        Me.TextEdit50.TabIndex = 77
        Me.TextEdit50.Visible = False
        '
        'Picture1
        '
        Me.Picture1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Picture1.Location = New System.Drawing.Point(21, 397)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Properties.Appearance.BackColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Properties.Appearance.Options.UseBackColor = True
        Me.Picture1.Properties.NullText = " "
        Me.Picture1.Size = New System.Drawing.Size(314, 218)
        Me.Picture1.TabIndex = 97
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = My.Resources.Resources.Z4_0_1
        Me.PictureEdit1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureEdit1.Location = New System.Drawing.Point(5, 16)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit1.Size = New System.Drawing.Size(344, 461)
        Me.PictureEdit1.TabIndex = 97
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.XtraTabControl1)
        Me.Panel1.Controls.Add(Me.ComboBoxEdit15)
        Me.Panel1.Controls.Add(Me.Label51)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.PopupContainerControl1)
        Me.Panel1.Controls.Add(Me.PopupContainerControl2)
        Me.Panel1.Controls.Add(Me.OkCancel1)
        Me.Panel1.Controls.Add(Me.XtraTabControl2)
        Me.Panel1.Controls.Add(Me.TextEdit50)
        Me.Panel1.Controls.Add(Me.Label64)
        Me.Panel1.Controls.Add(Me.ComboBoxEdit17)
        Me.Panel1.Controls.Add(Me.Label66)
        Me.Panel1.Controls.Add(Me.Label65)
        Me.Panel1.Controls.Add(Me.ComboBoxEdit16)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1059, 750)
        Me.Panel1.TabIndex = 32
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Location = New System.Drawing.Point(726, 72)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(78, 29)
        Me.SimpleButton2.TabIndex = 142
        Me.SimpleButton2.Text = "危大工程判定"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(346, 41)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage5
        Me.XtraTabControl1.Size = New System.Drawing.Size(369, 647)
        Me.XtraTabControl1.TabIndex = 141
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage5, Me.XtraTabPage6, Me.XtraTabPage7, Me.XtraTabPage8})
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.PictureEdit2)
        Me.XtraTabPage5.Controls.Add(Me.Picture1)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(363, 618)
        Me.XtraTabPage5.Text = "架体示意图"
        '
        'PictureEdit2
        '
        Me.PictureEdit2.EditValue = My.Resources.Resources.XuanT_18_2
        Me.PictureEdit2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureEdit2.Location = New System.Drawing.Point(21, 6)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit2.Size = New System.Drawing.Size(312, 385)
        Me.PictureEdit2.TabIndex = 142
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.PictureEdit3)
        Me.XtraTabPage6.Controls.Add(Me.PictureEdit4)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(363, 618)
        Me.XtraTabPage6.Text = "悬挑梁示意图"
        '
        'PictureEdit3
        '
        Me.PictureEdit3.EditValue = My.Resources.Resources.XuanYaA
        Me.PictureEdit3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureEdit3.Location = New System.Drawing.Point(23, 381)
        Me.PictureEdit3.Name = "PictureEdit3"
        Me.PictureEdit3.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit3.Size = New System.Drawing.Size(312, 234)
        Me.PictureEdit3.TabIndex = 142
        '
        'PictureEdit4
        '
        Me.PictureEdit4.EditValue = My.Resources.Resources._18_1_1
        Me.PictureEdit4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureEdit4.Location = New System.Drawing.Point(23, 3)
        Me.PictureEdit4.Name = "PictureEdit4"
        Me.PictureEdit4.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit4.Size = New System.Drawing.Size(312, 372)
        Me.PictureEdit4.TabIndex = 143
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.PictureEdit1)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(363, 618)
        Me.XtraTabPage7.Text = "预埋件示意图"
        '
        'XtraTabPage8
        '
        Me.XtraTabPage8.Controls.Add(Me.LPictureEdit1)
        Me.XtraTabPage8.Controls.Add(Me.LGroupBox1)
        Me.XtraTabPage8.Name = "XtraTabPage8"
        Me.XtraTabPage8.Size = New System.Drawing.Size(363, 618)
        Me.XtraTabPage8.Text = "连墙件示意图"
        '
        'LPictureEdit1
        '
        Me.LPictureEdit1.Location = New System.Drawing.Point(3, 5)
        Me.LPictureEdit1.Name = "LPictureEdit1"
        Me.LPictureEdit1.Properties.InitialImageOptions.Image = CType(resources.GetObject("LPictureEdit1.Properties.InitialImageOptions.Image"), System.Drawing.Image)
        Me.LPictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.LPictureEdit1.Size = New System.Drawing.Size(357, 398)
        Me.LPictureEdit1.TabIndex = 239
        '
        'LGroupBox1
        '
        Me.LGroupBox1.Controls.Add(Me.LComboBoxEdit13)
        Me.LGroupBox1.Controls.Add(Me.LLabel45)
        Me.LGroupBox1.Location = New System.Drawing.Point(118, 402)
        Me.LGroupBox1.Name = "LGroupBox1"
        Me.LGroupBox1.Size = New System.Drawing.Size(242, 31)
        Me.LGroupBox1.TabIndex = 240
        Me.LGroupBox1.TabStop = False
        '
        'LComboBoxEdit13
        '
        Me.LComboBoxEdit13.EditValue = "三段式连墙件"
        Me.LComboBoxEdit13.Location = New System.Drawing.Point(66, 7)
        Me.LComboBoxEdit13.Name = "LComboBoxEdit13"
        Me.LComboBoxEdit13.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LComboBoxEdit13.Properties.Appearance.Options.UseFont = True
        Me.LComboBoxEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LComboBoxEdit13.Properties.Items.AddRange(New Object() {"三段式连墙件"})
        Me.LComboBoxEdit13.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.LComboBoxEdit13.Size = New System.Drawing.Size(161, 18)
        Me.LComboBoxEdit13.TabIndex = 158
        '
        'LLabel45
        '
        Me.LLabel45.AutoSize = True
        Me.LLabel45.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LLabel45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LLabel45.Location = New System.Drawing.Point(9, 9)
        Me.LLabel45.Name = "LLabel45"
        Me.LLabel45.Size = New System.Drawing.Size(53, 12)
        Me.LLabel45.TabIndex = 157
        Me.LLabel45.Text = "连接方式"
        '
        'ComboBoxEdit15
        '
        Me.ComboBoxEdit15.EditValue = "施工脚手架通用规范GB55023-2022"
        Me.ComboBoxEdit15.Location = New System.Drawing.Point(352, 14)
        Me.ComboBoxEdit15.Name = "ComboBoxEdit15"
        Me.ComboBoxEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit15.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit15.Properties.Items.AddRange(New Object() {"脚手架安全技术统一标准GB51210-2016", "承插型盘扣式钢管支架安全技术规程JGJ231-2010", "施工脚手架通用规范GB55023-2022", "承插型盘扣式钢管脚手架安全技术标准JGJ/T231-2021"})
        Me.ComboBoxEdit15.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ComboBoxEdit15.Size = New System.Drawing.Size(310, 18)
        Me.ComboBoxEdit15.TabIndex = 140
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Red
        Me.Label51.Location = New System.Drawing.Point(297, 16)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(57, 12)
        Me.Label51.TabIndex = 139
        Me.Label51.Text = "规范选择"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(350, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(317, 12)
        Me.Label23.TabIndex = 95
        Me.Label23.Text = "依据上海工程建设标准《悬挑式脚手架安全技术规程》"
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Appearance.ForeColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseForeColor = True
        '
        'frmPanKouXT2021
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1059, 750)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmPanKouXT2021"
        Me.Text = "盘扣式悬挑脚手架计算[无连梁](2021)"
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.TextEdit44.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit41.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.Frame7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        CType(Me.TextEdit42.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit40.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
