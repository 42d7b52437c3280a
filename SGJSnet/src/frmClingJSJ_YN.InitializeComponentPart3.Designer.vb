Partial Class frmClingJSJ_YN
    Inherits BaseForm

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(10, 274)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(125, 12)
        Me.Label32.TabIndex = 189
        Me.Label32.Text = "侧板计算截面厚度(mm)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(10, 58)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 12)
        Me.Label24.TabIndex = 181
        Me.Label24.Text = "BC长(mm)"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(10, 166)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 12)
        Me.Label27.TabIndex = 184
        Me.Label27.Text = "FB长(mm)"
        '
        'TextEdit27
        '
        Me.TextEdit27.EditValue = "85"
        Me.TextEdit27.EnterMoveNextControl = True
        Me.TextEdit27.Location = New System.Drawing.Point(227, 190)
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit27.Properties.Appearance.Options.UseFont = True
        Me.TextEdit27.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit27.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit27.Properties.Mask.EditMask = "d"
        Me.TextEdit27.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit27.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit27.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit27.TabIndex = 8
        Me.TextEdit27.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit27.ToolTipController = Me.ToolTipController1
        Me.TextEdit27.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(10, 85)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 12)
        Me.Label25.TabIndex = 182
        Me.Label25.Text = "AD长(mm)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(10, 112)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(53, 12)
        Me.Label26.TabIndex = 183
        Me.Label26.Text = "CD长(mm)"
        '
        'TextEdit26
        '
        Me.TextEdit26.EditValue = "150"
        Me.TextEdit26.EnterMoveNextControl = True
        Me.TextEdit26.Location = New System.Drawing.Point(227, 163)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit26.Properties.Appearance.Options.UseFont = True
        Me.TextEdit26.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit26.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit26.Properties.Mask.EditMask = "d"
        Me.TextEdit26.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit26.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit26.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit26.TabIndex = 7
        Me.TextEdit26.Tag = My.Resources.Resource1.pkpmcn
        Me.TextEdit26.ToolTipController = Me.ToolTipController1
        Me.TextEdit26.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(10, 247)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(113, 12)
        Me.Label31.TabIndex = 188
        Me.Label31.Text = "侧板计算截面宽(mm)"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.TabControl2)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl10)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl11)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl12)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl13)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(778, 591)
        Me.XtraTabPage3.Text = "独立式卸料平台"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(345, 15)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(430, 570)
        Me.TabControl2.TabIndex = 138
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PictureEdit6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(422, 543)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "卸料平台示意图"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'PictureEdit6
        '
        Me.PictureEdit6.Location = New System.Drawing.Point(6, 6)
        Me.PictureEdit6.Name = "PictureEdit6"
        Me.PictureEdit6.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit6.Size = New System.Drawing.Size(409, 532)
        Me.PictureEdit6.TabIndex = 183
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.PictureEdit7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(422, 543)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "部位图"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'PictureEdit7
        '
        Me.PictureEdit7.Location = New System.Drawing.Point(6, 6)
        Me.PictureEdit7.Name = "PictureEdit7"
        Me.PictureEdit7.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit7.Size = New System.Drawing.Size(409, 532)
        Me.PictureEdit7.TabIndex = 183
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.Label61)
        Me.GroupControl10.Controls.Add(Me.TextEdit38)
        Me.GroupControl10.Controls.Add(Me.Label63)
        Me.GroupControl10.Controls.Add(Me.TextEdit40)
        Me.GroupControl10.Location = New System.Drawing.Point(9, 15)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(330, 83)
        Me.GroupControl10.TabIndex = 134
        Me.GroupControl10.Text = "卸料平台参数"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(10, 29)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(95, 12)
        Me.Label61.TabIndex = 8
        Me.Label61.Text = "卸料平台长度(m)"
        '
        'TextEdit38
        '
        Me.TextEdit38.EditValue = "5"
        Me.TextEdit38.EnterMoveNextControl = True
        Me.TextEdit38.Location = New System.Drawing.Point(236, 26)
        Me.TextEdit38.Name = "TextEdit38"
        Me.TextEdit38.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit38.Properties.Appearance.Options.UseFont = True
        Me.TextEdit38.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit38.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit38.Properties.Mask.EditMask = "f"
        Me.TextEdit38.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit38.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit38.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit38.TabIndex = 1
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(10, 56)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(95, 12)
        Me.Label63.TabIndex = 10
        Me.Label63.Text = "卸料平台宽度(m)"
        '
        'TextEdit40
        '
        Me.TextEdit40.EditValue = "1.8"
        Me.TextEdit40.EnterMoveNextControl = True
        Me.TextEdit40.Location = New System.Drawing.Point(236, 52)
        Me.TextEdit40.Name = "TextEdit40"
        Me.TextEdit40.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit40.Properties.Appearance.Options.UseFont = True
        Me.TextEdit40.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit40.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit40.Properties.Mask.EditMask = "f"
        Me.TextEdit40.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit40.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit40.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit40.TabIndex = 3
        '
        'GroupControl11
        '
        Me.GroupControl11.Controls.Add(Me.Label64)
        Me.GroupControl11.Controls.Add(Me.ComboBoxEdit14)
        Me.GroupControl11.Controls.Add(Me.ComboBoxEdit15)
        Me.GroupControl11.Controls.Add(Me.Label60)
        Me.GroupControl11.Controls.Add(Me.TextEdit39)
        Me.GroupControl11.Controls.Add(Me.Label65)
        Me.GroupControl11.Controls.Add(Me.ComboBoxEdit16)
        Me.GroupControl11.Controls.Add(Me.ComboBoxEdit17)
        Me.GroupControl11.Controls.Add(Me.Label66)
        Me.GroupControl11.Controls.Add(Me.ComboBoxEdit18)
        Me.GroupControl11.Controls.Add(Me.ComboBoxEdit19)
        Me.GroupControl11.Controls.Add(Me.Label67)
        Me.GroupControl11.Controls.Add(Me.TextEdit41)
        Me.GroupControl11.Location = New System.Drawing.Point(9, 104)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(330, 176)
        Me.GroupControl11.TabIndex = 135
        Me.GroupControl11.Text = "水平支撑梁"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label64.Location = New System.Drawing.Point(10, 91)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(77, 12)
        Me.Label64.TabIndex = 19
        Me.Label64.Text = "小梁型钢型号"
        '
        'ComboBoxEdit14
        '
        Me.ComboBoxEdit14.EditValue = "槽口竖向U"
        Me.ComboBoxEdit14.Location = New System.Drawing.Point(103, 87)
        Me.ComboBoxEdit14.Name = "ComboBoxEdit14"
        Me.ComboBoxEdit14.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit14.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit14.Properties.Items.AddRange(New Object() {"槽口竖向U", "槽口水平[", "工字钢"})
        Me.ComboBoxEdit14.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit14.Size = New System.Drawing.Size(100, 18)
        Me.ComboBoxEdit14.TabIndex = 17
        '
        'ComboBoxEdit15
        '
        Me.ComboBoxEdit15.EditValue = "[5槽钢"
        Me.ComboBoxEdit15.Location = New System.Drawing.Point(215, 87)
        Me.ComboBoxEdit15.Name = "ComboBoxEdit15"
        Me.ComboBoxEdit15.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit15.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit15.Properties.Items.AddRange(New Object() {"[5槽钢", "[6.3槽钢", "[8槽钢", "[10槽钢", "[12.6槽钢", "[14a槽钢", "[14b槽钢", "[16a槽钢", "[16b槽钢", "[18a槽钢", "[18b槽钢", "[20a槽钢", "[20b槽钢", "[22a槽钢", "[22b槽钢", "[25a槽钢", "[25b槽钢", "[25c槽钢", "[28a槽钢", "[28b槽钢", "[28c槽钢", "[32a槽钢", "[32b槽钢", "[32c槽钢", "[36a槽钢", "[36b槽钢", "[36c槽钢", "[40a槽钢", "[40b槽钢", "[40c槽钢"})
        Me.ComboBoxEdit15.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit15.Size = New System.Drawing.Size(100, 18)
        Me.ComboBoxEdit15.TabIndex = 18
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(10, 145)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(143, 12)
        Me.Label60.TabIndex = 16
        Me.Label60.Text = "次梁型钢垂直架体间距(m)"
        '
        'TextEdit39
        '
        Me.TextEdit39.EditValue = "1.0"
        Me.TextEdit39.EnterMoveNextControl = True
        Me.TextEdit39.Location = New System.Drawing.Point(236, 142)
        Me.TextEdit39.Name = "TextEdit39"
        Me.TextEdit39.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit39.Properties.Appearance.Options.UseFont = True
        Me.TextEdit39.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit39.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit39.Properties.Mask.EditMask = "f"
        Me.TextEdit39.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit39.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit39.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit39.TabIndex = 15
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label65.Location = New System.Drawing.Point(10, 64)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(77, 12)
        Me.Label65.TabIndex = 13
        Me.Label65.Text = "次梁型钢型号"
        '
        'ComboBoxEdit16
        '
        Me.ComboBoxEdit16.EditValue = "槽口竖向U"
        Me.ComboBoxEdit16.Location = New System.Drawing.Point(103, 61)
        Me.ComboBoxEdit16.Name = "ComboBoxEdit16"
        Me.ComboBoxEdit16.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit16.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit16.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit16.Properties.Items.AddRange(New Object() {"槽口竖向U", "槽口水平[", "工字钢"})
        Me.ComboBoxEdit16.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit16.Size = New System.Drawing.Size(100, 18)
        Me.ComboBoxEdit16.TabIndex = 0
        '
        'ComboBoxEdit17
        '
        Me.ComboBoxEdit17.EditValue = "[5槽钢"
        Me.ComboBoxEdit17.Location = New System.Drawing.Point(215, 61)
        Me.ComboBoxEdit17.Name = "ComboBoxEdit17"
        Me.ComboBoxEdit17.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit17.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit17.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit17.Properties.Items.AddRange(New Object() {"[5槽钢", "[6.3槽钢", "[8槽钢", "[10槽钢", "[12.6槽钢", "[14a槽钢", "[14b槽钢", "[16a槽钢", "[16b槽钢", "[18a槽钢", "[18b槽钢", "[20a槽钢", "[20b槽钢", "[22a槽钢", "[22b槽钢", "[25a槽钢", "[25b槽钢", "[25c槽钢", "[28a槽钢", "[28b槽钢", "[28c槽钢", "[32a槽钢", "[32b槽钢", "[32c槽钢", "[36a槽钢", "[36b槽钢", "[36c槽钢", "[40a槽钢", "[40b槽钢", "[40c槽钢"})
        Me.ComboBoxEdit17.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit17.Size = New System.Drawing.Size(100, 18)
        Me.ComboBoxEdit17.TabIndex = 1
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label66.Location = New System.Drawing.Point(10, 37)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(77, 12)
        Me.Label66.TabIndex = 12
        Me.Label66.Text = "主梁型钢型号"
        '
        'ComboBoxEdit18
        '
        Me.ComboBoxEdit18.EditValue = "槽口竖向U"
        Me.ComboBoxEdit18.Location = New System.Drawing.Point(103, 34)
        Me.ComboBoxEdit18.Name = "ComboBoxEdit18"
        Me.ComboBoxEdit18.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit18.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit18.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit18.Properties.Items.AddRange(New Object() {"槽口竖向U", "槽口水平[", "工字钢"})
        Me.ComboBoxEdit18.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit18.Size = New System.Drawing.Size(100, 18)
        Me.ComboBoxEdit18.TabIndex = 2
        '
        'ComboBoxEdit19
        '
        Me.ComboBoxEdit19.EditValue = "[5槽钢"
        Me.ComboBoxEdit19.Location = New System.Drawing.Point(215, 34)
        Me.ComboBoxEdit19.Name = "ComboBoxEdit19"
        Me.ComboBoxEdit19.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit19.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit19.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit19.Properties.Items.AddRange(New Object() {"[5槽钢", "[6.3槽钢", "[8槽钢", "[10槽钢", "[12.6槽钢", "[14a槽钢", "[14b槽钢", "[16a槽钢", "[16b槽钢", "[18a槽钢", "[18b槽钢", "[20a槽钢", "[20b槽钢", "[22a槽钢", "[22b槽钢", "[25a槽钢", "[25b槽钢", "[25c槽钢", "[28a槽钢", "[28b槽钢", "[28c槽钢", "[32a槽钢", "[32b槽钢", "[32c槽钢", "[36a槽钢", "[36b槽钢", "[36c槽钢", "[40a槽钢", "[40b槽钢", "[40c槽钢"})
        Me.ComboBoxEdit19.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit19.Size = New System.Drawing.Size(100, 18)
        Me.ComboBoxEdit19.TabIndex = 3
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label67.Location = New System.Drawing.Point(10, 118)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(143, 12)
        Me.Label67.TabIndex = 14
        Me.Label67.Text = "次梁型钢平行架体间距(m)"
        '
        'TextEdit41
        '
        Me.TextEdit41.EditValue = ".9"
        Me.TextEdit41.EnterMoveNextControl = True
        Me.TextEdit41.Location = New System.Drawing.Point(236, 115)
        Me.TextEdit41.Name = "TextEdit41"
        Me.TextEdit41.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit41.Properties.Appearance.Options.UseFont = True
        Me.TextEdit41.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit41.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit41.Properties.Mask.EditMask = "f"
        Me.TextEdit41.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit41.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit41.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit41.TabIndex = 4
        '
        'GroupControl12
        '
        Me.GroupControl12.Controls.Add(Me.TextEdit6)
        Me.GroupControl12.Controls.Add(Me.TextEdit5)
        Me.GroupControl12.Controls.Add(Me.Label62)
        Me.GroupControl12.Controls.Add(Me.TextEdit42)
        Me.GroupControl12.Controls.Add(Me.Label69)
        Me.GroupControl12.Controls.Add(Me.Label70)
        Me.GroupControl12.Controls.Add(Me.Label71)
        Me.GroupControl12.Controls.Add(Me.ComboBoxEdit21)
        Me.GroupControl12.Location = New System.Drawing.Point(8, 286)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(330, 150)
        Me.GroupControl12.TabIndex = 136
        Me.GroupControl12.Text = "拉杆参数"
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = "10"
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(237, 85)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit6.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit6.Properties.Mask.EditMask = "f"
        Me.TextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit6.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit6.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit6.TabIndex = 22
        '
        'TextEdit5
        '
        Me.TextEdit5.EditValue = "1440"
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(237, 58)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit5.Properties.Mask.EditMask = "f"
        Me.TextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit5.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit5.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit5.TabIndex = 21
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(10, 115)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(155, 12)
        Me.Label62.TabIndex = 20
        Me.Label62.Text = "拉杆节点与架体节点距离(m)"
        '
        'TextEdit42
        '
        Me.TextEdit42.EditValue = "4.0"
        Me.TextEdit42.EnterMoveNextControl = True
        Me.TextEdit42.Location = New System.Drawing.Point(236, 112)
        Me.TextEdit42.Name = "TextEdit42"
        Me.TextEdit42.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit42.Properties.Appearance.Options.UseFont = True
        Me.TextEdit42.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit42.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit42.Properties.Mask.EditMask = "f"
        Me.TextEdit42.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit42.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit42.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit42.TabIndex = 19
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label69.Location = New System.Drawing.Point(10, 34)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(77, 12)
        Me.Label69.TabIndex = 16
        Me.Label69.Text = "拉杆规格型号"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label70.Location = New System.Drawing.Point(10, 61)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(119, 12)
        Me.Label70.TabIndex = 17
        Me.Label70.Text = "丝杆抗拉强度(N/mm2)"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label71.Location = New System.Drawing.Point(10, 87)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(77, 12)
        Me.Label71.TabIndex = 18
        Me.Label71.Text = "拉杆安全系数"
        '
        'ComboBoxEdit21
        '
        Me.ComboBoxEdit21.EditValue = "φ32 丝杆"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(215, 31)
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.ComboBoxEdit21.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBoxEdit21.Properties.Appearance.Options.UseBackColor = True
        Me.ComboBoxEdit21.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit21.Properties.AppearanceDropDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit21.Properties.AppearanceDropDown.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboBoxEdit21.Properties.AppearanceDropDown.BorderColor = System.Drawing.Color.PaleGoldenrod
        Me.ComboBoxEdit21.Properties.AppearanceDropDown.Options.UseBackColor = True
        Me.ComboBoxEdit21.Properties.AppearanceDropDown.Options.UseBorderColor = True
        Me.ComboBoxEdit21.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit21.Properties.Items.AddRange(New Object() {"φ28 丝杆", "φ30 丝杆", "φ32 丝杆", "φ34 丝杆", "φ36 丝杆"})
        Me.ComboBoxEdit21.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(100, 18)
        Me.ComboBoxEdit21.TabIndex = 0
        '
        'GroupControl13
        '
        Me.GroupControl13.Controls.Add(Me.TextEdit43)
        Me.GroupControl13.Controls.Add(Me.Label74)
        Me.GroupControl13.Controls.Add(Me.Label75)
        Me.GroupControl13.Controls.Add(Me.Label76)
        Me.GroupControl13.Controls.Add(Me.Label77)
        Me.GroupControl13.Controls.Add(Me.TextEdit44)
        Me.GroupControl13.Controls.Add(Me.TextEdit45)
        Me.GroupControl13.Controls.Add(Me.TextEdit46)
        Me.GroupControl13.Location = New System.Drawing.Point(7, 443)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(330, 143)
        Me.GroupControl13.TabIndex = 137
        Me.GroupControl13.Text = "平台荷载参数"
        '
        'TextEdit43
        '
        Me.TextEdit43.EditValue = "0.06"
        Me.TextEdit43.EnterMoveNextControl = True
        Me.TextEdit43.Location = New System.Drawing.Point(238, 26)
        Me.TextEdit43.Name = "TextEdit43"
        Me.TextEdit43.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit43.Properties.Appearance.Options.UseFont = True
        Me.TextEdit43.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit43.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit43.Properties.Mask.EditMask = "f"
        Me.TextEdit43.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit43.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit43.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit43.TabIndex = 3
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label74.Location = New System.Drawing.Point(10, 29)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(131, 12)
        Me.Label74.TabIndex = 4
        Me.Label74.Text = "面板自重标准值(kN/m2)"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label75.Location = New System.Drawing.Point(10, 56)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(173, 12)
        Me.Label75.TabIndex = 5
        Me.Label75.Text = "栏杆挡脚手板自重标准值(kN/m)"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label76.Location = New System.Drawing.Point(10, 83)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(155, 12)
        Me.Label76.TabIndex = 6
        Me.Label76.Text = "容许承载力均布荷载(kN/m2)"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Label77.Location = New System.Drawing.Point(10, 110)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(101, 12)
        Me.Label77.TabIndex = 7
        Me.Label77.Text = "堆放集中荷载(kN)"
        '
        'TextEdit44
        '
        Me.TextEdit44.EditValue = "0.15"
        Me.TextEdit44.EnterMoveNextControl = True
        Me.TextEdit44.Location = New System.Drawing.Point(237, 52)
        Me.TextEdit44.Name = "TextEdit44"
        Me.TextEdit44.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit44.Properties.Appearance.Options.UseFont = True
        Me.TextEdit44.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit44.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit44.Properties.Mask.EditMask = "f"
        Me.TextEdit44.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit44.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit44.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit44.TabIndex = 2
        '
        'TextEdit45
        '
        Me.TextEdit45.EditValue = "2.00"
        Me.TextEdit45.EnterMoveNextControl = True
        Me.TextEdit45.Location = New System.Drawing.Point(237, 80)
        Me.TextEdit45.Name = "TextEdit45"
        Me.TextEdit45.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit45.Properties.Appearance.Options.UseFont = True
        Me.TextEdit45.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit45.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit45.Properties.Mask.EditMask = "f"
        Me.TextEdit45.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit45.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit45.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit45.TabIndex = 4
        '
        'TextEdit46
        '
        Me.TextEdit46.EditValue = "2.00"
        Me.TextEdit46.EnterMoveNextControl = True
        Me.TextEdit46.Location = New System.Drawing.Point(237, 107)
        Me.TextEdit46.Name = "TextEdit46"
        Me.TextEdit46.Properties.Appearance.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextEdit46.Properties.Appearance.Options.UseFont = True
        Me.TextEdit46.Properties.DisplayFormat.FormatString = "#.00"
        Me.TextEdit46.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TextEdit46.Properties.Mask.EditMask = "f"
        Me.TextEdit46.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit46.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit46.Size = New System.Drawing.Size(79, 18)
        Me.TextEdit46.TabIndex = 5
        '
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage5.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.Size = New System.Drawing.Size(778, 591)
        Me.XtraTabPage5.Text = "梁和飘板"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.PictureEdit9)
        Me.GroupControl2.Controls.Add(Me.TextEdit13)
        Me.GroupControl2.Controls.Add(Me.Label14)
        Me.GroupControl2.Controls.Add(Me.Label20)
        Me.GroupControl2.Controls.Add(Me.TextEdit51)
        Me.GroupControl2.Controls.Add(Me.TextEdit52)
        Me.GroupControl2.Controls.Add(Me.TextEdit53)
        Me.GroupControl2.Controls.Add(Me.TextEdit54)
        Me.GroupControl2.Controls.Add(Me.TextEdit55)
        Me.GroupControl2.Controls.Add(Me.Label33)
        Me.GroupControl2.Controls.Add(Me.Label35)
        Me.GroupControl2.Controls.Add(Me.Label37)
        Me.GroupControl2.Controls.Add(Me.Label39)
        Me.GroupControl2.Location = New System.Drawing.Point(395, 5)
        Me.GroupControl2.Name = "GroupControl2"
    End Sub
End Class
